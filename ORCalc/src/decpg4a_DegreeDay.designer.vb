Partial Class decpg4a_DegreeDay
    Inherits ORCalc.MyForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(decpg4a_DegreeDay))
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Button_Next = New CustContLib.StateButton
        Me.TextBox_LDD = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox_DD_Region = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.TextBox62 = New System.Windows.Forms.TextBox
        Me.TextBox66 = New System.Windows.Forms.TextBox
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.TextBox58 = New System.Windows.Forms.TextBox
        Me.TextBox59 = New System.Windows.Forms.TextBox
        Me.TextBox60 = New System.Windows.Forms.TextBox
        Me.TextBox61 = New System.Windows.Forms.TextBox
        Me.TextBox63 = New System.Windows.Forms.TextBox
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.TextBox70 = New System.Windows.Forms.TextBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.TextBox67 = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel7
        '
        Me.Panel7.BackgroundImage = My.Resources.Resources.background
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.Button_Next)
        Me.Panel7.Controls.Add(Me.TextBox_LDD)
        Me.Panel7.Controls.Add(Me.Label8)
        Me.Panel7.Controls.Add(Me.Label12)
        Me.Panel7.Controls.Add(Me.TextBox_DD_Region)
        Me.Panel7.Controls.Add(Me.TabControl1)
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
        Me.Button_Next.Image = My.Resources.Resources.GoLtrHS
        Me.Button_Next.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Next.Location = New System.Drawing.Point(771, 10)
        Me.Button_Next.Name = "Button_Next"
        Me.Button_Next.Size = New System.Drawing.Size(65, 25)
        Me.Button_Next.TabIndex = 50
        Me.Button_Next.Text = "Next"
        Me.Button_Next.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Next.UseVisualStyleBackColor = True
        '
        'TextBox_LDD
        '
        Me.TextBox_LDD.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_LDD.Enabled = False
        Me.TextBox_LDD.Location = New System.Drawing.Point(354, 491)
        Me.TextBox_LDD.Name = "TextBox_LDD"
        Me.TextBox_LDD.ReadOnly = True
        Me.TextBox_LDD.Size = New System.Drawing.Size(75, 20)
        Me.TextBox_LDD.TabIndex = 49
        Me.TextBox_LDD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(278, 494)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Degree days:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(33, 494)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Degree Day Region:"
        '
        'TextBox_DD_Region
        '
        Me.TextBox_DD_Region.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_DD_Region.Enabled = False
        Me.TextBox_DD_Region.Location = New System.Drawing.Point(143, 491)
        Me.TextBox_DD_Region.Name = "TextBox_DD_Region"
        Me.TextBox_DD_Region.ReadOnly = True
        Me.TextBox_DD_Region.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_DD_Region.TabIndex = 20
        Me.TextBox_DD_Region.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(10, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(471, 475)
        Me.TabControl1.TabIndex = 27
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(463, 449)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Benchmark 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(13, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(436, 300)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "****"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.10838!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.89163!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox5, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox6, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox8, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox9, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox7, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox10, 1, 9)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(15, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(407, 271)
        Me.TableLayoutPanel1.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 244)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(301, 26)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Representative Multiplier"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 217)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(301, 26)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Approved Secondary Metric"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(301, 26)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Percent Of Electricity Benchmark Pro-Rated To Index"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 82)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(301, 26)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Typical Non-Electricity CO2 Density"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(301, 26)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Typical Non-Electricity Energy Density"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(301, 26)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Typical Electricity CO2 Density"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(301, 26)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Typical Total CO2 Density"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.AcceptsTab = True
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(312, 31)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(91, 20)
        Me.TextBox2.TabIndex = 20
        '
        'TextBox3
        '
        Me.TextBox3.AcceptsReturn = True
        Me.TextBox3.AcceptsTab = True
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(312, 58)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(91, 20)
        Me.TextBox3.TabIndex = 29
        '
        'TextBox4
        '
        Me.TextBox4.AcceptsReturn = True
        Me.TextBox4.AcceptsTab = True
        Me.TextBox4.Enabled = False
        Me.TextBox4.Location = New System.Drawing.Point(312, 85)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(91, 20)
        Me.TextBox4.TabIndex = 30
        '
        'TextBox5
        '
        Me.TextBox5.AcceptsReturn = True
        Me.TextBox5.AcceptsTab = True
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(312, 112)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(91, 20)
        Me.TextBox5.TabIndex = 31
        '
        'Label18
        '
        Me.Label18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 1)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(301, 26)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "Typical Electricity Energy Density"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.AcceptsTab = True
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(312, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(91, 20)
        Me.TextBox1.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(301, 26)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Percent Of Non-Electricity Benchmark Pro-Rated To Index"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(301, 26)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Primary Metric"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox6
        '
        Me.TextBox6.AcceptsReturn = True
        Me.TextBox6.AcceptsTab = True
        Me.TextBox6.Enabled = False
        Me.TextBox6.Location = New System.Drawing.Point(312, 139)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(91, 20)
        Me.TextBox6.TabIndex = 36
        '
        'TextBox8
        '
        Me.TextBox8.AcceptsReturn = True
        Me.TextBox8.AcceptsTab = True
        Me.TextBox8.Enabled = False
        Me.TextBox8.Location = New System.Drawing.Point(312, 193)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(91, 20)
        Me.TextBox8.TabIndex = 39
        '
        'TextBox9
        '
        Me.TextBox9.AcceptsReturn = True
        Me.TextBox9.AcceptsTab = True
        Me.TextBox9.Enabled = False
        Me.TextBox9.Location = New System.Drawing.Point(312, 220)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(91, 20)
        Me.TextBox9.TabIndex = 40
        '
        'TextBox7
        '
        Me.TextBox7.AcceptsReturn = True
        Me.TextBox7.AcceptsTab = True
        Me.TextBox7.Enabled = False
        Me.TextBox7.Location = New System.Drawing.Point(312, 166)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(91, 20)
        Me.TextBox7.TabIndex = 34
        '
        'TextBox10
        '
        Me.TextBox10.AcceptsReturn = True
        Me.TextBox10.AcceptsTab = True
        Me.TextBox10.Enabled = False
        Me.TextBox10.Location = New System.Drawing.Point(312, 247)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(91, 20)
        Me.TextBox10.TabIndex = 42
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(13, 321)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(436, 112)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Degree Day Information"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.10838!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.89163!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label19, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox12, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label21, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox13, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox14, 1, 2)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(15, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(407, 82)
        Me.TableLayoutPanel2.TabIndex = 25
        '
        'Label17
        '
        Me.Label17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(301, 26)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "DD Corrected Non-Electricity CO2 Density"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(301, 26)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "DD Corrected Total CO2 Density"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox12
        '
        Me.TextBox12.AcceptsReturn = True
        Me.TextBox12.AcceptsTab = True
        Me.TextBox12.Enabled = False
        Me.TextBox12.Location = New System.Drawing.Point(312, 4)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(91, 20)
        Me.TextBox12.TabIndex = 33
        Me.TextBox12.Tag = "DDCECO2"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(301, 26)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "DD Corrected Electricity CO2 Density"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox13
        '
        Me.TextBox13.AcceptsReturn = True
        Me.TextBox13.AcceptsTab = True
        Me.TextBox13.Enabled = False
        Me.TextBox13.Location = New System.Drawing.Point(312, 31)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(91, 20)
        Me.TextBox13.TabIndex = 34
        Me.TextBox13.Tag = "DDCNECO2"
        '
        'TextBox14
        '
        Me.TextBox14.AcceptsReturn = True
        Me.TextBox14.AcceptsTab = True
        Me.TextBox14.Enabled = False
        Me.TextBox14.Location = New System.Drawing.Point(312, 58)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(91, 20)
        Me.TextBox14.TabIndex = 35
        Me.TextBox14.Tag = "DDCTCO2"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.TextBox28)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(463, 449)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Benchmark 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(13, 15)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(436, 300)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "****"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.11!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.89!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label13, 0, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Label14, 0, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.Label15, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label16, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label20, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label22, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label23, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label24, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label25, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Label26, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox20, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox24, 1, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox15, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox16, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox17, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox19, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox18, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox21, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox23, 1, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox22, 1, 7)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(15, 19)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 10
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(407, 271)
        Me.TableLayoutPanel3.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 244)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(301, 26)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Representative Multiplier"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 217)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(301, 26)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Approved Secondary Metric"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 136)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(301, 26)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Percent Of Electricity Benchmark Pro-Rated To Index"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(301, 26)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Typical Non-Electricity CO2 Density"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(301, 26)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = "Typical Non-Electricity Energy Density"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 55)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(301, 26)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Typical Electricity CO2 Density"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 109)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(301, 26)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "Typical Total CO2 Density"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(4, 1)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(301, 26)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "Typical Electricity Energy Density"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 163)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(301, 26)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "Percent Of Non-Electricity Benchmark Pro-Rated To Index"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(4, 190)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(301, 26)
        Me.Label26.TabIndex = 37
        Me.Label26.Text = "Primary Metric"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox20
        '
        Me.TextBox20.AcceptsReturn = True
        Me.TextBox20.AcceptsTab = True
        Me.TextBox20.Enabled = False
        Me.TextBox20.Location = New System.Drawing.Point(312, 139)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(91, 20)
        Me.TextBox20.TabIndex = 36
        '
        'TextBox24
        '
        Me.TextBox24.AcceptsReturn = True
        Me.TextBox24.AcceptsTab = True
        Me.TextBox24.Enabled = False
        Me.TextBox24.Location = New System.Drawing.Point(312, 247)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.Size = New System.Drawing.Size(91, 20)
        Me.TextBox24.TabIndex = 42
        '
        'TextBox15
        '
        Me.TextBox15.AcceptsReturn = True
        Me.TextBox15.AcceptsTab = True
        Me.TextBox15.Enabled = False
        Me.TextBox15.Location = New System.Drawing.Point(312, 4)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(91, 20)
        Me.TextBox15.TabIndex = 20
        '
        'TextBox16
        '
        Me.TextBox16.AcceptsReturn = True
        Me.TextBox16.AcceptsTab = True
        Me.TextBox16.Enabled = False
        Me.TextBox16.Location = New System.Drawing.Point(312, 31)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(91, 20)
        Me.TextBox16.TabIndex = 29
        '
        'TextBox17
        '
        Me.TextBox17.AcceptsReturn = True
        Me.TextBox17.AcceptsTab = True
        Me.TextBox17.Enabled = False
        Me.TextBox17.Location = New System.Drawing.Point(312, 58)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(91, 20)
        Me.TextBox17.TabIndex = 30
        '
        'TextBox19
        '
        Me.TextBox19.AcceptsReturn = True
        Me.TextBox19.AcceptsTab = True
        Me.TextBox19.Enabled = False
        Me.TextBox19.Location = New System.Drawing.Point(312, 112)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(91, 20)
        Me.TextBox19.TabIndex = 32
        '
        'TextBox18
        '
        Me.TextBox18.AcceptsReturn = True
        Me.TextBox18.AcceptsTab = True
        Me.TextBox18.Enabled = False
        Me.TextBox18.Location = New System.Drawing.Point(312, 85)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.Size = New System.Drawing.Size(91, 20)
        Me.TextBox18.TabIndex = 31
        '
        'TextBox21
        '
        Me.TextBox21.AcceptsReturn = True
        Me.TextBox21.AcceptsTab = True
        Me.TextBox21.Enabled = False
        Me.TextBox21.Location = New System.Drawing.Point(312, 166)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.Size = New System.Drawing.Size(91, 20)
        Me.TextBox21.TabIndex = 39
        '
        'TextBox23
        '
        Me.TextBox23.AcceptsReturn = True
        Me.TextBox23.AcceptsTab = True
        Me.TextBox23.Enabled = False
        Me.TextBox23.Location = New System.Drawing.Point(312, 220)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.Size = New System.Drawing.Size(91, 20)
        Me.TextBox23.TabIndex = 34
        '
        'TextBox22
        '
        Me.TextBox22.AcceptsReturn = True
        Me.TextBox22.AcceptsTab = True
        Me.TextBox22.Enabled = False
        Me.TextBox22.Location = New System.Drawing.Point(312, 193)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(91, 20)
        Me.TextBox22.TabIndex = 40
        '
        'TextBox28
        '
        Me.TextBox28.Enabled = False
        Me.TextBox28.Location = New System.Drawing.Point(197, 503)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.ReadOnly = True
        Me.TextBox28.Size = New System.Drawing.Size(228, 20)
        Me.TextBox28.TabIndex = 20
        Me.TextBox28.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(34, 506)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(104, 13)
        Me.Label31.TabIndex = 19
        Me.Label31.Text = "Degree Day Region:"
        Me.Label31.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(13, 321)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(436, 112)
        Me.GroupBox5.TabIndex = 29
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Degree Day Information"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.11!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.89!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label27, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label28, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox25, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label29, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox26, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox27, 1, 2)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(15, 19)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(407, 82)
        Me.TableLayoutPanel4.TabIndex = 25
        '
        'Label27
        '
        Me.Label27.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(4, 28)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(301, 26)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "DD Corrected Non-Electricity CO2 Density"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(4, 55)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(301, 26)
        Me.Label28.TabIndex = 18
        Me.Label28.Text = "DD Corrected Total CO2 Density"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox25
        '
        Me.TextBox25.AcceptsReturn = True
        Me.TextBox25.AcceptsTab = True
        Me.TextBox25.Enabled = False
        Me.TextBox25.Location = New System.Drawing.Point(312, 4)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(91, 20)
        Me.TextBox25.TabIndex = 33
        Me.TextBox25.Tag = "DDCECO2"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(4, 1)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(301, 26)
        Me.Label29.TabIndex = 27
        Me.Label29.Text = "DD Corrected Electricity CO2 Density"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox26
        '
        Me.TextBox26.AcceptsReturn = True
        Me.TextBox26.AcceptsTab = True
        Me.TextBox26.Enabled = False
        Me.TextBox26.Location = New System.Drawing.Point(312, 31)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(91, 20)
        Me.TextBox26.TabIndex = 34
        Me.TextBox26.Tag = "DDCNECO2"
        '
        'TextBox27
        '
        Me.TextBox27.AcceptsReturn = True
        Me.TextBox27.AcceptsTab = True
        Me.TextBox27.Enabled = False
        Me.TextBox27.Location = New System.Drawing.Point(312, 58)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(91, 20)
        Me.TextBox27.TabIndex = 35
        Me.TextBox27.Tag = "DDCTCO2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.TextBox42)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(463, 449)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Benchmark 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Black
        Me.GroupBox6.Location = New System.Drawing.Point(13, 15)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(436, 300)
        Me.GroupBox6.TabIndex = 30
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "****"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.11!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.89!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label32, 0, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.Label33, 0, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.Label34, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.Label35, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label36, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label37, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label38, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Label39, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label40, 0, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.Label41, 0, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox34, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox38, 1, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox29, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox30, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox31, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox33, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox32, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox35, 1, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox37, 1, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox36, 1, 7)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(15, 19)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 10
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(407, 271)
        Me.TableLayoutPanel5.TabIndex = 17
        '
        'Label32
        '
        Me.Label32.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(4, 244)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(301, 26)
        Me.Label32.TabIndex = 41
        Me.Label32.Text = "Representative Multiplier"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(4, 217)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(301, 26)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "Approved Secondary Metric"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(4, 136)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(301, 26)
        Me.Label34.TabIndex = 33
        Me.Label34.Text = "Percent Of Electricity Benchmark Pro-Rated To Index"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 82)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(301, 26)
        Me.Label35.TabIndex = 19
        Me.Label35.Text = "Typical Non-Electricity CO2 Density"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(4, 28)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(301, 26)
        Me.Label36.TabIndex = 17
        Me.Label36.Text = "Typical Non-Electricity Energy Density"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(4, 55)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(301, 26)
        Me.Label37.TabIndex = 18
        Me.Label37.Text = "Typical Electricity CO2 Density"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(4, 109)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(301, 26)
        Me.Label38.TabIndex = 20
        Me.Label38.Text = "Typical Total CO2 Density"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(4, 1)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(301, 26)
        Me.Label39.TabIndex = 27
        Me.Label39.Text = "Typical Electricity Energy Density"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(4, 163)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(301, 26)
        Me.Label40.TabIndex = 35
        Me.Label40.Text = "Percent Of Non-Electricity Benchmark Pro-Rated To Index"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(4, 190)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(301, 26)
        Me.Label41.TabIndex = 37
        Me.Label41.Text = "Primary Metric"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox34
        '
        Me.TextBox34.AcceptsReturn = True
        Me.TextBox34.AcceptsTab = True
        Me.TextBox34.Enabled = False
        Me.TextBox34.Location = New System.Drawing.Point(312, 139)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.ReadOnly = True
        Me.TextBox34.Size = New System.Drawing.Size(91, 20)
        Me.TextBox34.TabIndex = 36
        '
        'TextBox38
        '
        Me.TextBox38.AcceptsReturn = True
        Me.TextBox38.AcceptsTab = True
        Me.TextBox38.Enabled = False
        Me.TextBox38.Location = New System.Drawing.Point(312, 247)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(91, 20)
        Me.TextBox38.TabIndex = 42
        '
        'TextBox29
        '
        Me.TextBox29.AcceptsReturn = True
        Me.TextBox29.AcceptsTab = True
        Me.TextBox29.Enabled = False
        Me.TextBox29.Location = New System.Drawing.Point(312, 4)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(91, 20)
        Me.TextBox29.TabIndex = 20
        '
        'TextBox30
        '
        Me.TextBox30.AcceptsReturn = True
        Me.TextBox30.AcceptsTab = True
        Me.TextBox30.Enabled = False
        Me.TextBox30.Location = New System.Drawing.Point(312, 31)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(91, 20)
        Me.TextBox30.TabIndex = 29
        '
        'TextBox31
        '
        Me.TextBox31.AcceptsReturn = True
        Me.TextBox31.AcceptsTab = True
        Me.TextBox31.Enabled = False
        Me.TextBox31.Location = New System.Drawing.Point(312, 58)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.Size = New System.Drawing.Size(91, 20)
        Me.TextBox31.TabIndex = 30
        '
        'TextBox33
        '
        Me.TextBox33.AcceptsReturn = True
        Me.TextBox33.AcceptsTab = True
        Me.TextBox33.Enabled = False
        Me.TextBox33.Location = New System.Drawing.Point(312, 112)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.ReadOnly = True
        Me.TextBox33.Size = New System.Drawing.Size(91, 20)
        Me.TextBox33.TabIndex = 32
        '
        'TextBox32
        '
        Me.TextBox32.AcceptsReturn = True
        Me.TextBox32.AcceptsTab = True
        Me.TextBox32.Enabled = False
        Me.TextBox32.Location = New System.Drawing.Point(312, 85)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.ReadOnly = True
        Me.TextBox32.Size = New System.Drawing.Size(91, 20)
        Me.TextBox32.TabIndex = 31
        '
        'TextBox35
        '
        Me.TextBox35.AcceptsReturn = True
        Me.TextBox35.AcceptsTab = True
        Me.TextBox35.Enabled = False
        Me.TextBox35.Location = New System.Drawing.Point(312, 166)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.ReadOnly = True
        Me.TextBox35.Size = New System.Drawing.Size(91, 20)
        Me.TextBox35.TabIndex = 39
        '
        'TextBox37
        '
        Me.TextBox37.AcceptsReturn = True
        Me.TextBox37.AcceptsTab = True
        Me.TextBox37.Enabled = False
        Me.TextBox37.Location = New System.Drawing.Point(312, 220)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(91, 20)
        Me.TextBox37.TabIndex = 34
        '
        'TextBox36
        '
        Me.TextBox36.AcceptsReturn = True
        Me.TextBox36.AcceptsTab = True
        Me.TextBox36.Enabled = False
        Me.TextBox36.Location = New System.Drawing.Point(312, 193)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(91, 20)
        Me.TextBox36.TabIndex = 40
        '
        'TextBox42
        '
        Me.TextBox42.Enabled = False
        Me.TextBox42.Location = New System.Drawing.Point(204, 516)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.ReadOnly = True
        Me.TextBox42.Size = New System.Drawing.Size(228, 20)
        Me.TextBox42.TabIndex = 20
        Me.TextBox42.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel6)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(13, 321)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(436, 112)
        Me.GroupBox7.TabIndex = 32
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Degree Day Information"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.11!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.89!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label42, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label43, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.TextBox39, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label44, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.TextBox40, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TextBox41, 1, 2)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(15, 19)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 3
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(407, 82)
        Me.TableLayoutPanel6.TabIndex = 25
        '
        'Label42
        '
        Me.Label42.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(4, 28)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(301, 26)
        Me.Label42.TabIndex = 17
        Me.Label42.Text = "DD Corrected Non-Electricity CO2 Density"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(4, 55)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(301, 26)
        Me.Label43.TabIndex = 18
        Me.Label43.Text = "DD Corrected Total CO2 Density"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox39
        '
        Me.TextBox39.AcceptsReturn = True
        Me.TextBox39.AcceptsTab = True
        Me.TextBox39.Enabled = False
        Me.TextBox39.Location = New System.Drawing.Point(312, 4)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.ReadOnly = True
        Me.TextBox39.Size = New System.Drawing.Size(91, 20)
        Me.TextBox39.TabIndex = 33
        Me.TextBox39.Tag = "DDCECO2"
        '
        'Label44
        '
        Me.Label44.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(4, 1)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(301, 26)
        Me.Label44.TabIndex = 27
        Me.Label44.Text = "DD Corrected Electricity CO2 Density"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox40
        '
        Me.TextBox40.AcceptsReturn = True
        Me.TextBox40.AcceptsTab = True
        Me.TextBox40.Enabled = False
        Me.TextBox40.Location = New System.Drawing.Point(312, 31)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.ReadOnly = True
        Me.TextBox40.Size = New System.Drawing.Size(91, 20)
        Me.TextBox40.TabIndex = 34
        Me.TextBox40.Tag = "DDCNECO2"
        '
        'TextBox41
        '
        Me.TextBox41.AcceptsReturn = True
        Me.TextBox41.AcceptsTab = True
        Me.TextBox41.Enabled = False
        Me.TextBox41.Location = New System.Drawing.Point(312, 58)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.ReadOnly = True
        Me.TextBox41.Size = New System.Drawing.Size(91, 20)
        Me.TextBox41.TabIndex = 35
        Me.TextBox41.Tag = "DDCTCO2"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(41, 519)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(104, 13)
        Me.Label46.TabIndex = 19
        Me.Label46.Text = "Degree Day Region:"
        Me.Label46.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.TextBox56)
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.TabPage4.Controls.Add(Me.GroupBox9)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(463, 449)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Benchmark 4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.TableLayoutPanel7)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Black
        Me.GroupBox8.Location = New System.Drawing.Point(13, 15)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(436, 300)
        Me.GroupBox8.TabIndex = 30
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "****"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel7.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.11!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.89!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label47, 0, 9)
        Me.TableLayoutPanel7.Controls.Add(Me.Label48, 0, 8)
        Me.TableLayoutPanel7.Controls.Add(Me.Label49, 0, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.Label50, 0, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.Label51, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label52, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Label53, 0, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.Label54, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label55, 0, 6)
        Me.TableLayoutPanel7.Controls.Add(Me.Label56, 0, 7)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox48, 1, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox52, 1, 9)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox43, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox44, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox45, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox47, 1, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox46, 1, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox51, 1, 8)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox50, 1, 7)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox49, 1, 6)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(15, 19)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 10
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(407, 271)
        Me.TableLayoutPanel7.TabIndex = 17
        '
        'Label47
        '
        Me.Label47.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(4, 244)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(301, 26)
        Me.Label47.TabIndex = 41
        Me.Label47.Text = "Representative Multiplier"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(4, 217)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(301, 26)
        Me.Label48.TabIndex = 38
        Me.Label48.Text = "Approved Secondary Metric"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(4, 136)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(301, 26)
        Me.Label49.TabIndex = 33
        Me.Label49.Text = "Percent Of Electricity Benchmark Pro-Rated To Index"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(4, 82)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(301, 26)
        Me.Label50.TabIndex = 19
        Me.Label50.Text = "Typical Non-Electricity CO2 Density"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(4, 28)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(301, 26)
        Me.Label51.TabIndex = 17
        Me.Label51.Text = "Typical Non-Electricity Energy Density"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(4, 55)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(301, 26)
        Me.Label52.TabIndex = 18
        Me.Label52.Text = "Typical Electricity CO2 Density"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(4, 109)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(301, 26)
        Me.Label53.TabIndex = 20
        Me.Label53.Text = "Typical Total CO2 Density"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(4, 1)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(301, 26)
        Me.Label54.TabIndex = 27
        Me.Label54.Text = "Typical Electricity Energy Density"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(4, 163)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(301, 26)
        Me.Label55.TabIndex = 35
        Me.Label55.Text = "Percent Of Non-Electricity Benchmark Pro-Rated To Index"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(4, 190)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(301, 26)
        Me.Label56.TabIndex = 37
        Me.Label56.Text = "Primary Metric"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox48
        '
        Me.TextBox48.AcceptsReturn = True
        Me.TextBox48.AcceptsTab = True
        Me.TextBox48.Enabled = False
        Me.TextBox48.Location = New System.Drawing.Point(312, 139)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.ReadOnly = True
        Me.TextBox48.Size = New System.Drawing.Size(91, 20)
        Me.TextBox48.TabIndex = 36
        '
        'TextBox52
        '
        Me.TextBox52.AcceptsReturn = True
        Me.TextBox52.AcceptsTab = True
        Me.TextBox52.Enabled = False
        Me.TextBox52.Location = New System.Drawing.Point(312, 247)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.ReadOnly = True
        Me.TextBox52.Size = New System.Drawing.Size(91, 20)
        Me.TextBox52.TabIndex = 42
        '
        'TextBox43
        '
        Me.TextBox43.AcceptsReturn = True
        Me.TextBox43.AcceptsTab = True
        Me.TextBox43.Enabled = False
        Me.TextBox43.Location = New System.Drawing.Point(312, 4)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.ReadOnly = True
        Me.TextBox43.Size = New System.Drawing.Size(91, 20)
        Me.TextBox43.TabIndex = 20
        '
        'TextBox44
        '
        Me.TextBox44.AcceptsReturn = True
        Me.TextBox44.AcceptsTab = True
        Me.TextBox44.Enabled = False
        Me.TextBox44.Location = New System.Drawing.Point(312, 31)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.ReadOnly = True
        Me.TextBox44.Size = New System.Drawing.Size(91, 20)
        Me.TextBox44.TabIndex = 29
        '
        'TextBox45
        '
        Me.TextBox45.AcceptsReturn = True
        Me.TextBox45.AcceptsTab = True
        Me.TextBox45.Enabled = False
        Me.TextBox45.Location = New System.Drawing.Point(312, 58)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.ReadOnly = True
        Me.TextBox45.Size = New System.Drawing.Size(91, 20)
        Me.TextBox45.TabIndex = 30
        '
        'TextBox47
        '
        Me.TextBox47.AcceptsReturn = True
        Me.TextBox47.AcceptsTab = True
        Me.TextBox47.Enabled = False
        Me.TextBox47.Location = New System.Drawing.Point(312, 112)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.ReadOnly = True
        Me.TextBox47.Size = New System.Drawing.Size(91, 20)
        Me.TextBox47.TabIndex = 32
        '
        'TextBox46
        '
        Me.TextBox46.AcceptsReturn = True
        Me.TextBox46.AcceptsTab = True
        Me.TextBox46.Enabled = False
        Me.TextBox46.Location = New System.Drawing.Point(312, 85)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.ReadOnly = True
        Me.TextBox46.Size = New System.Drawing.Size(91, 20)
        Me.TextBox46.TabIndex = 31
        '
        'TextBox51
        '
        Me.TextBox51.AcceptsReturn = True
        Me.TextBox51.AcceptsTab = True
        Me.TextBox51.Enabled = False
        Me.TextBox51.Location = New System.Drawing.Point(312, 220)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.ReadOnly = True
        Me.TextBox51.Size = New System.Drawing.Size(91, 20)
        Me.TextBox51.TabIndex = 34
        '
        'TextBox50
        '
        Me.TextBox50.AcceptsReturn = True
        Me.TextBox50.AcceptsTab = True
        Me.TextBox50.Enabled = False
        Me.TextBox50.Location = New System.Drawing.Point(312, 193)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.ReadOnly = True
        Me.TextBox50.Size = New System.Drawing.Size(91, 20)
        Me.TextBox50.TabIndex = 40
        '
        'TextBox49
        '
        Me.TextBox49.AcceptsReturn = True
        Me.TextBox49.AcceptsTab = True
        Me.TextBox49.Enabled = False
        Me.TextBox49.Location = New System.Drawing.Point(312, 166)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.ReadOnly = True
        Me.TextBox49.Size = New System.Drawing.Size(91, 20)
        Me.TextBox49.TabIndex = 39
        '
        'TextBox56
        '
        Me.TextBox56.Enabled = False
        Me.TextBox56.Location = New System.Drawing.Point(197, 519)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.ReadOnly = True
        Me.TextBox56.Size = New System.Drawing.Size(228, 20)
        Me.TextBox56.TabIndex = 20
        Me.TextBox56.Visible = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(34, 522)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(104, 13)
        Me.Label61.TabIndex = 19
        Me.Label61.Text = "Degree Day Region:"
        Me.Label61.Visible = False
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox9.Controls.Add(Me.TableLayoutPanel8)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Black
        Me.GroupBox9.Location = New System.Drawing.Point(13, 321)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(436, 112)
        Me.GroupBox9.TabIndex = 32
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Degree Day Information"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel8.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.11!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.89!))
        Me.TableLayoutPanel8.Controls.Add(Me.Label57, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Label58, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.TextBox53, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label59, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.TextBox54, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.TextBox55, 1, 2)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(15, 19)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 3
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(407, 82)
        Me.TableLayoutPanel8.TabIndex = 25
        '
        'Label57
        '
        Me.Label57.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(4, 28)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(301, 26)
        Me.Label57.TabIndex = 17
        Me.Label57.Text = "DD Corrected Non-Electricity CO2 Density"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(4, 55)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(301, 26)
        Me.Label58.TabIndex = 18
        Me.Label58.Text = "DD Corrected Total CO2 Density"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox53
        '
        Me.TextBox53.AcceptsReturn = True
        Me.TextBox53.AcceptsTab = True
        Me.TextBox53.Enabled = False
        Me.TextBox53.Location = New System.Drawing.Point(312, 4)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.ReadOnly = True
        Me.TextBox53.Size = New System.Drawing.Size(91, 20)
        Me.TextBox53.TabIndex = 33
        Me.TextBox53.Tag = "DDCECO2"
        '
        'Label59
        '
        Me.Label59.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(4, 1)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(301, 26)
        Me.Label59.TabIndex = 27
        Me.Label59.Text = "DD Corrected Electricity CO2 Density"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox54
        '
        Me.TextBox54.AcceptsReturn = True
        Me.TextBox54.AcceptsTab = True
        Me.TextBox54.Enabled = False
        Me.TextBox54.Location = New System.Drawing.Point(312, 31)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.ReadOnly = True
        Me.TextBox54.Size = New System.Drawing.Size(91, 20)
        Me.TextBox54.TabIndex = 34
        Me.TextBox54.Tag = "DDCNECO2"
        '
        'TextBox55
        '
        Me.TextBox55.AcceptsReturn = True
        Me.TextBox55.AcceptsTab = True
        Me.TextBox55.Enabled = False
        Me.TextBox55.Location = New System.Drawing.Point(312, 58)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.ReadOnly = True
        Me.TextBox55.Size = New System.Drawing.Size(91, 20)
        Me.TextBox55.TabIndex = 35
        Me.TextBox55.Tag = "DDCTCO2"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.TextBox70)
        Me.TabPage5.Controls.Add(Me.GroupBox11)
        Me.TabPage5.Controls.Add(Me.Label76)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(463, 449)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Benchmark 5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox10.Controls.Add(Me.TableLayoutPanel9)
        Me.GroupBox10.ForeColor = System.Drawing.Color.Black
        Me.GroupBox10.Location = New System.Drawing.Point(13, 15)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(436, 300)
        Me.GroupBox10.TabIndex = 30
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "****"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel9.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel9.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.11!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.89!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label62, 0, 9)
        Me.TableLayoutPanel9.Controls.Add(Me.Label63, 0, 8)
        Me.TableLayoutPanel9.Controls.Add(Me.Label64, 0, 5)
        Me.TableLayoutPanel9.Controls.Add(Me.Label65, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.Label66, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label67, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Label68, 0, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.Label69, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label70, 0, 6)
        Me.TableLayoutPanel9.Controls.Add(Me.Label71, 0, 7)
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox62, 1, 5)
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox66, 1, 9)
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox57, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox58, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox59, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox60, 1, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox61, 1, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox63, 1, 6)
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox64, 1, 7)
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox65, 1, 8)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(15, 19)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 10
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(407, 271)
        Me.TableLayoutPanel9.TabIndex = 17
        '
        'Label62
        '
        Me.Label62.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(4, 244)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(301, 26)
        Me.Label62.TabIndex = 41
        Me.Label62.Text = "Representative Multiplier"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(4, 217)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(301, 26)
        Me.Label63.TabIndex = 38
        Me.Label63.Text = "Approved Secondary Metric"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(4, 136)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(301, 26)
        Me.Label64.TabIndex = 33
        Me.Label64.Text = "Percent Of Electricity Benchmark Pro-Rated To Index"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(4, 82)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(301, 26)
        Me.Label65.TabIndex = 19
        Me.Label65.Text = "Typical Non-Electricity CO2 Density"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label66
        '
        Me.Label66.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(4, 28)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(301, 26)
        Me.Label66.TabIndex = 17
        Me.Label66.Text = "Typical Non-Electricity Energy Density"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label67
        '
        Me.Label67.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(4, 55)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(301, 26)
        Me.Label67.TabIndex = 18
        Me.Label67.Text = "Typical Electricity CO2 Density"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(4, 109)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(301, 26)
        Me.Label68.TabIndex = 20
        Me.Label68.Text = "Typical Total CO2 Density"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(4, 1)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(301, 26)
        Me.Label69.TabIndex = 27
        Me.Label69.Text = "Typical Electricity Energy Density"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(4, 163)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(301, 26)
        Me.Label70.TabIndex = 35
        Me.Label70.Text = "Percent Of Non-Electricity Benchmark Pro-Rated To Index"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(4, 190)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(301, 26)
        Me.Label71.TabIndex = 37
        Me.Label71.Text = "Primary Metric"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox62
        '
        Me.TextBox62.AcceptsReturn = True
        Me.TextBox62.AcceptsTab = True
        Me.TextBox62.Enabled = False
        Me.TextBox62.Location = New System.Drawing.Point(312, 139)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.ReadOnly = True
        Me.TextBox62.Size = New System.Drawing.Size(91, 20)
        Me.TextBox62.TabIndex = 36
        '
        'TextBox66
        '
        Me.TextBox66.AcceptsReturn = True
        Me.TextBox66.AcceptsTab = True
        Me.TextBox66.Enabled = False
        Me.TextBox66.Location = New System.Drawing.Point(312, 247)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.ReadOnly = True
        Me.TextBox66.Size = New System.Drawing.Size(91, 20)
        Me.TextBox66.TabIndex = 42
        '
        'TextBox57
        '
        Me.TextBox57.AcceptsReturn = True
        Me.TextBox57.AcceptsTab = True
        Me.TextBox57.Enabled = False
        Me.TextBox57.Location = New System.Drawing.Point(312, 4)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.ReadOnly = True
        Me.TextBox57.Size = New System.Drawing.Size(91, 20)
        Me.TextBox57.TabIndex = 20
        '
        'TextBox58
        '
        Me.TextBox58.AcceptsReturn = True
        Me.TextBox58.AcceptsTab = True
        Me.TextBox58.Enabled = False
        Me.TextBox58.Location = New System.Drawing.Point(312, 31)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.ReadOnly = True
        Me.TextBox58.Size = New System.Drawing.Size(91, 20)
        Me.TextBox58.TabIndex = 29
        '
        'TextBox59
        '
        Me.TextBox59.AcceptsReturn = True
        Me.TextBox59.AcceptsTab = True
        Me.TextBox59.Enabled = False
        Me.TextBox59.Location = New System.Drawing.Point(312, 58)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.ReadOnly = True
        Me.TextBox59.Size = New System.Drawing.Size(91, 20)
        Me.TextBox59.TabIndex = 30
        '
        'TextBox60
        '
        Me.TextBox60.AcceptsReturn = True
        Me.TextBox60.AcceptsTab = True
        Me.TextBox60.Enabled = False
        Me.TextBox60.Location = New System.Drawing.Point(312, 85)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.ReadOnly = True
        Me.TextBox60.Size = New System.Drawing.Size(91, 20)
        Me.TextBox60.TabIndex = 31
        '
        'TextBox61
        '
        Me.TextBox61.AcceptsReturn = True
        Me.TextBox61.AcceptsTab = True
        Me.TextBox61.Enabled = False
        Me.TextBox61.Location = New System.Drawing.Point(312, 112)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.ReadOnly = True
        Me.TextBox61.Size = New System.Drawing.Size(91, 20)
        Me.TextBox61.TabIndex = 32
        '
        'TextBox63
        '
        Me.TextBox63.AcceptsReturn = True
        Me.TextBox63.AcceptsTab = True
        Me.TextBox63.Enabled = False
        Me.TextBox63.Location = New System.Drawing.Point(312, 166)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.ReadOnly = True
        Me.TextBox63.Size = New System.Drawing.Size(91, 20)
        Me.TextBox63.TabIndex = 39
        '
        'TextBox64
        '
        Me.TextBox64.AcceptsReturn = True
        Me.TextBox64.AcceptsTab = True
        Me.TextBox64.Enabled = False
        Me.TextBox64.Location = New System.Drawing.Point(312, 193)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.ReadOnly = True
        Me.TextBox64.Size = New System.Drawing.Size(91, 20)
        Me.TextBox64.TabIndex = 40
        '
        'TextBox65
        '
        Me.TextBox65.AcceptsReturn = True
        Me.TextBox65.AcceptsTab = True
        Me.TextBox65.Enabled = False
        Me.TextBox65.Location = New System.Drawing.Point(312, 220)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.ReadOnly = True
        Me.TextBox65.Size = New System.Drawing.Size(91, 20)
        Me.TextBox65.TabIndex = 34
        '
        'TextBox70
        '
        Me.TextBox70.Enabled = False
        Me.TextBox70.Location = New System.Drawing.Point(197, 512)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.ReadOnly = True
        Me.TextBox70.Size = New System.Drawing.Size(228, 20)
        Me.TextBox70.TabIndex = 20
        Me.TextBox70.Visible = False
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox11.Controls.Add(Me.TableLayoutPanel10)
        Me.GroupBox11.ForeColor = System.Drawing.Color.Black
        Me.GroupBox11.Location = New System.Drawing.Point(13, 321)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(436, 112)
        Me.GroupBox11.TabIndex = 32
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Degree Day Information"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel10.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.11!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.89!))
        Me.TableLayoutPanel10.Controls.Add(Me.Label72, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label73, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.TextBox67, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label74, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.TextBox68, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.TextBox69, 1, 2)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(15, 19)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 3
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(407, 82)
        Me.TableLayoutPanel10.TabIndex = 25
        '
        'Label72
        '
        Me.Label72.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(4, 28)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(301, 26)
        Me.Label72.TabIndex = 17
        Me.Label72.Text = "DD Corrected Non-Electricity CO2 Density"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label73
        '
        Me.Label73.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(4, 55)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(301, 26)
        Me.Label73.TabIndex = 18
        Me.Label73.Text = "DD Corrected Total CO2 Density"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox67
        '
        Me.TextBox67.AcceptsReturn = True
        Me.TextBox67.AcceptsTab = True
        Me.TextBox67.Enabled = False
        Me.TextBox67.Location = New System.Drawing.Point(312, 4)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.ReadOnly = True
        Me.TextBox67.Size = New System.Drawing.Size(91, 20)
        Me.TextBox67.TabIndex = 33
        Me.TextBox67.Tag = "DDCECO2"
        '
        'Label74
        '
        Me.Label74.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(4, 1)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(301, 26)
        Me.Label74.TabIndex = 27
        Me.Label74.Text = "DD Corrected Electricity CO2 Density"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox68
        '
        Me.TextBox68.AcceptsReturn = True
        Me.TextBox68.AcceptsTab = True
        Me.TextBox68.Enabled = False
        Me.TextBox68.Location = New System.Drawing.Point(312, 31)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.ReadOnly = True
        Me.TextBox68.Size = New System.Drawing.Size(91, 20)
        Me.TextBox68.TabIndex = 34
        Me.TextBox68.Tag = "DDCNECO2"
        '
        'TextBox69
        '
        Me.TextBox69.AcceptsReturn = True
        Me.TextBox69.AcceptsTab = True
        Me.TextBox69.Enabled = False
        Me.TextBox69.Location = New System.Drawing.Point(312, 58)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.ReadOnly = True
        Me.TextBox69.Size = New System.Drawing.Size(91, 20)
        Me.TextBox69.TabIndex = 35
        Me.TextBox69.Tag = "DDCTCO2"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(34, 515)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(104, 13)
        Me.Label76.TabIndex = 19
        Me.Label76.Text = "Degree Day Region:"
        Me.Label76.Visible = False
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
        'decpg4a_DegreeDay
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
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "decpg4a_DegreeDay"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "E2i4a"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
