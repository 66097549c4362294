<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class advrep1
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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TLP_Questions = New System.Windows.Forms.TableLayoutPanel
        Me.Panel7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BackgroundImage = My.Resources.Resources.background
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.Button_Next)
        Me.Panel7.Controls.Add(Me.TabControl1)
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(10, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(729, 530)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TLP_Questions)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(721, 504)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Advisory Report Questions"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TLP_Questions
        '
        Me.TLP_Questions.AutoScroll = True
        Me.TLP_Questions.ColumnCount = 2
        Me.TLP_Questions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Questions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TLP_Questions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP_Questions.Name = "TLP_Questions"
        Me.TLP_Questions.TabIndex = 0
        '
        'advrep1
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
        Me.Name = "advrep1"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "E3i2"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel7.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button_Next As CustContLib.StateButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TLP_Questions As System.Windows.Forms.TableLayoutPanel
End Class
