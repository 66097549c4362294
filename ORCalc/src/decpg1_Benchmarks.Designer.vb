<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class decpg1_Benchmarks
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
        Me.ComboBox_B1 = New System.Windows.Forms.ComboBox
        Me.CheckedListBox_B1 = New System.Windows.Forms.CheckedListBox
        Me.Label_B2 = New System.Windows.Forms.Label
        Me.ComboBox_B2 = New System.Windows.Forms.ComboBox
        Me.CheckedListBox_B2 = New System.Windows.Forms.CheckedListBox
        Me.Label_B3 = New System.Windows.Forms.Label
        Me.ComboBox_B3 = New System.Windows.Forms.ComboBox
        Me.CheckedListBox_B3 = New System.Windows.Forms.CheckedListBox
        Me.Label_B4 = New System.Windows.Forms.Label
        Me.ComboBox_B4 = New System.Windows.Forms.ComboBox
        Me.CheckedListBox_B4 = New System.Windows.Forms.CheckedListBox
        Me.Label_B5 = New System.Windows.Forms.Label
        Me.ComboBox_B5 = New System.Windows.Forms.ComboBox
        Me.CheckedListBox_B5 = New System.Windows.Forms.CheckedListBox
        Me.Label_Main = New System.Windows.Forms.Label
        Me.ComboBox_Main = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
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
        Me.GroupBox2.Controls.Add(Me.ComboBox_B1)
        Me.GroupBox2.Controls.Add(Me.CheckedListBox_B1)
        Me.GroupBox2.Controls.Add(Me.Label_B2)
        Me.GroupBox2.Controls.Add(Me.ComboBox_B2)
        Me.GroupBox2.Controls.Add(Me.CheckedListBox_B2)
        Me.GroupBox2.Controls.Add(Me.Label_B3)
        Me.GroupBox2.Controls.Add(Me.ComboBox_B3)
        Me.GroupBox2.Controls.Add(Me.CheckedListBox_B3)
        Me.GroupBox2.Controls.Add(Me.Label_B4)
        Me.GroupBox2.Controls.Add(Me.ComboBox_B4)
        Me.GroupBox2.Controls.Add(Me.CheckedListBox_B4)
        Me.GroupBox2.Controls.Add(Me.Label_B5)
        Me.GroupBox2.Controls.Add(Me.ComboBox_B5)
        Me.GroupBox2.Controls.Add(Me.CheckedListBox_B5)
        Me.GroupBox2.Controls.Add(Me.Label_Main)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Main)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(750, 500)
        Me.GroupBox2.TabIndex = 51
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Benchmark Categories"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(120, 25)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(126, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Benchmark Category"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(420, 25)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Building Types"
        '
        'Label_B1
        '
        Me.Label_B1.AutoSize = True
        Me.Label_B1.Location = New System.Drawing.Point(15, 48)
        Me.Label_B1.Name = "Label_B1"
        Me.Label_B1.Size = New System.Drawing.Size(73, 13)
        Me.Label_B1.TabIndex = 2
        Me.Label_B1.Text = "Benchmark 1:"
        '
        'ComboBox_B1
        '
        Me.ComboBox_B1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_B1.Location = New System.Drawing.Point(120, 45)
        Me.ComboBox_B1.Name = "ComboBox_B1"
        Me.ComboBox_B1.Size = New System.Drawing.Size(280, 21)
        Me.ComboBox_B1.TabIndex = 3
        '
        'CheckedListBox_B1
        '
        Me.CheckedListBox_B1.CheckOnClick = True
        Me.CheckedListBox_B1.Location = New System.Drawing.Point(420, 45)
        Me.CheckedListBox_B1.Name = "CheckedListBox_B1"
        Me.CheckedListBox_B1.Size = New System.Drawing.Size(310, 64)
        Me.CheckedListBox_B1.TabIndex = 4
        '
        'Label_B2
        '
        Me.Label_B2.AutoSize = True
        Me.Label_B2.Location = New System.Drawing.Point(15, 128)
        Me.Label_B2.Name = "Label_B2"
        Me.Label_B2.Size = New System.Drawing.Size(73, 13)
        Me.Label_B2.TabIndex = 5
        Me.Label_B2.Text = "Benchmark 2:"
        '
        'ComboBox_B2
        '
        Me.ComboBox_B2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_B2.Location = New System.Drawing.Point(120, 125)
        Me.ComboBox_B2.Name = "ComboBox_B2"
        Me.ComboBox_B2.Size = New System.Drawing.Size(280, 21)
        Me.ComboBox_B2.TabIndex = 6
        '
        'CheckedListBox_B2
        '
        Me.CheckedListBox_B2.CheckOnClick = True
        Me.CheckedListBox_B2.Location = New System.Drawing.Point(420, 125)
        Me.CheckedListBox_B2.Name = "CheckedListBox_B2"
        Me.CheckedListBox_B2.Size = New System.Drawing.Size(310, 64)
        Me.CheckedListBox_B2.TabIndex = 7
        '
        'Label_B3
        '
        Me.Label_B3.AutoSize = True
        Me.Label_B3.Location = New System.Drawing.Point(15, 208)
        Me.Label_B3.Name = "Label_B3"
        Me.Label_B3.Size = New System.Drawing.Size(73, 13)
        Me.Label_B3.TabIndex = 8
        Me.Label_B3.Text = "Benchmark 3:"
        '
        'ComboBox_B3
        '
        Me.ComboBox_B3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_B3.Location = New System.Drawing.Point(120, 205)
        Me.ComboBox_B3.Name = "ComboBox_B3"
        Me.ComboBox_B3.Size = New System.Drawing.Size(280, 21)
        Me.ComboBox_B3.TabIndex = 9
        '
        'CheckedListBox_B3
        '
        Me.CheckedListBox_B3.CheckOnClick = True
        Me.CheckedListBox_B3.Location = New System.Drawing.Point(420, 205)
        Me.CheckedListBox_B3.Name = "CheckedListBox_B3"
        Me.CheckedListBox_B3.Size = New System.Drawing.Size(310, 64)
        Me.CheckedListBox_B3.TabIndex = 10
        '
        'Label_B4
        '
        Me.Label_B4.AutoSize = True
        Me.Label_B4.Location = New System.Drawing.Point(15, 288)
        Me.Label_B4.Name = "Label_B4"
        Me.Label_B4.Size = New System.Drawing.Size(73, 13)
        Me.Label_B4.TabIndex = 11
        Me.Label_B4.Text = "Benchmark 4:"
        '
        'ComboBox_B4
        '
        Me.ComboBox_B4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_B4.Location = New System.Drawing.Point(120, 285)
        Me.ComboBox_B4.Name = "ComboBox_B4"
        Me.ComboBox_B4.Size = New System.Drawing.Size(280, 21)
        Me.ComboBox_B4.TabIndex = 12
        '
        'CheckedListBox_B4
        '
        Me.CheckedListBox_B4.CheckOnClick = True
        Me.CheckedListBox_B4.Location = New System.Drawing.Point(420, 285)
        Me.CheckedListBox_B4.Name = "CheckedListBox_B4"
        Me.CheckedListBox_B4.Size = New System.Drawing.Size(310, 64)
        Me.CheckedListBox_B4.TabIndex = 13
        '
        'Label_B5
        '
        Me.Label_B5.AutoSize = True
        Me.Label_B5.Location = New System.Drawing.Point(15, 368)
        Me.Label_B5.Name = "Label_B5"
        Me.Label_B5.Size = New System.Drawing.Size(73, 13)
        Me.Label_B5.TabIndex = 14
        Me.Label_B5.Text = "Benchmark 5:"
        '
        'ComboBox_B5
        '
        Me.ComboBox_B5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_B5.Location = New System.Drawing.Point(120, 365)
        Me.ComboBox_B5.Name = "ComboBox_B5"
        Me.ComboBox_B5.Size = New System.Drawing.Size(280, 21)
        Me.ComboBox_B5.TabIndex = 15
        '
        'CheckedListBox_B5
        '
        Me.CheckedListBox_B5.CheckOnClick = True
        Me.CheckedListBox_B5.Location = New System.Drawing.Point(420, 365)
        Me.CheckedListBox_B5.Name = "CheckedListBox_B5"
        Me.CheckedListBox_B5.Size = New System.Drawing.Size(310, 64)
        Me.CheckedListBox_B5.TabIndex = 16
        '
        'Label_Main
        '
        Me.Label_Main.AutoSize = True
        Me.Label_Main.Location = New System.Drawing.Point(15, 458)
        Me.Label_Main.Name = "Label_Main"
        Me.Label_Main.Size = New System.Drawing.Size(88, 13)
        Me.Label_Main.TabIndex = 20
        Me.Label_Main.Text = "Main Benchmark:"
        '
        'ComboBox_Main
        '
        Me.ComboBox_Main.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Main.Location = New System.Drawing.Point(120, 455)
        Me.ComboBox_Main.Name = "ComboBox_Main"
        Me.ComboBox_Main.Size = New System.Drawing.Size(280, 21)
        Me.ComboBox_Main.TabIndex = 21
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
        'decpg1_Benchmarks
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
        Me.Name = "decpg1_Benchmarks"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "E2i1"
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
    Friend WithEvents Label_B1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_B1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckedListBox_B1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label_B2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_B2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckedListBox_B2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label_B3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_B3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckedListBox_B3 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label_B4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_B4 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckedListBox_B4 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label_B5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_B5 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckedListBox_B5 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label_Main As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Main As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Next As CustContLib.StateButton
End Class
