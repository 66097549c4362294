''' <summary>
''' A wizard page that collects total electricity (FuelDataEntry1) and heating electricity
''' (FuelDataEntry2) consumption, period dates and estimate choice for ActiveFile. On load it
''' subscribes ActiveFile.CheckForData to PageNowValid, reads two category default values and fills
''' the controls through UpdateData; the defaults must be read first because UpdateData uses them.
''' Edits to either entry control then flow through CalcHeatElec, FuelDataEntry_MTBTC and
''' CheckDataEntry, which derive, warn and validate, and CheckDataEntry reports completeness through
''' REvent. When heating is not metered, its figure is derived from the total rather than typed in.
''' DataUpload later writes the controls back into ActiveFile.
''' </summary>
Public Class decpg5_Electric_Heating
    Inherits MyForm

    ' =========================
    '  Raise events to master
    ' =========================
    Public Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)
    ''' <summary>
    ''' Holds the last completeness value passed to REvent.
    ''' </summary>
    Dim m_PageValid As Boolean = False

    Private Sub REvent(ByVal complete As Boolean)
        ' "ElecHeat" tells the listener which page is reporting; the field below is updated only
        ' after listeners have run.
        RaiseEvent PageNowValid("ElecHeat", complete)
        m_PageValid = complete
    End Sub

    Dim PageLoadChk As Integer = 0
    Dim str As String
    ''' <summary>
    ''' Set on each call of FuelDataEntry_MTBTC to hold the tolerance and the measured gap in days
    ''' between the meter period and a 365 day year.
    ''' </summary>
    Dim MaxDiff As Integer
    Dim Diff As Integer

    ''' <summary>
    ''' Category default multipliers read once on load (True and False arguments). Their sum turns
    ''' total electricity into the displayed heating figure when heating is not metered, while
    ''' DataUpload stores total times the first one only.
    ''' </summary>
    Dim CatDefaultDDDep, CatDefaultDDNonDep As Decimal

    '-----------------------------------------------------
    ' Form load
    '-----------------------------------------------------
    Private Sub dec5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must precede UpdateData, which sets the metered combo and can fire SelectedIndexChanged,
        ' reaching CheckDataEntry and REvent.
        AddHandler PageNowValid, AddressOf ActiveFile.CheckForData

        ' Read before UpdateData because its unmetered branch multiplies by these values.
        CatDefaultDDDep = ActiveFile.GetCatDefaultDDValue(True)
        CatDefaultDDNonDep = ActiveFile.GetCatDefaultDDValue(False)

        UpdateData()

        ' Appends to the designer caption, so it runs once per load; "d" gives the short date
        ' pattern of the current culture.
        GroupBox2.Text &= " for assessment period " & Format(ActiveFile.AssessmentStartDate, "d") & " to " & Format(ActiveFile.AssessmentEndDate, "d")

    End Sub

    '---------------------------------
    ' Has the Heating Electricity been metered?
    '---------------------------------
    Private Sub ComboBox_Electric_Heating_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Electric_Heating_Metered.SelectedIndexChanged
        ' a little tidy up
        Label11.ForeColor = System.Drawing.Color.Black
        ' Clears any message left by earlier validation before the controls are reconfigured.
        Label11.Text = ""
        FuelDataEntry1.TextBox1.BackColor = SystemColors.Window

        ' Yes
        If ComboBox_Electric_Heating_Metered.SelectedIndex = 0 Then
            ' Index 0 means heating is metered separately, so its entry control is fully editable.
            ' In both branches the total electricity date buttons, and the date boxes that follow
            ' them, are disabled.
            FuelDataEntry2.Enabled = True
            FuelDataEntry2.ComboBox1.Enabled = True
            FuelDataEntry2.Button_StartDate.Enabled = True
            FuelDataEntry2.Button_EndDate.Enabled = True
            FuelDataEntry2.TextBox1.Enabled = True
            FuelDataEntry2.TextBox1.BackColor = SystemColors.Window
            FuelDataEntry2.MaskedTextBox1.Enabled = FuelDataEntry2.Button_StartDate.Enabled
            FuelDataEntry2.MaskedTextBox2.Enabled = FuelDataEntry2.Button_EndDate.Enabled
            FuelDataEntry1.Enabled = True
            FuelDataEntry1.ComboBox1.Enabled = True
            FuelDataEntry1.TextBox1.Enabled = True
            FuelDataEntry1.Button_StartDate.Enabled = False
            FuelDataEntry1.Button_EndDate.Enabled = False
            FuelDataEntry1.MaskedTextBox1.Enabled = FuelDataEntry1.Button_StartDate.Enabled
            FuelDataEntry1.MaskedTextBox2.Enabled = FuelDataEntry1.Button_EndDate.Enabled
        Else
            ' Not metered: the heating control is greyed out and its dates are first cleared, then
            ' copied from the total electricity dates below.
            FuelDataEntry2.Enabled = False
            FuelDataEntry2.ComboBox1.Enabled = False
            FuelDataEntry2.TextBox1.BackColor = SystemColors.Control
            FuelDataEntry2.MaskedTextBox1Text = ""
            FuelDataEntry2.MaskedTextBox2Text = ""
            FuelDataEntry2.TextBox1.Enabled = False
            ' The button states are not changed in this branch, so the date boxes keep whatever
            ' enabled state the buttons already had.
            FuelDataEntry2.MaskedTextBox1.Enabled = FuelDataEntry2.Button_StartDate.Enabled
            FuelDataEntry2.MaskedTextBox2.Enabled = FuelDataEntry2.Button_EndDate.Enabled
            FuelDataEntry1.Enabled = True
            FuelDataEntry1.ComboBox1.Enabled = True
            FuelDataEntry1.TextBox1.Enabled = True
            FuelDataEntry1.Button_StartDate.Enabled = False
            FuelDataEntry1.Button_EndDate.Enabled = False
            FuelDataEntry1.MaskedTextBox1.Enabled = FuelDataEntry1.Button_StartDate.Enabled
            FuelDataEntry1.MaskedTextBox2.Enabled = FuelDataEntry1.Button_EndDate.Enabled
            ' If heating isn't metered separately it takes the total electricity's dates
            FuelDataEntry2.MaskedTextBox1Text = FuelDataEntry1.MaskedTextBox1.Text
            FuelDataEntry2.MaskedTextBox2Text = FuelDataEntry1.MaskedTextBox2.Text
        End If

        ' Stored straight away; DataUpload stores the same choice again from the combo.
        If ComboBox_Electric_Heating_Metered.SelectedIndex = 0 Then
            ActiveFile.ElectricHeatingMetered = True
        Else
            ActiveFile.ElectricHeatingMetered = False
        End If

        ' Revalidates both entries now that the heating control's state and dates may have
        ' changed.
        CheckDataEntry()
    End Sub
    '****************************************************************************
    '*** Calender drop-down handelling
    '****************************************************************************
    Private Sub CalPopUP_DateSelected(ByVal MTB As System.Windows.Forms.MaskedTextBox, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Cancelled As Boolean) Handles CalPopUP.DateSelected
        ' A cancelled pick only hides the popup and leaves the box text untouched.
        If Cancelled Then
            CalPopUP.Visible = False
            Exit Sub
        End If
        ' The box is emptied first, so a rejected future date leaves it blank while the popup
        ' stays open with the error shown. Only StartDate is checked, against the current time.
        MTB.Text = ""
        If StartDate > Date.Now Then
            LoadModule.MDI.ErrorProvider1.SetError(CalPopUP, "Please enter the correct date.")
            Me.Label11.ForeColor = System.Drawing.Color.Red
            Me.Label11.Text = "Please enter the correct date."
            Me.Button_Next.Enabled = False
        Else
            ' dd/MM/yyyy always yields 10 characters, which is the length CheckDataEntry requires.
            MTB.Text = StartDate.ToString("dd/MM/yyyy")
            LoadModule.MDI.ErrorProvider1.SetError(CalPopUP, "")
            CalPopUP.Visible = False
        End If
    End Sub

    '***************************************************
    '   Puts Heating Electricity if Not metered
    '***************************************************
    Public Sub CalcHeatElec(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Electric_Heating_Metered.SelectedIndexChanged, FuelDataEntry1.TBTC, FuelDataEntry1.MTBTC, FuelDataEntry1.CBChange
        ' Runs only for index 1 (not metered); index 0 or no selection leaves the heating figure
        ' alone.
        If ComboBox_Electric_Heating_Metered.SelectedIndex <> 1 Then
            Exit Sub
        End If
        ' IsNumeric("") is False, so an empty total falls to the Else branch and sets the heating
        ' figure to "0".
        If IsNumeric(FuelDataEntry1.TextBoxText) Then
            Label11.ForeColor = System.Drawing.Color.Black
            Label11.Text = ""
            ' Until both dates are valid and an estimate choice is made, the heating figure keeps
            ' its previous value.
            If FuelDataEntry1.TextBoxText <> "" And IsDate(FuelDataEntry1.MaskedTextBox1.Text) And IsDate(FuelDataEntry1.MaskedTextBox2.Text) And Not FuelDataEntry1.ComboBox1.SelectedIndex = -1 Then
                ' Example: total 1000 with defaults 0.3 and 0.2 gives 1000 × 0.5 = 500.00; dates
                ' and estimate choice are mirrored so both entries describe the same period.
                FuelDataEntry2.TextBoxText = CStr(Math.Round(CDec(FuelDataEntry1.TextBoxText) * (CatDefaultDDDep + CatDefaultDDNonDep), 2))
                FuelDataEntry2.MaskedTextBox1Text = FuelDataEntry1.MaskedTextBox1Text
                FuelDataEntry2.MaskedTextBox2Text = FuelDataEntry1.MaskedTextBox2Text
                FuelDataEntry2.ComboBox1.SelectedItem = FuelDataEntry1.ComboBox1.SelectedItem
            End If
        Else
            If FuelDataEntry1.TextBoxText = "" Then
                FuelDataEntry2.TextBoxText = "0"
            Else
                Label11.ForeColor = System.Drawing.Color.Red
                Label11.Text = "Consumption must be numeric."
            End If
        End If
    End Sub
    Private Sub FuelDataEntry_MTBTC(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelDataEntry1.MTBTC, FuelDataEntry2.MTBTC
        ' Only FuelDataEntry controls raise this event, so the cast matches the sender.
        Dim tmp As CustContLib.FuelDataEntry = sender

        CalPopUP.Visible = False
        tmp.ComboBox1.Enabled = True
        Try
            ' Next stays disabled unless the entry passes DataIsValid below.
            Button_Next.Enabled = False
            Label11.ForeColor = System.Drawing.Color.Black
            Label11.Text = ""

            If tmp.DataIsValid Then
                MaxDiff = 31

                ' Gap between the end date and start date plus 365 days. Example: start
                ' 01/01/2021, end 15/01/2022 gives start+365 = 01/01/2022 and Diff = 14. The week
                ' arguments have no effect on a day interval.
                Diff = Math.Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365, CDate(tmp.MaskedTextBox1.Text)), CDate(tmp.MaskedTextBox2.Text), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1))
                ' Gaps of 0 to 7 days pass silently, 8 to 31 give an information notice, above 31
                ' an exclamation warning; Next is enabled in all three cases.
                If Diff <= MaxDiff And Diff > 7 Then
                    MsgBox("Data Quality Warning!" & ControlChars.CrLf & "The software will extrapolate/interpolate the " & tmp.Label1.Text & " data by " & Diff & " days to derive energy consumption for a 365 day period.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Data Quality Warning")
                ElseIf Diff > MaxDiff Then
                    MessageBox.Show("Data Quality Warning!" & Chr(10) & "Invalid Measurement Period. Obtain an estimate from the " & tmp.Label1.Text & " supply company to cover a valid period." & Chr(10) & "The following outputs will be prohibited until this is resolved:" & ControlChars.CrLf & "Display Energy Certificate, Technical Table and XML for Lodgement", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                Button_Next.Enabled = True

            Else
                Button_Next.Enabled = False
                Label11.ForeColor = System.Drawing.Color.Red
                ' Each later check overwrites the text, so when several fail the end date message
                ' is the one shown.
                If Not IsNumeric(tmp.TextBoxText) Then Label11.Text = "Ensure energy consumption is a number."
                If Not IsDate(tmp.MaskedTextBox1Text) Then Label11.Text = "Ensure start date is a valid date."
                If Not IsDate(tmp.MaskedTextBox2Text) Then Label11.Text = "Ensure end date is a valid date."
            End If

        Catch ex As Exception
            ' Any exception leaves Next disabled from the Try block and shows a message only for a
            ' non-numeric consumption.
            Label11.ForeColor = System.Drawing.Color.Red
            If Not IsNumeric(tmp.TextBoxText) Then Label11.Text = "Ensure energy consumption is a number."
        End Try

    End Sub
    '******************************************************
    '*** Checks to see if the  data is all OK
    '******************************************************
    Sub CheckDataEntry() Handles FuelDataEntry1.MTBTC, FuelDataEntry1.TBTC, FuelDataEntry1.CBChange, FuelDataEntry2.MTBTC, FuelDataEntry2.TBTC, FuelDataEntry2.CBChange
        ' The page counts as incomplete unless every test below passes.
        Dim OK As Boolean = False

        Dim TotalElec As Decimal
        TotalElec = CDec(0)

        ' Both entries need 10 character valid dates, non-empty consumption and an estimate choice
        ' before any comparison is made.
        If FuelDataEntry1.MaskedTextBox1.Text.Length = 10 AndAlso FuelDataEntry1.MaskedTextBox2.Text.Length = 10 AndAlso IsDate(FuelDataEntry1.MaskedTextBox1.Text) AndAlso IsDate(FuelDataEntry1.MaskedTextBox2.Text) AndAlso FuelDataEntry1.TextBox1.Text <> "" AndAlso FuelDataEntry1.ComboBox1.SelectedIndex <> -1 AndAlso _
          FuelDataEntry2.MaskedTextBox1.Text.Length = 10 AndAlso FuelDataEntry2.MaskedTextBox2.Text.Length = 10 AndAlso IsDate(FuelDataEntry2.MaskedTextBox1.Text) AndAlso IsDate(FuelDataEntry2.MaskedTextBox2.Text) AndAlso FuelDataEntry2.TextBox1.Text <> "" AndAlso Not FuelDataEntry2.ComboBox1.SelectedIndex = -1 _
        Then

            ' Both figures go through Main_Heating_Fuel_Year_Energy with the same assessment start
            ' and end, so they are compared on a like-for-like basis.
            TotalElec = ActiveFile.Main_Heating_Fuel_Year_Energy(CStr(CDec(FuelDataEntry1.TextBoxText)), CStr(CDate(FuelDataEntry1.MaskedTextBox1Text)), CStr(CDate(FuelDataEntry1.MaskedTextBox2Text)), CStr(ActiveFile.AssessmentStartDate.Value), CStr(ActiveFile.AssessmentEndDate.Value))

            ' Equal values pass: heating 500 against total 500 is accepted, heating 501 is not.
            If Not TotalElec < ActiveFile.Main_Heating_Fuel_Year_Energy(CStr(CDec(FuelDataEntry2.TextBoxText)), CStr(CDate(FuelDataEntry2.MaskedTextBox1Text)), CStr(CDate(FuelDataEntry2.MaskedTextBox2Text)), CStr(ActiveFile.AssessmentStartDate.Value), CStr(ActiveFile.AssessmentEndDate.Value)) Then
                OK = True
                Label11.ForeColor = System.Drawing.Color.Black
                Label11.Text = ""
            Else
                Label11.ForeColor = System.Drawing.Color.Red
                Label11.Text = "Invalid Electricity Consumption. The Heating Electricity must be less or equal to the Total Electricity over the assessment period."
            End If

            ' Adds Year_Energy for the first entry of each of five sub-meter series. A Nothing
            ' consumption makes the > 0 test Nothing, which If treats as False, so that series is
            ' skipped.
            Dim BuildingSup As Decimal
            BuildingSup = CDec(0)
            If ActiveFile.Sp1Consumption(0) > 0 Then BuildingSup = BuildingSup + ActiveFile.Year_Energy(CStr(ActiveFile.Sp1Consumption(0).Value), CStr(ActiveFile.Sp1StartDate(0).Value), CStr(ActiveFile.Sp1EndDate(0).Value))
            If ActiveFile.Sp2Consumption(0) > 0 Then BuildingSup = BuildingSup + ActiveFile.Year_Energy(CStr(ActiveFile.Sp2Consumption(0).Value), CStr(ActiveFile.Sp2StartDate(0).Value), CStr(ActiveFile.Sp2EndDate(0).Value))
            If ActiveFile.Sp3Consumption(0) > 0 Then BuildingSup = BuildingSup + ActiveFile.Year_Energy(CStr(ActiveFile.Sp3Consumption(0).Value), CStr(ActiveFile.Sp3StartDate(0).Value), CStr(ActiveFile.Sp3EndDate(0).Value))
            If ActiveFile.Sp4Consumption(0) > 0 Then BuildingSup = BuildingSup + ActiveFile.Year_Energy(CStr(ActiveFile.Sp4Consumption(0).Value), CStr(ActiveFile.Sp4StartDate(0).Value), CStr(ActiveFile.Sp4EndDate(0).Value))
            If ActiveFile.Sp5Consumption(0) > 0 Then BuildingSup = BuildingSup + ActiveFile.Year_Energy(CStr(ActiveFile.Sp5Consumption(0).Value), CStr(ActiveFile.Sp5StartDate(0).Value), CStr(ActiveFile.Sp5EndDate(0).Value))

            ' A positive sum of sub-meter annual energy above the total marks the page
            ' incomplete, whatever the heating comparison above decided.
            If BuildingSup > TotalElec Then
                OK = False
            End If
        End If

        ' The result reaches ActiveFile.CheckForData through REvent and also controls Next.
        If OK Then
            Button_Next.Enabled = True
            REvent(True)
        Else
            REvent(False)
            Button_Next.Enabled = False
        End If
    End Sub

    '****************************************
    ' = Sets A Calender Box
    '
    '   DefaultDate is also set (cause it looks cool)
    '   If Comment= "" then it won't over-write existing comments
    '   Otherwise the "LSCaption" will be added to the comment if
    '   It wasn't already included when applicable
    '
    '****************************************
    Private Sub SetCalendar(ByVal MTB As Windows.Forms.MaskedTextBox, ByVal DefaultDate As Date, ByVal Comment As String, ByVal Caption As String)

        ' The Comment argument is not used here; the popup later writes the chosen date into MTB
        ' through CalPopUP_DateSelected.
        CalPopUP.SetCalendar(MTB, DefaultDate, Caption)
        CalPopUP.Visible = True
    End Sub
    Private Sub MaskedTextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelDataEntry1.MTB1Click, FuelDataEntry2.MTB1Click
        Dim tmp As CustContLib.FuelDataEntry = sender
        Dim MTB As MaskedTextBox = tmp.MaskedTextBox1

        Dim DefaultDate As Date
        ' Start date default falls back in turn to the box's own date, the assessment start, then
        ' one year before today.
        If IsDate(MTB.Text) Then
            DefaultDate = CDate(MTB.Text)
        ElseIf IsDate(ActiveFile.AssessmentStartDate) Then
            DefaultDate = ActiveFile.AssessmentStartDate
        Else
            DefaultDate = DateAdd(DateInterval.Year, -1, Date.Today)
        End If


        SetCalendar(MTB, DefaultDate, "", tmp.LabelText)

    End Sub
    Private Sub MaskedTextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelDataEntry1.MTB2Click, FuelDataEntry2.MTB2Click
        Dim tmp As CustContLib.FuelDataEntry = sender
        Dim MTB As MaskedTextBox = tmp.MaskedTextBox2

        Dim DefaultDate As Date
        ' End date default falls back in turn to the box's own date, the assessment end, then
        ' today.
        If IsDate(MTB.Text) Then
            DefaultDate = CDate(MTB.Text)
        ElseIf IsDate(ActiveFile.AssessmentEndDate) Then
            DefaultDate = ActiveFile.AssessmentEndDate
        Else
            DefaultDate = Date.Today
        End If

        SetCalendar(MTB, DefaultDate, "", tmp.LabelText)

    End Sub
    '********************************************************
    '*** Go to the Next page Button
    '********************************************************
    Private Sub Button_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        ' DECStatus 0 goes to page "E2i6", any other value to "E2i10".
        If ActiveFile.DECStatus = 0 Then
            ORC_MDI_Pages.MDIChangePage("E2i6")
        Else
            ORC_MDI_Pages.MDIChangePage("E2i10")
        End If
    End Sub


    '=================================
    'Load the data from the active file into the form
    '=================================

    Public Overrides Sub UpdateData()

        'change the visibility of the "Do you see a bill?" check boxes on the FuelDataEntry controls depending who is using this module
        FuelDataEntry1.CheckBox1.Visible = False
        ' The bill check box is hidden on both entry controls for this page.
        FuelDataEntry2.CheckBox1.Visible = False

        ' Index 0 is metered and 1 is not, matching the change handlers. Setting the index can
        ' fire those handlers before the fuel values below are loaded, so they see the controls'
        ' previous contents.
        If ActiveFile.ElectricHeatingMetered Then
            ComboBox_Electric_Heating_Metered.SelectedIndex = 0
        ElseIf Not ActiveFile.ElectricHeatingMetered Then
            ComboBox_Electric_Heating_Metered.SelectedIndex = 1
        Else
            ComboBox_Electric_Heating_Metered.SelectedIndex = -1
        End If

        If ActiveFile.FuelConsumption(0).HasValue Then FuelDataEntry1.TextBoxText = ActiveFile.FuelConsumption(0).Value
        If ActiveFile.FuelStartDate(0).HasValue Then FuelDataEntry1.MaskedTextBox1Text = ActiveFile.FuelStartDate(0).Value
        If ActiveFile.FuelEndDate(0).HasValue Then FuelDataEntry1.MaskedTextBox2Text = ActiveFile.FuelEndDate(0).Value
        ' The stored estimate value is used directly as the combo index.
        FuelDataEntry1.ComboBox1.SelectedIndex = ActiveFile.FuelEstimate(0)

        ' When not metered the stored value is ignored and the heating figure is recomputed from
        ' the total with the sum of both defaults, because DataUpload stores only the first
        ' default's share.
        If ActiveFile.ThermalConsumption.HasValue Then
            If ActiveFile.ElectricHeatingMetered Then
                FuelDataEntry2.TextBoxText = ActiveFile.ThermalConsumption.Value
            Else
                If FuelDataEntry1.TextBoxText <> "" Then FuelDataEntry2.TextBoxText = Math.Round(CDec(FuelDataEntry1.TextBoxText) * (CatDefaultDDDep + CatDefaultDDNonDep), 2)
            End If
        End If
        ' Missing heating dates fall back to the total electricity dates.
        If ActiveFile.ThermalStartDate.HasValue Then
            FuelDataEntry2.MaskedTextBox1Text = ActiveFile.ThermalStartDate.Value
        Else
            FuelDataEntry2.MaskedTextBox1Text = FuelDataEntry1.MaskedTextBox1Text
        End If
        If ActiveFile.ThermalEndDate.HasValue Then
            FuelDataEntry2.MaskedTextBox2Text = ActiveFile.ThermalEndDate.Value
        Else
            FuelDataEntry2.MaskedTextBox2Text = FuelDataEntry1.MaskedTextBox2Text
        End If
        If ActiveFile.ThermalEstimate.HasValue Then
            FuelDataEntry2.ComboBox1.SelectedIndex = ActiveFile.ThermalEstimate.Value
        End If


    End Sub

    '=================================
    'Save the dataentry from the form to the active file
    '=================================

    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean

        ' Index 0 stores metered; 1 and no selection both store not metered.
        If ComboBox_Electric_Heating_Metered.SelectedIndex = 0 Then
            ActiveFile.ElectricHeatingMetered = True
        Else
            ActiveFile.ElectricHeatingMetered = False
        End If

        ' Empty text is stored as Nothing rather than zero.
        If FuelDataEntry1.TextBoxText = "" Then
            ActiveFile.FuelConsumption(0) = Nothing
        Else
            ActiveFile.FuelConsumption(0) = CDec(FuelDataEntry1.TextBoxText)
        End If
        If Not IsDate(FuelDataEntry1.MaskedTextBox1Text) Then
            ActiveFile.FuelStartDate(0) = Nothing
        Else
            ActiveFile.FuelStartDate(0) = CDate(FuelDataEntry1.MaskedTextBox1Text)
        End If
        If Not IsDate(FuelDataEntry1.MaskedTextBox2Text) Then
            ActiveFile.FuelEndDate(0) = Nothing
        Else
            ActiveFile.FuelEndDate(0) = CDate(FuelDataEntry1.MaskedTextBox2Text)
        End If
        ActiveFile.FuelEstimate(0) = FuelDataEntry1.ComboBox1.SelectedIndex


        ' An empty heating box clears the stored value in both modes.
        If FuelDataEntry2.TextBoxText = "" Then
            ActiveFile.ThermalConsumption = Nothing
        Else
            If ActiveFile.ElectricHeatingMetered Then
                ActiveFile.ThermalConsumption = CDec(FuelDataEntry2.TextBoxText)
            Else
                If FuelDataEntry1.TextBoxText = "" Then
                    ActiveFile.ThermalConsumption = Nothing
                Else
                    ' Example: total 1000 with defaults 0.3 and 0.2 stores 300.00, while the page
                    ' shows 500.00.
                    ActiveFile.ThermalConsumption = Math.Round(CDec(FuelDataEntry1.TextBoxText) * CatDefaultDDDep, 2)
                End If
            End If
        End If


        If Not IsDate(FuelDataEntry2.MaskedTextBox1Text) Then
            ActiveFile.ThermalStartDate = Nothing
        Else
            ActiveFile.ThermalStartDate = CDate(FuelDataEntry2.MaskedTextBox1Text)
        End If
        If Not IsDate(FuelDataEntry2.MaskedTextBox2Text) Then
            ActiveFile.ThermalEndDate = Nothing
        Else
            ActiveFile.ThermalEndDate = CDate(FuelDataEntry2.MaskedTextBox2Text)
        End If
        ' Stores the index as is, so no selection stores -1.
        ActiveFile.ThermalEstimate = FuelDataEntry2.ComboBox1.SelectedIndex

        ' Returns False in every case, whatever IsSave is.
        Return False

    End Function

End Class
