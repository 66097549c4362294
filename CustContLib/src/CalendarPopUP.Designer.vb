<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalendarPopUP
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Label_Caption = New System.Windows.Forms.Label()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_PrevYear = New System.Windows.Forms.Button()
        Me.Button_PrevMonth = New System.Windows.Forms.Button()
        Me.Label_Month = New System.Windows.Forms.Label()
        Me.Button_NextMonth = New System.Windows.Forms.Button()
        Me.Button_NextYear = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_Caption
        '
        Me.Label_Caption.AutoEllipsis = True
        Me.Label_Caption.Location = New System.Drawing.Point(3, 4)
        Me.Label_Caption.Name = "Label_Caption"
        Me.Label_Caption.Size = New System.Drawing.Size(168, 15)
        Me.Label_Caption.TabIndex = 0
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Location = New System.Drawing.Point(174, 0)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(60, 22)
        Me.Button_Cancel.TabIndex = 1
        Me.Button_Cancel.Text = "Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Button_PrevYear
        '
        Me.Button_PrevYear.Location = New System.Drawing.Point(3, 22)
        Me.Button_PrevYear.Name = "Button_PrevYear"
        Me.Button_PrevYear.Size = New System.Drawing.Size(28, 22)
        Me.Button_PrevYear.TabIndex = 2
        Me.Button_PrevYear.Text = "<<"
        Me.Button_PrevYear.UseVisualStyleBackColor = True
        '
        'Button_PrevMonth
        '
        Me.Button_PrevMonth.Location = New System.Drawing.Point(33, 22)
        Me.Button_PrevMonth.Name = "Button_PrevMonth"
        Me.Button_PrevMonth.Size = New System.Drawing.Size(24, 22)
        Me.Button_PrevMonth.TabIndex = 3
        Me.Button_PrevMonth.Text = "<"
        Me.Button_PrevMonth.UseVisualStyleBackColor = True
        '
        'Label_Month
        '
        Me.Label_Month.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label_Month.Location = New System.Drawing.Point(59, 22)
        Me.Label_Month.Name = "Label_Month"
        Me.Label_Month.Size = New System.Drawing.Size(120, 22)
        Me.Label_Month.TabIndex = 4
        Me.Label_Month.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_NextMonth
        '
        Me.Button_NextMonth.Location = New System.Drawing.Point(181, 22)
        Me.Button_NextMonth.Name = "Button_NextMonth"
        Me.Button_NextMonth.Size = New System.Drawing.Size(24, 22)
        Me.Button_NextMonth.TabIndex = 5
        Me.Button_NextMonth.Text = ">"
        Me.Button_NextMonth.UseVisualStyleBackColor = True
        '
        'Button_NextYear
        '
        Me.Button_NextYear.Location = New System.Drawing.Point(207, 22)
        Me.Button_NextYear.Name = "Button_NextYear"
        Me.Button_NextYear.Size = New System.Drawing.Size(28, 22)
        Me.Button_NextYear.TabIndex = 6
        Me.Button_NextYear.Text = ">>"
        Me.Button_NextYear.UseVisualStyleBackColor = True
        '
        'CalendarPopUP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Button_NextYear)
        Me.Controls.Add(Me.Button_NextMonth)
        Me.Controls.Add(Me.Label_Month)
        Me.Controls.Add(Me.Button_PrevMonth)
        Me.Controls.Add(Me.Button_PrevYear)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Label_Caption)
        Me.Name = "CalendarPopUP"
        Me.Size = New System.Drawing.Size(238, 196)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_Caption As System.Windows.Forms.Label
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button_PrevYear As System.Windows.Forms.Button
    Friend WithEvents Button_PrevMonth As System.Windows.Forms.Button
    Friend WithEvents Label_Month As System.Windows.Forms.Label
    Friend WithEvents Button_NextMonth As System.Windows.Forms.Button
    Friend WithEvents Button_NextYear As System.Windows.Forms.Button

End Class
