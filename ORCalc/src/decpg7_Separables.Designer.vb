Partial Class decpg7_Separables
    Inherits MyForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(decpg7_Separables))
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Button_Next = New CustContLib.StateButton
        Me.CalPopUP = New CustContLib.CalendarPopUP
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TextBox_B1_SeparableArea = New System.Windows.Forms.TextBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.FuelDataEntry1 = New CustContLib.FuelDataEntry
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBox_Separable_1 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_2 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_3 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_4 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TextBox_Separable_12 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_11 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox_Separable_10 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox_Separable_9 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox_Separable_8 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_7 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox_Separable_6 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox_Separable_5 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TextBox_B2_SeparableArea = New System.Windows.Forms.TextBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.FuelDataEntry13 = New CustContLib.FuelDataEntry
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.FuelDataEntry14 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry15 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry16 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry17 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry18 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry19 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry20 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry21 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry22 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry23 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry24 = New CustContLib.FuelDataEntry
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox_Separable_13 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_14 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_15 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_16 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_24 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.TextBox_Separable_23 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_22 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox_Separable_21 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextBox_Separable_20 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_19 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBox_Separable_18 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_17 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TextBox_B3_SeparableArea = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.FuelDataEntry25 = New CustContLib.FuelDataEntry
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.FuelDataEntry26 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry27 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry28 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry29 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry30 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry31 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry32 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry33 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry34 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry35 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry36 = New CustContLib.FuelDataEntry
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox_Separable_25 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_26 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_27 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_28 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_36 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.TextBox_Separable_35 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.TextBox_Separable_34 = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.TextBox_Separable_33 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.TextBox_Separable_32 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TextBox_Separable_31 = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.TextBox_Separable_30 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.TextBox_Separable_29 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TextBox_B4_SeparableArea = New System.Windows.Forms.TextBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.FuelDataEntry37 = New CustContLib.FuelDataEntry
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.FuelDataEntry38 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry39 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry40 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry41 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry42 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry43 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry44 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry45 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry46 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry47 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry48 = New CustContLib.FuelDataEntry
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.TextBox_Separable_37 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_38 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_39 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_40 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.TextBox_Separable_48 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_47 = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.TextBox_Separable_46 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_45 = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.TextBox_Separable_44 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_43 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_42 = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.TextBox_Separable_41 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TextBox_B5_SeparableArea = New System.Windows.Forms.TextBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.FuelDataEntry49 = New CustContLib.FuelDataEntry
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.FuelDataEntry50 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry51 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry52 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry53 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry54 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry55 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry56 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry57 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry58 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry59 = New CustContLib.FuelDataEntry
        Me.FuelDataEntry60 = New CustContLib.FuelDataEntry
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.TextBox_Separable_49 = New System.Windows.Forms.TextBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.TextBox_Separable_50 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_51 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_52 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_60 = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.TextBox_Separable_59 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_58 = New System.Windows.Forms.TextBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.TextBox_Separable_57 = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.TextBox_Separable_56 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_55 = New System.Windows.Forms.TextBox
        Me.TextBox_Separable_54 = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.TextBox_Separable_53 = New System.Windows.Forms.TextBox
        Me.GroupBox_Comment = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox_Comment.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel7
        '
        Me.Panel7.BackgroundImage = My.Resources.Resources.background
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.Button_Next)
        Me.Panel7.Controls.Add(Me.CalPopUP)
        Me.Panel7.Controls.Add(Me.TabControl1)
        Me.Panel7.Controls.Add(Me.GroupBox_Comment)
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
        Me.Button_Next.Location = New System.Drawing.Point(769, 10)
        Me.Button_Next.Name = "Button_Next"
        Me.Button_Next.Size = New System.Drawing.Size(65, 25)
        Me.Button_Next.TabIndex = 59
        Me.Button_Next.Text = "Next"
        Me.Button_Next.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Next.UseVisualStyleBackColor = True
        '
        'CalPopUP
        '
        Me.CalPopUP.Location = New System.Drawing.Point(596, 109)
        Me.CalPopUP.Name = "CalPopUP"
        Me.CalPopUP.Size = New System.Drawing.Size(238, 196)
        Me.CalPopUP.TabIndex = 58
        Me.CalPopUP.Visible = False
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
        Me.TabControl1.Size = New System.Drawing.Size(580, 548)
        Me.TabControl1.TabIndex = 57
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TextBox_B1_SeparableArea)
        Me.TabPage1.Controls.Add(Me.Label92)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(572, 522)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Benchmark 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TextBox_B1_SeparableArea
        '
        Me.TextBox_B1_SeparableArea.Location = New System.Drawing.Point(475, 8)
        Me.TextBox_B1_SeparableArea.Name = "TextBox_B1_SeparableArea"
        Me.TextBox_B1_SeparableArea.Size = New System.Drawing.Size(75, 20)
        Me.TextBox_B1_SeparableArea.TabIndex = 40
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(304, 11)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(165, 13)
        Me.Label92.TabIndex = 39
        Me.Label92.Text = "Separable Energy Floor Area (m²):"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"Yes", "No"})
        Me.ComboBox1.Location = New System.Drawing.Point(222, 8)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox1.TabIndex = 38
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(194, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Individually Metered Separable Energy?"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry2)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry3)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry4)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry5)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry6)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry7)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry8)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry9)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry10)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry11)
        Me.GroupBox1.Controls.Add(Me.FuelDataEntry12)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(10, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 360)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Separable Energy Consumption Data"
        '
        'FuelDataEntry1
        '
        Me.FuelDataEntry1.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry1.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry1.Enabled = False
        Me.FuelDataEntry1.LabelText = "Electricity"
        Me.FuelDataEntry1.Location = New System.Drawing.Point(15, 45)
        Me.FuelDataEntry1.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry1.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry1.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry1.Name = "FuelDataEntry1"
        Me.FuelDataEntry1.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry1.TabIndex = 0
        Me.FuelDataEntry1.TextBoxText = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(425, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Estimate?"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(324, 25)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 13)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "End Date:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(220, 25)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Start Date:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(130, 18)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 26)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Consumption " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(kWh):"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(40, 25)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Fuel Type"
        '
        'FuelDataEntry2
        '
        Me.FuelDataEntry2.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry2.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry2.Enabled = False
        Me.FuelDataEntry2.LabelText = "Natural Gas"
        Me.FuelDataEntry2.Location = New System.Drawing.Point(15, 70)
        Me.FuelDataEntry2.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry2.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry2.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry2.Name = "FuelDataEntry2"
        Me.FuelDataEntry2.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry2.TabIndex = 1
        Me.FuelDataEntry2.TextBoxText = ""
        '
        'FuelDataEntry3
        '
        Me.FuelDataEntry3.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry3.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry3.Enabled = False
        Me.FuelDataEntry3.LabelText = "LPG"
        Me.FuelDataEntry3.Location = New System.Drawing.Point(15, 95)
        Me.FuelDataEntry3.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry3.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry3.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry3.Name = "FuelDataEntry3"
        Me.FuelDataEntry3.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry3.TabIndex = 2
        Me.FuelDataEntry3.TextBoxText = ""
        '
        'FuelDataEntry4
        '
        Me.FuelDataEntry4.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry4.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry4.Enabled = False
        Me.FuelDataEntry4.LabelText = "Biogas"
        Me.FuelDataEntry4.Location = New System.Drawing.Point(15, 120)
        Me.FuelDataEntry4.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry4.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry4.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry4.Name = "FuelDataEntry4"
        Me.FuelDataEntry4.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry4.TabIndex = 3
        Me.FuelDataEntry4.TextBoxText = ""
        '
        'FuelDataEntry5
        '
        Me.FuelDataEntry5.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry5.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry5.Enabled = False
        Me.FuelDataEntry5.LabelText = "Oil"
        Me.FuelDataEntry5.Location = New System.Drawing.Point(15, 145)
        Me.FuelDataEntry5.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry5.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry5.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry5.Name = "FuelDataEntry5"
        Me.FuelDataEntry5.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry5.TabIndex = 4
        Me.FuelDataEntry5.TextBoxText = ""
        '
        'FuelDataEntry6
        '
        Me.FuelDataEntry6.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry6.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry6.Enabled = False
        Me.FuelDataEntry6.LabelText = "Coal"
        Me.FuelDataEntry6.Location = New System.Drawing.Point(15, 170)
        Me.FuelDataEntry6.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry6.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry6.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry6.Name = "FuelDataEntry6"
        Me.FuelDataEntry6.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry6.TabIndex = 5
        Me.FuelDataEntry6.TextBoxText = ""
        '
        'FuelDataEntry7
        '
        Me.FuelDataEntry7.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry7.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry7.Enabled = False
        Me.FuelDataEntry7.LabelText = "Anthracite"
        Me.FuelDataEntry7.Location = New System.Drawing.Point(15, 195)
        Me.FuelDataEntry7.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry7.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry7.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry7.Name = "FuelDataEntry7"
        Me.FuelDataEntry7.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry7.TabIndex = 6
        Me.FuelDataEntry7.TextBoxText = ""
        '
        'FuelDataEntry8
        '
        Me.FuelDataEntry8.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry8.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry8.Enabled = False
        Me.FuelDataEntry8.LabelText = "Smokeless Fuel"
        Me.FuelDataEntry8.Location = New System.Drawing.Point(15, 220)
        Me.FuelDataEntry8.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry8.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry8.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry8.Name = "FuelDataEntry8"
        Me.FuelDataEntry8.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry8.TabIndex = 7
        Me.FuelDataEntry8.TextBoxText = ""
        '
        'FuelDataEntry9
        '
        Me.FuelDataEntry9.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry9.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry9.Enabled = False
        Me.FuelDataEntry9.LabelText = "Biomass"
        Me.FuelDataEntry9.Location = New System.Drawing.Point(15, 245)
        Me.FuelDataEntry9.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry9.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry9.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry9.Name = "FuelDataEntry9"
        Me.FuelDataEntry9.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry9.TabIndex = 8
        Me.FuelDataEntry9.TextBoxText = ""
        '
        'FuelDataEntry10
        '
        Me.FuelDataEntry10.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry10.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry10.Enabled = False
        Me.FuelDataEntry10.LabelText = "Other"
        Me.FuelDataEntry10.Location = New System.Drawing.Point(15, 270)
        Me.FuelDataEntry10.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry10.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry10.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry10.Name = "FuelDataEntry10"
        Me.FuelDataEntry10.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry10.TabIndex = 15
        Me.FuelDataEntry10.TextBoxText = ""
        '
        'FuelDataEntry11
        '
        Me.FuelDataEntry11.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry11.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry11.Enabled = False
        Me.FuelDataEntry11.LabelText = "District Heating"
        Me.FuelDataEntry11.Location = New System.Drawing.Point(15, 295)
        Me.FuelDataEntry11.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry11.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry11.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry11.Name = "FuelDataEntry11"
        Me.FuelDataEntry11.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry11.TabIndex = 9
        Me.FuelDataEntry11.TextBoxText = ""
        '
        'FuelDataEntry12
        '
        Me.FuelDataEntry12.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry12.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry12.Enabled = False
        Me.FuelDataEntry12.LabelText = "District Cooling"
        Me.FuelDataEntry12.Location = New System.Drawing.Point(15, 320)
        Me.FuelDataEntry12.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry12.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry12.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry12.Name = "FuelDataEntry12"
        Me.FuelDataEntry12.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry12.TabIndex = 14
        Me.FuelDataEntry12.TextBoxText = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(10, 397)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(554, 120)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Equivalent 365 Day Separable Energy Consumption (kWh)"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label26, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label36, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_12, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_11, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label32, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_10, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_9, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label31, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label30, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_8, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_7, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label29, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_6, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_Separable_5, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(532, 93)
        Me.TableLayoutPanel1.TabIndex = 21
        '
        'Label22
        '
        Me.Label22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 22)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "LPG"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 1)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 22)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "Electricity"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(87, 22)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "Natural Gas"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(4, 70)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 22)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "Biogas"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_1
        '
        Me.TextBox_Separable_1.AcceptsReturn = True
        Me.TextBox_Separable_1.AcceptsTab = True
        Me.TextBox_Separable_1.Enabled = False
        Me.TextBox_Separable_1.Location = New System.Drawing.Point(96, 2)
        Me.TextBox_Separable_1.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_1.Name = "TextBox_Separable_1"
        Me.TextBox_Separable_1.ReadOnly = True
        Me.TextBox_Separable_1.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_1.TabIndex = 20
        Me.TextBox_Separable_1.Text = "0.00"
        '
        'TextBox_Separable_2
        '
        Me.TextBox_Separable_2.AcceptsReturn = True
        Me.TextBox_Separable_2.AcceptsTab = True
        Me.TextBox_Separable_2.Enabled = False
        Me.TextBox_Separable_2.Location = New System.Drawing.Point(96, 25)
        Me.TextBox_Separable_2.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_2.Name = "TextBox_Separable_2"
        Me.TextBox_Separable_2.ReadOnly = True
        Me.TextBox_Separable_2.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_2.TabIndex = 29
        Me.TextBox_Separable_2.Text = "0.00"
        '
        'TextBox_Separable_3
        '
        Me.TextBox_Separable_3.AcceptsReturn = True
        Me.TextBox_Separable_3.AcceptsTab = True
        Me.TextBox_Separable_3.Enabled = False
        Me.TextBox_Separable_3.Location = New System.Drawing.Point(96, 48)
        Me.TextBox_Separable_3.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_3.Name = "TextBox_Separable_3"
        Me.TextBox_Separable_3.ReadOnly = True
        Me.TextBox_Separable_3.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_3.TabIndex = 30
        Me.TextBox_Separable_3.Text = "0.00"
        '
        'TextBox_Separable_4
        '
        Me.TextBox_Separable_4.AcceptsReturn = True
        Me.TextBox_Separable_4.AcceptsTab = True
        Me.TextBox_Separable_4.Enabled = False
        Me.TextBox_Separable_4.Location = New System.Drawing.Point(96, 71)
        Me.TextBox_Separable_4.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_4.Name = "TextBox_Separable_4"
        Me.TextBox_Separable_4.ReadOnly = True
        Me.TextBox_Separable_4.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_4.TabIndex = 31
        Me.TextBox_Separable_4.Text = "0.00"
        '
        'Label36
        '
        Me.Label36.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(358, 70)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(87, 22)
        Me.Label36.TabIndex = 44
        Me.Label36.Text = "District Cooling"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_12
        '
        Me.TextBox_Separable_12.AcceptsReturn = True
        Me.TextBox_Separable_12.AcceptsTab = True
        Me.TextBox_Separable_12.Enabled = False
        Me.TextBox_Separable_12.Location = New System.Drawing.Point(450, 71)
        Me.TextBox_Separable_12.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_12.Name = "TextBox_Separable_12"
        Me.TextBox_Separable_12.ReadOnly = True
        Me.TextBox_Separable_12.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_12.TabIndex = 41
        Me.TextBox_Separable_12.Text = "0.00"
        '
        'TextBox_Separable_11
        '
        Me.TextBox_Separable_11.AcceptsReturn = True
        Me.TextBox_Separable_11.AcceptsTab = True
        Me.TextBox_Separable_11.Enabled = False
        Me.TextBox_Separable_11.Location = New System.Drawing.Point(450, 48)
        Me.TextBox_Separable_11.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_11.Name = "TextBox_Separable_11"
        Me.TextBox_Separable_11.ReadOnly = True
        Me.TextBox_Separable_11.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_11.TabIndex = 33
        Me.TextBox_Separable_11.Text = "0.00"
        '
        'Label32
        '
        Me.Label32.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(358, 47)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(87, 22)
        Me.Label32.TabIndex = 21
        Me.Label32.Text = "District Heating"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_10
        '
        Me.TextBox_Separable_10.AcceptsReturn = True
        Me.TextBox_Separable_10.AcceptsTab = True
        Me.TextBox_Separable_10.Enabled = False
        Me.TextBox_Separable_10.Location = New System.Drawing.Point(450, 25)
        Me.TextBox_Separable_10.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_10.Name = "TextBox_Separable_10"
        Me.TextBox_Separable_10.ReadOnly = True
        Me.TextBox_Separable_10.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_10.TabIndex = 42
        Me.TextBox_Separable_10.Text = "0.00"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(358, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 22)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Other"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_9
        '
        Me.TextBox_Separable_9.AcceptsReturn = True
        Me.TextBox_Separable_9.AcceptsTab = True
        Me.TextBox_Separable_9.Enabled = False
        Me.TextBox_Separable_9.Location = New System.Drawing.Point(450, 2)
        Me.TextBox_Separable_9.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_9.Name = "TextBox_Separable_9"
        Me.TextBox_Separable_9.ReadOnly = True
        Me.TextBox_Separable_9.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_9.TabIndex = 37
        Me.TextBox_Separable_9.Text = "0.00"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(358, 1)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(87, 22)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "Biomass"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(181, 70)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 22)
        Me.Label30.TabIndex = 25
        Me.Label30.Text = "Smokeless Fuel"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_8
        '
        Me.TextBox_Separable_8.AcceptsReturn = True
        Me.TextBox_Separable_8.AcceptsTab = True
        Me.TextBox_Separable_8.Enabled = False
        Me.TextBox_Separable_8.Location = New System.Drawing.Point(273, 71)
        Me.TextBox_Separable_8.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_8.Name = "TextBox_Separable_8"
        Me.TextBox_Separable_8.ReadOnly = True
        Me.TextBox_Separable_8.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_8.TabIndex = 36
        Me.TextBox_Separable_8.Text = "0.00"
        '
        'TextBox_Separable_7
        '
        Me.TextBox_Separable_7.AcceptsReturn = True
        Me.TextBox_Separable_7.AcceptsTab = True
        Me.TextBox_Separable_7.Enabled = False
        Me.TextBox_Separable_7.Location = New System.Drawing.Point(273, 48)
        Me.TextBox_Separable_7.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_7.Name = "TextBox_Separable_7"
        Me.TextBox_Separable_7.ReadOnly = True
        Me.TextBox_Separable_7.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_7.TabIndex = 35
        Me.TextBox_Separable_7.Text = "0.00"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(181, 47)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(87, 22)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "Anthracite"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_6
        '
        Me.TextBox_Separable_6.AcceptsReturn = True
        Me.TextBox_Separable_6.AcceptsTab = True
        Me.TextBox_Separable_6.Enabled = False
        Me.TextBox_Separable_6.Location = New System.Drawing.Point(273, 25)
        Me.TextBox_Separable_6.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_6.Name = "TextBox_Separable_6"
        Me.TextBox_Separable_6.ReadOnly = True
        Me.TextBox_Separable_6.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_6.TabIndex = 34
        Me.TextBox_Separable_6.Text = "0.00"
        '
        'Label28
        '
        Me.Label28.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(181, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(87, 22)
        Me.Label28.TabIndex = 23
        Me.Label28.Text = "Coal"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_5
        '
        Me.TextBox_Separable_5.AcceptsReturn = True
        Me.TextBox_Separable_5.AcceptsTab = True
        Me.TextBox_Separable_5.Enabled = False
        Me.TextBox_Separable_5.Location = New System.Drawing.Point(273, 2)
        Me.TextBox_Separable_5.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_5.Name = "TextBox_Separable_5"
        Me.TextBox_Separable_5.ReadOnly = True
        Me.TextBox_Separable_5.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_5.TabIndex = 32
        Me.TextBox_Separable_5.Text = "0.00"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(181, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 22)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "Oil"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TextBox_B2_SeparableArea)
        Me.TabPage2.Controls.Add(Me.Label93)
        Me.TabPage2.Controls.Add(Me.ComboBox2)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(572, 522)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Benchmark 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TextBox_B2_SeparableArea
        '
        Me.TextBox_B2_SeparableArea.Location = New System.Drawing.Point(475, 8)
        Me.TextBox_B2_SeparableArea.Name = "TextBox_B2_SeparableArea"
        Me.TextBox_B2_SeparableArea.Size = New System.Drawing.Size(75, 20)
        Me.TextBox_B2_SeparableArea.TabIndex = 44
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(304, 11)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(165, 13)
        Me.Label93.TabIndex = 43
        Me.Label93.Text = "Separable Energy Floor Area (m²):"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Items.AddRange(New Object() {"Yes", "No"})
        Me.ComboBox2.Location = New System.Drawing.Point(222, 8)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox2.TabIndex = 42
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(194, 13)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Individually Metered Separable Energy?"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry13)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry14)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry15)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry16)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry17)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry18)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry19)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry20)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry21)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry22)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry23)
        Me.GroupBox3.Controls.Add(Me.FuelDataEntry24)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(10, 32)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(560, 360)
        Me.GroupBox3.TabIndex = 39
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Separable Energy Consumption Data"
        '
        'FuelDataEntry13
        '
        Me.FuelDataEntry13.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry13.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry13.Enabled = False
        Me.FuelDataEntry13.LabelText = "Electricity"
        Me.FuelDataEntry13.Location = New System.Drawing.Point(15, 45)
        Me.FuelDataEntry13.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry13.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry13.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry13.Name = "FuelDataEntry13"
        Me.FuelDataEntry13.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry13.TabIndex = 0
        Me.FuelDataEntry13.TextBoxText = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(425, 25)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Estimate?"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(324, 25)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "End Date:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(220, 25)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Start Date:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(130, 18)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 26)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "Consumption " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(kWh):"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(40, 25)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Fuel Type"
        '
        'FuelDataEntry14
        '
        Me.FuelDataEntry14.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry14.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry14.Enabled = False
        Me.FuelDataEntry14.LabelText = "Natural Gas"
        Me.FuelDataEntry14.Location = New System.Drawing.Point(15, 70)
        Me.FuelDataEntry14.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry14.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry14.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry14.Name = "FuelDataEntry14"
        Me.FuelDataEntry14.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry14.TabIndex = 1
        Me.FuelDataEntry14.TextBoxText = ""
        '
        'FuelDataEntry15
        '
        Me.FuelDataEntry15.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry15.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry15.Enabled = False
        Me.FuelDataEntry15.LabelText = "LPG"
        Me.FuelDataEntry15.Location = New System.Drawing.Point(15, 95)
        Me.FuelDataEntry15.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry15.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry15.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry15.Name = "FuelDataEntry15"
        Me.FuelDataEntry15.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry15.TabIndex = 2
        Me.FuelDataEntry15.TextBoxText = ""
        '
        'FuelDataEntry16
        '
        Me.FuelDataEntry16.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry16.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry16.Enabled = False
        Me.FuelDataEntry16.LabelText = "Biogas"
        Me.FuelDataEntry16.Location = New System.Drawing.Point(15, 120)
        Me.FuelDataEntry16.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry16.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry16.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry16.Name = "FuelDataEntry16"
        Me.FuelDataEntry16.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry16.TabIndex = 3
        Me.FuelDataEntry16.TextBoxText = ""
        '
        'FuelDataEntry17
        '
        Me.FuelDataEntry17.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry17.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry17.Enabled = False
        Me.FuelDataEntry17.LabelText = "Oil"
        Me.FuelDataEntry17.Location = New System.Drawing.Point(15, 145)
        Me.FuelDataEntry17.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry17.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry17.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry17.Name = "FuelDataEntry17"
        Me.FuelDataEntry17.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry17.TabIndex = 4
        Me.FuelDataEntry17.TextBoxText = ""
        '
        'FuelDataEntry18
        '
        Me.FuelDataEntry18.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry18.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry18.Enabled = False
        Me.FuelDataEntry18.LabelText = "Coal"
        Me.FuelDataEntry18.Location = New System.Drawing.Point(15, 170)
        Me.FuelDataEntry18.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry18.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry18.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry18.Name = "FuelDataEntry18"
        Me.FuelDataEntry18.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry18.TabIndex = 5
        Me.FuelDataEntry18.TextBoxText = ""
        '
        'FuelDataEntry19
        '
        Me.FuelDataEntry19.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry19.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry19.Enabled = False
        Me.FuelDataEntry19.LabelText = "Anthracite"
        Me.FuelDataEntry19.Location = New System.Drawing.Point(15, 195)
        Me.FuelDataEntry19.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry19.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry19.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry19.Name = "FuelDataEntry19"
        Me.FuelDataEntry19.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry19.TabIndex = 6
        Me.FuelDataEntry19.TextBoxText = ""
        '
        'FuelDataEntry20
        '
        Me.FuelDataEntry20.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry20.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry20.Enabled = False
        Me.FuelDataEntry20.LabelText = "Smokeless Fuel"
        Me.FuelDataEntry20.Location = New System.Drawing.Point(15, 220)
        Me.FuelDataEntry20.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry20.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry20.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry20.Name = "FuelDataEntry20"
        Me.FuelDataEntry20.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry20.TabIndex = 7
        Me.FuelDataEntry20.TextBoxText = ""
        '
        'FuelDataEntry21
        '
        Me.FuelDataEntry21.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry21.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry21.Enabled = False
        Me.FuelDataEntry21.LabelText = "Biomass"
        Me.FuelDataEntry21.Location = New System.Drawing.Point(15, 245)
        Me.FuelDataEntry21.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry21.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry21.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry21.Name = "FuelDataEntry21"
        Me.FuelDataEntry21.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry21.TabIndex = 8
        Me.FuelDataEntry21.TextBoxText = ""
        '
        'FuelDataEntry22
        '
        Me.FuelDataEntry22.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry22.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry22.Enabled = False
        Me.FuelDataEntry22.LabelText = "Other"
        Me.FuelDataEntry22.Location = New System.Drawing.Point(15, 270)
        Me.FuelDataEntry22.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry22.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry22.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry22.Name = "FuelDataEntry22"
        Me.FuelDataEntry22.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry22.TabIndex = 15
        Me.FuelDataEntry22.TextBoxText = ""
        '
        'FuelDataEntry23
        '
        Me.FuelDataEntry23.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry23.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry23.Enabled = False
        Me.FuelDataEntry23.LabelText = "District Heating"
        Me.FuelDataEntry23.Location = New System.Drawing.Point(15, 295)
        Me.FuelDataEntry23.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry23.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry23.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry23.Name = "FuelDataEntry23"
        Me.FuelDataEntry23.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry23.TabIndex = 9
        Me.FuelDataEntry23.TextBoxText = ""
        '
        'FuelDataEntry24
        '
        Me.FuelDataEntry24.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry24.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry24.Enabled = False
        Me.FuelDataEntry24.LabelText = "District Cooling"
        Me.FuelDataEntry24.Location = New System.Drawing.Point(15, 320)
        Me.FuelDataEntry24.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry24.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry24.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry24.Name = "FuelDataEntry24"
        Me.FuelDataEntry24.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry24.TabIndex = 14
        Me.FuelDataEntry24.TextBoxText = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(10, 397)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(554, 120)
        Me.GroupBox4.TabIndex = 40
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Equivalent 365 Day Separable Energy Consumption (kWh)"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label18, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label19, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label20, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_13, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_14, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_15, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_16, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_24, 5, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label54, 4, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label37, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_23, 5, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_22, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label27, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_21, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label35, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label24, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_20, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_19, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label34, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_18, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox_Separable_17, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label33, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label12, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(10, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(532, 93)
        Me.TableLayoutPanel2.TabIndex = 21
        '
        'Label17
        '
        Me.Label17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 22)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "LPG"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 1)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 22)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "Electricity"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 22)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "Natural Gas"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 70)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 22)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Biogas"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_13
        '
        Me.TextBox_Separable_13.AcceptsReturn = True
        Me.TextBox_Separable_13.AcceptsTab = True
        Me.TextBox_Separable_13.Enabled = False
        Me.TextBox_Separable_13.Location = New System.Drawing.Point(96, 2)
        Me.TextBox_Separable_13.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_13.Name = "TextBox_Separable_13"
        Me.TextBox_Separable_13.ReadOnly = True
        Me.TextBox_Separable_13.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_13.TabIndex = 20
        Me.TextBox_Separable_13.Text = "0.00"
        '
        'TextBox_Separable_14
        '
        Me.TextBox_Separable_14.AcceptsReturn = True
        Me.TextBox_Separable_14.AcceptsTab = True
        Me.TextBox_Separable_14.Enabled = False
        Me.TextBox_Separable_14.Location = New System.Drawing.Point(96, 25)
        Me.TextBox_Separable_14.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_14.Name = "TextBox_Separable_14"
        Me.TextBox_Separable_14.ReadOnly = True
        Me.TextBox_Separable_14.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_14.TabIndex = 42
        Me.TextBox_Separable_14.Text = "0.00"
        '
        'TextBox_Separable_15
        '
        Me.TextBox_Separable_15.AcceptsReturn = True
        Me.TextBox_Separable_15.AcceptsTab = True
        Me.TextBox_Separable_15.Enabled = False
        Me.TextBox_Separable_15.Location = New System.Drawing.Point(96, 48)
        Me.TextBox_Separable_15.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_15.Name = "TextBox_Separable_15"
        Me.TextBox_Separable_15.ReadOnly = True
        Me.TextBox_Separable_15.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_15.TabIndex = 41
        Me.TextBox_Separable_15.Text = "0.00"
        '
        'TextBox_Separable_16
        '
        Me.TextBox_Separable_16.AcceptsReturn = True
        Me.TextBox_Separable_16.AcceptsTab = True
        Me.TextBox_Separable_16.Enabled = False
        Me.TextBox_Separable_16.Location = New System.Drawing.Point(96, 71)
        Me.TextBox_Separable_16.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_16.Name = "TextBox_Separable_16"
        Me.TextBox_Separable_16.ReadOnly = True
        Me.TextBox_Separable_16.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_16.TabIndex = 37
        Me.TextBox_Separable_16.Text = "0.00"
        '
        'TextBox_Separable_24
        '
        Me.TextBox_Separable_24.AcceptsReturn = True
        Me.TextBox_Separable_24.AcceptsTab = True
        Me.TextBox_Separable_24.Enabled = False
        Me.TextBox_Separable_24.Location = New System.Drawing.Point(450, 71)
        Me.TextBox_Separable_24.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_24.Name = "TextBox_Separable_24"
        Me.TextBox_Separable_24.ReadOnly = True
        Me.TextBox_Separable_24.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_24.TabIndex = 30
        Me.TextBox_Separable_24.Text = "0.00"
        '
        'Label54
        '
        Me.Label54.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(358, 70)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(87, 22)
        Me.Label54.TabIndex = 43
        Me.Label54.Text = "District Cooling"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(358, 47)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(87, 22)
        Me.Label37.TabIndex = 21
        Me.Label37.Text = "District Heating"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_23
        '
        Me.TextBox_Separable_23.AcceptsReturn = True
        Me.TextBox_Separable_23.AcceptsTab = True
        Me.TextBox_Separable_23.Enabled = False
        Me.TextBox_Separable_23.Location = New System.Drawing.Point(450, 48)
        Me.TextBox_Separable_23.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_23.Name = "TextBox_Separable_23"
        Me.TextBox_Separable_23.ReadOnly = True
        Me.TextBox_Separable_23.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_23.TabIndex = 31
        Me.TextBox_Separable_23.Text = "0.00"
        '
        'TextBox_Separable_22
        '
        Me.TextBox_Separable_22.AcceptsReturn = True
        Me.TextBox_Separable_22.AcceptsTab = True
        Me.TextBox_Separable_22.Enabled = False
        Me.TextBox_Separable_22.Location = New System.Drawing.Point(450, 25)
        Me.TextBox_Separable_22.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_22.Name = "TextBox_Separable_22"
        Me.TextBox_Separable_22.ReadOnly = True
        Me.TextBox_Separable_22.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_22.TabIndex = 29
        Me.TextBox_Separable_22.Text = "0.00"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(358, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 22)
        Me.Label27.TabIndex = 39
        Me.Label27.Text = "Other"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_21
        '
        Me.TextBox_Separable_21.AcceptsReturn = True
        Me.TextBox_Separable_21.AcceptsTab = True
        Me.TextBox_Separable_21.Enabled = False
        Me.TextBox_Separable_21.Location = New System.Drawing.Point(450, 2)
        Me.TextBox_Separable_21.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_21.Name = "TextBox_Separable_21"
        Me.TextBox_Separable_21.ReadOnly = True
        Me.TextBox_Separable_21.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_21.TabIndex = 32
        Me.TextBox_Separable_21.Text = "0.00"
        '
        'Label35
        '
        Me.Label35.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(358, 1)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(87, 22)
        Me.Label35.TabIndex = 26
        Me.Label35.Text = "Biomass"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(181, 70)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 22)
        Me.Label24.TabIndex = 25
        Me.Label24.Text = "Smokeless Fuel"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_20
        '
        Me.TextBox_Separable_20.AcceptsReturn = True
        Me.TextBox_Separable_20.AcceptsTab = True
        Me.TextBox_Separable_20.Enabled = False
        Me.TextBox_Separable_20.Location = New System.Drawing.Point(273, 71)
        Me.TextBox_Separable_20.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_20.Name = "TextBox_Separable_20"
        Me.TextBox_Separable_20.ReadOnly = True
        Me.TextBox_Separable_20.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_20.TabIndex = 33
        Me.TextBox_Separable_20.Text = "0.00"
        '
        'TextBox_Separable_19
        '
        Me.TextBox_Separable_19.AcceptsReturn = True
        Me.TextBox_Separable_19.AcceptsTab = True
        Me.TextBox_Separable_19.Enabled = False
        Me.TextBox_Separable_19.Location = New System.Drawing.Point(273, 48)
        Me.TextBox_Separable_19.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_19.Name = "TextBox_Separable_19"
        Me.TextBox_Separable_19.ReadOnly = True
        Me.TextBox_Separable_19.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_19.TabIndex = 34
        Me.TextBox_Separable_19.Text = "0.00"
        '
        'Label34
        '
        Me.Label34.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(181, 47)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(87, 22)
        Me.Label34.TabIndex = 24
        Me.Label34.Text = "Anthracite"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_18
        '
        Me.TextBox_Separable_18.AcceptsReturn = True
        Me.TextBox_Separable_18.AcceptsTab = True
        Me.TextBox_Separable_18.Enabled = False
        Me.TextBox_Separable_18.Location = New System.Drawing.Point(273, 25)
        Me.TextBox_Separable_18.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_18.Name = "TextBox_Separable_18"
        Me.TextBox_Separable_18.ReadOnly = True
        Me.TextBox_Separable_18.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_18.TabIndex = 35
        Me.TextBox_Separable_18.Text = "0.00"
        '
        'TextBox_Separable_17
        '
        Me.TextBox_Separable_17.AcceptsReturn = True
        Me.TextBox_Separable_17.AcceptsTab = True
        Me.TextBox_Separable_17.Enabled = False
        Me.TextBox_Separable_17.Location = New System.Drawing.Point(273, 2)
        Me.TextBox_Separable_17.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_17.Name = "TextBox_Separable_17"
        Me.TextBox_Separable_17.ReadOnly = True
        Me.TextBox_Separable_17.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_17.TabIndex = 36
        Me.TextBox_Separable_17.Text = "0.00"
        '
        'Label33
        '
        Me.Label33.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(181, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(87, 22)
        Me.Label33.TabIndex = 23
        Me.Label33.Text = "Coal"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(181, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 22)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Oil"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBox_B3_SeparableArea)
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.TabPage3.Controls.Add(Me.ComboBox3)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(572, 522)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Benchmark 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TextBox_B3_SeparableArea
        '
        Me.TextBox_B3_SeparableArea.Location = New System.Drawing.Point(475, 8)
        Me.TextBox_B3_SeparableArea.Name = "TextBox_B3_SeparableArea"
        Me.TextBox_B3_SeparableArea.Size = New System.Drawing.Size(75, 20)
        Me.TextBox_B3_SeparableArea.TabIndex = 44
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Location = New System.Drawing.Point(304, 11)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(165, 13)
        Me.Label94.TabIndex = 43
        Me.Label94.Text = "Separable Energy Floor Area (m²):"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Items.AddRange(New Object() {"Yes", "No"})
        Me.ComboBox3.Location = New System.Drawing.Point(222, 8)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox3.TabIndex = 42
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(6, 11)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(194, 13)
        Me.Label38.TabIndex = 41
        Me.Label38.Text = "Individually Metered Separable Energy?"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry25)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry26)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry27)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry28)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry29)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry30)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry31)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry32)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry33)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry34)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry35)
        Me.GroupBox5.Controls.Add(Me.FuelDataEntry36)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(10, 32)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(560, 360)
        Me.GroupBox5.TabIndex = 39
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Separable Energy Consumption Data"
        '
        'FuelDataEntry25
        '
        Me.FuelDataEntry25.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry25.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry25.Enabled = False
        Me.FuelDataEntry25.LabelText = "Electricity"
        Me.FuelDataEntry25.Location = New System.Drawing.Point(15, 45)
        Me.FuelDataEntry25.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry25.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry25.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry25.Name = "FuelDataEntry25"
        Me.FuelDataEntry25.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry25.TabIndex = 0
        Me.FuelDataEntry25.TextBoxText = ""
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(425, 25)
        Me.Label39.Margin = New System.Windows.Forms.Padding(3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(62, 13)
        Me.Label39.TabIndex = 34
        Me.Label39.Text = "Estimate?"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(324, 25)
        Me.Label40.Margin = New System.Windows.Forms.Padding(3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(64, 13)
        Me.Label40.TabIndex = 33
        Me.Label40.Text = "End Date:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(220, 25)
        Me.Label41.Margin = New System.Windows.Forms.Padding(3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(69, 13)
        Me.Label41.TabIndex = 32
        Me.Label41.Text = "Start Date:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(130, 18)
        Me.Label42.Margin = New System.Windows.Forms.Padding(3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(83, 26)
        Me.Label42.TabIndex = 31
        Me.Label42.Text = "Consumption " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(kWh):"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(40, 25)
        Me.Label43.Margin = New System.Windows.Forms.Padding(3)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(63, 13)
        Me.Label43.TabIndex = 30
        Me.Label43.Text = "Fuel Type"
        '
        'FuelDataEntry26
        '
        Me.FuelDataEntry26.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry26.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry26.Enabled = False
        Me.FuelDataEntry26.LabelText = "Natural Gas"
        Me.FuelDataEntry26.Location = New System.Drawing.Point(15, 70)
        Me.FuelDataEntry26.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry26.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry26.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry26.Name = "FuelDataEntry26"
        Me.FuelDataEntry26.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry26.TabIndex = 1
        Me.FuelDataEntry26.TextBoxText = ""
        '
        'FuelDataEntry27
        '
        Me.FuelDataEntry27.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry27.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry27.Enabled = False
        Me.FuelDataEntry27.LabelText = "LPG"
        Me.FuelDataEntry27.Location = New System.Drawing.Point(15, 95)
        Me.FuelDataEntry27.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry27.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry27.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry27.Name = "FuelDataEntry27"
        Me.FuelDataEntry27.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry27.TabIndex = 2
        Me.FuelDataEntry27.TextBoxText = ""
        '
        'FuelDataEntry28
        '
        Me.FuelDataEntry28.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry28.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry28.Enabled = False
        Me.FuelDataEntry28.LabelText = "Biogas"
        Me.FuelDataEntry28.Location = New System.Drawing.Point(15, 120)
        Me.FuelDataEntry28.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry28.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry28.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry28.Name = "FuelDataEntry28"
        Me.FuelDataEntry28.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry28.TabIndex = 3
        Me.FuelDataEntry28.TextBoxText = ""
        '
        'FuelDataEntry29
        '
        Me.FuelDataEntry29.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry29.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry29.Enabled = False
        Me.FuelDataEntry29.LabelText = "Oil"
        Me.FuelDataEntry29.Location = New System.Drawing.Point(15, 145)
        Me.FuelDataEntry29.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry29.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry29.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry29.Name = "FuelDataEntry29"
        Me.FuelDataEntry29.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry29.TabIndex = 4
        Me.FuelDataEntry29.TextBoxText = ""
        '
        'FuelDataEntry30
        '
        Me.FuelDataEntry30.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry30.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry30.Enabled = False
        Me.FuelDataEntry30.LabelText = "Coal"
        Me.FuelDataEntry30.Location = New System.Drawing.Point(15, 170)
        Me.FuelDataEntry30.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry30.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry30.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry30.Name = "FuelDataEntry30"
        Me.FuelDataEntry30.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry30.TabIndex = 5
        Me.FuelDataEntry30.TextBoxText = ""
        '
        'FuelDataEntry31
        '
        Me.FuelDataEntry31.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry31.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry31.Enabled = False
        Me.FuelDataEntry31.LabelText = "Anthracite"
        Me.FuelDataEntry31.Location = New System.Drawing.Point(15, 195)
        Me.FuelDataEntry31.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry31.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry31.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry31.Name = "FuelDataEntry31"
        Me.FuelDataEntry31.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry31.TabIndex = 6
        Me.FuelDataEntry31.TextBoxText = ""
        '
        'FuelDataEntry32
        '
        Me.FuelDataEntry32.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry32.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry32.Enabled = False
        Me.FuelDataEntry32.LabelText = "Smokeless Fuel"
        Me.FuelDataEntry32.Location = New System.Drawing.Point(15, 220)
        Me.FuelDataEntry32.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry32.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry32.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry32.Name = "FuelDataEntry32"
        Me.FuelDataEntry32.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry32.TabIndex = 7
        Me.FuelDataEntry32.TextBoxText = ""
        '
        'FuelDataEntry33
        '
        Me.FuelDataEntry33.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry33.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry33.Enabled = False
        Me.FuelDataEntry33.LabelText = "Biomass"
        Me.FuelDataEntry33.Location = New System.Drawing.Point(15, 245)
        Me.FuelDataEntry33.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry33.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry33.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry33.Name = "FuelDataEntry33"
        Me.FuelDataEntry33.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry33.TabIndex = 8
        Me.FuelDataEntry33.TextBoxText = ""
        '
        'FuelDataEntry34
        '
        Me.FuelDataEntry34.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry34.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry34.Enabled = False
        Me.FuelDataEntry34.LabelText = "Other"
        Me.FuelDataEntry34.Location = New System.Drawing.Point(15, 270)
        Me.FuelDataEntry34.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry34.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry34.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry34.Name = "FuelDataEntry34"
        Me.FuelDataEntry34.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry34.TabIndex = 15
        Me.FuelDataEntry34.TextBoxText = ""
        '
        'FuelDataEntry35
        '
        Me.FuelDataEntry35.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry35.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry35.Enabled = False
        Me.FuelDataEntry35.LabelText = "District Heating"
        Me.FuelDataEntry35.Location = New System.Drawing.Point(15, 295)
        Me.FuelDataEntry35.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry35.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry35.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry35.Name = "FuelDataEntry35"
        Me.FuelDataEntry35.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry35.TabIndex = 9
        Me.FuelDataEntry35.TextBoxText = ""
        '
        'FuelDataEntry36
        '
        Me.FuelDataEntry36.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry36.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry36.Enabled = False
        Me.FuelDataEntry36.LabelText = "District Cooling"
        Me.FuelDataEntry36.Location = New System.Drawing.Point(15, 320)
        Me.FuelDataEntry36.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry36.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry36.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry36.Name = "FuelDataEntry36"
        Me.FuelDataEntry36.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry36.TabIndex = 14
        Me.FuelDataEntry36.TextBoxText = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Black
        Me.GroupBox6.Location = New System.Drawing.Point(10, 397)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(554, 120)
        Me.GroupBox6.TabIndex = 40
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Equivalent 365 Day Separable Energy Consumption (kWh)"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 6
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label45, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label46, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label47, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label48, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_25, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_26, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_27, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_28, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_36, 5, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label50, 4, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_35, 5, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label55, 4, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_34, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label72, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_33, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label53, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_32, 3, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label49, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_31, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label52, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_30, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label51, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox_Separable_29, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label44, 2, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(10, 19)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(532, 93)
        Me.TableLayoutPanel3.TabIndex = 21
        '
        'Label45
        '
        Me.Label45.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(4, 47)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(87, 22)
        Me.Label45.TabIndex = 19
        Me.Label45.Text = "LPG"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(4, 1)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(87, 22)
        Me.Label46.TabIndex = 17
        Me.Label46.Text = "Electricity"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(4, 24)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(87, 22)
        Me.Label47.TabIndex = 18
        Me.Label47.Text = "Natural Gas"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(4, 70)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(87, 22)
        Me.Label48.TabIndex = 20
        Me.Label48.Text = "Biogas"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_25
        '
        Me.TextBox_Separable_25.AcceptsReturn = True
        Me.TextBox_Separable_25.AcceptsTab = True
        Me.TextBox_Separable_25.Enabled = False
        Me.TextBox_Separable_25.Location = New System.Drawing.Point(96, 2)
        Me.TextBox_Separable_25.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_25.Name = "TextBox_Separable_25"
        Me.TextBox_Separable_25.ReadOnly = True
        Me.TextBox_Separable_25.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_25.TabIndex = 20
        Me.TextBox_Separable_25.Text = "0.00"
        '
        'TextBox_Separable_26
        '
        Me.TextBox_Separable_26.AcceptsReturn = True
        Me.TextBox_Separable_26.AcceptsTab = True
        Me.TextBox_Separable_26.Enabled = False
        Me.TextBox_Separable_26.Location = New System.Drawing.Point(96, 25)
        Me.TextBox_Separable_26.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_26.Name = "TextBox_Separable_26"
        Me.TextBox_Separable_26.ReadOnly = True
        Me.TextBox_Separable_26.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_26.TabIndex = 42
        Me.TextBox_Separable_26.Text = "0.00"
        '
        'TextBox_Separable_27
        '
        Me.TextBox_Separable_27.AcceptsReturn = True
        Me.TextBox_Separable_27.AcceptsTab = True
        Me.TextBox_Separable_27.Enabled = False
        Me.TextBox_Separable_27.Location = New System.Drawing.Point(96, 48)
        Me.TextBox_Separable_27.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_27.Name = "TextBox_Separable_27"
        Me.TextBox_Separable_27.ReadOnly = True
        Me.TextBox_Separable_27.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_27.TabIndex = 41
        Me.TextBox_Separable_27.Text = "0.00"
        '
        'TextBox_Separable_28
        '
        Me.TextBox_Separable_28.AcceptsReturn = True
        Me.TextBox_Separable_28.AcceptsTab = True
        Me.TextBox_Separable_28.Enabled = False
        Me.TextBox_Separable_28.Location = New System.Drawing.Point(96, 71)
        Me.TextBox_Separable_28.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_28.Name = "TextBox_Separable_28"
        Me.TextBox_Separable_28.ReadOnly = True
        Me.TextBox_Separable_28.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_28.TabIndex = 37
        Me.TextBox_Separable_28.Text = "0.00"
        '
        'TextBox_Separable_36
        '
        Me.TextBox_Separable_36.AcceptsReturn = True
        Me.TextBox_Separable_36.AcceptsTab = True
        Me.TextBox_Separable_36.Enabled = False
        Me.TextBox_Separable_36.Location = New System.Drawing.Point(450, 71)
        Me.TextBox_Separable_36.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_36.Name = "TextBox_Separable_36"
        Me.TextBox_Separable_36.ReadOnly = True
        Me.TextBox_Separable_36.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_36.TabIndex = 29
        Me.TextBox_Separable_36.Text = "0.00"
        '
        'Label50
        '
        Me.Label50.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(358, 70)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(87, 22)
        Me.Label50.TabIndex = 39
        Me.Label50.Text = "District Cooling"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_35
        '
        Me.TextBox_Separable_35.AcceptsReturn = True
        Me.TextBox_Separable_35.AcceptsTab = True
        Me.TextBox_Separable_35.Enabled = False
        Me.TextBox_Separable_35.Location = New System.Drawing.Point(450, 48)
        Me.TextBox_Separable_35.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_35.Name = "TextBox_Separable_35"
        Me.TextBox_Separable_35.ReadOnly = True
        Me.TextBox_Separable_35.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_35.TabIndex = 31
        Me.TextBox_Separable_35.Text = "0.00"
        '
        'Label55
        '
        Me.Label55.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(358, 47)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(87, 22)
        Me.Label55.TabIndex = 21
        Me.Label55.Text = "District Heating"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_34
        '
        Me.TextBox_Separable_34.AcceptsReturn = True
        Me.TextBox_Separable_34.AcceptsTab = True
        Me.TextBox_Separable_34.Enabled = False
        Me.TextBox_Separable_34.Location = New System.Drawing.Point(450, 25)
        Me.TextBox_Separable_34.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_34.Name = "TextBox_Separable_34"
        Me.TextBox_Separable_34.ReadOnly = True
        Me.TextBox_Separable_34.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_34.TabIndex = 30
        Me.TextBox_Separable_34.Text = "0.00"
        '
        'Label72
        '
        Me.Label72.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(358, 24)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(87, 22)
        Me.Label72.TabIndex = 43
        Me.Label72.Text = "Other"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_33
        '
        Me.TextBox_Separable_33.AcceptsReturn = True
        Me.TextBox_Separable_33.AcceptsTab = True
        Me.TextBox_Separable_33.Enabled = False
        Me.TextBox_Separable_33.Location = New System.Drawing.Point(450, 2)
        Me.TextBox_Separable_33.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_33.Name = "TextBox_Separable_33"
        Me.TextBox_Separable_33.ReadOnly = True
        Me.TextBox_Separable_33.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_33.TabIndex = 32
        Me.TextBox_Separable_33.Text = "0.00"
        '
        'Label53
        '
        Me.Label53.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(358, 1)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(87, 22)
        Me.Label53.TabIndex = 26
        Me.Label53.Text = "Biomass"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_32
        '
        Me.TextBox_Separable_32.AcceptsReturn = True
        Me.TextBox_Separable_32.AcceptsTab = True
        Me.TextBox_Separable_32.Enabled = False
        Me.TextBox_Separable_32.Location = New System.Drawing.Point(273, 71)
        Me.TextBox_Separable_32.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_32.Name = "TextBox_Separable_32"
        Me.TextBox_Separable_32.ReadOnly = True
        Me.TextBox_Separable_32.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_32.TabIndex = 33
        Me.TextBox_Separable_32.Text = "0.00"
        '
        'Label49
        '
        Me.Label49.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(181, 70)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(87, 22)
        Me.Label49.TabIndex = 25
        Me.Label49.Text = "Smokeless Fuel"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_31
        '
        Me.TextBox_Separable_31.AcceptsReturn = True
        Me.TextBox_Separable_31.AcceptsTab = True
        Me.TextBox_Separable_31.Enabled = False
        Me.TextBox_Separable_31.Location = New System.Drawing.Point(273, 48)
        Me.TextBox_Separable_31.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_31.Name = "TextBox_Separable_31"
        Me.TextBox_Separable_31.ReadOnly = True
        Me.TextBox_Separable_31.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_31.TabIndex = 34
        Me.TextBox_Separable_31.Text = "0.00"
        '
        'Label52
        '
        Me.Label52.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(181, 47)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(87, 22)
        Me.Label52.TabIndex = 24
        Me.Label52.Text = "Anthracite"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_30
        '
        Me.TextBox_Separable_30.AcceptsReturn = True
        Me.TextBox_Separable_30.AcceptsTab = True
        Me.TextBox_Separable_30.Enabled = False
        Me.TextBox_Separable_30.Location = New System.Drawing.Point(273, 25)
        Me.TextBox_Separable_30.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_30.Name = "TextBox_Separable_30"
        Me.TextBox_Separable_30.ReadOnly = True
        Me.TextBox_Separable_30.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_30.TabIndex = 35
        Me.TextBox_Separable_30.Text = "0.00"
        '
        'Label51
        '
        Me.Label51.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(181, 24)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(87, 22)
        Me.Label51.TabIndex = 23
        Me.Label51.Text = "Coal"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_29
        '
        Me.TextBox_Separable_29.AcceptsReturn = True
        Me.TextBox_Separable_29.AcceptsTab = True
        Me.TextBox_Separable_29.Enabled = False
        Me.TextBox_Separable_29.Location = New System.Drawing.Point(273, 2)
        Me.TextBox_Separable_29.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_29.Name = "TextBox_Separable_29"
        Me.TextBox_Separable_29.ReadOnly = True
        Me.TextBox_Separable_29.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_29.TabIndex = 36
        Me.TextBox_Separable_29.Text = "0.00"
        '
        'Label44
        '
        Me.Label44.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(181, 1)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(87, 22)
        Me.Label44.TabIndex = 27
        Me.Label44.Text = "Oil"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBox_B4_SeparableArea)
        Me.TabPage4.Controls.Add(Me.Label95)
        Me.TabPage4.Controls.Add(Me.ComboBox4)
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(572, 522)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Benchmark 4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TextBox_B4_SeparableArea
        '
        Me.TextBox_B4_SeparableArea.Location = New System.Drawing.Point(475, 8)
        Me.TextBox_B4_SeparableArea.Name = "TextBox_B4_SeparableArea"
        Me.TextBox_B4_SeparableArea.Size = New System.Drawing.Size(75, 20)
        Me.TextBox_B4_SeparableArea.TabIndex = 44
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Location = New System.Drawing.Point(304, 11)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(165, 13)
        Me.Label95.TabIndex = 43
        Me.Label95.Text = "Separable Energy Floor Area (m²):"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Items.AddRange(New Object() {"Yes", "No"})
        Me.ComboBox4.Location = New System.Drawing.Point(222, 8)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox4.TabIndex = 42
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(6, 11)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(194, 13)
        Me.Label56.TabIndex = 41
        Me.Label56.Text = "Individually Metered Separable Energy?"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry37)
        Me.GroupBox7.Controls.Add(Me.Label57)
        Me.GroupBox7.Controls.Add(Me.Label58)
        Me.GroupBox7.Controls.Add(Me.Label59)
        Me.GroupBox7.Controls.Add(Me.Label60)
        Me.GroupBox7.Controls.Add(Me.Label61)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry38)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry39)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry40)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry41)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry42)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry43)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry44)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry45)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry46)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry47)
        Me.GroupBox7.Controls.Add(Me.FuelDataEntry48)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(10, 32)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(560, 360)
        Me.GroupBox7.TabIndex = 39
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Separable Energy Consumption Data"
        '
        'FuelDataEntry37
        '
        Me.FuelDataEntry37.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry37.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry37.Enabled = False
        Me.FuelDataEntry37.LabelText = "Electricity"
        Me.FuelDataEntry37.Location = New System.Drawing.Point(15, 45)
        Me.FuelDataEntry37.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry37.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry37.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry37.Name = "FuelDataEntry37"
        Me.FuelDataEntry37.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry37.TabIndex = 0
        Me.FuelDataEntry37.TextBoxText = ""
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(425, 25)
        Me.Label57.Margin = New System.Windows.Forms.Padding(3)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(62, 13)
        Me.Label57.TabIndex = 34
        Me.Label57.Text = "Estimate?"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(324, 25)
        Me.Label58.Margin = New System.Windows.Forms.Padding(3)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(64, 13)
        Me.Label58.TabIndex = 33
        Me.Label58.Text = "End Date:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(220, 25)
        Me.Label59.Margin = New System.Windows.Forms.Padding(3)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(69, 13)
        Me.Label59.TabIndex = 32
        Me.Label59.Text = "Start Date:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(130, 18)
        Me.Label60.Margin = New System.Windows.Forms.Padding(3)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(83, 26)
        Me.Label60.TabIndex = 31
        Me.Label60.Text = "Consumption " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(kWh):"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(40, 25)
        Me.Label61.Margin = New System.Windows.Forms.Padding(3)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(63, 13)
        Me.Label61.TabIndex = 30
        Me.Label61.Text = "Fuel Type"
        '
        'FuelDataEntry38
        '
        Me.FuelDataEntry38.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry38.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry38.Enabled = False
        Me.FuelDataEntry38.LabelText = "Natural Gas"
        Me.FuelDataEntry38.Location = New System.Drawing.Point(15, 70)
        Me.FuelDataEntry38.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry38.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry38.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry38.Name = "FuelDataEntry38"
        Me.FuelDataEntry38.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry38.TabIndex = 1
        Me.FuelDataEntry38.TextBoxText = ""
        '
        'FuelDataEntry39
        '
        Me.FuelDataEntry39.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry39.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry39.Enabled = False
        Me.FuelDataEntry39.LabelText = "LPG"
        Me.FuelDataEntry39.Location = New System.Drawing.Point(15, 95)
        Me.FuelDataEntry39.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry39.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry39.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry39.Name = "FuelDataEntry39"
        Me.FuelDataEntry39.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry39.TabIndex = 2
        Me.FuelDataEntry39.TextBoxText = ""
        '
        'FuelDataEntry40
        '
        Me.FuelDataEntry40.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry40.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry40.Enabled = False
        Me.FuelDataEntry40.LabelText = "Biogas"
        Me.FuelDataEntry40.Location = New System.Drawing.Point(15, 120)
        Me.FuelDataEntry40.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry40.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry40.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry40.Name = "FuelDataEntry40"
        Me.FuelDataEntry40.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry40.TabIndex = 3
        Me.FuelDataEntry40.TextBoxText = ""
        '
        'FuelDataEntry41
        '
        Me.FuelDataEntry41.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry41.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry41.Enabled = False
        Me.FuelDataEntry41.LabelText = "Oil"
        Me.FuelDataEntry41.Location = New System.Drawing.Point(15, 145)
        Me.FuelDataEntry41.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry41.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry41.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry41.Name = "FuelDataEntry41"
        Me.FuelDataEntry41.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry41.TabIndex = 4
        Me.FuelDataEntry41.TextBoxText = ""
        '
        'FuelDataEntry42
        '
        Me.FuelDataEntry42.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry42.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry42.Enabled = False
        Me.FuelDataEntry42.LabelText = "Coal"
        Me.FuelDataEntry42.Location = New System.Drawing.Point(15, 170)
        Me.FuelDataEntry42.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry42.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry42.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry42.Name = "FuelDataEntry42"
        Me.FuelDataEntry42.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry42.TabIndex = 5
        Me.FuelDataEntry42.TextBoxText = ""
        '
        'FuelDataEntry43
        '
        Me.FuelDataEntry43.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry43.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry43.Enabled = False
        Me.FuelDataEntry43.LabelText = "Anthracite"
        Me.FuelDataEntry43.Location = New System.Drawing.Point(15, 195)
        Me.FuelDataEntry43.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry43.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry43.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry43.Name = "FuelDataEntry43"
        Me.FuelDataEntry43.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry43.TabIndex = 6
        Me.FuelDataEntry43.TextBoxText = ""
        '
        'FuelDataEntry44
        '
        Me.FuelDataEntry44.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry44.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry44.Enabled = False
        Me.FuelDataEntry44.LabelText = "Smokeless Fuel"
        Me.FuelDataEntry44.Location = New System.Drawing.Point(15, 220)
        Me.FuelDataEntry44.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry44.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry44.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry44.Name = "FuelDataEntry44"
        Me.FuelDataEntry44.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry44.TabIndex = 7
        Me.FuelDataEntry44.TextBoxText = ""
        '
        'FuelDataEntry45
        '
        Me.FuelDataEntry45.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry45.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry45.Enabled = False
        Me.FuelDataEntry45.LabelText = "Biomass"
        Me.FuelDataEntry45.Location = New System.Drawing.Point(15, 245)
        Me.FuelDataEntry45.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry45.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry45.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry45.Name = "FuelDataEntry45"
        Me.FuelDataEntry45.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry45.TabIndex = 8
        Me.FuelDataEntry45.TextBoxText = ""
        '
        'FuelDataEntry46
        '
        Me.FuelDataEntry46.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry46.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry46.Enabled = False
        Me.FuelDataEntry46.LabelText = "Other"
        Me.FuelDataEntry46.Location = New System.Drawing.Point(15, 270)
        Me.FuelDataEntry46.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry46.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry46.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry46.Name = "FuelDataEntry46"
        Me.FuelDataEntry46.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry46.TabIndex = 15
        Me.FuelDataEntry46.TextBoxText = ""
        '
        'FuelDataEntry47
        '
        Me.FuelDataEntry47.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry47.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry47.Enabled = False
        Me.FuelDataEntry47.LabelText = "District Heating"
        Me.FuelDataEntry47.Location = New System.Drawing.Point(15, 295)
        Me.FuelDataEntry47.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry47.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry47.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry47.Name = "FuelDataEntry47"
        Me.FuelDataEntry47.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry47.TabIndex = 9
        Me.FuelDataEntry47.TextBoxText = ""
        '
        'FuelDataEntry48
        '
        Me.FuelDataEntry48.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry48.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry48.Enabled = False
        Me.FuelDataEntry48.LabelText = "District Cooling"
        Me.FuelDataEntry48.Location = New System.Drawing.Point(15, 320)
        Me.FuelDataEntry48.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry48.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry48.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry48.Name = "FuelDataEntry48"
        Me.FuelDataEntry48.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry48.TabIndex = 14
        Me.FuelDataEntry48.TextBoxText = ""
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Black
        Me.GroupBox8.Location = New System.Drawing.Point(10, 397)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(554, 120)
        Me.GroupBox8.TabIndex = 40
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Equivalent 365 Day Separable Energy Consumption (kWh)"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 6
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label63, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label64, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label65, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label66, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_37, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_38, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_39, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_40, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label68, 4, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_48, 5, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_47, 5, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label73, 4, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label90, 4, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_46, 5, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_45, 5, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label71, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_44, 3, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_43, 3, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_42, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label67, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label70, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label69, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox_Separable_41, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label62, 2, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(10, 19)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(532, 93)
        Me.TableLayoutPanel4.TabIndex = 21
        '
        'Label63
        '
        Me.Label63.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(4, 47)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(87, 22)
        Me.Label63.TabIndex = 19
        Me.Label63.Text = "LPG"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(4, 1)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(87, 22)
        Me.Label64.TabIndex = 17
        Me.Label64.Text = "Electricity"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(4, 24)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(87, 22)
        Me.Label65.TabIndex = 18
        Me.Label65.Text = "Natural Gas"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label66
        '
        Me.Label66.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(4, 70)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(87, 22)
        Me.Label66.TabIndex = 20
        Me.Label66.Text = "Biogas"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_37
        '
        Me.TextBox_Separable_37.AcceptsReturn = True
        Me.TextBox_Separable_37.AcceptsTab = True
        Me.TextBox_Separable_37.Enabled = False
        Me.TextBox_Separable_37.Location = New System.Drawing.Point(96, 2)
        Me.TextBox_Separable_37.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_37.Name = "TextBox_Separable_37"
        Me.TextBox_Separable_37.ReadOnly = True
        Me.TextBox_Separable_37.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_37.TabIndex = 20
        Me.TextBox_Separable_37.Text = "0.00"
        '
        'TextBox_Separable_38
        '
        Me.TextBox_Separable_38.AcceptsReturn = True
        Me.TextBox_Separable_38.AcceptsTab = True
        Me.TextBox_Separable_38.Enabled = False
        Me.TextBox_Separable_38.Location = New System.Drawing.Point(96, 25)
        Me.TextBox_Separable_38.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_38.Name = "TextBox_Separable_38"
        Me.TextBox_Separable_38.ReadOnly = True
        Me.TextBox_Separable_38.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_38.TabIndex = 42
        Me.TextBox_Separable_38.Text = "0.00"
        '
        'TextBox_Separable_39
        '
        Me.TextBox_Separable_39.AcceptsReturn = True
        Me.TextBox_Separable_39.AcceptsTab = True
        Me.TextBox_Separable_39.Enabled = False
        Me.TextBox_Separable_39.Location = New System.Drawing.Point(96, 48)
        Me.TextBox_Separable_39.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_39.Name = "TextBox_Separable_39"
        Me.TextBox_Separable_39.ReadOnly = True
        Me.TextBox_Separable_39.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_39.TabIndex = 41
        Me.TextBox_Separable_39.Text = "0.00"
        '
        'TextBox_Separable_40
        '
        Me.TextBox_Separable_40.AcceptsReturn = True
        Me.TextBox_Separable_40.AcceptsTab = True
        Me.TextBox_Separable_40.Enabled = False
        Me.TextBox_Separable_40.Location = New System.Drawing.Point(96, 71)
        Me.TextBox_Separable_40.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_40.Name = "TextBox_Separable_40"
        Me.TextBox_Separable_40.ReadOnly = True
        Me.TextBox_Separable_40.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_40.TabIndex = 37
        Me.TextBox_Separable_40.Text = "0.00"
        '
        'Label68
        '
        Me.Label68.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(358, 70)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(87, 22)
        Me.Label68.TabIndex = 39
        Me.Label68.Text = "District Cooling"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_48
        '
        Me.TextBox_Separable_48.AcceptsReturn = True
        Me.TextBox_Separable_48.AcceptsTab = True
        Me.TextBox_Separable_48.Enabled = False
        Me.TextBox_Separable_48.Location = New System.Drawing.Point(450, 71)
        Me.TextBox_Separable_48.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_48.Name = "TextBox_Separable_48"
        Me.TextBox_Separable_48.ReadOnly = True
        Me.TextBox_Separable_48.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_48.TabIndex = 29
        Me.TextBox_Separable_48.Text = "0.00"
        '
        'TextBox_Separable_47
        '
        Me.TextBox_Separable_47.AcceptsReturn = True
        Me.TextBox_Separable_47.AcceptsTab = True
        Me.TextBox_Separable_47.Enabled = False
        Me.TextBox_Separable_47.Location = New System.Drawing.Point(450, 48)
        Me.TextBox_Separable_47.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_47.Name = "TextBox_Separable_47"
        Me.TextBox_Separable_47.ReadOnly = True
        Me.TextBox_Separable_47.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_47.TabIndex = 31
        Me.TextBox_Separable_47.Text = "0.00"
        '
        'Label73
        '
        Me.Label73.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(358, 47)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(87, 22)
        Me.Label73.TabIndex = 21
        Me.Label73.Text = "District Heating"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label90
        '
        Me.Label90.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(358, 24)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(87, 22)
        Me.Label90.TabIndex = 43
        Me.Label90.Text = "Other"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_46
        '
        Me.TextBox_Separable_46.AcceptsReturn = True
        Me.TextBox_Separable_46.AcceptsTab = True
        Me.TextBox_Separable_46.Enabled = False
        Me.TextBox_Separable_46.Location = New System.Drawing.Point(450, 25)
        Me.TextBox_Separable_46.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_46.Name = "TextBox_Separable_46"
        Me.TextBox_Separable_46.ReadOnly = True
        Me.TextBox_Separable_46.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_46.TabIndex = 30
        Me.TextBox_Separable_46.Text = "0.00"
        '
        'TextBox_Separable_45
        '
        Me.TextBox_Separable_45.AcceptsReturn = True
        Me.TextBox_Separable_45.AcceptsTab = True
        Me.TextBox_Separable_45.Enabled = False
        Me.TextBox_Separable_45.Location = New System.Drawing.Point(450, 2)
        Me.TextBox_Separable_45.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_45.Name = "TextBox_Separable_45"
        Me.TextBox_Separable_45.ReadOnly = True
        Me.TextBox_Separable_45.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_45.TabIndex = 32
        Me.TextBox_Separable_45.Text = "0.00"
        '
        'Label71
        '
        Me.Label71.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(358, 1)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(87, 22)
        Me.Label71.TabIndex = 26
        Me.Label71.Text = "Biomass"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_44
        '
        Me.TextBox_Separable_44.AcceptsReturn = True
        Me.TextBox_Separable_44.AcceptsTab = True
        Me.TextBox_Separable_44.Enabled = False
        Me.TextBox_Separable_44.Location = New System.Drawing.Point(273, 71)
        Me.TextBox_Separable_44.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_44.Name = "TextBox_Separable_44"
        Me.TextBox_Separable_44.ReadOnly = True
        Me.TextBox_Separable_44.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_44.TabIndex = 33
        Me.TextBox_Separable_44.Text = "0.00"
        '
        'TextBox_Separable_43
        '
        Me.TextBox_Separable_43.AcceptsReturn = True
        Me.TextBox_Separable_43.AcceptsTab = True
        Me.TextBox_Separable_43.Enabled = False
        Me.TextBox_Separable_43.Location = New System.Drawing.Point(273, 48)
        Me.TextBox_Separable_43.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_43.Name = "TextBox_Separable_43"
        Me.TextBox_Separable_43.ReadOnly = True
        Me.TextBox_Separable_43.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_43.TabIndex = 34
        Me.TextBox_Separable_43.Text = "0.00"
        '
        'TextBox_Separable_42
        '
        Me.TextBox_Separable_42.AcceptsReturn = True
        Me.TextBox_Separable_42.AcceptsTab = True
        Me.TextBox_Separable_42.Enabled = False
        Me.TextBox_Separable_42.Location = New System.Drawing.Point(273, 25)
        Me.TextBox_Separable_42.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_42.Name = "TextBox_Separable_42"
        Me.TextBox_Separable_42.ReadOnly = True
        Me.TextBox_Separable_42.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_42.TabIndex = 35
        Me.TextBox_Separable_42.Text = "0.00"
        '
        'Label67
        '
        Me.Label67.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(181, 70)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(87, 22)
        Me.Label67.TabIndex = 25
        Me.Label67.Text = "Smokeless Fuel"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(181, 47)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(87, 22)
        Me.Label70.TabIndex = 24
        Me.Label70.Text = "Anthracite"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(181, 24)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(87, 22)
        Me.Label69.TabIndex = 23
        Me.Label69.Text = "Coal"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_41
        '
        Me.TextBox_Separable_41.AcceptsReturn = True
        Me.TextBox_Separable_41.AcceptsTab = True
        Me.TextBox_Separable_41.Enabled = False
        Me.TextBox_Separable_41.Location = New System.Drawing.Point(273, 2)
        Me.TextBox_Separable_41.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_41.Name = "TextBox_Separable_41"
        Me.TextBox_Separable_41.ReadOnly = True
        Me.TextBox_Separable_41.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_41.TabIndex = 36
        Me.TextBox_Separable_41.Text = "0.00"
        '
        'Label62
        '
        Me.Label62.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(181, 1)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(87, 22)
        Me.Label62.TabIndex = 27
        Me.Label62.Text = "Oil"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TextBox_B5_SeparableArea)
        Me.TabPage5.Controls.Add(Me.Label96)
        Me.TabPage5.Controls.Add(Me.ComboBox5)
        Me.TabPage5.Controls.Add(Me.Label74)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(572, 522)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Benchmark 5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TextBox_B5_SeparableArea
        '
        Me.TextBox_B5_SeparableArea.Location = New System.Drawing.Point(475, 8)
        Me.TextBox_B5_SeparableArea.Name = "TextBox_B5_SeparableArea"
        Me.TextBox_B5_SeparableArea.Size = New System.Drawing.Size(75, 20)
        Me.TextBox_B5_SeparableArea.TabIndex = 44
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Location = New System.Drawing.Point(304, 11)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(165, 13)
        Me.Label96.TabIndex = 43
        Me.Label96.Text = "Separable Energy Floor Area (m²):"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Items.AddRange(New Object() {"Yes", "No"})
        Me.ComboBox5.Location = New System.Drawing.Point(222, 8)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox5.TabIndex = 42
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(6, 11)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(194, 13)
        Me.Label74.TabIndex = 41
        Me.Label74.Text = "Individually Metered Separable Energy?"
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry49)
        Me.GroupBox9.Controls.Add(Me.Label75)
        Me.GroupBox9.Controls.Add(Me.Label76)
        Me.GroupBox9.Controls.Add(Me.Label77)
        Me.GroupBox9.Controls.Add(Me.Label78)
        Me.GroupBox9.Controls.Add(Me.Label79)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry50)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry51)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry52)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry53)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry54)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry55)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry56)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry57)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry58)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry59)
        Me.GroupBox9.Controls.Add(Me.FuelDataEntry60)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Black
        Me.GroupBox9.Location = New System.Drawing.Point(10, 32)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(560, 360)
        Me.GroupBox9.TabIndex = 39
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Separable Energy Consumption Data"
        '
        'FuelDataEntry49
        '
        Me.FuelDataEntry49.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry49.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry49.Enabled = False
        Me.FuelDataEntry49.LabelText = "Electricity"
        Me.FuelDataEntry49.Location = New System.Drawing.Point(15, 45)
        Me.FuelDataEntry49.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry49.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry49.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry49.Name = "FuelDataEntry49"
        Me.FuelDataEntry49.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry49.TabIndex = 0
        Me.FuelDataEntry49.TextBoxText = ""
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(425, 25)
        Me.Label75.Margin = New System.Windows.Forms.Padding(3)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(62, 13)
        Me.Label75.TabIndex = 34
        Me.Label75.Text = "Estimate?"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(324, 25)
        Me.Label76.Margin = New System.Windows.Forms.Padding(3)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(64, 13)
        Me.Label76.TabIndex = 33
        Me.Label76.Text = "End Date:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(220, 25)
        Me.Label77.Margin = New System.Windows.Forms.Padding(3)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(69, 13)
        Me.Label77.TabIndex = 32
        Me.Label77.Text = "Start Date:"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(130, 18)
        Me.Label78.Margin = New System.Windows.Forms.Padding(3)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(83, 26)
        Me.Label78.TabIndex = 31
        Me.Label78.Text = "Consumption " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(kWh):"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(40, 25)
        Me.Label79.Margin = New System.Windows.Forms.Padding(3)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(63, 13)
        Me.Label79.TabIndex = 30
        Me.Label79.Text = "Fuel Type"
        '
        'FuelDataEntry50
        '
        Me.FuelDataEntry50.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry50.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry50.Enabled = False
        Me.FuelDataEntry50.LabelText = "Natural Gas"
        Me.FuelDataEntry50.Location = New System.Drawing.Point(15, 70)
        Me.FuelDataEntry50.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry50.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry50.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry50.Name = "FuelDataEntry50"
        Me.FuelDataEntry50.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry50.TabIndex = 1
        Me.FuelDataEntry50.TextBoxText = ""
        '
        'FuelDataEntry51
        '
        Me.FuelDataEntry51.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry51.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry51.Enabled = False
        Me.FuelDataEntry51.LabelText = "LPG"
        Me.FuelDataEntry51.Location = New System.Drawing.Point(15, 95)
        Me.FuelDataEntry51.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry51.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry51.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry51.Name = "FuelDataEntry51"
        Me.FuelDataEntry51.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry51.TabIndex = 2
        Me.FuelDataEntry51.TextBoxText = ""
        '
        'FuelDataEntry52
        '
        Me.FuelDataEntry52.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry52.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry52.Enabled = False
        Me.FuelDataEntry52.LabelText = "Biogas"
        Me.FuelDataEntry52.Location = New System.Drawing.Point(15, 120)
        Me.FuelDataEntry52.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry52.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry52.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry52.Name = "FuelDataEntry52"
        Me.FuelDataEntry52.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry52.TabIndex = 3
        Me.FuelDataEntry52.TextBoxText = ""
        '
        'FuelDataEntry53
        '
        Me.FuelDataEntry53.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry53.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry53.Enabled = False
        Me.FuelDataEntry53.LabelText = "Oil"
        Me.FuelDataEntry53.Location = New System.Drawing.Point(15, 145)
        Me.FuelDataEntry53.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry53.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry53.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry53.Name = "FuelDataEntry53"
        Me.FuelDataEntry53.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry53.TabIndex = 4
        Me.FuelDataEntry53.TextBoxText = ""
        '
        'FuelDataEntry54
        '
        Me.FuelDataEntry54.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry54.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry54.Enabled = False
        Me.FuelDataEntry54.LabelText = "Coal"
        Me.FuelDataEntry54.Location = New System.Drawing.Point(15, 170)
        Me.FuelDataEntry54.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry54.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry54.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry54.Name = "FuelDataEntry54"
        Me.FuelDataEntry54.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry54.TabIndex = 5
        Me.FuelDataEntry54.TextBoxText = ""
        '
        'FuelDataEntry55
        '
        Me.FuelDataEntry55.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry55.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry55.Enabled = False
        Me.FuelDataEntry55.LabelText = "Anthracite"
        Me.FuelDataEntry55.Location = New System.Drawing.Point(15, 195)
        Me.FuelDataEntry55.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry55.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry55.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry55.Name = "FuelDataEntry55"
        Me.FuelDataEntry55.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry55.TabIndex = 6
        Me.FuelDataEntry55.TextBoxText = ""
        '
        'FuelDataEntry56
        '
        Me.FuelDataEntry56.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry56.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry56.Enabled = False
        Me.FuelDataEntry56.LabelText = "Smokeless Fuel"
        Me.FuelDataEntry56.Location = New System.Drawing.Point(15, 220)
        Me.FuelDataEntry56.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry56.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry56.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry56.Name = "FuelDataEntry56"
        Me.FuelDataEntry56.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry56.TabIndex = 7
        Me.FuelDataEntry56.TextBoxText = ""
        '
        'FuelDataEntry57
        '
        Me.FuelDataEntry57.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry57.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry57.Enabled = False
        Me.FuelDataEntry57.LabelText = "Biomass"
        Me.FuelDataEntry57.Location = New System.Drawing.Point(15, 245)
        Me.FuelDataEntry57.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry57.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry57.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry57.Name = "FuelDataEntry57"
        Me.FuelDataEntry57.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry57.TabIndex = 8
        Me.FuelDataEntry57.TextBoxText = ""
        '
        'FuelDataEntry58
        '
        Me.FuelDataEntry58.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry58.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry58.Enabled = False
        Me.FuelDataEntry58.LabelText = "Other"
        Me.FuelDataEntry58.Location = New System.Drawing.Point(15, 270)
        Me.FuelDataEntry58.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry58.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry58.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry58.Name = "FuelDataEntry58"
        Me.FuelDataEntry58.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry58.TabIndex = 15
        Me.FuelDataEntry58.TextBoxText = ""
        '
        'FuelDataEntry59
        '
        Me.FuelDataEntry59.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry59.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry59.Enabled = False
        Me.FuelDataEntry59.LabelText = "District Heating"
        Me.FuelDataEntry59.Location = New System.Drawing.Point(15, 295)
        Me.FuelDataEntry59.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry59.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry59.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry59.Name = "FuelDataEntry59"
        Me.FuelDataEntry59.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry59.TabIndex = 9
        Me.FuelDataEntry59.TextBoxText = ""
        '
        'FuelDataEntry60
        '
        Me.FuelDataEntry60.BackColor = System.Drawing.Color.Transparent
        Me.FuelDataEntry60.DDBox1SelectedItem = Nothing
        Me.FuelDataEntry60.Enabled = False
        Me.FuelDataEntry60.LabelText = "District Cooling"
        Me.FuelDataEntry60.Location = New System.Drawing.Point(15, 320)
        Me.FuelDataEntry60.Margin = New System.Windows.Forms.Padding(0)
        Me.FuelDataEntry60.MaskedTextBox1Text = "  /  /"
        Me.FuelDataEntry60.MaskedTextBox2Text = "  /  /"
        Me.FuelDataEntry60.Name = "FuelDataEntry60"
        Me.FuelDataEntry60.Size = New System.Drawing.Size(540, 30)
        Me.FuelDataEntry60.TabIndex = 14
        Me.FuelDataEntry60.TextBoxText = ""
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox10.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox10.ForeColor = System.Drawing.Color.Black
        Me.GroupBox10.Location = New System.Drawing.Point(10, 397)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(554, 120)
        Me.GroupBox10.TabIndex = 40
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Equivalent 365 Day Separable Energy Consumption (kWh)"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 6
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label81, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label82, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label83, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label84, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_49, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label91, 4, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_50, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_51, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_52, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_60, 5, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label97, 4, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_59, 5, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_58, 5, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label86, 4, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_57, 5, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label89, 4, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_56, 3, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_55, 3, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_54, 3, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label85, 2, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label88, 2, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label87, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label80, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox_Separable_53, 3, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(10, 19)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(532, 93)
        Me.TableLayoutPanel5.TabIndex = 21
        '
        'Label81
        '
        Me.Label81.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(4, 47)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(87, 22)
        Me.Label81.TabIndex = 19
        Me.Label81.Text = "LPG"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label82
        '
        Me.Label82.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(4, 1)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(87, 22)
        Me.Label82.TabIndex = 17
        Me.Label82.Text = "Electricity"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label83
        '
        Me.Label83.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(4, 24)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(87, 22)
        Me.Label83.TabIndex = 18
        Me.Label83.Text = "Natural Gas"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label84
        '
        Me.Label84.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(4, 70)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(87, 22)
        Me.Label84.TabIndex = 20
        Me.Label84.Text = "Biogas"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_49
        '
        Me.TextBox_Separable_49.AcceptsReturn = True
        Me.TextBox_Separable_49.AcceptsTab = True
        Me.TextBox_Separable_49.Enabled = False
        Me.TextBox_Separable_49.Location = New System.Drawing.Point(96, 2)
        Me.TextBox_Separable_49.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_49.Name = "TextBox_Separable_49"
        Me.TextBox_Separable_49.ReadOnly = True
        Me.TextBox_Separable_49.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_49.TabIndex = 20
        Me.TextBox_Separable_49.Text = "0.00"
        '
        'Label91
        '
        Me.Label91.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(358, 47)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(87, 22)
        Me.Label91.TabIndex = 21
        Me.Label91.Text = "District Heating"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_50
        '
        Me.TextBox_Separable_50.AcceptsReturn = True
        Me.TextBox_Separable_50.AcceptsTab = True
        Me.TextBox_Separable_50.Enabled = False
        Me.TextBox_Separable_50.Location = New System.Drawing.Point(96, 25)
        Me.TextBox_Separable_50.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_50.Name = "TextBox_Separable_50"
        Me.TextBox_Separable_50.ReadOnly = True
        Me.TextBox_Separable_50.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_50.TabIndex = 42
        Me.TextBox_Separable_50.Text = "0.00"
        '
        'TextBox_Separable_51
        '
        Me.TextBox_Separable_51.AcceptsReturn = True
        Me.TextBox_Separable_51.AcceptsTab = True
        Me.TextBox_Separable_51.Enabled = False
        Me.TextBox_Separable_51.Location = New System.Drawing.Point(96, 48)
        Me.TextBox_Separable_51.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_51.Name = "TextBox_Separable_51"
        Me.TextBox_Separable_51.ReadOnly = True
        Me.TextBox_Separable_51.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_51.TabIndex = 41
        Me.TextBox_Separable_51.Text = "0.00"
        '
        'TextBox_Separable_52
        '
        Me.TextBox_Separable_52.AcceptsReturn = True
        Me.TextBox_Separable_52.AcceptsTab = True
        Me.TextBox_Separable_52.Enabled = False
        Me.TextBox_Separable_52.Location = New System.Drawing.Point(96, 71)
        Me.TextBox_Separable_52.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_52.Name = "TextBox_Separable_52"
        Me.TextBox_Separable_52.ReadOnly = True
        Me.TextBox_Separable_52.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_52.TabIndex = 37
        Me.TextBox_Separable_52.Text = "0.00"
        '
        'TextBox_Separable_60
        '
        Me.TextBox_Separable_60.AcceptsReturn = True
        Me.TextBox_Separable_60.AcceptsTab = True
        Me.TextBox_Separable_60.Enabled = False
        Me.TextBox_Separable_60.Location = New System.Drawing.Point(450, 71)
        Me.TextBox_Separable_60.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_60.Name = "TextBox_Separable_60"
        Me.TextBox_Separable_60.ReadOnly = True
        Me.TextBox_Separable_60.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_60.TabIndex = 30
        Me.TextBox_Separable_60.Text = "0.00"
        '
        'Label97
        '
        Me.Label97.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(358, 70)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(87, 22)
        Me.Label97.TabIndex = 43
        Me.Label97.Text = "District Cooling"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_59
        '
        Me.TextBox_Separable_59.AcceptsReturn = True
        Me.TextBox_Separable_59.AcceptsTab = True
        Me.TextBox_Separable_59.Enabled = False
        Me.TextBox_Separable_59.Location = New System.Drawing.Point(450, 48)
        Me.TextBox_Separable_59.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_59.Name = "TextBox_Separable_59"
        Me.TextBox_Separable_59.ReadOnly = True
        Me.TextBox_Separable_59.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_59.TabIndex = 31
        Me.TextBox_Separable_59.Text = "0.00"
        '
        'TextBox_Separable_58
        '
        Me.TextBox_Separable_58.AcceptsReturn = True
        Me.TextBox_Separable_58.AcceptsTab = True
        Me.TextBox_Separable_58.Enabled = False
        Me.TextBox_Separable_58.Location = New System.Drawing.Point(450, 25)
        Me.TextBox_Separable_58.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_58.Name = "TextBox_Separable_58"
        Me.TextBox_Separable_58.ReadOnly = True
        Me.TextBox_Separable_58.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_58.TabIndex = 29
        Me.TextBox_Separable_58.Text = "0.00"
        '
        'Label86
        '
        Me.Label86.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(358, 24)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(87, 22)
        Me.Label86.TabIndex = 39
        Me.Label86.Text = "Other"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_57
        '
        Me.TextBox_Separable_57.AcceptsReturn = True
        Me.TextBox_Separable_57.AcceptsTab = True
        Me.TextBox_Separable_57.Enabled = False
        Me.TextBox_Separable_57.Location = New System.Drawing.Point(450, 2)
        Me.TextBox_Separable_57.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_57.Name = "TextBox_Separable_57"
        Me.TextBox_Separable_57.ReadOnly = True
        Me.TextBox_Separable_57.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_57.TabIndex = 32
        Me.TextBox_Separable_57.Text = "0.00"
        '
        'Label89
        '
        Me.Label89.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(358, 1)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(87, 22)
        Me.Label89.TabIndex = 26
        Me.Label89.Text = "Biomass"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_56
        '
        Me.TextBox_Separable_56.AcceptsReturn = True
        Me.TextBox_Separable_56.AcceptsTab = True
        Me.TextBox_Separable_56.Enabled = False
        Me.TextBox_Separable_56.Location = New System.Drawing.Point(273, 71)
        Me.TextBox_Separable_56.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_56.Name = "TextBox_Separable_56"
        Me.TextBox_Separable_56.ReadOnly = True
        Me.TextBox_Separable_56.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_56.TabIndex = 33
        Me.TextBox_Separable_56.Text = "0.00"
        '
        'TextBox_Separable_55
        '
        Me.TextBox_Separable_55.AcceptsReturn = True
        Me.TextBox_Separable_55.AcceptsTab = True
        Me.TextBox_Separable_55.Enabled = False
        Me.TextBox_Separable_55.Location = New System.Drawing.Point(273, 48)
        Me.TextBox_Separable_55.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_55.Name = "TextBox_Separable_55"
        Me.TextBox_Separable_55.ReadOnly = True
        Me.TextBox_Separable_55.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_55.TabIndex = 34
        Me.TextBox_Separable_55.Text = "0.00"
        '
        'TextBox_Separable_54
        '
        Me.TextBox_Separable_54.AcceptsReturn = True
        Me.TextBox_Separable_54.AcceptsTab = True
        Me.TextBox_Separable_54.Enabled = False
        Me.TextBox_Separable_54.Location = New System.Drawing.Point(273, 25)
        Me.TextBox_Separable_54.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_54.Name = "TextBox_Separable_54"
        Me.TextBox_Separable_54.ReadOnly = True
        Me.TextBox_Separable_54.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_54.TabIndex = 35
        Me.TextBox_Separable_54.Text = "0.00"
        '
        'Label85
        '
        Me.Label85.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(181, 70)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(87, 22)
        Me.Label85.TabIndex = 25
        Me.Label85.Text = "Smokeless Fuel"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label88
        '
        Me.Label88.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(181, 47)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(87, 22)
        Me.Label88.TabIndex = 24
        Me.Label88.Text = "Anthracite"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label87
        '
        Me.Label87.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(181, 24)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(87, 22)
        Me.Label87.TabIndex = 23
        Me.Label87.Text = "Coal"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label80
        '
        Me.Label80.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(181, 1)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(87, 22)
        Me.Label80.TabIndex = 27
        Me.Label80.Text = "Oil"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Separable_53
        '
        Me.TextBox_Separable_53.AcceptsReturn = True
        Me.TextBox_Separable_53.AcceptsTab = True
        Me.TextBox_Separable_53.Enabled = False
        Me.TextBox_Separable_53.Location = New System.Drawing.Point(273, 2)
        Me.TextBox_Separable_53.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox_Separable_53.Name = "TextBox_Separable_53"
        Me.TextBox_Separable_53.ReadOnly = True
        Me.TextBox_Separable_53.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Separable_53.TabIndex = 36
        Me.TextBox_Separable_53.Text = "0.00"
        '
        'GroupBox_Comment
        '
        Me.GroupBox_Comment.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox_Comment.Controls.Add(Me.Label11)
        Me.GroupBox_Comment.ForeColor = System.Drawing.Color.Black
        Me.GroupBox_Comment.Location = New System.Drawing.Point(12, 564)
        Me.GroupBox_Comment.Name = "GroupBox_Comment"
        Me.GroupBox_Comment.Size = New System.Drawing.Size(824, 54)
        Me.GroupBox_Comment.TabIndex = 11
        Me.GroupBox_Comment.TabStop = False
        Me.GroupBox_Comment.Text = "Comments"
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
        'decpg7_Separables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(800, 600)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(867, 656)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "decpg7_Separables"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "E2i7"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel7.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.GroupBox_Comment.ResumeLayout(False)
        Me.GroupBox_Comment.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
