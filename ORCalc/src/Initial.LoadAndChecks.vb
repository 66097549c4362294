Imports System.ComponentModel
Partial Public Class Initial
    Inherits MyForm

    ''' <summary>
    ''' The comment shown for each entry of control_count while it is the first one incomplete.
    ''' </summary>
    Private Shared ReadOnly EntryComments() As String = {
        "Please select the country of registration.",
        "Please select the accreditation scheme and enter the six-digit assessor number.",
        "Please enter the assessor name.",
        "Please enter the employer/trading name.",
        "Please enter the employer/trading address.",
        "Please select the DEC related party disclosure and complete the insurance details if ticked.",
        "Please enter the building address.",
        "Please enter the post town.",
        "Please enter a valid postcode whose area is listed in the CIP.",
        "Please enter a valid property reference number.",
        "Please enter the occupier name.",
        "Please select the DEC transaction type.",
        "Please select the internal environment.",
        "Please select the HVAC system.",
        "Please enter details of the 'Other' HVAC system.",
        "Please select the main heating fuel.",
        "Please enter the main heating fuel measurement period start date.",
        "Please enter the main heating fuel measurement period end date, within 31 days of a year after the start date.",
        "Please select an assessment period alignment giving a period covered by the CIP's degree days.",
        "Please enter the nominated date.",
        "Please enter the inspection date.",
        "Please enter a valid EPC rating."}

    '-- Form load
    Private Sub Initial_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Attached before UpdateData, which reports the loaded page's completeness.
        AddHandler PageNowValid, AddressOf ActiveFile.CheckForData

        ' The long name is shown and the short code is the value stored in the file.
        ComboBox_Country.DisplayMember = "Countries"
        ComboBox_Country.ValueMember = "regCode"
        ComboBox_Country.DataSource = New CBXdata() {New CBXdata("England and Wales", "EAW"), New CBXdata("Northern Ireland", "NIR")}
        ComboBox_SchemeCode.DisplayMember = "schemeCode"
        ComboBox_SchemeCode.Items.AddRange(SV.Schemes.ToArray)
        ' A measurement period may differ from a year by this many days, as in Check_FuelConsumption.
        MaxDiff = 31

        UpdateData()
    End Sub

    ''' <summary>
    ''' Opens each entry once every entry before it is complete, enables Next when every entry the
    ''' file needs is complete and tells ActiveFile when that changes. With ShowComment the first
    ''' incomplete entry is named in Label_Comment.
    ''' </summary>
    Public Sub Enable_Controls_Pg1(ByVal flags As Boolean(), ByVal ShowComment As Boolean)
        ' The first incomplete entry, 22 when all are complete. The transaction type, HVAC and the
        ' whole "Initial Energy Data" tab count for a DEC only, the 'Other' details only when
        ' 'Other' is chosen.
        Dim missing As Integer = 22
        For i As Integer = 0 To 21
            If (i = 11 Or i >= 13) And Not ActiveFile.DECCheck Then Continue For
            If i = 14 And ComboBox_HVAC_System.SelectedItem <> "Other" Then Continue For
            If Not flags(i) Then missing = i : Exit For
        Next
        TextBox_Address_Line1.Enabled = missing >= 6
        TextBox_Address_PostTown.Enabled = missing >= 7
        MaskedTextBox_PostCode.Enabled = missing >= 8
        MaskedTextBox_UPRN.Enabled = missing >= 9
        TextBox_Occupier.Enabled = missing >= 10
        ComboBox_Transaction_Type.Enabled = missing >= 11
        ComboBox_HVAC_System.Enabled = missing >= 13
        TextBox_Other_HVAC.Enabled = missing >= 14 And ComboBox_HVAC_System.SelectedItem = "Other"
        MaskedTextBox_Main_Heating_Start.Enabled = missing >= 16 : Button_SetMainHeating_Start.Enabled = missing >= 16
        MaskedTextBox_Main_Heating_End.Enabled = missing >= 17 : Button_SetMainHeating_End.Enabled = missing >= 17
        ComboBox_Assessment_Period_Alignment.Enabled = missing >= 18
        MaskedTextBox_Nominated_Date.Enabled = missing >= 19 : Button_Set_Nominated_Date.Enabled = missing >= 19
        MaskedTextBox_Inspection_Date.Enabled = missing >= 20 : Button_Set_Inspection_Date.Enabled = missing >= 20

        Button_Next.Enabled = (missing = 22)
        If ShowComment Then
            If missing = 22 Then
                Label_Comment.Text = ""
                Label_Comment.ForeColor = Color.Black
            Else
                Label_Comment.Text = EntryComments(missing)
                Label_Comment.ForeColor = Color.Red
            End If
        End If

        ' Raised only on a change, and not while a page is being built.
        If GV.LoadNow = 0 And (missing = 22) <> m_PageValid Then
            m_PageValid = (missing = 22)
            RaiseEvent PageNowValid("InitialInfo", m_PageValid)
        End If
    End Sub

    ''' <summary>
    ''' True when the insurer, policy number, both dates and a numeric PI limit are all entered.
    ''' </summary>
    Public Function CheckINSDetails() As Boolean
        Return TextBox1.Text.Trim <> "" And TextBox2.Text.Trim <> "" And IsFullDate(MaskedTextBox1) And IsFullDate(MaskedTextBox2) And IsNumeric(TextBox_PI_Limit.Text)
    End Function

    ''' <summary>
    ''' True when the postcode is NOT usable: not a whole UK postcode, or its area has no weather
    ''' location in the CIP.
    ''' </summary>
    Public Function CheckPostCode() As Boolean
        Dim tPC As String = MaskedTextBox_PostCode.Text.ToUpper.Replace(" ", "")
        If Not System.Text.RegularExpressions.Regex.IsMatch(tPC, "^[A-Z]{1,2}[0-9R][0-9A-Z]?[0-9][A-Z]{2}$") Then Return True
        Try
            ' An area missing from the CIP gives 0, or throws where the lookup returns "".
            Return PostCodeDefinition(tPC) = 0
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Upper-cases the postcode and rechecks it; its region also decides the CIP's degree-day
    ''' period. UpdateData calls this with Nothing for both arguments.
    ''' </summary>
    Public Sub MaskedTextBox_PostCode_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MaskedTextBox_PostCode.Validating
        MaskedTextBox_PostCode.Text = MaskedTextBox_PostCode.Text.ToUpper.Trim
        control_count(8) = Not CheckPostCode()
        RefreshAssessmentDates()
        Enable_Controls_Pg1(control_count, GV.LoadNow = 0)
    End Sub

    ''' <summary>
    ''' The same rule as UpdateData: a reference without its RRN or UPRN marker gains "UPRN-" when
    ''' shorter than 13 characters and is refused when longer. Empty is allowed.
    ''' </summary>
    Private Sub MaskedTextBox_UPRN_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MaskedTextBox_UPRN.Validating
        Dim UPRN As String = MaskedTextBox_UPRN.Text.ToUpper.Trim
        control_count(9) = True
        If UPRN <> "" And Not (UPRN.Contains("RRN") Or UPRN.Contains("UPRN")) Then
            If UPRN.Length < 13 Then UPRN = "UPRN-" & UPRN Else control_count(9) = False
        End If
        MaskedTextBox_UPRN.Text = UPRN
        Enable_Controls_Pg1(control_count, GV.LoadNow = 0)
    End Sub

    ''' <summary>
    ''' The assessment period is the year that starts with the main heating fuel period's start,
    ''' or ends with its end, as the alignment says. Without the alignment or that date the stored
    ''' period is kept.
    ''' </summary>
    Public Sub SetAssessmentDates()
        Select Case ComboBox_Assessment_Period_Alignment.SelectedIndex
            Case 0 ' Start Of Main Heating Fuel Period
                If IsFullDate(MaskedTextBox_Main_Heating_Start) Then
                    ActiveFile.AssessmentStartDate = CDate(MaskedTextBox_Main_Heating_Start.Text)
                    ActiveFile.AssessmentEndDate = DateAdd(DateInterval.Year, 1, ActiveFile.AssessmentStartDate.Value)
                End If
            Case 1 ' End Of Main Heating Fuel Period
                If IsFullDate(MaskedTextBox_Main_Heating_End) Then
                    ActiveFile.AssessmentEndDate = CDate(MaskedTextBox_Main_Heating_End.Text)
                    ActiveFile.AssessmentStartDate = DateAdd(DateInterval.Year, -1, ActiveFile.AssessmentEndDate.Value)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Shows the CIP's degree-day period for the postcode's region (kept in DDStartDate and
    ''' DDEndDate) and the assessment period, or "Unknown".
    ''' </summary>
    Public Sub RefreshAssessmentDates()
        lblCIPDates.Text = "Unknown"
        Try
            If ActiveFile.Get_DD_Dates(DDStartDate, DDEndDate, PostCodeDefinition(Replace(MaskedTextBox_PostCode.Text, " ", ""))) Then
                lblCIPDates.Text = Format(DDStartDate, "MMM yyyy") & " to " & Format(DDEndDate, "MMM yyyy")
            End If
        Catch ex As Exception
            ' An area the CIP lacks leaves the period unknown.
        End Try
        If ActiveFile.AssessmentStartDate.HasValue And ActiveFile.AssessmentEndDate.HasValue Then
            lblAssessmentDates.Text = Format(ActiveFile.AssessmentStartDate.Value, "dd/MM/yyyy") & " to " & Format(ActiveFile.AssessmentEndDate.Value, "dd/MM/yyyy")
        Else
            lblAssessmentDates.Text = "Unknown"
        End If
    End Sub

    '-- A date box holds a whole date, as DataUpload takes it.
    Private Function IsFullDate(ByVal MTB As MaskedTextBox) As Boolean
        Return MTB.Text.Length = 10 AndAlso IsDate(MTB.Text)
    End Function

    ''' <summary>
    ''' Each edit sets its entry of control_count from the screen, then the page is re-enabled from
    ''' the flags. These also fire while UpdateData fills the page; its own flags are set after.
    ''' </summary>
    Private Sub Entry_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox_Country.SelectedIndexChanged, ComboBox_SchemeCode.SelectedIndexChanged, MaskedTextBox_EAnumber.TextChanged,
        TextBox_EA_Name.TextChanged, TextBox_EA_Trading_Name.TextChanged, TextBox_EA_Trading_Address.TextChanged,
        ComboBox_Related_Disclosure.SelectedIndexChanged, CheckBox1.CheckedChanged, TextBox1.TextChanged, TextBox2.TextChanged, MaskedTextBox1.TextChanged, MaskedTextBox2.TextChanged, TextBox_PI_Limit.TextChanged,
        TextBox_Address_Line1.TextChanged, TextBox_Address_Line2.TextChanged, TextBox_Address_Line3.TextChanged, TextBox_Address_Line4.TextChanged, TextBox_Address_PostTown.TextChanged,
        TextBox_Occupier.TextChanged, ComboBox_Transaction_Type.SelectedIndexChanged, ComboBox_Internal_Environment.SelectedIndexChanged, ComboBox_HVAC_System.SelectedIndexChanged, TextBox_Other_HVAC.TextChanged,
        ComboBox_Main_Heat_Fuel.SelectedIndexChanged, MaskedTextBox_Main_Heating_Start.TextChanged, MaskedTextBox_Main_Heating_End.TextChanged, ComboBox_Assessment_Period_Alignment.SelectedIndexChanged,
        MaskedTextBox_Nominated_Date.TextChanged, MaskedTextBox_Inspection_Date.TextChanged

        Select Case CType(sender, Control).Name
            Case "ComboBox_Country"
                control_count(0) = ComboBox_Country.SelectedIndex > -1
            Case "ComboBox_SchemeCode", "MaskedTextBox_EAnumber"
                If ComboBox_SchemeCode.SelectedItem IsNot Nothing Then TextBox_Scheme.Text = CType(ComboBox_SchemeCode.SelectedItem, SchemeData).schemeName
                control_count(1) = ComboBox_SchemeCode.SelectedItem IsNot Nothing And MaskedTextBox_EAnumber.MaskCompleted
            Case "TextBox_EA_Name"
                control_count(2) = TextBox_EA_Name.Text.Trim <> ""
            Case "TextBox_EA_Trading_Name"
                control_count(3) = TextBox_EA_Trading_Name.Text.Trim <> ""
            Case "TextBox_EA_Trading_Address"
                control_count(4) = TextBox_EA_Trading_Address.Text.Trim <> ""
            Case "TextBox_Address_Line1", "TextBox_Address_Line2", "TextBox_Address_Line3", "TextBox_Address_Line4"
                control_count(6) = (TextBox_Address_Line1.Text & TextBox_Address_Line2.Text & TextBox_Address_Line3.Text & TextBox_Address_Line4.Text).Trim <> ""
            Case "TextBox_Address_PostTown"
                control_count(7) = TextBox_Address_PostTown.Text.Trim <> ""
            Case "TextBox_Occupier"
                control_count(10) = TextBox_Occupier.Text.Trim <> ""
            Case "ComboBox_Transaction_Type"
                control_count(11) = ComboBox_Transaction_Type.SelectedIndex > -1
            Case "ComboBox_Internal_Environment"
                control_count(12) = ComboBox_Internal_Environment.SelectedIndex > -1
            Case "ComboBox_HVAC_System", "TextBox_Other_HVAC"
                control_count(13) = ComboBox_HVAC_System.SelectedIndex > -1
                control_count(14) = TextBox_Other_HVAC.Text.Trim <> "" And TextBox_Other_HVAC.Text <> "Enter details of 'Other' here"
            Case "ComboBox_Main_Heat_Fuel"
                control_count(15) = ComboBox_Main_Heat_Fuel.SelectedIndex > -1
            Case "MaskedTextBox_Main_Heating_Start", "MaskedTextBox_Main_Heating_End", "ComboBox_Assessment_Period_Alignment"
                control_count(16) = IsFullDate(MaskedTextBox_Main_Heating_Start)
                control_count(17) = False
                If control_count(16) And IsFullDate(MaskedTextBox_Main_Heating_End) Then
                    ' How far the period is from a year, as Check_FuelConsumption measures it.
                    Diff = Math.Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365, CDate(MaskedTextBox_Main_Heating_Start.Text)), CDate(MaskedTextBox_Main_Heating_End.Text)))
                    control_count(17) = Diff <= MaxDiff
                End If
                SetAssessmentDates()
                RefreshAssessmentDates()
                ' The degree-day check speaks only when the alignment itself is chosen by hand.
                control_count(18) = control_count(17) And ComboBox_Assessment_Period_Alignment.SelectedIndex > -1 AndAlso
                    ActiveFile.CheckFileDD(DDStartDate, DDEndDate, Not (sender Is ComboBox_Assessment_Period_Alignment And GV.LoadNow = 0))
            Case "MaskedTextBox_Nominated_Date"
                control_count(19) = IsFullDate(MaskedTextBox_Nominated_Date)
            Case "MaskedTextBox_Inspection_Date"
                control_count(20) = IsFullDate(MaskedTextBox_Inspection_Date)
            Case Else ' the disclosure and the insurance box
                If sender Is CheckBox1 Then ActiveFile.InsuranceGiven = CheckBox1.Checked
                CheckBox1.Enabled = ComboBox_Related_Disclosure.SelectedIndex > -1
                GroupBox4.Enabled = CheckBox1.Checked
                control_count(5) = ComboBox_Related_Disclosure.SelectedIndex > -1 And (Not CheckBox1.Checked OrElse CheckINSDetails())
        End Select
        Enable_Controls_Pg1(control_count, GV.LoadNow = 0)
    End Sub

    Private Sub TextBox_PI_Limit_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox_PI_Limit.KeyPress
        CustContLib.General.GeneralNumericTextboxKeyPress(sender, e)
    End Sub

    '****************************************************************************
    '*** Calendar drop-down handling
    '****************************************************************************
    Private Sub CalendarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click, Button2.Click, Button_SetMainHeating_Start.Click, Button_SetMainHeating_End.Click, Button_Set_Nominated_Date.Click, Button_Set_Inspection_Date.Click
        Dim MTB As MaskedTextBox
        Dim Caption As String
        Dim DefaultDate As Date = Date.Today
        Select Case CType(sender, Button).Name
            Case "Button1"
                MTB = MaskedTextBox1 : Caption = Label33.Text
            Case "Button2"
                MTB = MaskedTextBox2 : Caption = Label12.Text
            Case "Button_SetMainHeating_Start"
                ' A measurement period most often ends about now.
                MTB = MaskedTextBox_Main_Heating_Start : Caption = Label27.Text
                DefaultDate = DateAdd(DateInterval.Year, -1, Date.Today)
            Case "Button_SetMainHeating_End"
                MTB = MaskedTextBox_Main_Heating_End : Caption = Label26.Text
            Case "Button_Set_Nominated_Date"
                MTB = MaskedTextBox_Nominated_Date : Caption = Label25.Text
            Case Else
                MTB = MaskedTextBox_Inspection_Date : Caption = Label21.Text
        End Select
        ' A date already in the box opens the calendar on it.
        If IsFullDate(MTB) Then DefaultDate = CDate(MTB.Text)
        CalPopUP.SetCalendar(MTB, DefaultDate, Caption)
        CalPopUP.Visible = True
    End Sub

    Private Sub CalPopUP_DateSelected(ByVal MTB As MaskedTextBox, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Cancelled As Boolean) Handles CalPopUP.DateSelected
        ' A picked date is already in the box, whose TextChanged sets its flag.
        CalPopUP.Visible = False
    End Sub

    '********************************************************
    '*** Go to the Next page Button
    '********************************************************
    Private Sub Button_Next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Next.Click
        CalPopUP.Visible = False
        ' An AR-only file has no DEC pages.
        If ActiveFile.DECCheck Then
            ORC_MDI_Pages.MDIChangePage("E2i1")
        Else
            ORC_MDI_Pages.MDIChangePage("E3i1")
        End If
    End Sub
End Class
