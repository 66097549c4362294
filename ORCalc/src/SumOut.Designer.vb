<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SumOut
    Inherits ORCalc.MyForm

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
        Me.Label_Title = New System.Windows.Forms.Label
        Me.GroupBox_Rating = New System.Windows.Forms.GroupBox
        Me.Label_Rating = New System.Windows.Forms.Label
        Me.PictureBox_DEC = New System.Windows.Forms.PictureBox
        Me.GroupBox_Outputs = New System.Windows.Forms.GroupBox
        Me.RadioButton_Draft = New System.Windows.Forms.RadioButton
        Me.RadioButton_Verified = New System.Windows.Forms.RadioButton
        Me.Button_DEC = New System.Windows.Forms.Button
        Me.Button_AR = New System.Windows.Forms.Button
        Me.Button_Both = New System.Windows.Forms.Button
        Me.Button_TechTable = New System.Windows.Forms.Button
        Me.Label_Comment = New System.Windows.Forms.Label
        Me.GroupBox_Rating.SuspendLayout()
        CType(Me.PictureBox_DEC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Outputs.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_Title
        '
        Me.Label_Title.AutoSize = True
        Me.Label_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Title.Location = New System.Drawing.Point(12, 12)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.Size = New System.Drawing.Size(186, 20)
        Me.Label_Title.TabIndex = 0
        Me.Label_Title.Text = "Summary and Outputs"
        '
        'GroupBox_Rating
        '
        Me.GroupBox_Rating.Controls.Add(Me.Label_Rating)
        Me.GroupBox_Rating.Controls.Add(Me.PictureBox_DEC)
        Me.GroupBox_Rating.Location = New System.Drawing.Point(12, 44)
        Me.GroupBox_Rating.Name = "GroupBox_Rating"
        Me.GroupBox_Rating.Size = New System.Drawing.Size(582, 492)
        Me.GroupBox_Rating.TabIndex = 1
        Me.GroupBox_Rating.TabStop = False
        Me.GroupBox_Rating.Text = "Rating"
        '
        'Label_Rating
        '
        Me.Label_Rating.AutoSize = True
        Me.Label_Rating.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Rating.Location = New System.Drawing.Point(10, 24)
        Me.Label_Rating.Name = "Label_Rating"
        Me.Label_Rating.Size = New System.Drawing.Size(0, 24)
        Me.Label_Rating.TabIndex = 0
        '
        'PictureBox_DEC
        '
        Me.PictureBox_DEC.Location = New System.Drawing.Point(10, 60)
        Me.PictureBox_DEC.Name = "PictureBox_DEC"
        Me.PictureBox_DEC.Size = New System.Drawing.Size(560, 420)
        Me.PictureBox_DEC.TabIndex = 1
        Me.PictureBox_DEC.TabStop = False
        '
        'GroupBox_Outputs
        '
        Me.GroupBox_Outputs.Controls.Add(Me.RadioButton_Draft)
        Me.GroupBox_Outputs.Controls.Add(Me.RadioButton_Verified)
        Me.GroupBox_Outputs.Controls.Add(Me.Button_DEC)
        Me.GroupBox_Outputs.Controls.Add(Me.Button_AR)
        Me.GroupBox_Outputs.Controls.Add(Me.Button_Both)
        Me.GroupBox_Outputs.Controls.Add(Me.Button_TechTable)
        Me.GroupBox_Outputs.Controls.Add(Me.Label_Comment)
        Me.GroupBox_Outputs.Location = New System.Drawing.Point(606, 44)
        Me.GroupBox_Outputs.Name = "GroupBox_Outputs"
        Me.GroupBox_Outputs.Size = New System.Drawing.Size(300, 320)
        Me.GroupBox_Outputs.TabIndex = 2
        Me.GroupBox_Outputs.TabStop = False
        Me.GroupBox_Outputs.Text = "Outputs"
        '
        'RadioButton_Draft
        '
        Me.RadioButton_Draft.AutoSize = True
        Me.RadioButton_Draft.Checked = True
        Me.RadioButton_Draft.Location = New System.Drawing.Point(12, 22)
        Me.RadioButton_Draft.Name = "RadioButton_Draft"
        Me.RadioButton_Draft.Size = New System.Drawing.Size(48, 17)
        Me.RadioButton_Draft.TabIndex = 0
        Me.RadioButton_Draft.TabStop = True
        Me.RadioButton_Draft.Text = "Draft"
        Me.RadioButton_Draft.UseVisualStyleBackColor = True
        '
        'RadioButton_Verified
        '
        Me.RadioButton_Verified.AutoSize = True
        Me.RadioButton_Verified.Location = New System.Drawing.Point(12, 45)
        Me.RadioButton_Verified.Name = "RadioButton_Verified"
        Me.RadioButton_Verified.Size = New System.Drawing.Size(230, 17)
        Me.RadioButton_Verified.TabIndex = 1
        Me.RadioButton_Verified.Text = "Verified (checked against the register)"
        Me.RadioButton_Verified.UseVisualStyleBackColor = True
        '
        'Button_DEC
        '
        Me.Button_DEC.Location = New System.Drawing.Point(12, 76)
        Me.Button_DEC.Name = "Button_DEC"
        Me.Button_DEC.Size = New System.Drawing.Size(276, 28)
        Me.Button_DEC.TabIndex = 2
        Me.Button_DEC.Text = "Display Energy Certificate"
        Me.Button_DEC.UseVisualStyleBackColor = True
        '
        'Button_AR
        '
        Me.Button_AR.Location = New System.Drawing.Point(12, 110)
        Me.Button_AR.Name = "Button_AR"
        Me.Button_AR.Size = New System.Drawing.Size(276, 28)
        Me.Button_AR.TabIndex = 3
        Me.Button_AR.Text = "Advisory / Recommendation Report"
        Me.Button_AR.UseVisualStyleBackColor = True
        '
        'Button_Both
        '
        Me.Button_Both.Location = New System.Drawing.Point(12, 144)
        Me.Button_Both.Name = "Button_Both"
        Me.Button_Both.Size = New System.Drawing.Size(276, 28)
        Me.Button_Both.TabIndex = 4
        Me.Button_Both.Text = "DEC and Report together"
        Me.Button_Both.UseVisualStyleBackColor = True
        '
        'Button_TechTable
        '
        Me.Button_TechTable.Location = New System.Drawing.Point(12, 178)
        Me.Button_TechTable.Name = "Button_TechTable"
        Me.Button_TechTable.Size = New System.Drawing.Size(276, 28)
        Me.Button_TechTable.TabIndex = 5
        Me.Button_TechTable.Text = "Technical Table"
        Me.Button_TechTable.UseVisualStyleBackColor = True
        '
        'Label_Comment
        '
        Me.Label_Comment.Location = New System.Drawing.Point(12, 216)
        Me.Label_Comment.Name = "Label_Comment"
        Me.Label_Comment.Size = New System.Drawing.Size(276, 92)
        Me.Label_Comment.TabIndex = 6
        '
        'SumOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(800, 600)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(944, 664)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label_Title)
        Me.Controls.Add(Me.GroupBox_Rating)
        Me.Controls.Add(Me.GroupBox_Outputs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "SumOut"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "E4"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox_Rating.ResumeLayout(False)
        Me.GroupBox_Rating.PerformLayout()
        CType(Me.PictureBox_DEC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Outputs.ResumeLayout(False)
        Me.GroupBox_Outputs.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_Title As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Rating As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Rating As System.Windows.Forms.Label
    Friend WithEvents PictureBox_DEC As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox_Outputs As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Draft As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Verified As System.Windows.Forms.RadioButton
    Friend WithEvents Button_DEC As System.Windows.Forms.Button
    Friend WithEvents Button_AR As System.Windows.Forms.Button
    Friend WithEvents Button_Both As System.Windows.Forms.Button
    Friend WithEvents Button_TechTable As System.Windows.Forms.Button
    Friend WithEvents Label_Comment As System.Windows.Forms.Label
End Class
