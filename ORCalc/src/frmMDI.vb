Imports System.IO
Imports System.Xml

''' <summary>
''' The main window: every page is shown as a maximised MDI child of it.
''' </summary>
Public Class frmMDI
    Implements MRU.IMRUClient

    ''' <summary>
    ''' The command-line arguments, set by Main. A first argument is opened as a .orc file at the
    ''' start.
    ''' </summary>
    Public LoadArgs As String()
    Public mrumanager As MRU.MRUManager

    Private Sub frmMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mrumanager = New MRU.MRUManager(RecentFilesToolStripMenuItem, Me)
        ' A file dropped on the empty area lands on the MdiClient that fills it, not on the form.
        For Each c As Control In Controls
            If TypeOf c Is MdiClient Then
                c.AllowDrop = True
                AddHandler c.DragEnter, AddressOf frmMDI_DragEnter
                AddHandler c.DragDrop, AddressOf frmMDI_DragDrop
            End If
        Next
        DisbleMenus()
    End Sub

    ''' <summary>
    ''' Main sets LoadingCheck before creating this form, so the start runs once: the CIP check,
    ''' then the file named on the command line, or ProjectChoice when none is named or it fails to
    ''' load. Without a CIP the program closes, as MDIChangePage does: reading a file needs the CIP.
    ''' </summary>
    Private Sub frmMDI_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not LoadingCheck Then Exit Sub
        LoadingCheck = False
        If Not CheckForCIP() Then
            Close()
            Exit Sub
        End If
        UpdateInfoBar()
        If LoadArgs Is Nothing OrElse LoadArgs.Length = 0 OrElse Not LoadORC(LoadArgs(0), True) Then
            ShowProjectChoice()
        End If
    End Sub

    Private Sub ShowProjectChoice()
        Using pc As New ProjectChoice
            pc.StartPosition = FormStartPosition.CenterParent
            pc.ShowDialog(Me)
        End Using
    End Sub

#Region "File menu"

    ''' <summary>
    ''' The open file is dropped (after the offer to save it) before ProjectChoice makes the new one.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        If Not AskToSave() Then Exit Sub
        NewDEC(True)
        UpdateMDIText("")
        UpdateInfoBar()
        ShowProjectChoice()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If Not AskToSave() Then Exit Sub
        Dim fileName As String = AskFileName(New OpenFileDialog, "Open Data Input File")
        If fileName <> "" Then LoadORC(fileName, True)
    End Sub

    Public Sub OpenMRUFile(ByVal fileName As String) Implements MRU.IMRUClient.OpenMRUFile
        If AskToSave() Then LoadORC(fileName, True)
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        SaveORCFile()
    End Sub

    Private Sub ImportDECToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportDECToolStripMenuItem.Click
        Dim fileName As String = AskFileName(New OpenFileDialog, "Import DEC")
        If fileName <> "" Then ImportReport(Outputs.ORCType.Dec, fileName)
    End Sub

    Private Sub ImportARToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportARToolStripMenuItem.Click
        Dim fileName As String = AskFileName(New OpenFileDialog, "Import AR")
        If fileName <> "" Then ImportReport(Outputs.ORCType.AR, fileName)
    End Sub

    Private Sub ExportDECToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportDECToolStripMenuItem1.Click
        Dim fileName As String = AskFileName(New SaveFileDialog, "Export DEC")
        If fileName <> "" Then ExportReport(Outputs.ORCType.Dec, fileName)
    End Sub

    Private Sub ExportARToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportARToolStripMenuItem1.Click
        Dim fileName As String = AskFileName(New SaveFileDialog, "Export AR")
        If fileName <> "" Then ExportReport(Outputs.ORCType.AR, fileName)
    End Sub

    ''' <summary>
    ''' Returns the chosen file, or "" on Cancel. Drops are refused while the dialog is open.
    ''' </summary>
    Private Function AskFileName(ByVal dlg As FileDialog, ByVal title As String) As String
        allowmdidrop = False
        dlg.Filter = "ORC File (*.orc)|*.orc|XML File (*.xml)|*.xml"
        dlg.Title = title
        Dim result As DialogResult = dlg.ShowDialog(Me)
        allowmdidrop = True
        If result = DialogResult.OK Then Return dlg.FileName
        Return ""
    End Function

    ''' <summary>
    ''' Reads the DEC or AR report of another file into the open one and shows the current page
    ''' again. The header (assessor, address) is taken from the imported report too.
    ''' </summary>
    Friend Function ImportReport(ByVal ReportType As Outputs.ORCType, ByVal fileName As String) As Boolean
        ' The page on screen is saved into the file first, as it is not uploaded on the reload.
        ORC_MDI_Pages.MDIChangePage(Nothing)
        If Not ActiveFile.ReadXML(fileName, ReportType) Then Return False
        If (ActiveFile.p_Type And ReportType) = 0 Then
            MessageBox.Show("The file holds no " & ReportType.ToString.ToUpper & " report.", "Import", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        ActiveFile.HasChanged = True
        Dim page As String = ORC_MDI_Pages.CurrentForm
        ORC_MDI_Pages.CurrentForm = Nothing
        ORC_MDI_Pages.MDIChangePage(page)
        SetStatusText(ReportType.ToString.ToUpper & " imported")
        Return True
    End Function

    ''' <summary>
    ''' Writes the open file's DEC or AR report alone; the file's own saved path is left as it is.
    ''' </summary>
    Friend Function ExportReport(ByVal ReportType As Outputs.ORCType, ByVal fileName As String) As Boolean
        ORC_MDI_Pages.MDIChangePage(Nothing)
        Try
            Dim writer As New XmlTextWriter(fileName, System.Text.Encoding.UTF8)
            ActiveFile.WriteXML(writer, ReportType, False)
            writer.Close()
        Catch ex As Exception
            SetStatusText("Export failed")
            Return False
        End Try
        SetStatusText(ReportType.ToString.ToUpper & " exported")
        Return True
    End Function

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub frmMDI_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not AskToSave() Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' With a changed file open, offers to save it. False means stay: Cancel, or a save that did
    ''' not complete. Edits on the page on screen count even before the page is left.
    ''' </summary>
    Private Function AskToSave() As Boolean
        If ActiveFile Is Nothing OrElse ActiveFile.p_Type = 0 OrElse ORC_MDI_Pages.CheckingCIP Then Return True
        If Not ActiveFile.HasChanged And ChkCtrlHash() = GV.PrevCtrl Then Return True
        Select Case MessageBox.Show("The open file has changed. Save it?", My.Application.Info.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                Return SaveORCFile()
            Case DialogResult.No
                Return True
            Case Else
                Return False
        End Select
    End Function

    Private Sub frmMDI_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        e.Effect = DragDropEffects.None
        If allowmdidrop AndAlso e.Data.GetDataPresent(DataFormats.FileDrop) Then
            If Path.GetExtension(CType(e.Data.GetData(DataFormats.FileDrop), String())(0)).ToLower = ".orc" Then e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub frmMDI_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        OpenMRUFile(CType(e.Data.GetData(DataFormats.FileDrop), String())(0))
    End Sub

#End Region

    ''' <summary>
    ''' The item's Name is the page key (see MoveArrow and MenuUpdate).
    ''' </summary>
    Private Sub Page_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles E1.Click, E2i1.Click, E2i2.Click, E2i3.Click, E2i4a.Click, E2i4b.Click, E2i5.Click, E2i6.Click, E2i7.Click, E2i8.Click, E2i9.Click, E2i10.Click, E3i1.Click, E3i2.Click, E3i3.Click, E3i4.Click, E4.Click
        ORC_MDI_Pages.MDIChangePage(CType(sender, ToolStripItem).Name)
    End Sub

    Private Sub CIPLocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CIPLocationToolStripMenuItem.Click
        CIPSetupFile()
        UpdateInfoBar()
    End Sub

    Private Sub InternetConnectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InternetConnectionToolStripMenuItem.Click
        Using f As New Proxy
            f.ShowDialog(Me)
        End Using
    End Sub

    Private Sub UserInstructionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserInstructionsToolStripMenuItem.Click
        DisplayUserInstructions()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Using f As New AboutBox1
            f.ShowDialog(Me)
        End Using
    End Sub

    Public Sub DisplayUserInstructions()
        MessageBox.Show("Start with File > New and choose DEC and AR, DEC or AR, or open a saved .orc file." & vbCrLf & vbCrLf & _
                        "Work through the Pages menu in order. A page is enabled once the pages before it are complete, and the arrow marks the page on screen:" & vbCrLf & _
                        "  Initial Information: the assessor, the building and the first energy data." & vbCrLf & _
                        "  Display Energy Certificate: benchmarks, floor areas, previous ratings, degree days, occupancy, electric heating, fuel consumption, separable uses, on-site renewables, CO2 factors and the air conditioning survey." & vbCrLf & _
                        "  Advisory Report: building information, questions, recommendations and their carbon impact." & vbCrLf & _
                        "  Summary and Outputs: the results and the certificate and report outputs." & vbCrLf & vbCrLf & _
                        "Save with File > Save. The Tools menu sets the location of the CIP and the internet connection.", _
                        "User Instructions", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#Region "Title, menus and status strip"

    Public Sub UpdateMDIText(ByVal s As String)
        Text = My.Application.Info.ProductName & If(s = "", "", " - " & s)
    End Sub

    ''' <summary>
    ''' The menus that need an open file. Which pages and which import or export items are
    ''' available within them is set by MenuUpdate.
    ''' </summary>
    Public Sub EnableMenus()
        SetFileMenus(True)
    End Sub

    Public Sub DisbleMenus()
        SetFileMenus(False)
    End Sub

    Private Sub SetFileMenus(ByVal enable As Boolean)
        SaveToolStripMenuItem.Enabled = enable
        ImportToolStripMenuItem.Enabled = enable
        ExportToolStripMenuItem.Enabled = enable
        Eitem.Enabled = enable
        UpdateInfoBar()
    End Sub

    ''' <summary>
    ''' The open file's type, the page on screen and the CIP file in use.
    ''' </summary>
    Public Sub UpdateInfoBar()
        Dim info As String = "No file open"
        If ActiveFile IsNot Nothing AndAlso ActiveFile.p_Type <> 0 Then
            info = New String() {"", "DEC", "AR", "DEC and AR"}(ActiveFile.p_Type)
            If ORC_MDI_Pages.CurrentForm <> Nothing Then info &= " | " & ORC_MDI_Pages.PageItem(ORC_MDI_Pages.CurrentForm).Text
        End If
        InfoBar.Text = info & " | CIP: " & Path.GetFileName(My.Settings.storedCIPstr)
    End Sub

    Public Sub SetStatusText(ByVal TheText As String)
        StatusLabel.Text = TheText
        StatusStrip1.Refresh()
    End Sub

    Public Sub SetupProgreessBar(ByVal MinVal As Integer, ByVal maxVal As Integer, ByVal StepSize As Integer)
        ProgressBar.Minimum = MinVal
        ProgressBar.Maximum = maxVal
        ProgressBar.Step = StepSize
        ProgressBar.Value = MinVal
    End Sub

    ''' <summary>
    ''' FinalCalcs calls this without a setup first; Increment stops at the maximum.
    ''' </summary>
    Public Sub IncreaseProgressBarValue(ByVal Increment As Integer)
        ProgressBar.Increment(Increment)
        StatusStrip1.Refresh()
    End Sub

    Public Sub FinishProgressBar()
        ProgressBar.Value = ProgressBar.Minimum
    End Sub

#End Region

    ''' <summary>
    ''' A fingerprint of the values of the controls on the page on screen. With no page open it is
    ''' the last baseline (GV.PrevCtrl), as nothing on screen can have changed.
    ''' </summary>
    Public Function ChkCtrlHash() As String
        If MdiChildren.Length = 0 OrElse SV.meForm Is Nothing Then Return GV.PrevCtrl
        Dim values As New System.Text.StringBuilder
        AddControlValues(SV.meForm, values)
        Return values.ToString.GetHashCode.ToString
    End Function

    Private Sub AddControlValues(ByVal parent As Control, ByVal values As System.Text.StringBuilder)
        For Each c As Control In parent.Controls
            ' Labels only show values, and their text changes with the page's own messages.
            If Not TypeOf c Is Label Then values.Append(c.Text).Append(vbNullChar)
            If TypeOf c Is CheckBox Then values.Append(CType(c, CheckBox).Checked)
            If TypeOf c Is RadioButton Then values.Append(CType(c, RadioButton).Checked)
            If TypeOf c Is ListBox Then
                For Each item As Object In CType(c, ListBox).Items
                    values.Append(item).Append(vbNullChar)
                Next
            End If
            If TypeOf c Is CheckedListBox Then values.Append(String.Join(",", CType(c, CheckedListBox).CheckedIndices.Cast(Of Integer)))
            AddControlValues(c, values)
        Next
    End Sub

End Class
