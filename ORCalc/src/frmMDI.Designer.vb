<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportDECToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportARToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportDECToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportARToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecentFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Eitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.E1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i4a = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i4b = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E2i10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E3i1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E3i2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E3i3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E3i4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.E4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CIPLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InternetConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserInstructionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.InfoBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.Eitem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ToolStripSeparator1, Me.ImportToolStripMenuItem, Me.ExportToolStripMenuItem, Me.ToolStripSeparator2, Me.RecentFilesToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Text = "&New..."
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Text = "&Open..."
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Text = "&Save..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportDECToolStripMenuItem, Me.ImportARToolStripMenuItem})
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Text = "&Import"
        '
        'ImportDECToolStripMenuItem
        '
        Me.ImportDECToolStripMenuItem.Name = "ImportDECToolStripMenuItem"
        Me.ImportDECToolStripMenuItem.Text = "DEC..."
        '
        'ImportARToolStripMenuItem
        '
        Me.ImportARToolStripMenuItem.Name = "ImportARToolStripMenuItem"
        Me.ImportARToolStripMenuItem.Text = "AR..."
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportDECToolStripMenuItem1, Me.ExportARToolStripMenuItem1})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Text = "&Export"
        '
        'ExportDECToolStripMenuItem1
        '
        Me.ExportDECToolStripMenuItem1.Name = "ExportDECToolStripMenuItem1"
        Me.ExportDECToolStripMenuItem1.Text = "DEC..."
        '
        'ExportARToolStripMenuItem1
        '
        Me.ExportARToolStripMenuItem1.Name = "ExportARToolStripMenuItem1"
        Me.ExportARToolStripMenuItem1.Text = "AR..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'RecentFilesToolStripMenuItem
        '
        Me.RecentFilesToolStripMenuItem.Name = "RecentFilesToolStripMenuItem"
        Me.RecentFilesToolStripMenuItem.Text = "&Recent Files"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'Eitem
        '
        Me.Eitem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.E1, Me.E2, Me.E3, Me.E4})
        Me.Eitem.Name = "Eitem"
        Me.Eitem.Text = "&Pages"
        '
        'E1
        '
        Me.E1.Name = "E1"
        Me.E1.Text = "Initial Information"
        '
        'E2
        '
        Me.E2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.E2i1, Me.E2i2, Me.E2i3, Me.E2i4a, Me.E2i4b, Me.E2i5, Me.E2i6, Me.E2i7, Me.E2i8, Me.E2i9, Me.E2i10})
        Me.E2.Name = "E2"
        Me.E2.Text = "Display Energy Certificate"
        '
        'E2i1
        '
        Me.E2i1.Name = "E2i1"
        Me.E2i1.Text = "Benchmarks"
        '
        'E2i2
        '
        Me.E2i2.Name = "E2i2"
        Me.E2i2.Text = "Floor Areas"
        '
        'E2i3
        '
        Me.E2i3.Name = "E2i3"
        Me.E2i3.Text = "Previous Operational Ratings"
        '
        'E2i4a
        '
        Me.E2i4a.Name = "E2i4a"
        Me.E2i4a.Text = "Degree Day Correction"
        '
        'E2i4b
        '
        Me.E2i4b.Name = "E2i4b"
        Me.E2i4b.Text = "Occupancy"
        '
        'E2i5
        '
        Me.E2i5.Name = "E2i5"
        Me.E2i5.Text = "Electric Heating"
        '
        'E2i6
        '
        Me.E2i6.Name = "E2i6"
        Me.E2i6.Text = "Fuel Consumption"
        '
        'E2i7
        '
        Me.E2i7.Name = "E2i7"
        Me.E2i7.Text = "Separable Energy Uses"
        '
        'E2i8
        '
        Me.E2i8.Name = "E2i8"
        Me.E2i8.Text = "On-Site Renewables"
        '
        'E2i9
        '
        Me.E2i9.Name = "E2i9"
        Me.E2i9.Text = "CO2 Factors"
        '
        'E2i10
        '
        Me.E2i10.Name = "E2i10"
        Me.E2i10.Text = "Air Conditioning Survey"
        '
        'E3
        '
        Me.E3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.E3i1, Me.E3i2, Me.E3i3, Me.E3i4})
        Me.E3.Name = "E3"
        Me.E3.Text = "Advisory Report"
        '
        'E3i1
        '
        Me.E3i1.Name = "E3i1"
        Me.E3i1.Text = "Building Information"
        '
        'E3i2
        '
        Me.E3i2.Name = "E3i2"
        Me.E3i2.Text = "Advisory Questions"
        '
        'E3i3
        '
        Me.E3i3.Name = "E3i3"
        Me.E3i3.Text = "Recommendations"
        '
        'E3i4
        '
        Me.E3i4.Name = "E3i4"
        Me.E3i4.Text = "Carbon Impact"
        '
        'E4
        '
        Me.E4.Name = "E4"
        Me.E4.Text = "Summary and Outputs"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CIPLocationToolStripMenuItem, Me.InternetConnectionToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'CIPLocationToolStripMenuItem
        '
        Me.CIPLocationToolStripMenuItem.Name = "CIPLocationToolStripMenuItem"
        Me.CIPLocationToolStripMenuItem.Text = "&CIP Location..."
        '
        'InternetConnectionToolStripMenuItem
        '
        Me.InternetConnectionToolStripMenuItem.Name = "InternetConnectionToolStripMenuItem"
        Me.InternetConnectionToolStripMenuItem.Text = "&Internet Connection Settings..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserInstructionsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'UserInstructionsToolStripMenuItem
        '
        Me.UserInstructionsToolStripMenuItem.Name = "UserInstructionsToolStripMenuItem"
        Me.UserInstructionsToolStripMenuItem.Text = "&User Instructions"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "&About ORCalc..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.InfoBar, Me.ProgressBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 712)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1016, 22)
        Me.StatusStrip1.TabIndex = 1
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Spring = True
        Me.StatusLabel.Text = "Ready"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoBar
        '
        Me.InfoBar.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.InfoBar.Name = "InfoBar"
        '
        'ProgressBar
        '
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(150, 16)
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmMDI
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmMDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ORCalc"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportDECToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportARToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportDECToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportARToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecentFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Eitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i4a As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i4b As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E2i10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E3i1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E3i2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E3i3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E3i4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CIPLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InternetConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserInstructionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents InfoBar As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
