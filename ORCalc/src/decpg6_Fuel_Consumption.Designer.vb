<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class decpg6_Fuel_Consumption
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
        Me.CalPopUP = New CustContLib.CalendarPopUP
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.FuelDataEntry1 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry2 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry3 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry4 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry5 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry6 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry7 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry8 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry9 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry10 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry11 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry12 = New CustContLib.FuelDataEntry
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox_OtherName = New System.Windows.Forms.TextBox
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
        Me.Panel7.Controls.Add(Me.CalPopUP)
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
        'CalPopUP
        '
        Me.CalPopUP.Location = New System.Drawing.Point(590, 45)
        Me.CalPopUP.Name = "CalPopUP"
        Me.CalPopUP.Size = New System.Drawing.Size(238, 196)
        Me.CalPopUP.TabIndex = 52
        Me.CalPopUP.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry1)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry2)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry3)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry4)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry5)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry6)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry7)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry8)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry9)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry10)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry11)
        Me.GroupBox2.Controls.Add(Me.FuelDataEntry12)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBox_OtherName)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(570, 525)
        Me.GroupBox2.TabIndex = 51
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Fuel Consumption"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(425, 32)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.Text = "Estimate?"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(340, 24)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 26)
        Me.Label16.Text = "End " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Date:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(233, 24)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 26)
        Me.Label15.Text = "Start " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Date:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(130, 24)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 26)
        Me.Label5.Text = "Consumption " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(kWh):"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(40, 32)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.Text = "Fuel Type"
        '
        'FuelDataEntry1
        '
        Me.FuelDataEntry1.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry1.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry1.LabelText = "Electricity"
        Me.FuelDataEntry1.Location = New System.Drawing.Point(15, 50)
        Me.FuelDataEntry1.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry1.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry1.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry1.Name = "FuelDataEntry1"
        Me.FuelDataEntry1.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry1.TabIndex = 0
        Me.FuelDataEntry1.TextBoxText = ""
        '
        'FuelDataEntry2
        '
        Me.FuelDataEntry2.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry2.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry2.LabelText = "Natural Gas"
        Me.FuelDataEntry2.Location = New System.Drawing.Point(15, 86)
        Me.FuelDataEntry2.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry2.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry2.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry2.Name = "FuelDataEntry2"
        Me.FuelDataEntry2.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry2.TabIndex = 1
        Me.FuelDataEntry2.TextBoxText = ""
        '
        'FuelDataEntry3
        '
        Me.FuelDataEntry3.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry3.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry3.LabelText = "LPG"
        Me.FuelDataEntry3.Location = New System.Drawing.Point(15, 122)
        Me.FuelDataEntry3.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry3.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry3.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry3.Name = "FuelDataEntry3"
        Me.FuelDataEntry3.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry3.TabIndex = 2
        Me.FuelDataEntry3.TextBoxText = ""
        '
        'FuelDataEntry4
        '
        Me.FuelDataEntry4.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry4.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry4.LabelText = "Biogas"
        Me.FuelDataEntry4.Location = New System.Drawing.Point(15, 158)
        Me.FuelDataEntry4.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry4.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry4.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry4.Name = "FuelDataEntry4"
        Me.FuelDataEntry4.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry4.TabIndex = 3
        Me.FuelDataEntry4.TextBoxText = ""
        '
        'FuelDataEntry5
        '
        Me.FuelDataEntry5.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry5.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry5.LabelText = "Oil"
        Me.FuelDataEntry5.Location = New System.Drawing.Point(15, 194)
        Me.FuelDataEntry5.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry5.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry5.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry5.Name = "FuelDataEntry5"
        Me.FuelDataEntry5.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry5.TabIndex = 4
        Me.FuelDataEntry5.TextBoxText = ""
        '
        'FuelDataEntry6
        '
        Me.FuelDataEntry6.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry6.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry6.LabelText = "Coal"
        Me.FuelDataEntry6.Location = New System.Drawing.Point(15, 230)
        Me.FuelDataEntry6.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry6.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry6.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry6.Name = "FuelDataEntry6"
        Me.FuelDataEntry6.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry6.TabIndex = 5
        Me.FuelDataEntry6.TextBoxText = ""
        '
        'FuelDataEntry7
        '
        Me.FuelDataEntry7.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry7.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry7.LabelText = "Anthracite"
        Me.FuelDataEntry7.Location = New System.Drawing.Point(15, 266)
        Me.FuelDataEntry7.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry7.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry7.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry7.Name = "FuelDataEntry7"
        Me.FuelDataEntry7.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry7.TabIndex = 6
        Me.FuelDataEntry7.TextBoxText = ""
        '
        'FuelDataEntry8
        '
        Me.FuelDataEntry8.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry8.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry8.LabelText = "Smokeless Fuel"
        Me.FuelDataEntry8.Location = New System.Drawing.Point(15, 302)
        Me.FuelDataEntry8.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry8.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry8.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry8.Name = "FuelDataEntry8"
        Me.FuelDataEntry8.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry8.TabIndex = 7
        Me.FuelDataEntry8.TextBoxText = ""
        '
        'FuelDataEntry9
        '
        Me.FuelDataEntry9.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry9.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry9.LabelText = "Biomass"
        Me.FuelDataEntry9.Location = New System.Drawing.Point(15, 338)
        Me.FuelDataEntry9.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry9.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry9.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry9.Name = "FuelDataEntry9"
        Me.FuelDataEntry9.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry9.TabIndex = 8
        Me.FuelDataEntry9.TextBoxText = ""
        '
        'FuelDataEntry10
        '
        Me.FuelDataEntry10.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry10.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry10.LabelText = "Other"
        Me.FuelDataEntry10.Location = New System.Drawing.Point(15, 374)
        Me.FuelDataEntry10.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry10.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry10.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry10.Name = "FuelDataEntry10"
        Me.FuelDataEntry10.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry10.TabIndex = 9
        Me.FuelDataEntry10.TextBoxText = ""
        '
        'FuelDataEntry11
        '
        Me.FuelDataEntry11.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry11.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry11.LabelText = "District Heating"
        Me.FuelDataEntry11.Location = New System.Drawing.Point(15, 410)
        Me.FuelDataEntry11.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry11.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry11.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry11.Name = "FuelDataEntry11"
        Me.FuelDataEntry11.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry11.TabIndex = 10
        Me.FuelDataEntry11.TextBoxText = ""
        '
        'FuelDataEntry12
        '
        Me.FuelDataEntry12.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry12.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry12.LabelText = "District Cooling"
        Me.FuelDataEntry12.Location = New System.Drawing.Point(15, 446)
        Me.FuelDataEntry12.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry12.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry12.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry12.Name = "FuelDataEntry12"
        Me.FuelDataEntry12.Size = New System.Drawing.Size(540, 36)
        Me.FuelDataEntry12.TabIndex = 11
        Me.FuelDataEntry12.TextBoxText = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 495)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Name of 'Other' fuel:"
        '
        'TextBox_OtherName
        '
        Me.TextBox_OtherName.Location = New System.Drawing.Point(130, 492)
        Me.TextBox_OtherName.Name = "TextBox_OtherName"
        Me.TextBox_OtherName.Size = New System.Drawing.Size(200, 20)
        Me.TextBox_OtherName.TabIndex = 13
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
        'decpg6_Fuel_Consumption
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
        Me.Name = "decpg6_Fuel_Consumption"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "E2i6"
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_OtherName As System.Windows.Forms.TextBox
    Friend WithEvents FuelDataEntry1 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry2 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry3 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry4 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry5 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry6 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry7 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry8 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry9 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry10 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry11 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry12 As CustContLib.FuelDataEntry
    Friend WithEvents CalPopUP As CustContLib.CalendarPopUP
    Friend WithEvents Button_Next As CustContLib.StateButton
End Class
