<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class decpg4b_Occupancy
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
        Me.Label_B1 = New System.Windows.Forms.Label
        Me.ComboBox_Occ1 = New System.Windows.Forms.ComboBox
        Me.TextBox_Hours1 = New System.Windows.Forms.TextBox
        Me.Label_Range1 = New System.Windows.Forms.Label
        Me.Label_B2 = New System.Windows.Forms.Label
        Me.ComboBox_Occ2 = New System.Windows.Forms.ComboBox
        Me.TextBox_Hours2 = New System.Windows.Forms.TextBox
        Me.Label_Range2 = New System.Windows.Forms.Label
        Me.Label_B3 = New System.Windows.Forms.Label
        Me.ComboBox_Occ3 = New System.Windows.Forms.ComboBox
        Me.TextBox_Hours3 = New System.Windows.Forms.TextBox
        Me.Label_Range3 = New System.Windows.Forms.Label
        Me.Label_B4 = New System.Windows.Forms.Label
        Me.ComboBox_Occ4 = New System.Windows.Forms.ComboBox
        Me.TextBox_Hours4 = New System.Windows.Forms.TextBox
        Me.Label_Range4 = New System.Windows.Forms.Label
        Me.Label_B5 = New System.Windows.Forms.Label
        Me.ComboBox_Occ5 = New System.Windows.Forms.ComboBox
        Me.TextBox_Hours5 = New System.Windows.Forms.TextBox
        Me.Label_Range5 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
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
        Me.GroupBox2.Controls.Add(Me.Label_B1)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Occ1)
        Me.GroupBox2.Controls.Add(Me.TextBox_Hours1)
        Me.GroupBox2.Controls.Add(Me.Label_Range1)
        Me.GroupBox2.Controls.Add(Me.Label_B2)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Occ2)
        Me.GroupBox2.Controls.Add(Me.TextBox_Hours2)
        Me.GroupBox2.Controls.Add(Me.Label_Range2)
        Me.GroupBox2.Controls.Add(Me.Label_B3)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Occ3)
        Me.GroupBox2.Controls.Add(Me.TextBox_Hours3)
        Me.GroupBox2.Controls.Add(Me.Label_Range3)
        Me.GroupBox2.Controls.Add(Me.Label_B4)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Occ4)
        Me.GroupBox2.Controls.Add(Me.TextBox_Hours4)
        Me.GroupBox2.Controls.Add(Me.Label_Range4)
        Me.GroupBox2.Controls.Add(Me.Label_B5)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Occ5)
        Me.GroupBox2.Controls.Add(Me.TextBox_Hours5)
        Me.GroupBox2.Controls.Add(Me.Label_Range5)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(750, 230)
        Me.GroupBox2.TabIndex = 51
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Occupancy"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 25)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 13)
        Me.Label13.Text = "Benchmark"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(260, 25)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 13)
        Me.Label15.Text = "Occupancy"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(440, 25)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 13)
        Me.Label16.Text = "Hours per Year"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(560, 25)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.Text = "Allowed Hours"
        '
        'Label_B1
        '
        Me.Label_B1.AutoSize = True
        Me.Label_B1.Location = New System.Drawing.Point(15, 48)
        Me.Label_B1.Name = "Label_B1"
        Me.Label_B1.Size = New System.Drawing.Size(0, 13)
        '
        'ComboBox_Occ1
        '
        Me.ComboBox_Occ1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Occ1.Items.AddRange(New Object() {"Standard Occupancy", "Extended Occupancy"})
        Me.ComboBox_Occ1.Location = New System.Drawing.Point(260, 45)
        Me.ComboBox_Occ1.Name = "ComboBox_Occ1"
        Me.ComboBox_Occ1.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_Occ1.TabIndex = 2
        '
        'TextBox_Hours1
        '
        Me.TextBox_Hours1.Enabled = False
        Me.TextBox_Hours1.Location = New System.Drawing.Point(440, 45)
        Me.TextBox_Hours1.Name = "TextBox_Hours1"
        Me.TextBox_Hours1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Hours1.TabIndex = 3
        '
        'Label_Range1
        '
        Me.Label_Range1.AutoSize = True
        Me.Label_Range1.Location = New System.Drawing.Point(560, 48)
        Me.Label_Range1.Name = "Label_Range1"
        Me.Label_Range1.Size = New System.Drawing.Size(0, 13)
        '
        'Label_B2
        '
        Me.Label_B2.AutoSize = True
        Me.Label_B2.Location = New System.Drawing.Point(15, 83)
        Me.Label_B2.Name = "Label_B2"
        Me.Label_B2.Size = New System.Drawing.Size(0, 13)
        '
        'ComboBox_Occ2
        '
        Me.ComboBox_Occ2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Occ2.Items.AddRange(New Object() {"Standard Occupancy", "Extended Occupancy"})
        Me.ComboBox_Occ2.Location = New System.Drawing.Point(260, 80)
        Me.ComboBox_Occ2.Name = "ComboBox_Occ2"
        Me.ComboBox_Occ2.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_Occ2.TabIndex = 4
        '
        'TextBox_Hours2
        '
        Me.TextBox_Hours2.Enabled = False
        Me.TextBox_Hours2.Location = New System.Drawing.Point(440, 80)
        Me.TextBox_Hours2.Name = "TextBox_Hours2"
        Me.TextBox_Hours2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Hours2.TabIndex = 5
        '
        'Label_Range2
        '
        Me.Label_Range2.AutoSize = True
        Me.Label_Range2.Location = New System.Drawing.Point(560, 83)
        Me.Label_Range2.Name = "Label_Range2"
        Me.Label_Range2.Size = New System.Drawing.Size(0, 13)
        '
        'Label_B3
        '
        Me.Label_B3.AutoSize = True
        Me.Label_B3.Location = New System.Drawing.Point(15, 118)
        Me.Label_B3.Name = "Label_B3"
        Me.Label_B3.Size = New System.Drawing.Size(0, 13)
        '
        'ComboBox_Occ3
        '
        Me.ComboBox_Occ3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Occ3.Items.AddRange(New Object() {"Standard Occupancy", "Extended Occupancy"})
        Me.ComboBox_Occ3.Location = New System.Drawing.Point(260, 115)
        Me.ComboBox_Occ3.Name = "ComboBox_Occ3"
        Me.ComboBox_Occ3.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_Occ3.TabIndex = 6
        '
        'TextBox_Hours3
        '
        Me.TextBox_Hours3.Enabled = False
        Me.TextBox_Hours3.Location = New System.Drawing.Point(440, 115)
        Me.TextBox_Hours3.Name = "TextBox_Hours3"
        Me.TextBox_Hours3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Hours3.TabIndex = 7
        '
        'Label_Range3
        '
        Me.Label_Range3.AutoSize = True
        Me.Label_Range3.Location = New System.Drawing.Point(560, 118)
        Me.Label_Range3.Name = "Label_Range3"
        Me.Label_Range3.Size = New System.Drawing.Size(0, 13)
        '
        'Label_B4
        '
        Me.Label_B4.AutoSize = True
        Me.Label_B4.Location = New System.Drawing.Point(15, 153)
        Me.Label_B4.Name = "Label_B4"
        Me.Label_B4.Size = New System.Drawing.Size(0, 13)
        '
        'ComboBox_Occ4
        '
        Me.ComboBox_Occ4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Occ4.Items.AddRange(New Object() {"Standard Occupancy", "Extended Occupancy"})
        Me.ComboBox_Occ4.Location = New System.Drawing.Point(260, 150)
        Me.ComboBox_Occ4.Name = "ComboBox_Occ4"
        Me.ComboBox_Occ4.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_Occ4.TabIndex = 8
        '
        'TextBox_Hours4
        '
        Me.TextBox_Hours4.Enabled = False
        Me.TextBox_Hours4.Location = New System.Drawing.Point(440, 150)
        Me.TextBox_Hours4.Name = "TextBox_Hours4"
        Me.TextBox_Hours4.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Hours4.TabIndex = 9
        '
        'Label_Range4
        '
        Me.Label_Range4.AutoSize = True
        Me.Label_Range4.Location = New System.Drawing.Point(560, 153)
        Me.Label_Range4.Name = "Label_Range4"
        Me.Label_Range4.Size = New System.Drawing.Size(0, 13)
        '
        'Label_B5
        '
        Me.Label_B5.AutoSize = True
        Me.Label_B5.Location = New System.Drawing.Point(15, 188)
        Me.Label_B5.Name = "Label_B5"
        Me.Label_B5.Size = New System.Drawing.Size(0, 13)
        '
        'ComboBox_Occ5
        '
        Me.ComboBox_Occ5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Occ5.Items.AddRange(New Object() {"Standard Occupancy", "Extended Occupancy"})
        Me.ComboBox_Occ5.Location = New System.Drawing.Point(260, 185)
        Me.ComboBox_Occ5.Name = "ComboBox_Occ5"
        Me.ComboBox_Occ5.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_Occ5.TabIndex = 10
        '
        'TextBox_Hours5
        '
        Me.TextBox_Hours5.Enabled = False
        Me.TextBox_Hours5.Location = New System.Drawing.Point(440, 185)
        Me.TextBox_Hours5.Name = "TextBox_Hours5"
        Me.TextBox_Hours5.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Hours5.TabIndex = 11
        '
        'Label_Range5
        '
        Me.Label_Range5.AutoSize = True
        Me.Label_Range5.Location = New System.Drawing.Point(560, 188)
        Me.Label_Range5.Name = "Label_Range5"
        Me.Label_Range5.Size = New System.Drawing.Size(0, 13)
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
        'decpg4b_Occupancy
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
        Me.Name = "decpg4b_Occupancy"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "E2i4b"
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
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_B1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Occ1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Hours1 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Range1 As System.Windows.Forms.Label
    Friend WithEvents Label_B2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Occ2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Hours2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Range2 As System.Windows.Forms.Label
    Friend WithEvents Label_B3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Occ3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Hours3 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Range3 As System.Windows.Forms.Label
    Friend WithEvents Label_B4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Occ4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Hours4 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Range4 As System.Windows.Forms.Label
    Friend WithEvents Label_B5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Occ5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Hours5 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Range5 As System.Windows.Forms.Label
    Friend WithEvents Button_Next As CustContLib.StateButton
End Class
