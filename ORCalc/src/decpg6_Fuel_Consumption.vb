Imports CustContLib

''' <summary>
''' Consumption, measurement period and estimate flag of each of the twelve fuels, in fuel ID
''' order (FuelDataEntry1 is fuel 0, Electricity), and the name of the "Other" fuel.
''' </summary>
Public Class decpg6_Fuel_Consumption
    Inherits MyForm

    ' =========================
    '  Raise events to master
    ' =========================
    Public Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)

    ''' <summary>
    ''' Set while UpdateData fills the rows, so their change events do not write half-filled rows
    ''' back to the file.
    ''' </summary>
    Dim Loading As Boolean = False

    Private Sub decpg6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler PageNowValid, AddressOf ActiveFile.CheckForData

        ' Every row is open for entry; a row left wholly empty is a fuel not used.
        For Each FDE As FuelDataEntry In FuelRows()
            FDE.CheckBox1.Visible = False
            FDE.TextBox1.Enabled = True
            FDE.TextBox1.BackColor = SystemColors.Window
            FDE.MaskedTextBox1.Enabled = True
            FDE.MaskedTextBox2.Enabled = True
            FDE.Button_StartDate.Enabled = True
            FDE.Button_EndDate.Enabled = True
            FDE.ComboBox1.Enabled = True
            AddHandler FDE.TBTC, AddressOf Row_Changed
            AddHandler FDE.MTBTC, AddressOf Row_Changed
            AddHandler FDE.CBChange, AddressOf Row_Changed
            AddHandler FDE.MTB1Click, AddressOf StartDate_Click
            AddHandler FDE.MTB2Click, AddressOf EndDate_Click
        Next

        UpdateData()
        CheckControls()

        ' This is appended to the designer text, so the heading keeps its fixed prefix.
        GroupBox2.Text &= " for assessment period " & Format(ActiveFile.AssessmentStartDate, "d") & " to " & Format(ActiveFile.AssessmentEndDate, "d")
    End Sub

    Private Function FuelRows() As FuelDataEntry()
        Return New FuelDataEntry() {FuelDataEntry1, FuelDataEntry2, FuelDataEntry3, FuelDataEntry4, FuelDataEntry5, FuelDataEntry6, FuelDataEntry7, FuelDataEntry8, FuelDataEntry9, FuelDataEntry10, FuelDataEntry11, FuelDataEntry12}
    End Function

    Private Sub Row_Changed(ByVal sender As Object, ByVal e As EventArgs)
        CheckControls()
    End Sub

    Private Sub TextBox_OtherName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_OtherName.TextChanged
        CheckControls()
    End Sub

    '****************************************************************************
    '*** Calender drop-down handelling
    '****************************************************************************
    ' An empty box opens the calendar on the assessment start (or end), or today without one.
    Private Sub StartDate_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowCalendar(CType(sender, FuelDataEntry).MaskedTextBox1, ActiveFile.AssessmentStartDate, CType(sender, FuelDataEntry).LabelText)
    End Sub

    Private Sub EndDate_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowCalendar(CType(sender, FuelDataEntry).MaskedTextBox2, ActiveFile.AssessmentEndDate, CType(sender, FuelDataEntry).LabelText)
    End Sub

    Private Sub ShowCalendar(ByVal MTB As MaskedTextBox, ByVal Fallback As Date?, ByVal Caption As String)
        CalPopUP.SetCalendar(MTB, If(IsDate(MTB.Text), CDate(MTB.Text), Fallback.GetValueOrDefault(Date.Today)), Caption)
        CalPopUP.Visible = True
    End Sub

    Private Sub CalPopUP_DateSelected(ByVal MTB As System.Windows.Forms.MaskedTextBox, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Cancelled As Boolean) Handles CalPopUP.DateSelected
        If Not Cancelled Then MTB.Text = StartDate.ToString("dd/MM/yyyy")
        CalPopUP.Visible = False
    End Sub

    '******************************************************
    '*** Writes the page to the file, which then checks it
    '******************************************************
    Sub CheckControls()
        If Loading Then Exit Sub
        DataUpload()
        ' A full check, so the fuel flags below are the file's own verdict on what was just written.
        RaiseEvent PageNowValid("FuelConsumption", True)
        If Not ActiveFile.p_FuelConsumptionExists Then
            ShowCheck(Label11, Button_Next, "Enter the consumption, start date and end date of the main heating fuel (" & ActiveFile.MainHeatingFuel & "), and complete or clear every other row.", False)
        ElseIf Not ActiveFile.p_FuelConsumptionValidData Then
            ' As on the electric heating page, a period out of range warns but does not block.
            ShowCheck(Label11, Button_Next, "Data Quality Warning! Each measurement period must be 365 days to within 31 days, and start and end within 31 days" & ControlChars.CrLf & _
                "of the assessment period. Until then the Display Energy Certificate, Technical Table and XML for Lodgement are prohibited.", True)
        Else
            ShowCheck(Label11, Button_Next, "", True)
        End If
    End Sub

    Private Sub Button_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        ORC_MDI_Pages.MDIChangePage("E2i7")
    End Sub

    '=================================
    'Load the data from the active file into the form
    '=================================
    Public Overrides Sub UpdateData()
        Loading = True
        For i As Integer = 0 To 11
            Dim FDE As FuelDataEntry = FuelRows()(i)
            If ActiveFile.FuelConsumption(i).HasValue Then FDE.TextBoxText = ActiveFile.FuelConsumption(i).Value
            If ActiveFile.FuelStartDate(i).HasValue Then FDE.MaskedTextBox1Text = ActiveFile.FuelStartDate(i).Value.ToString("dd/MM/yyyy")
            If ActiveFile.FuelEndDate(i).HasValue Then FDE.MaskedTextBox2Text = ActiveFile.FuelEndDate(i).Value.ToString("dd/MM/yyyy")
            FDE.ComboBox1.SelectedIndex = ActiveFile.FuelEstimate(i)
        Next
        TextBox_OtherName.Text = ActiveFile.OtherName
        Loading = False
    End Sub

    '=================================
    'Save the dataentry from the form to the active file
    '=================================
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        For i As Integer = 0 To 11
            Dim FDE As FuelDataEntry = FuelRows()(i)
            ' Empty boxes are saved as Nothing rather than zero.
            If IsNumeric(FDE.TextBoxText) Then
                ActiveFile.FuelConsumption(i) = CDec(FDE.TextBoxText)
            Else
                ActiveFile.FuelConsumption(i) = Nothing
            End If
            If IsDate(FDE.MaskedTextBox1Text) Then
                ActiveFile.FuelStartDate(i) = CDate(FDE.MaskedTextBox1Text)
            Else
                ActiveFile.FuelStartDate(i) = Nothing
            End If
            If IsDate(FDE.MaskedTextBox2Text) Then
                ActiveFile.FuelEndDate(i) = CDate(FDE.MaskedTextBox2Text)
            Else
                ActiveFile.FuelEndDate(i) = Nothing
            End If
            ' SelectedIndex is stored as is, so no selection is saved as -1.
            ActiveFile.FuelEstimate(i) = FDE.ComboBox1.SelectedIndex
        Next
        ActiveFile.OtherName = TextBox_OtherName.Text

        ' This always returns False.
        Return False
    End Function

End Class
