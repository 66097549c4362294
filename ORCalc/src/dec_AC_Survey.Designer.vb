<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dec_AC_Survey
    Inherits MyForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Button_Next = New CustContLib.StateButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox_ACPresent = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox_kW = New System.Windows.Forms.TextBox
        Me.CheckBox_Unknown = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox_Estimated = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox_Inspection = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel7
        '
        Me.Panel7.BackgroundImage = My.Resources.Resources.background
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.Button_Next)
        Me.Panel7.Controls.Add(Me.GroupBox2)
        Me.Panel7.Controls.Add(Me.GroupBox3)
        Me.Panel7.Location = New System.Drawing.Point(6, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(850, 630)
        Me.Panel7.TabIndex = 5
        '
        'Button_Next
        '
        Me.Button_Next.DefaultImgage = My.Resources.Resources.GoLtrHS
        Me.Button_Next.DisabledImage = My.Resources.Resources.WarningHS
        Me.Button_Next.Enabled = False
        Me.Button_Next.Image = My.Resources.Resources.WarningHS
        Me.Button_Next.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Next.Location = New System.Drawing.Point(771, 10)
        Me.Button_Next.Name = "Button_Next"
        Me.Button_Next.Size = New System.Drawing.Size(65, 25)
        Me.Button_Next.TabIndex = 53
        Me.Button_Next.Text = "Next"
        Me.Button_Next.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Next.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ComboBox_ACPresent)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox_kW)
        Me.GroupBox2.Controls.Add(Me.CheckBox_Unknown)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Estimated)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Inspection)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(750, 170)
        Me.GroupBox2.TabIndex = 51
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Air Conditioning"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Is there air conditioning in the building?"
        '
        'ComboBox_ACPresent
        '
        Me.ComboBox_ACPresent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ACPresent.Items.AddRange(New Object() {"Yes", "No"})
        Me.ComboBox_ACPresent.Location = New System.Drawing.Point(330, 30)
        Me.ComboBox_ACPresent.Name = "ComboBox_ACPresent"
        Me.ComboBox_ACPresent.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_ACPresent.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(191, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Total effective rated output (kW):"
        '
        'TextBox_kW
        '
        Me.TextBox_kW.Enabled = False
        Me.TextBox_kW.Location = New System.Drawing.Point(330, 65)
        Me.TextBox_kW.Name = "TextBox_kW"
        Me.TextBox_kW.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_kW.TabIndex = 3
        '
        'CheckBox_Unknown
        '
        Me.CheckBox_Unknown.AutoSize = True
        Me.CheckBox_Unknown.Enabled = False
        Me.CheckBox_Unknown.Location = New System.Drawing.Point(450, 67)
        Me.CheckBox_Unknown.Name = "CheckBox_Unknown"
        Me.CheckBox_Unknown.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox_Unknown.TabIndex = 4
        Me.CheckBox_Unknown.Text = "Rating unknown"
        Me.CheckBox_Unknown.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Estimated rated output:"
        '
        'ComboBox_Estimated
        '
        Me.ComboBox_Estimated.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Estimated.Enabled = False
        Me.ComboBox_Estimated.Items.AddRange(New Object() {"Less than 12 kW", "12 kW to 250 kW", "More than 250 kW"})
        Me.ComboBox_Estimated.Location = New System.Drawing.Point(330, 100)
        Me.ComboBox_Estimated.Name = "ComboBox_Estimated"
        Me.ComboBox_Estimated.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_Estimated.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Has an air conditioning inspection been commissioned?"
        '
        'ComboBox_Inspection
        '
        Me.ComboBox_Inspection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Inspection.Enabled = False
        Me.ComboBox_Inspection.Items.AddRange(New Object() {"Yes", "No", "Don't know", "Not applicable"})
        Me.ComboBox_Inspection.Location = New System.Drawing.Point(330, 135)
        Me.ComboBox_Inspection.Name = "ComboBox_Inspection"
        Me.ComboBox_Inspection.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_Inspection.TabIndex = 8
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(12, 544)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(824, 74)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Comments"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 13)
        Me.Label11.TabIndex = 0
        '
        'dec_AC_Survey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(800, 600)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(868, 633)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dec_AC_Survey"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "E2i10"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_ACPresent As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_kW As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_Unknown As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Estimated As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Inspection As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Next As CustContLib.StateButton
End Class
