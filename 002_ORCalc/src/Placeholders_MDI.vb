' TEMPORARY placeholder: delete this file once the real class is written.
Friend Class frmMDI
    Inherits Form
    Public LoadArgs As String()
    Public mrumanager As Object
    Public ErrorProvider1 As ErrorProvider
    Public MenuStrip As MenuStrip
    Public Eitem, E1, E2, E3, E4, ImportDECToolStripMenuItem, ImportARToolStripMenuItem, ExportDECToolStripMenuItem1, ExportARToolStripMenuItem1 As ToolStripMenuItem
    Public Sub IncreaseProgressBarValue(ByVal Increment As Integer)
    End Sub
    Public Sub FinishProgressBar()
    End Sub
    Public Sub SetupProgreessBar(ByVal MinVal As Integer, ByVal maxVal As Integer, ByVal StepSize As Integer)
    End Sub
    Public Sub SetStatusText(ByVal TheText As String)
    End Sub
    Public Sub UpdateMDIText(ByVal s As String)
    End Sub
    Public Sub EnableMenus()
    End Sub
    Public Sub DisbleMenus()
    End Sub
    Public Sub UpdateInfoBar()
    End Sub
    Public Function ChkCtrlHash() As String
        Return ""
    End Function
    Public Sub DisplayUserInstructions()
    End Sub
End Class
