Imports CustContLib

''' <summary>
''' For each benchmark in use, standard or extended occupancy, and for extended occupancy the
''' annual hours, which must lie between the CIP's benchmark hours and its maximum allowed hours.
''' </summary>
Public Class decpg4b_Occupancy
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

    Private Sub decpg4b_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler PageNowValid, AddressOf ActiveFile.CheckForData
        UpdateData()
        For Each tb As TextBox In HoursBoxes()
            Dim nt As New NumericTextbox(tb, False, False)
        Next
        CheckControls()
    End Sub

    Private Function OccupancyBoxes() As ComboBox()
        Return New ComboBox() {ComboBox_Occ1, ComboBox_Occ2, ComboBox_Occ3, ComboBox_Occ4, ComboBox_Occ5}
    End Function

    Private Function HoursBoxes() As TextBox()
        Return New TextBox() {TextBox_Hours1, TextBox_Hours2, TextBox_Hours3, TextBox_Hours4, TextBox_Hours5}
    End Function

    Private Sub numericTextboxKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Hours1.KeyPress, TextBox_Hours2.KeyPress, TextBox_Hours3.KeyPress, TextBox_Hours4.KeyPress, TextBox_Hours5.KeyPress
        General.GeneralNumericTextboxKeyPress(sender, e, False, False)
    End Sub

    ''' <summary>
    ''' Hours apply to extended occupancy only; standard occupancy clears them.
    ''' </summary>
    Private Sub ComboBox_Occ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Occ1.SelectedIndexChanged, ComboBox_Occ2.SelectedIndexChanged, ComboBox_Occ3.SelectedIndexChanged, ComboBox_Occ4.SelectedIndexChanged, ComboBox_Occ5.SelectedIndexChanged
        Dim Hours As TextBox = HoursBoxes()(Array.IndexOf(OccupancyBoxes(), sender))
        Hours.Enabled = CType(sender, ComboBox).SelectedIndex = 1
        If Not Hours.Enabled Then Hours.Text = ""
        CheckControls()
    End Sub

    Private Sub TextBox_Hours_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Hours1.TextChanged, TextBox_Hours2.TextChanged, TextBox_Hours3.TextChanged, TextBox_Hours4.TextChanged, TextBox_Hours5.TextChanged
        CheckControls()
    End Sub

    '******************************************************
    '*** Writes the page to the file, which then checks it
    '******************************************************
    Sub CheckControls()
        If Loading Then Exit Sub
        DataUpload()
        ' A full check, so p_OccCorrect below is the file's own verdict on what was just written.
        RaiseEvent PageNowValid("OccCorrect", True)
        If ActiveFile.p_OccCorrect Then
            ShowCheck(Label11, Button_Next, "", True)
        Else
            ShowCheck(Label11, Button_Next, "Choose the occupancy of each benchmark. Extended occupancy needs the hours per year, within the allowed hours shown.", False)
        End If
    End Sub

    Private Sub Button_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        ' Electric heating has its own page before the fuels; only a full DEC (status 0) enters
        ' fuel data.
        If ActiveFile.DECStatus = 0 Then
            If ActiveFile.MainHeatingFuel = "Electricity" Then
                ORC_MDI_Pages.MDIChangePage("E2i5")
            Else
                ORC_MDI_Pages.MDIChangePage("E2i6")
            End If
        Else
            ORC_MDI_Pages.MDIChangePage("E2i10")
        End If
    End Sub

    '=================================
    'Load the data from the active file into the form
    '=================================
    Public Overrides Sub UpdateData()
        Loading = True
        ActiveFile.Bmark_Count()
        Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(SV.CIPXMLDoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
        Dim NameLabels() As Label = {Label_B1, Label_B2, Label_B3, Label_B4, Label_B5}
        Dim RangeLabels() As Label = {Label_Range1, Label_Range2, Label_Range3, Label_Range4, Label_Range5}
        For i As Integer = 0 To 4
            ' Rows past the benchmarks in use are hidden, and DataUpload leaves their slots alone.
            Dim InUse As Boolean = i < ActiveFile.Benchmark_count
            NameLabels(i).Visible = InUse
            OccupancyBoxes()(i).Visible = InUse
            HoursBoxes()(i).Visible = InUse
            RangeLabels(i).Visible = InUse
            If InUse Then
                NameLabels(i).Text = ActiveFile.Benchmarks(i)
                Dim Bench As String = "//cip:Benchmarks/cip:Benchmark[cip:Name='" & ActiveFile.Benchmarks(i) & "']/"
                RangeLabels(i).Text = getNodeText(Bench & "cip:BenchmarkHoursPerYear", SV.CIPXMLDoc, nsmgr) & " to " & getNodeText(Bench & "cip:MaximumAllowedHoursPerYear", SV.CIPXMLDoc, nsmgr)
                OccupancyBoxes()(i).SelectedItem = ActiveFile.OccupancyLevel(i)
                If ActiveFile.TotalEquivalent(i).HasValue Then HoursBoxes()(i).Text = ActiveFile.TotalEquivalent(i).Value
            End If
        Next
        Loading = False
    End Sub

    '=================================
    'Save the dataentry from the form to the active file
    '=================================
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        For i As Integer = 0 To ActiveFile.Benchmark_count - 1
            ActiveFile.OccupancyLevel(i) = OccupancyBoxes()(i).SelectedItem
            ' Standard occupancy keeps no hours, which the composite benchmark reads as no change.
            If OccupancyBoxes()(i).SelectedIndex = 1 AndAlso IsNumeric(HoursBoxes()(i).Text) Then
                ActiveFile.TotalEquivalent(i) = CDec(HoursBoxes()(i).Text)
            Else
                ActiveFile.TotalEquivalent(i) = Nothing
            End If
        Next

        ' This always returns False.
        Return False
    End Function

End Class
