''' <summary>
''' Lets the user list on-site renewable (OSR) sources as OSRDataEntry controls in FlowLayoutPanel1,
''' checks each one's measurement period against the assessment period, and totals their annual
''' energy by energy type. UpdateData builds the controls from ActiveFile's parallel OSR arrays, and
''' DataUpload writes them back in panel order. Every control event funnels into CheckControlsAll,
''' which runs CheckAControl on every control, fills the three total boxes, and calls REvent. REvent
''' raises PageNowValid to ActiveFile.CheckForData and enables or disables Button_Next. Controls are
''' matched to the control that raised an event by their Name, so names from the shared controlName
''' counter must stay unique.
''' </summary>
Public Class decpg8_OnSite_Renewables
    Inherits MyForm

    ''' <summary>
    ''' Raised only through REvent, always with the property name "OSRGeneration"; Load subscribes
    ''' ActiveFile.CheckForData to it before any validation runs.
    ''' </summary>
    Public Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)
    ''' <summary>
    ''' Single point for reporting page validity, so the raised event and m_PageValid never
    ''' disagree.
    ''' </summary>
    Private Sub REvent(ByVal complete As Boolean)
        RaiseEvent PageNowValid("OSRGeneration", complete)
        m_PageValid = complete
    End Sub
    Private m_PageValid As Boolean = False
    ''' <summary>
    ''' Assigned nowhere in the code shown.
    ''' </summary>
    Dim ChkBox As CheckBox
    ''' <summary>
    ''' Grows by one element per OSR added through the create button; controls rebuilt by UpdateData
    ''' are not put in it. FDECount is the next free index.
    ''' </summary>
    Public NewFDataE() As CustContLib.OSRDataEntry
    Dim FDECount As Integer = 0
    ''' <summary>
    ''' MaxDiff, DQDiff and DSDiff are form-level scratch values overwritten by each CheckAControl
    ''' call; they hold nothing between calls.
    ''' </summary>
    Dim MaxDiff As Integer
    Dim DQDiff As Integer
    Dim DSDiff As Integer
    Dim response As MsgBoxResult = 0

    Private Sub decpg8_OnSite_Renewables_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Subscribed before UpdateData so that the CheckControlsAll run inside UpdateData already
        ' reports validity to the active file.
        AddHandler PageNowValid, AddressOf LoadModule.ActiveFile.CheckForData
        ' Index 3 is removed from the type list when the main heating fuel is not Electricity.
        ' CheckAControl separately rejects EnergyType 3 under the same condition, which catches
        ' saved controls that already carry that type.
        If Not ActiveFile.MainHeatingFuel = "Electricity" Then ComboBox_OSR_Type.Items.RemoveAt(3)

        ' UpdateData must run before the loop below, because the loop wires handlers only onto
        ' controls already in the panel; the create button wires its own new controls.
        UpdateData()

        Dim OSRDEcount As Integer = 0
        For Each thing As Object In FlowLayoutPanel1.Controls
            If TypeOf thing Is CustContLib.OSRDataEntry Then
                Dim tOsr As CustContLib.OSRDataEntry = thing
                AddHandler tOsr.StartDateButtonClickedEvent, AddressOf OSRDE_StartDateButtonClicked
                AddHandler tOsr.EndDateButtonClickedEvent, AddressOf OSRDE_EndDateButtonClicked
                AddHandler tOsr.DateTextChangedEvent, AddressOf OSRDE_DateTextChanged
                AddHandler tOsr.GenerationTextChangedEvent, AddressOf OSRDE_GenerationTextChanged
                AddHandler tOsr.DeletedEvent, AddressOf OSRDE_DeleteButtonClicked
                AddHandler tOsr.EnergyTypeChangedEvent, AddressOf OSRDE_EnergyTypeSelected
                AddHandler tOsr.NameTextChangedEvent, AddressOf OSRDE_NameTextChanged
                OSRDEcount += 1
            End If
        Next
        ' Appends the assessment dates in the short date format to the designer caption.
        GroupBox1.Text += " for assessment period " & Format(ActiveFile.AssessmentStartDate, "d") & " to " & Format(ActiveFile.AssessmentEndDate, "d")
    End Sub
    Private Sub OSR_Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_OSR_Type.SelectedIndexChanged
        ' Choosing a type unlocks the name box. Setting the index back to -1 after a create does
        ' nothing here, so the box stays enabled.
        If ComboBox_OSR_Type.SelectedIndex > -1 Then
            TextBox_OSR_Name.Enabled = True
            Label11.ForeColor = Color.Black
            Label11.Text = "Please enter the OSR name."
        End If
    End Sub
    Private Sub TextBox_OSR_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_OSR_Name.TextChanged
        ' With no type selected, name edits are ignored; this includes the reset to "" that the
        ' create button makes.
        If ComboBox_OSR_Type.SelectedIndex > -1 Then
            If TextBox_OSR_Name.Text = "" Then
                Button_Create_New_OSR.Enabled = False
                Label11.ForeColor = Color.Red
                Label11.Text = "Please enter the OSR name."
            Else
                Button_Create_New_OSR.Enabled = True
                Label11.ForeColor = Color.Black
                Label11.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared by UpdateData and the create button, so each control gets a distinct "Control_n"
    ''' name; CheckAControl uses that name to tell which control raised an event.
    ''' </summary>
    Private controlName As Integer
    Private Sub Button_Create_New_OSR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Create_New_OSR.Click
        If ComboBox_OSR_Type.SelectedIndex > -1 Then
            Label11.ForeColor = Color.Black
            Label11.Text = ""
            ' ReDim Preserve grows the array to FDECount + 1 elements, keeping earlier entries.
            ' For example, with FDECount = 2 it becomes indices 0 to 2.
            ReDim Preserve NewFDataE(FDECount)
            NewFDataE(FDECount) = New CustContLib.OSRDataEntry(ActiveFile.MainHeatingFuel, ComboBox_OSR_Type.SelectedIndex)
            controlName += 1
            NewFDataE(FDECount).Name = "Control_" & controlName
            NewFDataE(FDECount).NameText = TextBox_OSR_Name.Text
            ' Clears the inputs for the next OSR; the create button is disabled below until a type
            ' and a name are given again.
            ComboBox_OSR_Type.SelectedIndex = -1
            TextBox_OSR_Name.Text = ""

            AddHandler NewFDataE(FDECount).StartDateButtonClickedEvent, AddressOf OSRDE_StartDateButtonClicked
            AddHandler NewFDataE(FDECount).EndDateButtonClickedEvent, AddressOf OSRDE_EndDateButtonClicked
            AddHandler NewFDataE(FDECount).DateTextChangedEvent, AddressOf OSRDE_DateTextChanged
            AddHandler NewFDataE(FDECount).GenerationTextChangedEvent, AddressOf OSRDE_GenerationTextChanged
            AddHandler NewFDataE(FDECount).DeletedEvent, AddressOf OSRDE_DeleteButtonClicked
            AddHandler NewFDataE(FDECount).EnergyTypeChangedEvent, AddressOf OSRDE_EnergyTypeSelected
            AddHandler NewFDataE(FDECount).NameTextChangedEvent, AddressOf OSRDE_NameTextChanged
            FlowLayoutPanel1.Controls.Add(NewFDataE(FDECount))

            Label_OSR_Name.Visible = True        'labels measured OSR
            Label_OSR_Energy.Visible = True      'labels measured OSR
            Label_OSR_StartDate.Visible = True   'labels measured OSR
            Label_OSR_EndDate.Visible = True   'labels measured OSR
            Label_365.Visible = True   'labels measured OSR
            FDECount += 1
            ' A new entry has no generation or dates yet, so the page is marked invalid until
            ' later edits pass CheckControlsAll.
            Button_Next.Enabled = False
            REvent(False)
            Button_Create_New_OSR.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' sendername picks which control may show message boxes. Nothing means every control counts as
    ''' the sender. display additionally allows the information-level warnings.
    ''' </summary>
    Public Sub CheckControlsAll(ByVal sendername As String, ByVal display As Boolean)
        Dim OSREnergysum As Decimal = 0        'works out the total day month energies
        Dim OSREnergysumElec As Decimal = 0        'works out the total day month energies
        Dim OSREnergysumHeatPump As Decimal = 0        'works out the total day month energies
        Dim ControlsValid As Boolean
        ' An empty panel is a valid page: Next is enabled, the column labels are hidden, and all
        ' three totals are shown as zero.
        If FlowLayoutPanel1.Controls.Count = 0 Then
            Button_Next.Enabled = True
            REvent(True)
            Label_OSR_Name.Visible = False        'labels measured OSR
            Label_OSR_Energy.Visible = False      'labels measured OSR
            Label_OSR_StartDate.Visible = False   'labels measured OSR
            Label_OSR_EndDate.Visible = False   'labels measured OSR
            Label_365.Visible = False   'labels measured OSR
            Label11.Text = ""

        Else
            ControlsValid = True
            Label11.ForeColor = Color.Black
            Label11.Text = ""
            For Each thing As Windows.Forms.Control In FlowLayoutPanel1.Controls
                ' A direct cast, so the panel is assumed to hold only OSRDataEntry controls; any
                ' other control type would throw here.
                Dim OSRControl As CustContLib.OSRDataEntry = thing
                Dim senderName1 As String = Nothing
                ' With no sender given, each control is compared with its own name, so
                ' CheckAControl can raise its critical boxes for every failing control. This is
                ' the case after a delete or a load.
                If sendername Is Nothing Then
                    senderName1 = OSRControl.Name
                Else
                    senderName1 = sendername
                End If
                ' Only controls that pass are summed. Label11 was cleared above, so the message
                ' left at the end comes from the last failing control.
                If CheckAControl(OSRControl, senderName1, display) Then
                    Try
                        ' If Year_Energy throws, the exception is swallowed: the control still
                        ' counts as valid but adds nothing to any total.
                        OSRControl.AnnualDayEnergy = ActiveFile.Year_Energy(OSRControl.GenerationText, OSRControl.MaskedTextBox1Text, OSRControl.MaskedTextBox2Text)
                        ' Types 0 and 2 share the first sum shown in tbElec, type 1 goes to
                        ' tbHeat, and type 3 goes to tbHeatPump; any other value is not totalled.
                        Select Case OSRControl.EnergyType
                            Case 0, 2
                                OSREnergysum += OSRControl.AnnualDayEnergy
                            Case 1
                                OSREnergysumElec += OSRControl.AnnualDayEnergy
                            Case 3
                                OSREnergysumHeatPump += OSRControl.AnnualDayEnergy
                        End Select
                    Catch ex As Exception
                    End Try
                Else
                    ControlsValid = False
                End If
            Next
            If ControlsValid Then
                Button_Next.Enabled = True
                REvent(True)

            Else
                Button_Next.Enabled = False
                REvent(False)
            End If
        End If
        tbElec.Text = CustContLib.General.Format2D(OSREnergysum)
        tbHeat.Text = CustContLib.General.Format2D(OSREnergysumElec)
        tbHeatPump.Text = CustContLib.General.Format2D(OSREnergysumHeatPump)
    End Sub
    ''' <summary>
    ''' Returns True only when the name, generation and both dates are present and the period checks
    ''' pass, with tiered messages shown only for the control named senderName. Any exception, for
    ''' example a date that will not convert or an assessment date with no value, gives False.
    ''' </summary>
    Private Function CheckAControl(ByVal OSRControl As CustContLib.OSRDataEntry, ByVal senderName As String, ByVal display As Boolean) As Boolean
        Dim Valid As Boolean = True
        Try
            ' Any validation pass closes an open calendar popup.
            CalPopUP.Visible = False
            With OSRControl
                If .NameText.Trim.Length() < 1 Then
                    Label11.Text = "Please ensure each OSR has a name"
                    Valid = False
                    ' Valid is never returned on this path; Exit Function gives the function's
                    ' default, False, so a blank or all-space name fails.
                    Exit Function
                End If
                ' Generation must be numeric and above zero, and each date must be a 10-character
                ' valid date, which is the length of the dd/MM/yyyy text the calendar writes.
                If Not (IsNumeric(.GenerationText) And (Val(.GenerationText) > 0) And .MaskedTextBox1Text.Length = 10 And .MaskedTextBox2Text.Length = 10 And IsDate(.MaskedTextBox1Text) And IsDate(.MaskedTextBox2Text)) Then
                    Valid = False
                    Label11.ForeColor = Color.Red
                    ' Only the first missing item is reported, tested in the order generation,
                    ' start date, end date. A generation of 0 or below fails but matches none of
                    ' these branches, so no specific message is set.
                    If Not IsNumeric(.GenerationText) Then
                        Label11.Text = "Please enter an energy generation for Name: '" & .NameText & "'."
                    ElseIf Not (.MaskedTextBox1Text.Length = 10 And IsDate(.MaskedTextBox1Text)) Then
                        Label11.Text = "Please enter a start date for Name: '" & .NameText & "'."
                    ElseIf Not (.MaskedTextBox2Text.Length = 10 And IsDate(.MaskedTextBox2Text)) Then
                        Label11.Text = "Please enter an end date for Name: '" & .NameText & "'."
                    End If
                Else
                    MaxDiff = 15
                    ' DQDiff is how far the period length is from 365 days. For example, a 380-day
                    ' period gives |380 - 365| = 15, which passes, while 381 days gives 16, which
                    ' is rejected.
                    DQDiff = Math.Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365, CDate(.mtbStartDate.Text)), CDate(.mtbEndDate.Text)))
                    ' DSDiff is the larger of the two offsets: start date against assessment
                    ' start, and end date against assessment end, in days.
                    DSDiff = Math.Max(Math.Abs(DateDiff(DateInterval.Day, CDate(.MaskedTextBox1Text), ActiveFile.AssessmentStartDate.Value)), Math.Abs(DateDiff(DateInterval.Day, CDate(.MaskedTextBox2Text), ActiveFile.AssessmentEndDate.Value)))
                    ' The branches are checked in order: more than 15 days off length rejects,
                    ' then more than 31 days out of sync rejects. After that, more than 7 off
                    ' length, or else more than 7 out of sync, only gives an information box. An
                    ' 8-day length error therefore hides any sync notice.
                    If DQDiff > MaxDiff Then
                        ' Critical boxes do not depend on display, so they also appear on load,
                        ' delete, name, generation and type changes for the sender.
                        If .Name = senderName Then
                            MsgBox("Data Quality Warning!" & vbCrLf & _
                            "The Measurement Period for " & .NameText & " is outside the acceptable 365 +/- 15 day limits. " & _
                            "This OSR cannot be displayed on the DEC." & vbCrLf & _
                            "Please delete to continue.", MsgBoxStyle.Critical, "Critical Data Quality Warning")
                        End If
                        Valid = False
                    ElseIf DSDiff > 31 Then
                        If .Name = senderName Then
                            MsgBox("Data Synchronisation Warning!" & vbCrLf & _
                            "The Measurement Period for " & .NameText & " is out of synchronisation with the " & _
                            "Assessment Period. " & _
                            "This OSR cannot be displayed on the DEC." & vbCrLf & _
                            "Please delete to continue.", MsgBoxStyle.Critical, "Critical Data Synchronisation Warning")
                        End If
                        Valid = False
                    ElseIf DQDiff > 7 Then
                        ' Information boxes need display as well, which only the date-text handler
                        ' passes as True.
                        If .Name = senderName And display Then
                            MsgBox("Data Quality Warning!" & vbCrLf & _
                                "The Measurement Period for " & .NameText & " is within the 365 +/- 15 day limits." & vbCrLf & _
                                "This is acceptable and the OSR will be displayed on the DEC.", MsgBoxStyle.Information, "Data Quality Warning")
                        End If
                    ElseIf DSDiff > 7 Then
                        If .Name = senderName And display Then
                            MsgBox("Data Synchronisation Warning!" & vbCrLf & _
                                "The Measurement Period for " & .NameText & " is out of synchronisation with the Assessment Period by between 7 and 31 days." & vbCrLf & _
                                "This is acceptable and the OSR will be displayed on the DEC.", MsgBoxStyle.Information, "Data Synchronisation Warning")
                        End If
                    End If
                End If
                If Valid Then
                    ' Runs only after the other checks pass. A heat pump type (3) is rejected
                    ' unless the main heating fuel is Electricity. The text goes to a box when
                    ' display is set, and to Label11 otherwise.
                    If Not ActiveFile.MainHeatingFuel = "Electricity" And .EnergyType = 3 Then
                        If .Name = senderName Then
                            Dim errstr As String = "Data Warning!" & vbCrLf & _
                                "The energy type specified for " & .NameText & " is Heating Heat Pump, this is not permitted unless the Main Heating Fuel is Electricity." & vbCrLf & _
                                "Please change the energy type or delete to continue."
                            If display Then
                                MsgBox(errstr, MsgBoxStyle.Critical, "Critical Data Quality Warning")
                            Else
                                Label11.Text = errstr
                            End If
                        End If
                        Valid = False
                    End If
                End If
            End With
        Catch ex As Exception
            Valid = False
        End Try
        Return Valid
    End Function
    Private Sub OSRDE_DeleteButtonClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim senderName As CustContLib.OSRDataEntry = sender
        ' Disposing the control takes it out of FlowLayoutPanel1, so the recheck that follows sees
        ' only the remaining entries and may find the panel empty.
        senderName.Dispose()
        ' Nothing as the sender lets every remaining control raise its critical boxes again.
        CheckControlsAll(Nothing, False)
    End Sub
    Private Sub OSRDE_EnergyTypeSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim senderName As CustContLib.OSRDataEntry = sender
        CheckControlsAll(senderName.Name, False)
    End Sub
    'Executes when either of the the date buttons are pressed in one of the day energy controls
    Private Sub SetCalendar(ByVal MTB As MaskedTextBox, ByVal DefaultDate As Date, ByVal Comment As String, ByVal Caption As String)
        ' The Comment argument is not passed on; only the target box, the default date and the
        ' caption reach the popup.
        CalPopUP.SetCalendar(MTB, DefaultDate, Caption)
        CalPopUP.Visible = True
    End Sub
    Private Sub OSRDE_StartDateButtonClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MTB As MaskedTextBox = Nothing
        Dim Caption As String = ""
        ' FuelDataEntry senders are handled too, using that control's first masked box and label
        ' text.
        If TypeOf sender Is CustContLib.FuelDataEntry Then
            Dim senderN As CustContLib.FuelDataEntry = sender
            MTB = senderN.MaskedTextBox1
            Caption = senderN.LabelText
        ElseIf TypeOf sender Is CustContLib.OSRDataEntry Then
            Dim senderN As CustContLib.OSRDataEntry = sender
            MTB = senderN.mtbStartDate
            Caption = senderN.NameText
        Else
            Exit Sub
        End If
        Dim SDate As Date
        ' Default calendar date: the box's current date if it parses, else the assessment start,
        ' else one year before today.
        If IsDate(MTB.Text) Then
            SDate = CDate(MTB.Text)
        Else
            If IsDate(ActiveFile.AssessmentStartDate) Then
                SDate = ActiveFile.AssessmentStartDate
            Else
                SDate = DateAdd(DateInterval.Year, -1, Date.Today)
            End If
        End If
        SetCalendar(MTB, SDate, "", Caption)

    End Sub
    Public Sub OSRDE_EndDateButtonClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MTB As MaskedTextBox = Nothing
        Dim Caption As String = ""
        If TypeOf sender Is CustContLib.FuelDataEntry Then
            Dim senderN As CustContLib.FuelDataEntry = sender
            MTB = senderN.MaskedTextBox2
            Caption = senderN.LabelText
        ElseIf TypeOf sender Is CustContLib.OSRDataEntry Then
            Dim senderN As CustContLib.OSRDataEntry = sender
            MTB = senderN.mtbEndDate
            Caption = senderN.NameText
        Else
            Exit Sub
        End If
        Dim SDate As Date
        If IsDate(MTB.Text) Then
            SDate = CDate(MTB.Text)
        Else
            ' Same fallback as the start date, using the assessment end and then today.
            If IsDate(ActiveFile.AssessmentEndDate) Then
                SDate = ActiveFile.AssessmentEndDate
            Else
                SDate = Date.Today
            End If
        End If
        SetCalendar(MTB, SDate, "", Caption)
    End Sub
    Private Sub OSRDE_DateTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim senderName As CustContLib.OSRDataEntry = sender
        ' Only date edits pass display True, so the information-level period warnings appear only
        ' while dates are being entered.
        CheckControlsAll(senderName.Name, True)
    End Sub
    Private Sub OSRDE_NameTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim senderName As CustContLib.OSRDataEntry = sender
        CheckControlsAll(senderName.Name, False)
    End Sub
    Private Sub OSRDE_GenerationTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim senderName As CustContLib.OSRDataEntry = sender
        CheckControlsAll(senderName.Name, False)
    End Sub
    Private Sub CalPopUP_DateSelected(ByVal MTB As System.Windows.Forms.MaskedTextBox, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Cancelled As Boolean) Handles CalPopUP.DateSelected
        If Cancelled Then
            CalPopUP.Visible = False
            Exit Sub
        End If
        ' The box is cleared before the future-date test, so a rejected date leaves it empty and
        ' the popup stays open with the error shown.
        MTB.Text = ""
        ' StartDate is compared with the current date and time, so a date later than now is
        ' refused and Next is disabled.
        If StartDate > Date.Now Then
            MDI.ErrorProvider1.SetError(CalPopUP, "Please enter the correct date.")
            Label11.ForeColor = Color.Red
            Label11.Text = "Please enter the correct date."
            Button_Next.Enabled = False
            Exit Sub
        End If
        ' dd/MM/yyyy always yields 10 characters, which meets the length rule in CheckAControl.
        MTB.Text = StartDate.ToString("dd/MM/yyyy")
        MDI.ErrorProvider1.SetError(CalPopUP, "")
        CalPopUP.Visible = False
    End Sub

    Private Sub Button_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        ' The popup is hidden before MDIChangePage switches to the page with key "E2i9".
        CalPopUP.Visible = False
        ORC_MDI_Pages.MDIChangePage("E2i9")
    End Sub

#Region "Load and Save"
    ''' <summary>
    ''' Rebuilds one control per entry of ActiveFile.OSRName, reading OSRType, OSRGeneration,
    ''' OSRStartDate and OSREndDate at the same index. Those arrays must be at least as long as
    ''' OSRName, and a Nothing entry leaves its field blank.
    ''' </summary>
    Public Overrides Sub UpdateData()
        ' A missing or empty name array leaves the panel empty and the column labels hidden.
        If Not IsNothing(ActiveFile.OSRName) Then
            If ActiveFile.OSRName.Length > 0 Then
                'Create the OSR whole building controls

                Label_OSR_Name.Visible = True        'labels measured OSR
                Label_OSR_Energy.Visible = True      'labels measured OSR
                Label_OSR_StartDate.Visible = True   'labels measured OSR
                Label_OSR_EndDate.Visible = True   'labels measured OSR
                Label_365.Visible = True
                For OSRTs As Integer = 0 To ActiveFile.OSRName.Length - 1
                    Dim addOSR As New CustContLib.OSRDataEntry(ActiveFile.MainHeatingFuel, ActiveFile.OSRType(OSRTs))
                    addOSR.Location = New Point(0, 0 + (OSRTs * 24))
                    addOSR.TabIndex = OSRTs
                    If ActiveFile.OSRGeneration(OSRTs) IsNot Nothing Then addOSR.GenerationText = ActiveFile.OSRGeneration(OSRTs)
                    If ActiveFile.OSRStartDate(OSRTs) IsNot Nothing Then addOSR.MaskedTextBox1Text = ActiveFile.OSRStartDate(OSRTs)
                    If ActiveFile.OSREndDate(OSRTs) IsNot Nothing Then addOSR.MaskedTextBox2Text = ActiveFile.OSREndDate(OSRTs)
                    If ActiveFile.OSRName(OSRTs) IsNot Nothing Then addOSR.NameText = ActiveFile.OSRName(OSRTs)
                    ' Uses the same counter as the create button, so loaded and new controls never
                    ' share a name.
                    controlName += 1
                    addOSR.Name = "Control_" & controlName
                    Me.FlowLayoutPanel1.Controls.Add(addOSR)
                Next

                ' Validates the rebuilt set once with no sender, setting the totals and page
                ' validity. Critical boxes can appear for loaded entries, but information boxes
                ' cannot.
                CheckControlsAll(Nothing, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the panel back into ActiveFile's five OSR arrays and returns False in every case
    ''' shown.
    ''' </summary>
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        Dim NoOSR As Integer = 0
        ' The arrays are reset to empty and then grown together by one slot per control below, so
        ' they stay the same length and follow panel order, which UpdateData relies on when it
        ' reads them back.
        ActiveFile.OSRName = New String() {}
        ActiveFile.OSRStartDate = New Date?() {}
        ActiveFile.OSREndDate = New Date?() {}
        ActiveFile.OSRGeneration = New Decimal?() {}
        ActiveFile.OSRType = New Integer?() {}

        For Each thing As Object In FlowLayoutPanel1.Controls
            If TypeOf thing Is CustContLib.OSRDataEntry Then
                Dim tOsr As CustContLib.OSRDataEntry = thing
                ReDim Preserve ActiveFile.OSRName(NoOSR)
                ReDim Preserve ActiveFile.OSRStartDate(NoOSR)
                ReDim Preserve ActiveFile.OSREndDate(NoOSR)
                ReDim Preserve ActiveFile.OSRGeneration(NoOSR)
                ReDim Preserve ActiveFile.OSRType(NoOSR)
                ' In Visual Basic, a string compared with = to Nothing is also equal when it is
                ' "", so empty fields leave their slot as Nothing instead of storing blank text.
                If Not tOsr.NameText = Nothing Then ActiveFile.OSRName(NoOSR) = tOsr.NameText
                ' A date is stored only when the text parses; otherwise the slot stays Nothing.
                ' The conversion from text is done implicitly by the assignment.
                If Not tOsr.MaskedTextBox1Text = Nothing And IsDate(tOsr.MaskedTextBox1Text) Then ActiveFile.OSRStartDate(NoOSR) = tOsr.MaskedTextBox1Text
                If Not tOsr.MaskedTextBox2Text = Nothing And IsDate(tOsr.MaskedTextBox2Text) Then ActiveFile.OSREndDate(NoOSR) = tOsr.MaskedTextBox2Text
                If Not tOsr.GenerationText = Nothing Then ActiveFile.OSRGeneration(NoOSR) = tOsr.GenerationText
                ' The type is always stored, even for controls that are not complete.
                ActiveFile.OSRType(NoOSR) = tOsr.EnergyType
                NoOSR += 1
            End If
        Next
        Return False
    End Function
#End Region

End Class
