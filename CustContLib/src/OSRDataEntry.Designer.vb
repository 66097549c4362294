<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OSRDataEntry
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tbGeneration = New System.Windows.Forms.TextBox()
        Me.mtbStartDate = New System.Windows.Forms.MaskedTextBox()
        Me.mtbEndDate = New System.Windows.Forms.MaskedTextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_OSR_Type = New System.Windows.Forms.ComboBox()
        Me.tb365DayEnergy = New System.Windows.Forms.TextBox()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.btnEndDate = New System.Windows.Forms.Button()
        Me.btnStartDate = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbGeneration
        '
        Me.tbGeneration.BackColor = System.Drawing.SystemColors.Window
        Me.tbGeneration.Location = New System.Drawing.Point(167, 46)
        Me.tbGeneration.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.tbGeneration.Name = "tbGeneration"
        Me.tbGeneration.Size = New System.Drawing.Size(85, 22)
        Me.tbGeneration.TabIndex = 2
        '
        'mtbStartDate
        '
        Me.mtbStartDate.Location = New System.Drawing.Point(262, 46)
        Me.mtbStartDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.mtbStartDate.Mask = "00/00/0000"
        Me.mtbStartDate.Name = "mtbStartDate"
        Me.mtbStartDate.Size = New System.Drawing.Size(84, 22)
        Me.mtbStartDate.TabIndex = 3
        '
        'mtbEndDate
        '
        Me.mtbEndDate.Location = New System.Drawing.Point(393, 47)
        Me.mtbEndDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.mtbEndDate.Mask = "00/00/0000"
        Me.mtbEndDate.Name = "mtbEndDate"
        Me.mtbEndDate.Size = New System.Drawing.Size(84, 22)
        Me.mtbEndDate.TabIndex = 5
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(617, 43)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(87, 25)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.ComboBox_OSR_Type)
        Me.GroupBox1.Controls.Add(Me.tb365DayEnergy)
        Me.GroupBox1.Controls.Add(Me.tbName)
        Me.GroupBox1.Controls.Add(Me.btnEndDate)
        Me.GroupBox1.Controls.Add(Me.btnStartDate)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.mtbEndDate)
        Me.GroupBox1.Controls.Add(Me.mtbStartDate)
        Me.GroupBox1.Controls.Add(Me.tbGeneration)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(708, 76)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'ComboBox_OSR_Type
        '
        Me.ComboBox_OSR_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_OSR_Type.Items.AddRange(New Object() {"Type 1: Electricity", "Type 2: Heating", "Type 3: Cooling", "Type 4: Heating Heat Pump"})
        Me.ComboBox_OSR_Type.Location = New System.Drawing.Point(8, 44)
        Me.ComboBox_OSR_Type.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ComboBox_OSR_Type.Name = "ComboBox_OSR_Type"
        Me.ComboBox_OSR_Type.Size = New System.Drawing.Size(151, 24)
        Me.ComboBox_OSR_Type.TabIndex = 0
        '
        'tb365DayEnergy
        '
        Me.tb365DayEnergy.BackColor = System.Drawing.SystemColors.Control
        Me.tb365DayEnergy.Enabled = False
        Me.tb365DayEnergy.Location = New System.Drawing.Point(523, 47)
        Me.tb365DayEnergy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.tb365DayEnergy.Name = "tb365DayEnergy"
        Me.tb365DayEnergy.Size = New System.Drawing.Size(85, 22)
        Me.tb365DayEnergy.TabIndex = 7
        '
        'tbName
        '
        Me.tbName.BackColor = System.Drawing.Color.White
        Me.tbName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbName.Location = New System.Drawing.Point(11, 12)
        Me.tbName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbName.Multiline = True
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(597, 24)
        Me.tbName.TabIndex = 1
        '
        'btnEndDate
        '
        Me.btnEndDate.Image = My.Resources.Resources.Calendar_scheduleHS
        Me.btnEndDate.Location = New System.Drawing.Point(486, 45)
        Me.btnEndDate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEndDate.Name = "btnEndDate"
        Me.btnEndDate.Size = New System.Drawing.Size(29, 27)
        Me.btnEndDate.TabIndex = 6
        Me.btnEndDate.UseVisualStyleBackColor = True
        '
        'btnStartDate
        '
        Me.btnStartDate.Image = My.Resources.Resources.Calendar_scheduleHS
        Me.btnStartDate.Location = New System.Drawing.Point(355, 44)
        Me.btnStartDate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnStartDate.Name = "btnStartDate"
        Me.btnStartDate.Size = New System.Drawing.Size(29, 27)
        Me.btnStartDate.TabIndex = 4
        Me.btnStartDate.UseVisualStyleBackColor = True
        '
        'OSRDataEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "OSRDataEntry"
        Me.Size = New System.Drawing.Size(708, 76)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents tbGeneration As System.Windows.Forms.TextBox
    Public WithEvents mtbStartDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents mtbEndDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents btnDelete As System.Windows.Forms.Button
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents btnStartDate As System.Windows.Forms.Button
    Public WithEvents btnEndDate As System.Windows.Forms.Button
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Public WithEvents tb365DayEnergy As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_OSR_Type As System.Windows.Forms.ComboBox
End Class
