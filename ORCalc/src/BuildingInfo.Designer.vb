<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuildingInfo
    Inherits ORCalc.MyForm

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
        Me.Button_Next = New CustContLib.StateButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox_PropertyType = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox_TUFA = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox_Service1 = New System.Windows.Forms.ComboBox
        Me.TextBox_Qty1 = New System.Windows.Forms.TextBox
        Me.ComboBox_Service2 = New System.Windows.Forms.ComboBox
        Me.TextBox_Qty2 = New System.Windows.Forms.TextBox
        Me.ComboBox_Service3 = New System.Windows.Forms.ComboBox
        Me.TextBox_Qty3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox_OSRUsed = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox_ARSpecialsArea = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBox_Heritage = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBox_Inspection = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.DateTimePicker_ARInspection = New System.Windows.Forms.DateTimePicker
        Me.Panel7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BackgroundImage = My.Resources.Resources.background
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.Button_Next)
        Me.Panel7.Controls.Add(Me.GroupBox1)
        Me.Panel7.Controls.Add(Me.GroupBox2)
        Me.Panel7.Location = New System.Drawing.Point(6, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(850, 630)
        Me.Panel7.TabIndex = 14
        '
        'Button_Next
        '
        Me.Button_Next.DefaultImgage = My.Resources.Resources.GoLtrHS
        Me.Button_Next.DisabledImage = My.Resources.Resources.WarningHS
        Me.Button_Next.Image = My.Resources.Resources.GoLtrHS
        Me.Button_Next.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Next.Location = New System.Drawing.Point(775, 10)
        Me.Button_Next.Name = "Button_Next"
        Me.Button_Next.Size = New System.Drawing.Size(65, 25)
        Me.Button_Next.TabIndex = 40
        Me.Button_Next.Text = "Next"
        Me.Button_Next.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Next.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox_PropertyType)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox_TUFA)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Service1)
        Me.GroupBox1.Controls.Add(Me.TextBox_Qty1)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Service2)
        Me.GroupBox1.Controls.Add(Me.TextBox_Qty2)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Service3)
        Me.GroupBox1.Controls.Add(Me.TextBox_Qty3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox_OSRUsed)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox_ARSpecialsArea)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(740, 320)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Building Information"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Property type:"
        '
        'TextBox_PropertyType
        '
        Me.TextBox_PropertyType.Location = New System.Drawing.Point(200, 25)
        Me.TextBox_PropertyType.Name = "TextBox_PropertyType"
        Me.TextBox_PropertyType.Size = New System.Drawing.Size(520, 20)
        Me.TextBox_PropertyType.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Total useful floor area (m²):"
        '
        'TextBox_TUFA
        '
        Me.TextBox_TUFA.Location = New System.Drawing.Point(200, 55)
        Me.TextBox_TUFA.Name = "TextBox_TUFA"
        Me.TextBox_TUFA.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_TUFA.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Site services:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(420, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Annual use (kWh):"
        '
        'ComboBox_Service1
        '
        Me.ComboBox_Service1.Location = New System.Drawing.Point(200, 87)
        Me.ComboBox_Service1.Name = "ComboBox_Service1"
        Me.ComboBox_Service1.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox_Service1.TabIndex = 3
        '
        'TextBox_Qty1
        '
        Me.TextBox_Qty1.Location = New System.Drawing.Point(420, 87)
        Me.TextBox_Qty1.Name = "TextBox_Qty1"
        Me.TextBox_Qty1.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_Qty1.TabIndex = 4
        '
        'ComboBox_Service2
        '
        Me.ComboBox_Service2.Location = New System.Drawing.Point(200, 114)
        Me.ComboBox_Service2.Name = "ComboBox_Service2"
        Me.ComboBox_Service2.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox_Service2.TabIndex = 5
        '
        'TextBox_Qty2
        '
        Me.TextBox_Qty2.Location = New System.Drawing.Point(420, 114)
        Me.TextBox_Qty2.Name = "TextBox_Qty2"
        Me.TextBox_Qty2.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_Qty2.TabIndex = 6
        '
        'ComboBox_Service3
        '
        Me.ComboBox_Service3.Location = New System.Drawing.Point(200, 141)
        Me.ComboBox_Service3.Name = "ComboBox_Service3"
        Me.ComboBox_Service3.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox_Service3.TabIndex = 7
        '
        'TextBox_Qty3
        '
        Me.TextBox_Qty3.Location = New System.Drawing.Point(420, 141)
        Me.TextBox_Qty3.Name = "TextBox_Qty3"
        Me.TextBox_Qty3.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_Qty3.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Renewable energy sources:"
        '
        'TextBox_OSRUsed
        '
        Me.TextBox_OSRUsed.Location = New System.Drawing.Point(200, 175)
        Me.TextBox_OSRUsed.Multiline = True
        Me.TextBox_OSRUsed.Name = "TextBox_OSRUsed"
        Me.TextBox_OSRUsed.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_OSRUsed.Size = New System.Drawing.Size(520, 60)
        Me.TextBox_OSRUsed.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Special energy uses:"
        '
        'TextBox_ARSpecialsArea
        '
        Me.TextBox_ARSpecialsArea.Location = New System.Drawing.Point(200, 245)
        Me.TextBox_ARSpecialsArea.Multiline = True
        Me.TextBox_ARSpecialsArea.Name = "TextBox_ARSpecialsArea"
        Me.TextBox_ARSpecialsArea.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_ARSpecialsArea.Size = New System.Drawing.Size(520, 60)
        Me.TextBox_ARSpecialsArea.TabIndex = 10
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Heritage)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Inspection)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.DateTimePicker_ARInspection)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 340)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(740, 120)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Advisory Report Inspection"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Heritage site:"
        '
        'ComboBox_Heritage
        '
        Me.ComboBox_Heritage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Heritage.Items.AddRange(New Object() {"Yes", "No"})
        Me.ComboBox_Heritage.Location = New System.Drawing.Point(200, 25)
        Me.ComboBox_Heritage.Name = "ComboBox_Heritage"
        Me.ComboBox_Heritage.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_Heritage.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Inspection type:"
        '
        'ComboBox_Inspection
        '
        Me.ComboBox_Inspection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Inspection.Items.AddRange(New Object() {"Physical", "Remote"})
        Me.ComboBox_Inspection.Location = New System.Drawing.Point(200, 55)
        Me.ComboBox_Inspection.Name = "ComboBox_Inspection"
        Me.ComboBox_Inspection.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox_Inspection.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Inspection date:"
        '
        'DateTimePicker_ARInspection
        '
        Me.DateTimePicker_ARInspection.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker_ARInspection.Location = New System.Drawing.Point(200, 85)
        Me.DateTimePicker_ARInspection.Name = "DateTimePicker_ARInspection"
        Me.DateTimePicker_ARInspection.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePicker_ARInspection.TabIndex = 14
        '
        'BuildingInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(800, 600)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(955, 655)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "BuildingInfo"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "E3i1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button_Next As CustContLib.StateButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_PropertyType As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_TUFA As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Service1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Qty1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Service2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Qty2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Service3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Qty3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_OSRUsed As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox_ARSpecialsArea As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Heritage As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Inspection As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker_ARInspection As System.Windows.Forms.DateTimePicker
End Class
