''' <summary>
''' Up to five of the CIP's benchmark categories, each with the building types (CIP options) that
''' apply, and the main benchmark chosen from them.
''' </summary>
Public Class decpg1_Benchmarks
    Inherits MyForm

    ' =========================
    '  Raise events to master
    ' =========================
    Public Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)

    ''' <summary>
    ''' Set while UpdateData fills the boxes, so their change events do not write half-filled rows
    ''' back to the file.
    ''' </summary>
    Dim Loading As Boolean = False

    Private Sub decpg1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler PageNowValid, AddressOf ActiveFile.CheckForData

        ' A file made against another CIP may name categories or building types this CIP lacks;
        ' the user is asked for a replacement of each before the boxes are filled.
        ActiveFile.CheckCIPForBenchmarksOK(True)

        UpdateData()
        CheckControls()
    End Sub

    Private Function CategoryBoxes() As ComboBox()
        Return New ComboBox() {ComboBox_B1, ComboBox_B2, ComboBox_B3, ComboBox_B4, ComboBox_B5}
    End Function

    Private Function TypeBoxes() As CheckedListBox()
        Return New CheckedListBox() {CheckedListBox_B1, CheckedListBox_B2, CheckedListBox_B3, CheckedListBox_B4, CheckedListBox_B5}
    End Function

    '---------------------------------
    ' A new category lists its building types, and the main benchmark list follows the categories
    '---------------------------------
    Private Sub ComboBox_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_B1.SelectedIndexChanged, ComboBox_B2.SelectedIndexChanged, ComboBox_B3.SelectedIndexChanged, ComboBox_B4.SelectedIndexChanged, ComboBox_B5.SelectedIndexChanged
        Dim Types As CheckedListBox = TypeBoxes()(Array.IndexOf(CategoryBoxes(), sender))
        Types.Items.Clear()
        Types.Items.AddRange(Find_Options(CType(sender, ComboBox).SelectedItem))

        ' The main benchmark keeps its choice while that category is still in use.
        Dim MainChoice As Object = ComboBox_Main.SelectedItem
        ComboBox_Main.Items.Clear()
        For Each cb As ComboBox In CategoryBoxes()
            If cb.SelectedIndex > 0 AndAlso Not ComboBox_Main.Items.Contains(cb.SelectedItem) Then ComboBox_Main.Items.Add(cb.SelectedItem)
        Next
        ComboBox_Main.SelectedItem = MainChoice

        CheckControls()
    End Sub

    ''' <summary>
    ''' ItemCheck comes before the tick changes, so the check runs once the click is done.
    ''' </summary>
    Private Sub CheckedListBox_B_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox_B1.ItemCheck, CheckedListBox_B2.ItemCheck, CheckedListBox_B3.ItemCheck, CheckedListBox_B4.ItemCheck, CheckedListBox_B5.ItemCheck
        If Not Loading Then BeginInvoke(New MethodInvoker(AddressOf CheckControls))
    End Sub

    Private Sub ComboBox_Main_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Main.SelectedIndexChanged
        CheckControls()
    End Sub

    '******************************************************
    '*** Writes the page to the file, which then checks it
    '******************************************************
    Sub CheckControls()
        If Loading Then Exit Sub
        DataUpload()
        ' A full check, so p_Benchmarks below is the file's own verdict on what was just written.
        RaiseEvent PageNowValid("Benchmarks", True)
        If ActiveFile.p_Benchmarks Then
            ShowCheck(Label11, Button_Next, "", True)
        Else
            ShowCheck(Label11, Button_Next, "Choose at least the first benchmark category and its building types, and the main benchmark from the categories chosen.", False)
        End If
    End Sub

    Private Sub Button_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        ORC_MDI_Pages.MDIChangePage("E2i2")
    End Sub

    '=================================
    'Load the data from the active file into the form
    '=================================
    Public Overrides Sub UpdateData()
        Loading = True
        Dim Names() As String = Find_BenchmarkNames()
        For i As Integer = 0 To 4
            Dim cb As ComboBox = CategoryBoxes()(i)
            ' The blank first item leaves the row unused.
            cb.Items.Clear()
            cb.Items.Add("")
            cb.Items.AddRange(Names)
            cb.SelectedIndex = Math.Max(0, cb.Items.IndexOf(If(ActiveFile.Benchmarks(i), "")))
            If ActiveFile.BenchmarksNames(i) IsNot Nothing Then
                For Each BuildingType As String In ActiveFile.BenchmarksNames(i).Split(New String() {"::"}, StringSplitOptions.RemoveEmptyEntries)
                    Dim n As Integer = TypeBoxes()(i).Items.IndexOf(BuildingType)
                    If n >= 0 Then TypeBoxes()(i).SetItemChecked(n, True)
                Next
            End If
        Next
        ComboBox_Main.SelectedItem = ActiveFile.MainBenchmark
        Loading = False
    End Sub

    '=================================
    'Save the dataentry from the form to the active file
    '=================================
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        ' Rows in use fill the slots from the first, so a blank row leaves no gap that
        ' Benchmark_count would count.
        Array.Clear(ActiveFile.Benchmarks, 0, 5)
        Array.Clear(ActiveFile.BenchmarksNames, 0, 5)
        Dim b As Integer = 0
        For i As Integer = 0 To 4
            If CategoryBoxes()(i).SelectedIndex > 0 Then
                ActiveFile.Benchmarks(b) = CategoryBoxes()(i).SelectedItem
                ' Several building types are joined by "::"; none gives "", which the CIP check skips.
                ActiveFile.BenchmarksNames(b) = String.Join("::", TypeBoxes()(i).CheckedItems.Cast(Of String)())
                b += 1
            End If
        Next
        ActiveFile.MainBenchmark = ComboBox_Main.SelectedItem
        ActiveFile.Bmark_Count()

        ' This always returns False.
        Return False
    End Function

End Class
