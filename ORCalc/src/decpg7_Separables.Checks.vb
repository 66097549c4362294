' Validates the page where measured consumption for separable special uses is entered per
' benchmark and fuel, and reports the result as the page's validity. Each FuelDataEntry control
' fires tick, date-click and text-change events into shared handlers here, and nearly every path
' ends in CheckControls. CheckControls walks all tab pages, tests each ticked entry's dates and
' energy against the active file's assessment period and fuel totals, and then sets Button_Next
' and raises PageNowValid through REvent. AreaTextBox separately checks the five separable-area
' boxes against the floor areas, enabling or disabling that benchmark's group boxes. The shared
' skip flag stops both checks when it is set.
Imports Constants
Imports System.Windows.Forms.ToolTip
Imports CustContLib
Partial Public Class decpg7_Separables
    Inherits ORCalc.MyForm

    ''' <summary>
    ''' Raised with a page key and a completion flag so listeners can track which pages hold
    ''' complete data.
    ''' </summary>
    Public Event PageNowValid As Initial.PageNowValidEventHandler

    ''' <summary>
    ''' Every validity change goes through here, so the raised event and m_PageValid stay in step;
    ''' the key "SepConsumption" identifies this page to listeners.
    ''' </summary>
    Private Sub REvent(ByVal complete As Boolean)
        RaiseEvent PageNowValid("SepConsumption", complete)
        m_PageValid = complete
    End Sub

    ''' <summary>
    ''' The handler is wired before UpdateData runs, so validity events raised while the page fills
    ''' in already reach the active file.
    ''' </summary>
    Public Sub decpg7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler PageNowValid, AddressOf LoadModule.ActiveFile.CheckForData
        UpdateData()

        ' Replaces any earlier label text with the entry instructions. Validation messages written
        ' later to Label11 overwrite it.
        Label11.Text = "For each applicable fuel type enter the measured consumption (kWh) and select the start and end dates of the measurement period."
        ' The "d" format gives the short date pattern of the current culture. The same suffix goes
        ' onto the heading of each of the five consumption group boxes.
        GroupBox1.Text += " for assessment period " + Format(LoadModule.ActiveFile.AssessmentStartDate, "d") + " to " + Format(LoadModule.ActiveFile.AssessmentEndDate, "d")
        GroupBox3.Text += " for assessment period " + Format(LoadModule.ActiveFile.AssessmentStartDate, "d") + " to " + Format(LoadModule.ActiveFile.AssessmentEndDate, "d")
        GroupBox5.Text += " for assessment period " + Format(LoadModule.ActiveFile.AssessmentStartDate, "d") + " to " + Format(LoadModule.ActiveFile.AssessmentEndDate, "d")
        GroupBox7.Text += " for assessment period " + Format(LoadModule.ActiveFile.AssessmentStartDate, "d") + " to " + Format(LoadModule.ActiveFile.AssessmentEndDate, "d")
        GroupBox9.Text += " for assessment period " + Format(LoadModule.ActiveFile.AssessmentStartDate, "d") + " to " + Format(LoadModule.ActiveFile.AssessmentEndDate, "d")
    End Sub

    ''' <summary>
    ''' Comment is accepted but not passed on. The popup gets the masked box to fill, the date to
    ''' open on and the fuel label as its caption.
    ''' </summary>
    Private Sub SetCalendar(ByVal MTB As MaskedTextBox, ByVal DefaultDate As Date, ByVal Comment As String, ByVal Caption As String)
        CalPopUP.SetCalendar(MTB, DefaultDate, Caption)
        CalPopUP.Visible = True
    End Sub

    ''' <summary>
    ''' Opens the calendar for an entry's start-date box when any of the sixty FuelDataEntry
    ''' controls reports a click on it.
    ''' </summary>
    Private Sub MaskedTextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelDataEntry1.MTB1Click, FuelDataEntry10.MTB1Click, FuelDataEntry11.MTB1Click, FuelDataEntry12.MTB1Click, FuelDataEntry13.MTB1Click, FuelDataEntry14.MTB1Click, FuelDataEntry15.MTB1Click, FuelDataEntry16.MTB1Click, FuelDataEntry17.MTB1Click, FuelDataEntry18.MTB1Click, FuelDataEntry19.MTB1Click, FuelDataEntry2.MTB1Click, _
        FuelDataEntry20.MTB1Click, FuelDataEntry21.MTB1Click, FuelDataEntry22.MTB1Click, FuelDataEntry23.MTB1Click, FuelDataEntry24.MTB1Click, FuelDataEntry25.MTB1Click, FuelDataEntry26.MTB1Click, FuelDataEntry27.MTB1Click, FuelDataEntry28.MTB1Click, FuelDataEntry29.MTB1Click, FuelDataEntry3.MTB1Click, FuelDataEntry30.MTB1Click, FuelDataEntry31.MTB1Click, FuelDataEntry32.MTB1Click, FuelDataEntry33.MTB1Click, FuelDataEntry34.MTB1Click, FuelDataEntry35.MTB1Click, FuelDataEntry4.MTB1Click, FuelDataEntry5.MTB1Click, FuelDataEntry6.MTB1Click, _
            FuelDataEntry7.MTB1Click, FuelDataEntry8.MTB1Click, FuelDataEntry9.MTB1Click, FuelDataEntry36.MTB1Click, FuelDataEntry37.MTB1Click, FuelDataEntry38.MTB1Click, FuelDataEntry39.MTB1Click, FuelDataEntry40.MTB1Click, FuelDataEntry41.MTB1Click, FuelDataEntry42.MTB1Click, FuelDataEntry43.MTB1Click, FuelDataEntry44.MTB1Click, FuelDataEntry45.MTB1Click, FuelDataEntry46.MTB1Click, FuelDataEntry47.MTB1Click, FuelDataEntry48.MTB1Click, FuelDataEntry49.MTB1Click, FuelDataEntry50.MTB1Click, FuelDataEntry51.MTB1Click, FuelDataEntry52.MTB1Click, FuelDataEntry53.MTB1Click, FuelDataEntry54.MTB1Click, FuelDataEntry55.MTB1Click, _
            FuelDataEntry56.MTB1Click, FuelDataEntry57.MTB1Click, FuelDataEntry58.MTB1Click, FuelDataEntry59.MTB1Click, FuelDataEntry60.MTB1Click
        ' The sender is the FuelDataEntry control raising MTB1Click, not the masked box itself.
        Dim FDE As CustContLib.FuelDataEntry = CType(sender, CustContLib.FuelDataEntry)
        Dim M As MaskedTextBox = FDE.MaskedTextBox1
        Dim D As Date
        ' A date the user has already entered takes priority, so the calendar reopens on it.
        If IsDate(M.Text) Then
            D = CType(M.Text, Date)
        Else
            ' With no usable start date in the box, the calendar opens on the assessment start so
            ' the measurement period lines up with the assessment by default.
            If IsDate(LoadModule.ActiveFile.AssessmentStartDate) Then
                D = LoadModule.ActiveFile.AssessmentStartDate.Value
            Else
                ' Last fallback is one year before today. It pairs with the end-date default of
                ' today, so a user who accepts both defaults gets a 365-day span.
                D = DateAdd(DateInterval.Year, -1, System.DateTime.Today)
            End If
        End If
        SetCalendar(M, D, "", FDE.LabelText)
    End Sub

    ''' <summary>
    ''' Opens the calendar for an entry's end-date box, with defaults that mirror the start-date
    ''' handler.
    ''' </summary>
    Private Sub MaskedTextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelDataEntry1.MTB2Click, FuelDataEntry10.MTB2Click, FuelDataEntry11.MTB2Click, FuelDataEntry12.MTB2Click, FuelDataEntry13.MTB2Click, FuelDataEntry14.MTB2Click, FuelDataEntry15.MTB2Click, FuelDataEntry16.MTB2Click, FuelDataEntry17.MTB2Click, FuelDataEntry18.MTB2Click, FuelDataEntry19.MTB2Click, FuelDataEntry2.MTB2Click, _
        FuelDataEntry20.MTB2Click, FuelDataEntry21.MTB2Click, FuelDataEntry22.MTB2Click, FuelDataEntry23.MTB2Click, FuelDataEntry24.MTB2Click, FuelDataEntry25.MTB2Click, FuelDataEntry26.MTB2Click, FuelDataEntry27.MTB2Click, FuelDataEntry28.MTB2Click, FuelDataEntry29.MTB2Click, FuelDataEntry3.MTB2Click, FuelDataEntry30.MTB2Click, FuelDataEntry31.MTB2Click, FuelDataEntry32.MTB2Click, FuelDataEntry33.MTB2Click, FuelDataEntry34.MTB2Click, FuelDataEntry35.MTB2Click, FuelDataEntry4.MTB2Click, FuelDataEntry5.MTB2Click, FuelDataEntry6.MTB2Click, _
            FuelDataEntry7.MTB2Click, FuelDataEntry8.MTB2Click, FuelDataEntry9.MTB2Click, FuelDataEntry36.MTB2Click, FuelDataEntry37.MTB2Click, FuelDataEntry38.MTB2Click, FuelDataEntry39.MTB2Click, FuelDataEntry40.MTB2Click, FuelDataEntry41.MTB2Click, FuelDataEntry42.MTB2Click, FuelDataEntry43.MTB2Click, FuelDataEntry44.MTB2Click, FuelDataEntry45.MTB2Click, FuelDataEntry46.MTB2Click, FuelDataEntry47.MTB2Click, FuelDataEntry48.MTB2Click, FuelDataEntry49.MTB2Click, FuelDataEntry50.MTB2Click, FuelDataEntry51.MTB2Click, FuelDataEntry52.MTB2Click, FuelDataEntry53.MTB2Click, FuelDataEntry54.MTB2Click, FuelDataEntry55.MTB2Click, _
            FuelDataEntry56.MTB2Click, FuelDataEntry57.MTB2Click, FuelDataEntry58.MTB2Click, FuelDataEntry59.MTB2Click, FuelDataEntry60.MTB2Click
        Dim FDE As CustContLib.FuelDataEntry = CType(sender, CustContLib.FuelDataEntry)
        Dim M As MaskedTextBox = FDE.MaskedTextBox2
        Dim D As Date
        If IsDate(M.Text) Then
            D = CType(M.Text, Date)
        Else
            ' Defaults to the assessment end date, which keeps the end-date alignment in
            ' CheckControls within its 31-day limit.
            If IsDate(LoadModule.ActiveFile.AssessmentEndDate) Then
                D = LoadModule.ActiveFile.AssessmentEndDate.Value
            Else
                ' Falls back to today, one year after the start-date fallback.
                D = System.DateTime.Today
            End If
        End If
        SetCalendar(M, D, "", FDE.LabelText)
    End Sub

    ''' <summary>
    ''' Despite its name, this handles MTBTC from all sixty entries and revalidates the whole page
    ''' on each change.
    ''' </summary>
    Private Sub MaskedTextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelDataEntry1.MTBTC, FuelDataEntry10.MTBTC, FuelDataEntry11.MTBTC, FuelDataEntry12.MTBTC, FuelDataEntry13.MTBTC, FuelDataEntry14.MTBTC, FuelDataEntry15.MTBTC, FuelDataEntry16.MTBTC, FuelDataEntry17.MTBTC, FuelDataEntry18.MTBTC, FuelDataEntry19.MTBTC, FuelDataEntry2.MTBTC, _
        FuelDataEntry20.MTBTC, FuelDataEntry21.MTBTC, FuelDataEntry22.MTBTC, FuelDataEntry23.MTBTC, FuelDataEntry24.MTBTC, FuelDataEntry25.MTBTC, FuelDataEntry26.MTBTC, FuelDataEntry27.MTBTC, FuelDataEntry28.MTBTC, FuelDataEntry29.MTBTC, FuelDataEntry3.MTBTC, FuelDataEntry30.MTBTC, FuelDataEntry31.MTBTC, FuelDataEntry32.MTBTC, FuelDataEntry33.MTBTC, FuelDataEntry34.MTBTC, FuelDataEntry35.MTBTC, FuelDataEntry4.MTBTC, FuelDataEntry5.MTBTC, FuelDataEntry6.MTBTC, _
            FuelDataEntry7.MTBTC, FuelDataEntry8.MTBTC, FuelDataEntry9.MTBTC, FuelDataEntry36.MTBTC, FuelDataEntry37.MTBTC, FuelDataEntry38.MTBTC, FuelDataEntry39.MTBTC, FuelDataEntry40.MTBTC, FuelDataEntry41.MTBTC, FuelDataEntry42.MTBTC, FuelDataEntry43.MTBTC, FuelDataEntry44.MTBTC, FuelDataEntry45.MTBTC, FuelDataEntry46.MTBTC, FuelDataEntry47.MTBTC, FuelDataEntry48.MTBTC, FuelDataEntry49.MTBTC, FuelDataEntry50.MTBTC, FuelDataEntry51.MTBTC, FuelDataEntry52.MTBTC, FuelDataEntry53.MTBTC, FuelDataEntry54.MTBTC, FuelDataEntry55.MTBTC, _
            FuelDataEntry56.MTBTC, FuelDataEntry57.MTBTC, FuelDataEntry58.MTBTC, FuelDataEntry59.MTBTC, FuelDataEntry60.MTBTC
        CheckControls()
    End Sub

    ''' <summary>
    ''' Handles ticking or unticking any fuel entry. Ticking enables its inputs; unticking wipes and
    ''' locks them.
    ''' </summary>
    Private Sub CheckLabelText_Checkedchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelDataEntry1.Checkedchanged, FuelDataEntry10.Checkedchanged, FuelDataEntry11.Checkedchanged, FuelDataEntry12.Checkedchanged, FuelDataEntry13.Checkedchanged, FuelDataEntry14.Checkedchanged, FuelDataEntry15.Checkedchanged, FuelDataEntry16.Checkedchanged, FuelDataEntry17.Checkedchanged, FuelDataEntry18.Checkedchanged, FuelDataEntry19.Checkedchanged, FuelDataEntry2.Checkedchanged, FuelDataEntry20.Checkedchanged, _
        FuelDataEntry21.Checkedchanged, FuelDataEntry22.Checkedchanged, FuelDataEntry23.Checkedchanged, FuelDataEntry24.Checkedchanged, FuelDataEntry25.Checkedchanged, FuelDataEntry26.Checkedchanged, FuelDataEntry27.Checkedchanged, FuelDataEntry28.Checkedchanged, FuelDataEntry29.Checkedchanged, FuelDataEntry3.Checkedchanged, FuelDataEntry30.Checkedchanged, FuelDataEntry31.Checkedchanged, FuelDataEntry32.Checkedchanged, FuelDataEntry33.Checkedchanged, FuelDataEntry34.Checkedchanged, FuelDataEntry35.Checkedchanged, FuelDataEntry36.Checkedchanged, FuelDataEntry37.Checkedchanged, FuelDataEntry38.Checkedchanged, FuelDataEntry39.Checkedchanged, _
        FuelDataEntry4.Checkedchanged, FuelDataEntry40.Checkedchanged, FuelDataEntry41.Checkedchanged, FuelDataEntry42.Checkedchanged, FuelDataEntry43.Checkedchanged, FuelDataEntry44.Checkedchanged, FuelDataEntry45.Checkedchanged, FuelDataEntry46.Checkedchanged, FuelDataEntry47.Checkedchanged, FuelDataEntry48.Checkedchanged, FuelDataEntry49.Checkedchanged, FuelDataEntry5.Checkedchanged, FuelDataEntry50.Checkedchanged, FuelDataEntry51.Checkedchanged, FuelDataEntry52.Checkedchanged, FuelDataEntry53.Checkedchanged, FuelDataEntry54.Checkedchanged, FuelDataEntry55.Checkedchanged, FuelDataEntry56.Checkedchanged, FuelDataEntry57.Checkedchanged, _
        FuelDataEntry58.Checkedchanged, FuelDataEntry59.Checkedchanged, FuelDataEntry6.Checkedchanged, FuelDataEntry60.Checkedchanged, FuelDataEntry7.Checkedchanged, FuelDataEntry8.Checkedchanged, FuelDataEntry9.Checkedchanged
        ' Clears any earlier instruction or error text before the entry's new state is checked.
        Label11.Text = ""
        Dim FDE As FuelDataEntry = CType(sender, FuelDataEntry)
        If FDE.CheckBox1.Checked Then
            FDE.TextBox1.Enabled = True
            FDE.Button_StartDate.Enabled = True
            FDE.Button_EndDate.Enabled = True
            FDE.TextBox1.BackColor = Drawing.SystemColors.Window
            FDE.ComboBox1.Enabled = True

            FDE.MaskedTextBox1.Enabled = True
            FDE.MaskedTextBox2.Enabled = True
            ' A newly ticked entry with no unit chosen gets the first item, so the combo never
            ' stays unselected while enabled.
            If FDE.ComboBox1.SelectedIndex = -1 Then FDE.ComboBox1.SelectedIndex = 0
            ' Reruns the area check with the entry passed as the sender. AreaTextBox reads the
            ' Text and parent text of whatever it receives.
            AreaTextBox(sender, Nothing)


            ' Calc_365 is called for its effect on the entry; its return value is not used here.
            Calc_365(CType(sender, CustContLib.FuelDataEntry))
        Else
            ' Detaches the change handlers while fields are cleared. Otherwise each cleared field
            ' would raise TBTC or MTBTC and start a full CheckControls pass, with possible message
            ' boxes, partway through the reset.
            RemoveHandler FDE.TBTC, AddressOf FuelDataEntry_Update
            RemoveHandler FDE.MTBTC, AddressOf MaskedTextBox2_TextChanged
            ' Clears the entry's annual figure before the inputs it came from are blanked.
            ClearAnnual(FDE)
            FDE.TextBox1.Text = ""
            FDE.MaskedTextBox1.Enabled = False
            FDE.MaskedTextBox2.Enabled = False
            FDE.MaskedTextBox1Text = ""
            FDE.MaskedTextBox2Text = ""
            FDE.ComboBox1.SelectedIndex = 0
            FDE.TextBox1.Enabled = False
            FDE.Button_StartDate.Enabled = False
            FDE.Button_EndDate.Enabled = False
            FDE.TextBox1.BackColor = Drawing.SystemColors.Control
            FDE.ComboBox1.Enabled = False

            ' Reattaches the same handlers that were removed, so the entry responds to edits again
            ' after it is ticked.
            AddHandler FDE.TBTC, AddressOf FuelDataEntry_Update
            AddHandler FDE.MTBTC, AddressOf MaskedTextBox2_TextChanged
        End If
        ' One revalidation after the entry's state settles, in place of one per cleared field.
        CheckControls()
    End Sub

    ''' <summary>
    ''' Any text change in an entry's value box revalidates the whole page.
    ''' </summary>
    Private Sub FuelDataEntry_Update(ByVal sender As Object, ByVal e As EventArgs) Handles FuelDataEntry1.TBTC, FuelDataEntry10.TBTC, FuelDataEntry11.TBTC, FuelDataEntry12.TBTC, FuelDataEntry13.TBTC, FuelDataEntry14.TBTC, FuelDataEntry15.TBTC, FuelDataEntry16.TBTC, FuelDataEntry17.TBTC, FuelDataEntry18.TBTC, FuelDataEntry19.TBTC, FuelDataEntry2.TBTC, FuelDataEntry20.TBTC, FuelDataEntry21.TBTC, _
        FuelDataEntry22.TBTC, FuelDataEntry23.TBTC, FuelDataEntry24.TBTC, FuelDataEntry25.TBTC, FuelDataEntry26.TBTC, FuelDataEntry27.TBTC, FuelDataEntry28.TBTC, FuelDataEntry29.TBTC, FuelDataEntry3.TBTC, FuelDataEntry30.TBTC, FuelDataEntry31.TBTC, FuelDataEntry32.TBTC, FuelDataEntry33.TBTC, FuelDataEntry34.TBTC, FuelDataEntry35.TBTC, FuelDataEntry36.TBTC, FuelDataEntry37.TBTC, FuelDataEntry38.TBTC, FuelDataEntry39.TBTC, FuelDataEntry4.TBTC, FuelDataEntry40.TBTC, FuelDataEntry41.TBTC, FuelDataEntry42.TBTC, _
        FuelDataEntry43.TBTC, FuelDataEntry44.TBTC, FuelDataEntry45.TBTC, FuelDataEntry46.TBTC, FuelDataEntry47.TBTC, FuelDataEntry48.TBTC, FuelDataEntry49.TBTC, FuelDataEntry5.TBTC, FuelDataEntry50.TBTC, FuelDataEntry51.TBTC, FuelDataEntry52.TBTC, FuelDataEntry53.TBTC, FuelDataEntry54.TBTC, FuelDataEntry55.TBTC, FuelDataEntry56.TBTC, FuelDataEntry57.TBTC, FuelDataEntry58.TBTC, FuelDataEntry59.TBTC, FuelDataEntry6.TBTC, FuelDataEntry60.TBTC, FuelDataEntry7.TBTC, FuelDataEntry8.TBTC, FuelDataEntry9.TBTC
        CheckControls()
    End Sub

    ''' <summary>
    ''' Revalidates every ticked fuel entry on the page and reports the result through REvent. One
    ''' failing entry is enough to make the page invalid and disable Next. Any exception ends the
    ''' check early and marks the page invalid.
    ''' </summary>
    Public Sub CheckControls()
        ' While skip is set, nothing is checked and the current validity and Next state stay as
        ' they are.
        If skip Then Return
        Try
            Dim DQR As Boolean = False
            ' The walk only goes tab page, then its direct GroupBox children, then their direct
            ' FuelDataEntry children. An entry nested any deeper is not checked.
            For Each MyTP As TabPage In TabControl1.Controls 'this loops through each tabpage in the tabcontrol
                For Each GB As Control In MyTP.Controls 'this loops through each control on the tabpage
                    If TypeOf (GB) Is GroupBox Then
                        For Each FDE As Control In GB.Controls
                            If TypeOf (FDE) Is CustContLib.FuelDataEntry Then
                                '3. Annual Consumption (Defined) + the Annual Consumption (Block 1) + 7 day tolerance should be less than Assessment Period
                                Dim FDERench As CustContLib.FuelDataEntry = CType(FDE, CustContLib.FuelDataEntry)
                                ' Unticked entries are ignored, so a page with nothing ticked
                                ' passes.
                                If FDERench.CheckBox1.Checked Then
                                    If FDERench.DataIsValid Then
                                        ' Allowed gap, in days, between a 365-day year and the
                                        ' measured period.
                                        MaxDiff = 7
                                        ' Adds 365 days to the start date and takes the absolute
                                        ' day gap to the end date. For a 360-day period the gap is
                                        ' 5 and passes; a 380-day period gives 15 and fails
                                        ' against MaxDiff.
                                        DQDiff = CInt(Math.Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365, CDate(FDERench.MaskedTextBox1.Text)), CDate(FDERench.MaskedTextBox2.Text), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)))
                                        ' Takes the larger of the start-date offset and the
                                        ' end-date offset from the assessment period. For a start
                                        ' 10 days early and an end 40 days late, DSDiff is 40,
                                        ' which fails the 31-day limit below.
                                        DSDiff = CInt(Math.Max(Math.Abs(DateDiff(DateInterval.Day, CDate(FDERench.MaskedTextBox1Text), LoadModule.ActiveFile.AssessmentStartDate.Value, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)), Math.Abs(DateDiff(DateInterval.Day, CDate(FDERench.MaskedTextBox2Text), LoadModule.ActiveFile.AssessmentEndDate.Value, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))))
                                        ' The period-length check comes first, so an entry failing
                                        ' both checks shows only this message. Because
                                        ' CheckControls runs on every edit, the message box
                                        ' reappears on each revalidation while the entry still
                                        ' fails.
                                        If DQDiff > MaxDiff Then
                                            MsgBox("Data Quality Warning!" + vbNewLine + "Invalid Measurement Period. The " + FDERench.LabelText + " consumption for the [" + FDERench.Parent.Parent.Text + "] Special Use cannot be deducted." + vbNewLine + "Please delete to continue.", MsgBoxStyle.Critical, "Critical Data Warning")
                                            DQR = True
                                        ElseIf DSDiff > 31 Then
                                            MsgBox("Data Synchronisation Warning!" + vbNewLine + "Invalid alignment with Assessment Period. The " + FDERench.LabelText + " consumption for the [" + FDERench.Parent.Parent.Text + "] Special Use cannot be deducted." + vbNewLine + "Please delete to continue.", MsgBoxStyle.Critical, "Critical Synchronisation Warning")
                                            DQR = True
                                        Else
                                            ' Only entries with a valid period and alignment reach
                                            ' the energy comparison.
                                            Dim myID As Integer = 0
                                            ' The user-named other fuel matches by name to
                                            ' OtherName and uses fixed index 9. Every other fuel
                                            ' label is looked up by name in the conversion
                                            ' factors.
                                            If FDERench.LabelText = ActiveFile.OtherName Then
                                                myID = 9
                                            Else
                                                myID = ActiveFile.ConversionFactors.FindIDfromName(FDERench.LabelText)
                                            End If

                                            ' The main heating fuel's yearly energy is worked out
                                            ' with the assessment dates as well as the fuel's own
                                            ' dates. Other fuels use only the fuel's own
                                            ' consumption and dates.
                                            If FDERench.LabelText = LoadModule.ActiveFile.MainHeatingFuel Then
                                                ' Fails when the entry's 365-day separable energy
                                                ' exceeds the whole-building yearly energy for the
                                                ' same fuel, since a part cannot use more than the
                                                ' whole.
                                                If Calc_365(FDERench) > ActiveFile.Main_Heating_Fuel_Year_Energy(LoadModule.ActiveFile.FuelConsumption(myID).Value, LoadModule.ActiveFile.FuelStartDate(myID).Value, LoadModule.ActiveFile.FuelEndDate(myID).Value, LoadModule.ActiveFile.AssessmentStartDate.Value, LoadModule.ActiveFile.AssessmentEndDate.Value) Then
                                                    MsgBox("Data Entry Warning!" + vbNewLine + "The " + FDERench.LabelText + " separable energy is greater than the " + FDERench.LabelText + " fuel consumption.", MsgBoxStyle.Critical, "Critical Data Warning")
                                                    DQR = True
                                                End If
                                            Else
                                                ' Same comparison for fuels other than the main
                                                ' heating fuel, using Year_Energy.
                                                If Calc_365(FDERench) > ActiveFile.Year_Energy(LoadModule.ActiveFile.FuelConsumption(myID).Value, LoadModule.ActiveFile.FuelStartDate(myID).Value, LoadModule.ActiveFile.FuelEndDate(myID).Value) Then
                                                    MsgBox("Data Entry Warning!" + vbNewLine + "The " + FDERench.LabelText + " separable energy is greater than the " + FDERench.LabelText + " fuel consumption.", MsgBoxStyle.Critical, "Critical Data Warning")
                                                    DQR = True
                                                End If
                                            End If
                                        End If

                                    Else
                                        ' An incomplete or invalid ticked entry loses its annual
                                        ' figure and makes the page invalid, without any message
                                        ' box.
                                        ClearAnnual(FDERench)
                                        DQR = True
                                    End If
                                End If
                            End If
                        Next
                    End If
                Next
            Next


            ' Validity is decided only after every entry has been visited, so every failing entry
            ' shows its message in one pass.
            If DQR Then
                REvent(False)
                Button_Next.Enabled = False
            Else
                REvent(True)
                Button_Next.Enabled = True
            End If
        Catch ex As Exception
            ' An exception, such as a date conversion failure or a lookup throwing, leaves the
            ' page invalid and Next disabled, with no message box.
            REvent(False)
            Button_Next.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Checks one benchmark's separable floor area against that benchmark's usable floor area, and
    ''' the sum of all five against the building's, then enables or disables that benchmark's two
    ''' group boxes.
    ''' </summary>
    Private Sub AreaTextBox(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_B1_SeparableArea.TextChanged, TextBox_B2_SeparableArea.TextChanged, TextBox_B3_SeparableArea.TextChanged, TextBox_B4_SeparableArea.TextChanged, TextBox_B5_SeparableArea.TextChanged
        ' Shares the skip guard with CheckControls, so bulk loading of the boxes does not run
        ' these checks.
        If skip Then Return
        Dim myRightChar As String
        Dim mySum As Decimal
        myRightChar = Strings.Right(sender.Name.ToString, 1)
        ' IsNumeric rejects empty text, so clearing a box goes to the error branch below and
        ' disables its group boxes.
        If IsNumeric(sender.text) Then
            Label11.ForeColor = Drawing.Color.Black
            Label11.Text = ""

            Dim areaB1 As Decimal, areaB2 As Decimal, areaB3 As Decimal, areaB4 As Decimal, areaB5 As Decimal
            ' Boxes whose text does not parse count as zero in the sum, so a blank box in another
            ' benchmark does not block this one.
            Decimal.TryParse(TextBox_B1_SeparableArea.Text, areaB1)
            Decimal.TryParse(TextBox_B2_SeparableArea.Text, areaB2)
            Decimal.TryParse(TextBox_B3_SeparableArea.Text, areaB3)
            Decimal.TryParse(TextBox_B4_SeparableArea.Text, areaB4)
            Decimal.TryParse(TextBox_B5_SeparableArea.Text, areaB5)
            ' Example: areas of 100 and 250 with the rest blank sum to 350, which fails against a
            ' TUFA of 300 even if each area is below its own benchmark's limit.
            mySum = areaB1 + areaB2 + areaB3 + areaB4 + areaB5

            ' The per-benchmark limit is found through the parent container's TabIndex, so the tab
            ' order of the parents must match the order of BenchmarksTUFA.
            If CDbl(CType(sender, TextBox).Text) >= LoadModule.ActiveFile.BenchmarksTUFA(CType(sender, TextBox).Parent.TabIndex) Then
                Button_Next.Enabled = False
                REvent(False)
                Label11.ForeColor = Drawing.Color.Red
                Label11.Text = "Benchmark separable energy area must be less than Benchmark total usable floor area."
                ' The parent's caption is matched against the benchmark names. Benchmarks(n) maps
                ' to GroupBox(2n+1) and GroupBox(2n+2), so index 1 locks GroupBox3 and GroupBox4.
                Select Case CType(sender.parent.text, Object)
                    Case LoadModule.ActiveFile.Benchmarks(1)
                        GroupBox3.Enabled = False
                        GroupBox4.Enabled = False
                    Case LoadModule.ActiveFile.Benchmarks(0)
                        GroupBox1.Enabled = False
                        GroupBox2.Enabled = False
                    Case LoadModule.ActiveFile.Benchmarks(2)
                        GroupBox5.Enabled = False
                        GroupBox6.Enabled = False
                    Case LoadModule.ActiveFile.Benchmarks(3)
                        GroupBox7.Enabled = False
                        GroupBox8.Enabled = False
                    Case LoadModule.ActiveFile.Benchmarks(4)
                        GroupBox9.Enabled = False
                        GroupBox10.Enabled = False
                End Select
            ElseIf mySum >= LoadModule.ActiveFile.TUFA Then
                Button_Next.Enabled = False
                REvent(False)
                Label11.ForeColor = Drawing.Color.Red
                Label11.Text = "Total separable energy area must be less than total usable floor area."
                Select Case CType(sender.parent.text, Object)
                    Case LoadModule.ActiveFile.Benchmarks(1)
                        GroupBox3.Enabled = False
                        GroupBox4.Enabled = False
                    Case LoadModule.ActiveFile.Benchmarks(0)
                        GroupBox1.Enabled = False
                        GroupBox2.Enabled = False
                    Case LoadModule.ActiveFile.Benchmarks(2)
                        GroupBox5.Enabled = False
                        GroupBox6.Enabled = False
                    Case LoadModule.ActiveFile.Benchmarks(3)
                        GroupBox7.Enabled = False
                        GroupBox8.Enabled = False
                    Case LoadModule.ActiveFile.Benchmarks(4)
                        GroupBox9.Enabled = False
                        GroupBox10.Enabled = False
                End Select
            Else
                ' Calc_365 runs on a freshly created entry that is never added to the page; its
                ' result is discarded.
                Dim FDERench As New FuelDataEntry
                Calc_365(FDERench)
                ' Success re-enables this benchmark's area box and both group boxes. It does not
                ' set Button_Next or raise REvent(True); that is left to the next CheckControls
                ' run.
                Select Case sender.parent.text
                    Case LoadModule.ActiveFile.Benchmarks(0)
                        TextBox_B1_SeparableArea.Enabled = True
                        GroupBox1.Enabled = True
                        GroupBox2.Enabled = True
                    Case LoadModule.ActiveFile.Benchmarks(1)
                        TextBox_B2_SeparableArea.Enabled = True
                        GroupBox3.Enabled = True
                        GroupBox4.Enabled = True
                    Case LoadModule.ActiveFile.Benchmarks(2)
                        TextBox_B3_SeparableArea.Enabled = True
                        GroupBox5.Enabled = True
                        GroupBox6.Enabled = True
                    Case LoadModule.ActiveFile.Benchmarks(3)
                        TextBox_B4_SeparableArea.Enabled = True
                        GroupBox7.Enabled = True
                        GroupBox8.Enabled = True
                    Case LoadModule.ActiveFile.Benchmarks(4)
                        TextBox_B5_SeparableArea.Enabled = True
                        GroupBox9.Enabled = True
                        GroupBox10.Enabled = True
                End Select
            End If
        Else
            Dim areaB1 As Decimal, areaB2 As Decimal, areaB3 As Decimal, areaB4 As Decimal, areaB5 As Decimal
            Decimal.TryParse(TextBox_B1_SeparableArea.Text, areaB1)
            Decimal.TryParse(TextBox_B2_SeparableArea.Text, areaB2)
            Decimal.TryParse(TextBox_B3_SeparableArea.Text, areaB3)
            Decimal.TryParse(TextBox_B4_SeparableArea.Text, areaB4)
            Decimal.TryParse(TextBox_B5_SeparableArea.Text, areaB5)
            mySum = areaB1 + areaB2 + areaB3 + areaB4 + areaB5

            ' Red text marks this as an error, in contrast to the black reset in the numeric
            ' branch.
            Label11.ForeColor = Drawing.Color.Red
            Label11.Text = "Ensure Special Area floor area is a number."
            Button_Next.Enabled = False
            REvent(False)
            ' Clearing the text raises TextChanged again. The nested call sees empty text and
            ' repeats this branch, and since the text is then already empty, no further event
            ' follows.
            sender.text = ""
            ' Uses the same name-to-group-box mapping as the numeric failure branches, locking
            ' this benchmark's consumption entry until a valid area is typed.
            Select Case CType(sender.parent.text, Object)
                Case LoadModule.ActiveFile.Benchmarks(1)
                    GroupBox3.Enabled = False
                    GroupBox4.Enabled = False
                Case LoadModule.ActiveFile.Benchmarks(0)
                    GroupBox1.Enabled = False
                    GroupBox2.Enabled = False
                Case LoadModule.ActiveFile.Benchmarks(2)
                    GroupBox5.Enabled = False
                    GroupBox6.Enabled = False
                Case LoadModule.ActiveFile.Benchmarks(3)
                    GroupBox7.Enabled = False
                    GroupBox8.Enabled = False
                Case LoadModule.ActiveFile.Benchmarks(4)
                    GroupBox9.Enabled = False
                    GroupBox10.Enabled = False
            End Select
        End If
    End Sub

End Class
