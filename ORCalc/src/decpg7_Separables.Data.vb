Partial Public Class decpg7_Separables
    Inherits MyForm


    ''' <summary>
    ''' Shows what DataUpload stores: one tab per benchmark, named after it, with Yes when a special
    ''' area is stored (ComboBox_SelectedIndexChanged then restores the area), the area's twelve
    ''' fuel readings and the other-fuel name. A fuel entry is enabled only for a fuel the building
    ''' has a consumption for. skip holds back the checks while the boxes fill, and CheckControls
    ''' then runs once.
    ''' </summary>
    Public Overrides Sub UpdateData()
        ' Tabs and Combos are indexed by benchmark position 0 to 4, so position b pairs TabPage(b
        ' + 1) with ComboBox(b + 1). Each array holds exactly five entries, so a Benchmark_count
        ' above 5 would make Tabs(b) in the filling loop below throw IndexOutOfRangeException.
        Dim Tabs() As TabPage = {TabPage1, TabPage2, TabPage3, TabPage4, TabPage5}
        ' These five combo boxes belong to the page itself and show Yes or No per area. They are
        ' separate from the ComboBox1 inside each FuelDataEntry, which the inner loop sets through
        ' FDE.ComboBox1 from the stored estimate.
        Dim Combos() As ComboBox = {ComboBox1, ComboBox2, ComboBox3, ComboBox4, ComboBox5}
        ' SpConsumption gathers the five areas' consumption arrays so the loop can reach area b's
        ' slot i as SpConsumption(b)(i). For example, b = 2 and i = 4 reads
        ' ActiveFile.Sp3Consumption(4). The outer index picks the area and the inner index picks
        ' the reading.
        Dim SpConsumption()() As Decimal? = {ActiveFile.Sp1Consumption, ActiveFile.Sp2Consumption, ActiveFile.Sp3Consumption, ActiveFile.Sp4Consumption, ActiveFile.Sp5Consumption}
        ' Start dates use the same two indexes as SpConsumption, so element (b)(i) here belongs to
        ' the same reading. A Nothing element leaves the entry's first masked box as it was.
        Dim SpStartDate()() As Date? = {ActiveFile.Sp1StartDate, ActiveFile.Sp2StartDate, ActiveFile.Sp3StartDate, ActiveFile.Sp4StartDate, ActiveFile.Sp5StartDate}
        ' End dates follow the same indexing. A stored end date is restored whether or not a start
        ' date is stored for the same slot.
        Dim SpEndDate()() As Date? = {ActiveFile.Sp1EndDate, ActiveFile.Sp2EndDate, ActiveFile.Sp3EndDate, ActiveFile.Sp4EndDate, ActiveFile.Sp5EndDate}
        ' The estimate arrays hold plain Integer rather than a nullable, so every slot has a
        ' value. DataUpload stores SelectedIndex for a ticked entry, which can be -1, and 0 for an
        ' unticked one. The loop below passes the stored value straight to SelectedIndex.
        Dim SpEstimate()() As Integer = {ActiveFile.Sp1Estimate, ActiveFile.Sp2Estimate, ActiveFile.Sp3Estimate, ActiveFile.Sp4Estimate, ActiveFile.Sp5Estimate}

        ' skip is raised before the first control changes and stays raised until every tab is
        ' filled. Lowering it earlier would let the checks react to half-filled tabs.
        skip = True
        ' Bmark_Count runs before either loop reads Benchmark_count, so both the removal loop and
        ' the filling loop see the count as it stands after this call.
        ActiveFile.Bmark_Count()
        ' When OtherName is Nothing, Label4 keeps whatever text it already shows. DataUpload later
        ' writes Label4.Text back to OtherName, whatever text that is.
        If Not ActiveFile.OtherName Is Nothing Then Label4.Text = ActiveFile.OtherName
        ' Tabs for benchmarks the file does not have are removed.
        For b As Integer = ActiveFile.Benchmark_count To 4
            ' Counting from Benchmark_count up to 4 removes only the surplus tabs. With a count of
            ' 2, b runs 2, 3 and 4 and removes TabPage3, TabPage4 and TabPage5. With a count of 5
            ' the loop does not run, and with a count of 0 all five tabs are removed.
            TabControl1.TabPages.Remove(Tabs(b))
        Next
        ' Only positions below Benchmark_count are filled, which matches the tabs kept above. With
        ' a count of 0 the body never runs, and only the skip reset and CheckControls take effect.
        For b As Integer = 0 To ActiveFile.Benchmark_count - 1
            ' AreaTextBox and CheckControls find the benchmark by the tab's text.
            Tabs(b).Text = ActiveFile.Benchmarks(b)
            ' The area combo shows Yes when a floor area is stored for this position and No when
            ' it is Nothing. DataUpload stores Nothing for an empty area box, so an area left
            ' empty comes back as No on the next fill.
            If ActiveFile.SpecialsFloorArea(b) IsNot Nothing Then Combos(b).SelectedItem = "Yes" Else Combos(b).SelectedItem = "No"
            ' i runs over the twelve readings of area b. The same i also picks FuelConsumption(i),
            ' so slot i is enabled or disabled alike in every area.
            For i As Integer = 0 To 11
                ' The name is built from the entry's global number b * 12 + i + 1. For example, b
                ' = 1 and i = 2 give FuelDataEntry15, the same entry DataUpload writes to Sp2
                ' index 2. The True argument makes Find search nested containers. Taking element
                ' (0) throws IndexOutOfRangeException when no control has that name.
                Dim FDE As CustContLib.FuelDataEntry = CType(Me.Controls.Find("FuelDataEntry" & (b * 12 + i + 1), True)(0), CustContLib.FuelDataEntry)
                ' Enabled is set on every pass, apart from the stored values below, so a disabled
                ' entry can still show restored readings. For example, FuelDataEntry27 (b = 2, i =
                ' 2) follows FuelConsumption(2), as do FuelDataEntry3, 15, 39 and 51.
                FDE.Enabled = ActiveFile.FuelConsumption(i).HasValue
                ' Only a slot with a stored consumption restores anything. A slot whose
                ' consumption is Nothing keeps its dates, estimate and tick as they were, even if
                ' DataUpload stored dates or an estimate for it.
                If SpConsumption(b)(i).HasValue Then
                    ' The stored Decimal goes into TextBoxText, the same property DataUpload reads
                    ' back through CDec. A reading therefore passes through this box on every fill
                    ' and upload.
                    FDE.TextBoxText = SpConsumption(b)(i).Value
                    ' A missing start date leaves MaskedTextBox1Text unchanged rather than
                    ' clearing it. DataUpload reads this box back through IsDate and CDate.
                    If SpStartDate(b)(i).HasValue Then FDE.MaskedTextBox1Text = SpStartDate(b)(i).Value
                    ' The end date is restored apart from the start date. One can be filled while
                    ' the other keeps its earlier text.
                    If SpEndDate(b)(i).HasValue Then FDE.MaskedTextBox2Text = SpEndDate(b)(i).Value
                    ' The stored estimate goes straight to SelectedIndex. -1 leaves no item
                    ' selected and 0 selects the first item. A value below -1, or not below the
                    ' item count, throws ArgumentOutOfRangeException. A ticked entry saved with
                    ' nothing chosen stored -1.
                    FDE.ComboBox1.SelectedIndex = SpEstimate(b)(i)
                    ' The tick enables the entry and writes its annual total through Calc_365.
                    FDE.CheckBox1.Checked = True
                End If
            Next
        Next
        ' skip is lowered only after every tab has been filled. An exception in the loops above
        ' leaves skip True and never reaches CheckControls.
        skip = False
        ' CheckControls runs after skip is False, so the checks it starts run on the fully filled
        ' page and are not held back.
        CheckControls()
    End Sub

#Region " Data Upload to ActiveFile "

    ''' <summary>
    ''' Copies the fuel readings, the other-fuel name and the floor areas from this page into
    ''' ActiveFile. Each area's readings are copied only when that area's flag in
    ''' Benchmark_Separable is exactly 1. The other-fuel name and the five floor areas are copied
    ''' every time. Every path that returns gives False, whatever IsSave is.
    ''' </summary>
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean

        ' Array.Clear sets every element of the Sp1 to Sp5 arrays to its default value. It runs
        ' before the flag checks, so it applies even when no area is flagged.
        For Each SpArray As Array In New Array() {ActiveFile.Sp1Consumption, ActiveFile.Sp1StartDate, ActiveFile.Sp1EndDate, ActiveFile.Sp1Estimate, _
                ActiveFile.Sp2Consumption, ActiveFile.Sp2StartDate, ActiveFile.Sp2EndDate, ActiveFile.Sp2Estimate, _
                ActiveFile.Sp3Consumption, ActiveFile.Sp3StartDate, ActiveFile.Sp3EndDate, ActiveFile.Sp3Estimate, _
                ActiveFile.Sp4Consumption, ActiveFile.Sp4StartDate, ActiveFile.Sp4EndDate, ActiveFile.Sp4Estimate, _
                ActiveFile.Sp5Consumption, ActiveFile.Sp5StartDate, ActiveFile.Sp5EndDate, ActiveFile.Sp5Estimate}
            ' By element type, the clear leaves Nothing in every Decimal? and Date? slot and 0 in
            ' every Integer estimate slot. An area whose flag is not 1 therefore has no
            ' consumption values, and UpdateData restores nothing for it. A Nothing array in the
            ' list makes Array.Clear throw ArgumentNullException before any reading is copied.
            Array.Clear(SpArray, 0, SpArray.Length)
        Next

        ' Flag index 0 controls area 1, which uses FuelDataEntry1 to FuelDataEntry12 and the Sp1
        ' arrays. If the flag is anything other than 1, nothing below writes area 1's readings,
        ' and the Sp1 arrays keep whatever they held after the clear above.
        If ActiveFile.Benchmark_Separable(0) = 1 Then

            ' Only an exactly empty string counts as blank and stores Nothing, which is the
            ' element type's default. Any other text goes to CDec, which reads it with the current
            ' culture's number format. Text that is not a number, including spaces alone, makes
            ' CDec throw, and the rest of the upload then does not run.
            If FuelDataEntry1.TextBoxText = "" Then
                ' Nothing here is the only way a slot becomes empty. UpdateData skips any slot
                ' whose consumption is Nothing and then does not restore its dates or estimate,
                ' even though they are still copied below.
                ActiveFile.Sp1Consumption(0) = Nothing
            Else : ActiveFile.Sp1Consumption(0) = CDec(FuelDataEntry1.TextBoxText)
            End If
            ' IsDate guards CDate, so a start date that does not parse, such as an empty or
            ' incomplete entry, is stored as Nothing instead of throwing. Both IsDate and CDate
            ' read the text with the current culture's date format.
            If Not IsDate(FuelDataEntry1.MaskedTextBox1Text) Then
                ' An unparsable start date stores Nothing. UpdateData restores a start date only
                ' when a value is stored, so on the next fill this box keeps whatever text it then
                ' has.
                ActiveFile.Sp1StartDate(0) = Nothing
            Else : ActiveFile.Sp1StartDate(0) = CDate(FuelDataEntry1.MaskedTextBox1Text)
            End If
            ' The end date follows the same rule as the start date. Nothing here checks that the
            ' end date falls on or after the start date.
            If Not IsDate(FuelDataEntry1.MaskedTextBox2Text) Then
                ' The end date is parsed apart from the start date, so one of them can be stored
                ' while the other is Nothing.
                ActiveFile.Sp1EndDate(0) = Nothing
            Else : ActiveFile.Sp1EndDate(0) = CDate(FuelDataEntry1.MaskedTextBox2Text)
            End If
            ' When the box is ticked, the combo box's SelectedIndex is stored as is. That value is
            ' -1 when nothing is selected and 0 for the first item. When the box is not ticked, 0
            ' is stored whatever the combo shows. So a stored 0 does not tell an unticked box from
            ' a ticked box with the first item selected.
            If FuelDataEntry1.CheckBox1.Checked Then
                ' Example: a ticked entry whose combo shows its third item stores 2, and
                ' UpdateData later sets SelectedIndex back to 2 and ticks the box, as long as the
                ' slot has a consumption.
                ActiveFile.Sp1Estimate(0) = FuelDataEntry1.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(0) = 0
            End If

            ' The entry number maps to an area and an index. The area is (N - 1) \ 12 + 1 and the
            ' index is (N - 1) Mod 12. For example, FuelDataEntry2 gives (2 - 1) \ 12 + 1 = area 1
            ' and (2 - 1) Mod 12 = index 1.
            If FuelDataEntry2.TextBoxText = "" Then
                ' The index written here must match the entry's number. UpdateData rebuilds the
                ' name as b * 12 + i + 1, and b = 0 with i = 1 gives FuelDataEntry2. A different
                ' index would show this reading in another entry on the next fill.
                ActiveFile.Sp1Consumption(1) = Nothing
            Else : ActiveFile.Sp1Consumption(1) = CDec(FuelDataEntry2.TextBoxText)
            End If
            ' IsDate and CDate receive the same raw text, so any text IsDate accepts is converted
            ' by CDate. Unlike the amount, a date therefore never stops the upload.
            If Not IsDate(FuelDataEntry2.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(1) = Nothing
            Else : ActiveFile.Sp1StartDate(1) = CDate(FuelDataEntry2.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry2.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(1) = Nothing
            Else : ActiveFile.Sp1EndDate(1) = CDate(FuelDataEntry2.MaskedTextBox2Text)
            End If
            ' Only the tick decides between storing SelectedIndex and storing 0. The combo is read
            ' only when the box is ticked, so an unticked entry with its second item shown still
            ' stores 0.
            If FuelDataEntry2.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(1) = FuelDataEntry2.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(1) = 0
            End If

            ' FuelDataEntry3 is slot 2 of area 1. The text "0" converts to 0 and is stored as a
            ' value, not as Nothing. UpdateData then restores this slot and ticks it, while an
            ' empty box is not restored at all.
            If FuelDataEntry3.TextBoxText = "" Then
                ActiveFile.Sp1Consumption(2) = Nothing
            Else : ActiveFile.Sp1Consumption(2) = CDec(FuelDataEntry3.TextBoxText)
            End If
            ' CDate keeps any time of day given in the text. A date with no time part becomes
            ' midnight of that day.
            If Not IsDate(FuelDataEntry3.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(2) = Nothing
            Else : ActiveFile.Sp1StartDate(2) = CDate(FuelDataEntry3.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry3.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(2) = Nothing
            Else : ActiveFile.Sp1EndDate(2) = CDate(FuelDataEntry3.MaskedTextBox2Text)
            End If
            ' The consumption above is stored whether or not the box is ticked, and whether or not
            ' UpdateData disabled the entry. The tick changes only the estimate value written
            ' here.
            If FuelDataEntry3.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(2) = FuelDataEntry3.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(2) = 0
            End If

            ' FuelDataEntry4 is slot 3 of area 1. Nothing here limits the sign of the amount, so
            ' "-5" stores -5.
            If FuelDataEntry4.TextBoxText = "" Then
                ActiveFile.Sp1Consumption(3) = Nothing
            Else : ActiveFile.Sp1Consumption(3) = CDec(FuelDataEntry4.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry4.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(3) = Nothing
            Else : ActiveFile.Sp1StartDate(3) = CDate(FuelDataEntry4.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry4.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(3) = Nothing
            Else : ActiveFile.Sp1EndDate(3) = CDate(FuelDataEntry4.MaskedTextBox2Text)
            End If
            ' UpdateData ticks the box of every slot with a stored consumption. An entry saved
            ' unticked therefore comes back ticked with its first item selected, because 0 was
            ' stored here.
            If FuelDataEntry4.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(3) = FuelDataEntry4.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(3) = 0
            End If

            ' FuelDataEntry5 is slot 4. An amount beyond the Decimal range makes CDec throw
            ' OverflowException, which ends the upload the same way any other failed conversion
            ' does.
            If FuelDataEntry5.TextBoxText = "" Then
                ActiveFile.Sp1Consumption(4) = Nothing
            Else : ActiveFile.Sp1Consumption(4) = CDec(FuelDataEntry5.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry5.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(4) = Nothing
            Else : ActiveFile.Sp1StartDate(4) = CDate(FuelDataEntry5.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry5.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(4) = Nothing
            Else : ActiveFile.Sp1EndDate(4) = CDate(FuelDataEntry5.MaskedTextBox2Text)
            End If
            If FuelDataEntry5.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(4) = FuelDataEntry5.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(4) = 0
            End If

            ' FuelDataEntry6 fills index 5, the sixth slot of each Sp1 array.
            If FuelDataEntry6.TextBoxText = "" Then
                ' Storing Nothing for slot 5 also means UpdateData will not tick FuelDataEntry6 or
                ' restore its dates on the next fill.
                ActiveFile.Sp1Consumption(5) = Nothing
            Else : ActiveFile.Sp1Consumption(5) = CDec(FuelDataEntry6.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry6.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(5) = Nothing
            Else : ActiveFile.Sp1StartDate(5) = CDate(FuelDataEntry6.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry6.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(5) = Nothing
            Else : ActiveFile.Sp1EndDate(5) = CDate(FuelDataEntry6.MaskedTextBox2Text)
            End If
            ' FuelDataEntry6's combo supplies area 1's slot 5. The sixth entries of the other
            ' areas, FuelDataEntry18, 30, 42 and 54, write index 5 of their own Sp2 to Sp5 arrays.
            If FuelDataEntry6.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(5) = FuelDataEntry6.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(5) = 0
            End If

            ' FuelDataEntry7 gives (7 - 1) \ 12 + 1 = area 1 and (7 - 1) Mod 12 = index 6, so it
            ' writes Sp1 index 6.
            If FuelDataEntry7.TextBoxText = "" Then
                ActiveFile.Sp1Consumption(6) = Nothing
            Else : ActiveFile.Sp1Consumption(6) = CDec(FuelDataEntry7.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry7.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(6) = Nothing
            Else : ActiveFile.Sp1StartDate(6) = CDate(FuelDataEntry7.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry7.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(6) = Nothing
            Else : ActiveFile.Sp1EndDate(6) = CDate(FuelDataEntry7.MaskedTextBox2Text)
            End If
            If FuelDataEntry7.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(6) = FuelDataEntry7.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(6) = 0
            End If

            ' FuelDataEntry8 is slot 7. Each slot writes its four values in order: amount, start
            ' date, end date, estimate. If CDec throws on the amount, that slot's dates and
            ' estimate keep the values the clear left, which are Nothing and 0.
            If FuelDataEntry8.TextBoxText = "" Then
                ActiveFile.Sp1Consumption(7) = Nothing
            Else : ActiveFile.Sp1Consumption(7) = CDec(FuelDataEntry8.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry8.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(7) = Nothing
            Else : ActiveFile.Sp1StartDate(7) = CDate(FuelDataEntry8.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry8.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(7) = Nothing
            Else : ActiveFile.Sp1EndDate(7) = CDate(FuelDataEntry8.MaskedTextBox2Text)
            End If
            If FuelDataEntry8.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(7) = FuelDataEntry8.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(7) = 0
            End If

            ' FuelDataEntry9 is slot 8. UpdateData finds it by name as b = 0 and i = 8, which
            ' gives 0 * 12 + 8 + 1 = 9.
            If FuelDataEntry9.TextBoxText = "" Then
                ActiveFile.Sp1Consumption(8) = Nothing
            Else : ActiveFile.Sp1Consumption(8) = CDec(FuelDataEntry9.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry9.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(8) = Nothing
            Else : ActiveFile.Sp1StartDate(8) = CDate(FuelDataEntry9.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry9.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(8) = Nothing
            Else : ActiveFile.Sp1EndDate(8) = CDate(FuelDataEntry9.MaskedTextBox2Text)
            End If
            If FuelDataEntry9.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(8) = FuelDataEntry9.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(8) = 0
            End If

            ' FuelDataEntry10 is slot 9. Nothing here compares this amount with the building's own
            ' reading in FuelConsumption(9). UpdateData uses that reading only to enable or
            ' disable the entry.
            If FuelDataEntry10.TextBoxText = "" Then
                ActiveFile.Sp1Consumption(9) = Nothing
            Else : ActiveFile.Sp1Consumption(9) = CDec(FuelDataEntry10.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry10.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(9) = Nothing
            Else : ActiveFile.Sp1StartDate(9) = CDate(FuelDataEntry10.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry10.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(9) = Nothing
            Else : ActiveFile.Sp1EndDate(9) = CDate(FuelDataEntry10.MaskedTextBox2Text)
            End If
            If FuelDataEntry10.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(9) = FuelDataEntry10.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(9) = 0
            End If

            ' FuelDataEntry11 is slot 10, the second to last slot of area 1.
            If FuelDataEntry11.TextBoxText = "" Then
                ActiveFile.Sp1Consumption(10) = Nothing
            Else : ActiveFile.Sp1Consumption(10) = CDec(FuelDataEntry11.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry11.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(10) = Nothing
            Else : ActiveFile.Sp1StartDate(10) = CDate(FuelDataEntry11.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry11.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(10) = Nothing
            Else : ActiveFile.Sp1EndDate(10) = CDate(FuelDataEntry11.MaskedTextBox2Text)
            End If
            If FuelDataEntry11.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(10) = FuelDataEntry11.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(10) = 0
            End If

            ' FuelDataEntry12 fills index 11, the last slot area 1 writes. The next entry starts
            ' area 2 at index 0.
            If FuelDataEntry12.TextBoxText = "" Then
                ' Index 11 is the last index written in each Sp array, so each array needs at
                ' least twelve elements. A shorter array throws IndexOutOfRangeException at this
                ' index, and the UpdateData loop over 0 To 11 needs the same length.
                ActiveFile.Sp1Consumption(11) = Nothing
            Else : ActiveFile.Sp1Consumption(11) = CDec(FuelDataEntry12.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry12.MaskedTextBox1Text) Then
                ActiveFile.Sp1StartDate(11) = Nothing
            Else : ActiveFile.Sp1StartDate(11) = CDate(FuelDataEntry12.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry12.MaskedTextBox2Text) Then
                ActiveFile.Sp1EndDate(11) = Nothing
            Else : ActiveFile.Sp1EndDate(11) = CDate(FuelDataEntry12.MaskedTextBox2Text)
            End If
            If FuelDataEntry12.CheckBox1.Checked Then
                ActiveFile.Sp1Estimate(11) = FuelDataEntry12.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp1Estimate(11) = 0
            End If

        End If

        ' Flag index 1 controls area 2, which uses FuelDataEntry13 to FuelDataEntry24 and the Sp2
        ' arrays. When this flag is not 1 they stay cleared.
        If ActiveFile.Benchmark_Separable(1) = 1 Then

            ' FuelDataEntry13 gives (13 - 1) \ 12 + 1 = area 2 and (13 - 1) Mod 12 = index 0.
            ' Blank and failing text follow the same rules as in area 1.
            If FuelDataEntry13.TextBoxText = "" Then
                ' A throw in area 1 stops the method before this block. The Sp2 arrays then keep
                ' the cleared values, not the contents they held before the call.
                ActiveFile.Sp2Consumption(0) = Nothing
            Else : ActiveFile.Sp2Consumption(0) = CDec(FuelDataEntry13.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry13.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(0) = Nothing
            Else : ActiveFile.Sp2StartDate(0) = CDate(FuelDataEntry13.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry13.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(0) = Nothing
            Else : ActiveFile.Sp2EndDate(0) = CDate(FuelDataEntry13.MaskedTextBox2Text)
            End If
            ' A ticked box stores SelectedIndex, which may be -1 or 0. An unticked box stores 0.
            If FuelDataEntry13.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(0) = FuelDataEntry13.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(0) = 0
            End If

            ' FuelDataEntry14 is slot 1 of area 2, since (14 - 1) \ 12 + 1 = 2 and (14 - 1) Mod 12
            ' = 1. UpdateData builds the same name from b = 1 and i = 1.
            If FuelDataEntry14.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(1) = Nothing
            Else : ActiveFile.Sp2Consumption(1) = CDec(FuelDataEntry14.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry14.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(1) = Nothing
            Else : ActiveFile.Sp2StartDate(1) = CDate(FuelDataEntry14.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry14.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(1) = Nothing
            Else : ActiveFile.Sp2EndDate(1) = CDate(FuelDataEntry14.MaskedTextBox2Text)
            End If
            If FuelDataEntry14.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(1) = FuelDataEntry14.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(1) = 0
            End If

            ' FuelDataEntry15 is slot 2 of area 2 and fills Sp2 index 2.
            If FuelDataEntry15.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(2) = Nothing
            Else : ActiveFile.Sp2Consumption(2) = CDec(FuelDataEntry15.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry15.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(2) = Nothing
            Else : ActiveFile.Sp2StartDate(2) = CDate(FuelDataEntry15.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry15.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(2) = Nothing
            Else : ActiveFile.Sp2EndDate(2) = CDate(FuelDataEntry15.MaskedTextBox2Text)
            End If
            If FuelDataEntry15.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(2) = FuelDataEntry15.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(2) = 0
            End If

            ' FuelDataEntry16 is slot 3 of area 2. As in area 1, a stored 0 restores a reading,
            ' while an empty box leaves the slot empty.
            If FuelDataEntry16.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(3) = Nothing
            Else : ActiveFile.Sp2Consumption(3) = CDec(FuelDataEntry16.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry16.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(3) = Nothing
            Else : ActiveFile.Sp2StartDate(3) = CDate(FuelDataEntry16.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry16.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(3) = Nothing
            Else : ActiveFile.Sp2EndDate(3) = CDate(FuelDataEntry16.MaskedTextBox2Text)
            End If
            If FuelDataEntry16.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(3) = FuelDataEntry16.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(3) = 0
            End If

            If FuelDataEntry17.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(4) = Nothing
            Else : ActiveFile.Sp2Consumption(4) = CDec(FuelDataEntry17.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry17.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(4) = Nothing
            Else : ActiveFile.Sp2StartDate(4) = CDate(FuelDataEntry17.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry17.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(4) = Nothing
            Else : ActiveFile.Sp2EndDate(4) = CDate(FuelDataEntry17.MaskedTextBox2Text)
            End If
            If FuelDataEntry17.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(4) = FuelDataEntry17.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(4) = 0
            End If

            ' FuelDataEntry18 is area 2's slot 5. UpdateData enables or disables it from
            ' FuelConsumption(5), just as it does FuelDataEntry6.
            If FuelDataEntry18.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(5) = Nothing
            Else : ActiveFile.Sp2Consumption(5) = CDec(FuelDataEntry18.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry18.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(5) = Nothing
            Else : ActiveFile.Sp2StartDate(5) = CDate(FuelDataEntry18.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry18.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(5) = Nothing
            Else : ActiveFile.Sp2EndDate(5) = CDate(FuelDataEntry18.MaskedTextBox2Text)
            End If
            If FuelDataEntry18.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(5) = FuelDataEntry18.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(5) = 0
            End If

            If FuelDataEntry19.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(6) = Nothing
            Else : ActiveFile.Sp2Consumption(6) = CDec(FuelDataEntry19.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry19.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(6) = Nothing
            Else : ActiveFile.Sp2StartDate(6) = CDate(FuelDataEntry19.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry19.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(6) = Nothing
            Else : ActiveFile.Sp2EndDate(6) = CDate(FuelDataEntry19.MaskedTextBox2Text)
            End If
            If FuelDataEntry19.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(6) = FuelDataEntry19.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(6) = 0
            End If

            ' FuelDataEntry20 gives (20 - 1) \ 12 + 1 = 2 and (20 - 1) Mod 12 = 7, so it writes
            ' Sp2 index 7.
            If FuelDataEntry20.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(7) = Nothing
            Else : ActiveFile.Sp2Consumption(7) = CDec(FuelDataEntry20.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry20.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(7) = Nothing
            Else : ActiveFile.Sp2StartDate(7) = CDate(FuelDataEntry20.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry20.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(7) = Nothing
            Else : ActiveFile.Sp2EndDate(7) = CDate(FuelDataEntry20.MaskedTextBox2Text)
            End If
            If FuelDataEntry20.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(7) = FuelDataEntry20.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(7) = 0
            End If

            If FuelDataEntry21.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(8) = Nothing
            Else : ActiveFile.Sp2Consumption(8) = CDec(FuelDataEntry21.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry21.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(8) = Nothing
            Else : ActiveFile.Sp2StartDate(8) = CDate(FuelDataEntry21.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry21.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(8) = Nothing
            Else : ActiveFile.Sp2EndDate(8) = CDate(FuelDataEntry21.MaskedTextBox2Text)
            End If
            If FuelDataEntry21.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(8) = FuelDataEntry21.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(8) = 0
            End If

            ' FuelDataEntry22 is slot 9 of area 2 and fills Sp2 index 9.
            If FuelDataEntry22.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(9) = Nothing
            Else : ActiveFile.Sp2Consumption(9) = CDec(FuelDataEntry22.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry22.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(9) = Nothing
            Else : ActiveFile.Sp2StartDate(9) = CDate(FuelDataEntry22.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry22.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(9) = Nothing
            Else : ActiveFile.Sp2EndDate(9) = CDate(FuelDataEntry22.MaskedTextBox2Text)
            End If
            If FuelDataEntry22.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(9) = FuelDataEntry22.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(9) = 0
            End If

            If FuelDataEntry23.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(10) = Nothing
            Else : ActiveFile.Sp2Consumption(10) = CDec(FuelDataEntry23.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry23.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(10) = Nothing
            Else : ActiveFile.Sp2StartDate(10) = CDate(FuelDataEntry23.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry23.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(10) = Nothing
            Else : ActiveFile.Sp2EndDate(10) = CDate(FuelDataEntry23.MaskedTextBox2Text)
            End If
            If FuelDataEntry23.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(10) = FuelDataEntry23.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(10) = 0
            End If

            ' FuelDataEntry24 closes area 2 at index 11. FuelDataEntry25 begins area 3 at index 0.
            If FuelDataEntry24.TextBoxText = "" Then
                ActiveFile.Sp2Consumption(11) = Nothing
            Else : ActiveFile.Sp2Consumption(11) = CDec(FuelDataEntry24.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry24.MaskedTextBox1Text) Then
                ActiveFile.Sp2StartDate(11) = Nothing
            Else : ActiveFile.Sp2StartDate(11) = CDate(FuelDataEntry24.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry24.MaskedTextBox2Text) Then
                ActiveFile.Sp2EndDate(11) = Nothing
            Else : ActiveFile.Sp2EndDate(11) = CDate(FuelDataEntry24.MaskedTextBox2Text)
            End If
            If FuelDataEntry24.CheckBox1.Checked Then
                ActiveFile.Sp2Estimate(11) = FuelDataEntry24.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp2Estimate(11) = 0
            End If

        End If

        ' Flag index 2 controls area 3, which uses FuelDataEntry25 to FuelDataEntry36 and the Sp3
        ' arrays. For example, FuelDataEntry26 gives (26 - 1) \ 12 + 1 = area 3 and (26 - 1) Mod
        ' 12 = index 1.
        If ActiveFile.Benchmark_Separable(2) = 1 Then

            ' The amount, the dates and the estimate follow the same blank, parse and tick rules
            ' as in area 1.
            If FuelDataEntry25.TextBoxText = "" Then
                ' These entries are read through their fields, not through the tab pages, so only
                ' the flag decides whether area 3 is copied. Benchmark_count is not consulted in
                ' this method.
                ActiveFile.Sp3Consumption(0) = Nothing
            Else : ActiveFile.Sp3Consumption(0) = CDec(FuelDataEntry25.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry25.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(0) = Nothing
            Else : ActiveFile.Sp3StartDate(0) = CDate(FuelDataEntry25.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry25.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(0) = Nothing
            Else : ActiveFile.Sp3EndDate(0) = CDate(FuelDataEntry25.MaskedTextBox2Text)
            End If
            If FuelDataEntry25.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(0) = FuelDataEntry25.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(0) = 0
            End If

            If FuelDataEntry26.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(1) = Nothing
            Else : ActiveFile.Sp3Consumption(1) = CDec(FuelDataEntry26.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry26.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(1) = Nothing
            Else : ActiveFile.Sp3StartDate(1) = CDate(FuelDataEntry26.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry26.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(1) = Nothing
            Else : ActiveFile.Sp3EndDate(1) = CDate(FuelDataEntry26.MaskedTextBox2Text)
            End If
            If FuelDataEntry26.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(1) = FuelDataEntry26.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(1) = 0
            End If

            ' FuelDataEntry27 is slot 2 of area 3, since (27 - 1) Mod 12 = 2.
            If FuelDataEntry27.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(2) = Nothing
            Else : ActiveFile.Sp3Consumption(2) = CDec(FuelDataEntry27.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry27.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(2) = Nothing
            Else : ActiveFile.Sp3StartDate(2) = CDate(FuelDataEntry27.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry27.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(2) = Nothing
            Else : ActiveFile.Sp3EndDate(2) = CDate(FuelDataEntry27.MaskedTextBox2Text)
            End If
            If FuelDataEntry27.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(2) = FuelDataEntry27.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(2) = 0
            End If

            If FuelDataEntry28.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(3) = Nothing
            Else : ActiveFile.Sp3Consumption(3) = CDec(FuelDataEntry28.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry28.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(3) = Nothing
            Else : ActiveFile.Sp3StartDate(3) = CDate(FuelDataEntry28.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry28.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(3) = Nothing
            Else : ActiveFile.Sp3EndDate(3) = CDate(FuelDataEntry28.MaskedTextBox2Text)
            End If
            If FuelDataEntry28.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(3) = FuelDataEntry28.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(3) = 0
            End If

            If FuelDataEntry29.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(4) = Nothing
            Else : ActiveFile.Sp3Consumption(4) = CDec(FuelDataEntry29.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry29.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(4) = Nothing
            Else : ActiveFile.Sp3StartDate(4) = CDate(FuelDataEntry29.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry29.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(4) = Nothing
            Else : ActiveFile.Sp3EndDate(4) = CDate(FuelDataEntry29.MaskedTextBox2Text)
            End If
            If FuelDataEntry29.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(4) = FuelDataEntry29.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(4) = 0
            End If

            ' FuelDataEntry30 is area 3's slot 5 and fills Sp3 index 5.
            If FuelDataEntry30.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(5) = Nothing
            Else : ActiveFile.Sp3Consumption(5) = CDec(FuelDataEntry30.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry30.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(5) = Nothing
            Else : ActiveFile.Sp3StartDate(5) = CDate(FuelDataEntry30.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry30.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(5) = Nothing
            Else : ActiveFile.Sp3EndDate(5) = CDate(FuelDataEntry30.MaskedTextBox2Text)
            End If
            If FuelDataEntry30.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(5) = FuelDataEntry30.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(5) = 0
            End If

            If FuelDataEntry31.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(6) = Nothing
            Else : ActiveFile.Sp3Consumption(6) = CDec(FuelDataEntry31.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry31.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(6) = Nothing
            Else : ActiveFile.Sp3StartDate(6) = CDate(FuelDataEntry31.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry31.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(6) = Nothing
            Else : ActiveFile.Sp3EndDate(6) = CDate(FuelDataEntry31.MaskedTextBox2Text)
            End If
            If FuelDataEntry31.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(6) = FuelDataEntry31.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(6) = 0
            End If

            If FuelDataEntry32.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(7) = Nothing
            Else : ActiveFile.Sp3Consumption(7) = CDec(FuelDataEntry32.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry32.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(7) = Nothing
            Else : ActiveFile.Sp3StartDate(7) = CDate(FuelDataEntry32.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry32.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(7) = Nothing
            Else : ActiveFile.Sp3EndDate(7) = CDate(FuelDataEntry32.MaskedTextBox2Text)
            End If
            If FuelDataEntry32.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(7) = FuelDataEntry32.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(7) = 0
            End If

            ' FuelDataEntry33 gives (33 - 1) \ 12 + 1 = 3 and (33 - 1) Mod 12 = 8.
            If FuelDataEntry33.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(8) = Nothing
            Else : ActiveFile.Sp3Consumption(8) = CDec(FuelDataEntry33.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry33.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(8) = Nothing
            Else : ActiveFile.Sp3StartDate(8) = CDate(FuelDataEntry33.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry33.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(8) = Nothing
            Else : ActiveFile.Sp3EndDate(8) = CDate(FuelDataEntry33.MaskedTextBox2Text)
            End If
            If FuelDataEntry33.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(8) = FuelDataEntry33.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(8) = 0
            End If

            If FuelDataEntry34.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(9) = Nothing
            Else : ActiveFile.Sp3Consumption(9) = CDec(FuelDataEntry34.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry34.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(9) = Nothing
            Else : ActiveFile.Sp3StartDate(9) = CDate(FuelDataEntry34.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry34.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(9) = Nothing
            Else : ActiveFile.Sp3EndDate(9) = CDate(FuelDataEntry34.MaskedTextBox2Text)
            End If
            If FuelDataEntry34.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(9) = FuelDataEntry34.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(9) = 0
            End If

            If FuelDataEntry35.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(10) = Nothing
            Else : ActiveFile.Sp3Consumption(10) = CDec(FuelDataEntry35.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry35.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(10) = Nothing
            Else : ActiveFile.Sp3StartDate(10) = CDate(FuelDataEntry35.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry35.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(10) = Nothing
            Else : ActiveFile.Sp3EndDate(10) = CDate(FuelDataEntry35.MaskedTextBox2Text)
            End If
            If FuelDataEntry35.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(10) = FuelDataEntry35.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(10) = 0
            End If

            ' FuelDataEntry36 is the last slot of area 3, at index 11 of the Sp3 arrays.
            If FuelDataEntry36.TextBoxText = "" Then
                ActiveFile.Sp3Consumption(11) = Nothing
            Else : ActiveFile.Sp3Consumption(11) = CDec(FuelDataEntry36.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry36.MaskedTextBox1Text) Then
                ActiveFile.Sp3StartDate(11) = Nothing
            Else : ActiveFile.Sp3StartDate(11) = CDate(FuelDataEntry36.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry36.MaskedTextBox2Text) Then
                ActiveFile.Sp3EndDate(11) = Nothing
            Else : ActiveFile.Sp3EndDate(11) = CDate(FuelDataEntry36.MaskedTextBox2Text)
            End If
            If FuelDataEntry36.CheckBox1.Checked Then
                ActiveFile.Sp3Estimate(11) = FuelDataEntry36.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp3Estimate(11) = 0
            End If

        End If

        ' Flag index 3 controls area 4, which uses FuelDataEntry37 to FuelDataEntry48 and the Sp4
        ' arrays. FuelDataEntry48 lands at index (48 - 1) Mod 12 = 11.
        If ActiveFile.Benchmark_Separable(3) = 1 Then

            ' The same rules apply here: empty text or an unparsable date stores Nothing, while
            ' non-numeric text makes CDec throw.
            If FuelDataEntry37.TextBoxText = "" Then
                ' Reaching this line means areas 1 to 3 either converted without throwing or were
                ' skipped by their flags.
                ActiveFile.Sp4Consumption(0) = Nothing
            Else : ActiveFile.Sp4Consumption(0) = CDec(FuelDataEntry37.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry37.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(0) = Nothing
            Else : ActiveFile.Sp4StartDate(0) = CDate(FuelDataEntry37.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry37.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(0) = Nothing
            Else : ActiveFile.Sp4EndDate(0) = CDate(FuelDataEntry37.MaskedTextBox2Text)
            End If
            If FuelDataEntry37.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(0) = FuelDataEntry37.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(0) = 0
            End If

            If FuelDataEntry38.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(1) = Nothing
            Else : ActiveFile.Sp4Consumption(1) = CDec(FuelDataEntry38.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry38.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(1) = Nothing
            Else : ActiveFile.Sp4StartDate(1) = CDate(FuelDataEntry38.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry38.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(1) = Nothing
            Else : ActiveFile.Sp4EndDate(1) = CDate(FuelDataEntry38.MaskedTextBox2Text)
            End If
            If FuelDataEntry38.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(1) = FuelDataEntry38.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(1) = 0
            End If

            ' FuelDataEntry39 is slot 2 of area 4 and fills Sp4 index 2.
            If FuelDataEntry39.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(2) = Nothing
            Else : ActiveFile.Sp4Consumption(2) = CDec(FuelDataEntry39.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry39.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(2) = Nothing
            Else : ActiveFile.Sp4StartDate(2) = CDate(FuelDataEntry39.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry39.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(2) = Nothing
            Else : ActiveFile.Sp4EndDate(2) = CDate(FuelDataEntry39.MaskedTextBox2Text)
            End If
            If FuelDataEntry39.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(2) = FuelDataEntry39.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(2) = 0
            End If

            If FuelDataEntry40.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(3) = Nothing
            Else : ActiveFile.Sp4Consumption(3) = CDec(FuelDataEntry40.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry40.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(3) = Nothing
            Else : ActiveFile.Sp4StartDate(3) = CDate(FuelDataEntry40.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry40.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(3) = Nothing
            Else : ActiveFile.Sp4EndDate(3) = CDate(FuelDataEntry40.MaskedTextBox2Text)
            End If
            If FuelDataEntry40.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(3) = FuelDataEntry40.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(3) = 0
            End If

            If FuelDataEntry41.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(4) = Nothing
            Else : ActiveFile.Sp4Consumption(4) = CDec(FuelDataEntry41.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry41.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(4) = Nothing
            Else : ActiveFile.Sp4StartDate(4) = CDate(FuelDataEntry41.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry41.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(4) = Nothing
            Else : ActiveFile.Sp4EndDate(4) = CDate(FuelDataEntry41.MaskedTextBox2Text)
            End If
            If FuelDataEntry41.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(4) = FuelDataEntry41.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(4) = 0
            End If

            ' FuelDataEntry42 is area 4's slot 5, at (42 - 1) Mod 12 = 5.
            If FuelDataEntry42.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(5) = Nothing
            Else : ActiveFile.Sp4Consumption(5) = CDec(FuelDataEntry42.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry42.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(5) = Nothing
            Else : ActiveFile.Sp4StartDate(5) = CDate(FuelDataEntry42.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry42.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(5) = Nothing
            Else : ActiveFile.Sp4EndDate(5) = CDate(FuelDataEntry42.MaskedTextBox2Text)
            End If
            If FuelDataEntry42.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(5) = FuelDataEntry42.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(5) = 0
            End If

            If FuelDataEntry43.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(6) = Nothing
            Else : ActiveFile.Sp4Consumption(6) = CDec(FuelDataEntry43.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry43.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(6) = Nothing
            Else : ActiveFile.Sp4StartDate(6) = CDate(FuelDataEntry43.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry43.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(6) = Nothing
            Else : ActiveFile.Sp4EndDate(6) = CDate(FuelDataEntry43.MaskedTextBox2Text)
            End If
            If FuelDataEntry43.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(6) = FuelDataEntry43.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(6) = 0
            End If

            If FuelDataEntry44.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(7) = Nothing
            Else : ActiveFile.Sp4Consumption(7) = CDec(FuelDataEntry44.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry44.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(7) = Nothing
            Else : ActiveFile.Sp4StartDate(7) = CDate(FuelDataEntry44.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry44.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(7) = Nothing
            Else : ActiveFile.Sp4EndDate(7) = CDate(FuelDataEntry44.MaskedTextBox2Text)
            End If
            If FuelDataEntry44.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(7) = FuelDataEntry44.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(7) = 0
            End If

            ' FuelDataEntry45 gives (45 - 1) \ 12 + 1 = 4 and (45 - 1) Mod 12 = 8.
            If FuelDataEntry45.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(8) = Nothing
            Else : ActiveFile.Sp4Consumption(8) = CDec(FuelDataEntry45.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry45.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(8) = Nothing
            Else : ActiveFile.Sp4StartDate(8) = CDate(FuelDataEntry45.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry45.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(8) = Nothing
            Else : ActiveFile.Sp4EndDate(8) = CDate(FuelDataEntry45.MaskedTextBox2Text)
            End If
            If FuelDataEntry45.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(8) = FuelDataEntry45.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(8) = 0
            End If

            If FuelDataEntry46.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(9) = Nothing
            Else : ActiveFile.Sp4Consumption(9) = CDec(FuelDataEntry46.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry46.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(9) = Nothing
            Else : ActiveFile.Sp4StartDate(9) = CDate(FuelDataEntry46.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry46.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(9) = Nothing
            Else : ActiveFile.Sp4EndDate(9) = CDate(FuelDataEntry46.MaskedTextBox2Text)
            End If
            If FuelDataEntry46.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(9) = FuelDataEntry46.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(9) = 0
            End If

            If FuelDataEntry47.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(10) = Nothing
            Else : ActiveFile.Sp4Consumption(10) = CDec(FuelDataEntry47.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry47.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(10) = Nothing
            Else : ActiveFile.Sp4StartDate(10) = CDate(FuelDataEntry47.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry47.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(10) = Nothing
            Else : ActiveFile.Sp4EndDate(10) = CDate(FuelDataEntry47.MaskedTextBox2Text)
            End If
            If FuelDataEntry47.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(10) = FuelDataEntry47.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(10) = 0
            End If

            If FuelDataEntry48.TextBoxText = "" Then
                ActiveFile.Sp4Consumption(11) = Nothing
            Else : ActiveFile.Sp4Consumption(11) = CDec(FuelDataEntry48.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry48.MaskedTextBox1Text) Then
                ActiveFile.Sp4StartDate(11) = Nothing
            Else : ActiveFile.Sp4StartDate(11) = CDate(FuelDataEntry48.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry48.MaskedTextBox2Text) Then
                ActiveFile.Sp4EndDate(11) = Nothing
            Else : ActiveFile.Sp4EndDate(11) = CDate(FuelDataEntry48.MaskedTextBox2Text)
            End If
            If FuelDataEntry48.CheckBox1.Checked Then
                ActiveFile.Sp4Estimate(11) = FuelDataEntry48.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp4Estimate(11) = 0
            End If

        End If

        ' Flag index 4 controls area 5, which uses FuelDataEntry49 to FuelDataEntry60 and the Sp5
        ' arrays. FuelDataEntry60 is the last entry, at (60 - 1) \ 12 + 1 = area 5 and index 11.
        If ActiveFile.Benchmark_Separable(4) = 1 Then

            ' The same rules apply here as in the other areas. A throw from CDec in this block
            ' also skips the other-fuel name and the floor areas below.
            If FuelDataEntry49.TextBoxText = "" Then
                ' Area 5 is the last block of readings. After it, only the other-fuel name and the
                ' five floor areas are written.
                ActiveFile.Sp5Consumption(0) = Nothing
            Else : ActiveFile.Sp5Consumption(0) = CDec(FuelDataEntry49.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry49.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(0) = Nothing
            Else : ActiveFile.Sp5StartDate(0) = CDate(FuelDataEntry49.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry49.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(0) = Nothing
            Else : ActiveFile.Sp5EndDate(0) = CDate(FuelDataEntry49.MaskedTextBox2Text)
            End If
            If FuelDataEntry49.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(0) = FuelDataEntry49.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(0) = 0
            End If

            If FuelDataEntry50.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(1) = Nothing
            Else : ActiveFile.Sp5Consumption(1) = CDec(FuelDataEntry50.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry50.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(1) = Nothing
            Else : ActiveFile.Sp5StartDate(1) = CDate(FuelDataEntry50.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry50.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(1) = Nothing
            Else : ActiveFile.Sp5EndDate(1) = CDate(FuelDataEntry50.MaskedTextBox2Text)
            End If
            If FuelDataEntry50.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(1) = FuelDataEntry50.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(1) = 0
            End If

            ' FuelDataEntry51 is slot 2 of area 5 and fills Sp5 index 2.
            If FuelDataEntry51.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(2) = Nothing
            Else : ActiveFile.Sp5Consumption(2) = CDec(FuelDataEntry51.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry51.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(2) = Nothing
            Else : ActiveFile.Sp5StartDate(2) = CDate(FuelDataEntry51.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry51.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(2) = Nothing
            Else : ActiveFile.Sp5EndDate(2) = CDate(FuelDataEntry51.MaskedTextBox2Text)
            End If
            If FuelDataEntry51.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(2) = FuelDataEntry51.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(2) = 0
            End If

            If FuelDataEntry52.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(3) = Nothing
            Else : ActiveFile.Sp5Consumption(3) = CDec(FuelDataEntry52.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry52.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(3) = Nothing
            Else : ActiveFile.Sp5StartDate(3) = CDate(FuelDataEntry52.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry52.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(3) = Nothing
            Else : ActiveFile.Sp5EndDate(3) = CDate(FuelDataEntry52.MaskedTextBox2Text)
            End If
            If FuelDataEntry52.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(3) = FuelDataEntry52.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(3) = 0
            End If

            If FuelDataEntry53.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(4) = Nothing
            Else : ActiveFile.Sp5Consumption(4) = CDec(FuelDataEntry53.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry53.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(4) = Nothing
            Else : ActiveFile.Sp5StartDate(4) = CDate(FuelDataEntry53.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry53.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(4) = Nothing
            Else : ActiveFile.Sp5EndDate(4) = CDate(FuelDataEntry53.MaskedTextBox2Text)
            End If
            If FuelDataEntry53.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(4) = FuelDataEntry53.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(4) = 0
            End If

            ' FuelDataEntry54 is area 5's slot 5, at (54 - 1) Mod 12 = 5.
            If FuelDataEntry54.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(5) = Nothing
            Else : ActiveFile.Sp5Consumption(5) = CDec(FuelDataEntry54.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry54.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(5) = Nothing
            Else : ActiveFile.Sp5StartDate(5) = CDate(FuelDataEntry54.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry54.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(5) = Nothing
            Else : ActiveFile.Sp5EndDate(5) = CDate(FuelDataEntry54.MaskedTextBox2Text)
            End If
            If FuelDataEntry54.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(5) = FuelDataEntry54.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(5) = 0
            End If

            If FuelDataEntry55.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(6) = Nothing
            Else : ActiveFile.Sp5Consumption(6) = CDec(FuelDataEntry55.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry55.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(6) = Nothing
            Else : ActiveFile.Sp5StartDate(6) = CDate(FuelDataEntry55.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry55.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(6) = Nothing
            Else : ActiveFile.Sp5EndDate(6) = CDate(FuelDataEntry55.MaskedTextBox2Text)
            End If
            If FuelDataEntry55.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(6) = FuelDataEntry55.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(6) = 0
            End If

            If FuelDataEntry56.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(7) = Nothing
            Else : ActiveFile.Sp5Consumption(7) = CDec(FuelDataEntry56.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry56.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(7) = Nothing
            Else : ActiveFile.Sp5StartDate(7) = CDate(FuelDataEntry56.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry56.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(7) = Nothing
            Else : ActiveFile.Sp5EndDate(7) = CDate(FuelDataEntry56.MaskedTextBox2Text)
            End If
            If FuelDataEntry56.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(7) = FuelDataEntry56.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(7) = 0
            End If

            ' FuelDataEntry57 gives (57 - 1) \ 12 + 1 = 5 and (57 - 1) Mod 12 = 8.
            If FuelDataEntry57.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(8) = Nothing
            Else : ActiveFile.Sp5Consumption(8) = CDec(FuelDataEntry57.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry57.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(8) = Nothing
            Else : ActiveFile.Sp5StartDate(8) = CDate(FuelDataEntry57.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry57.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(8) = Nothing
            Else : ActiveFile.Sp5EndDate(8) = CDate(FuelDataEntry57.MaskedTextBox2Text)
            End If
            If FuelDataEntry57.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(8) = FuelDataEntry57.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(8) = 0
            End If

            If FuelDataEntry58.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(9) = Nothing
            Else : ActiveFile.Sp5Consumption(9) = CDec(FuelDataEntry58.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry58.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(9) = Nothing
            Else : ActiveFile.Sp5StartDate(9) = CDate(FuelDataEntry58.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry58.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(9) = Nothing
            Else : ActiveFile.Sp5EndDate(9) = CDate(FuelDataEntry58.MaskedTextBox2Text)
            End If
            If FuelDataEntry58.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(9) = FuelDataEntry58.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(9) = 0
            End If

            If FuelDataEntry59.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(10) = Nothing
            Else : ActiveFile.Sp5Consumption(10) = CDec(FuelDataEntry59.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry59.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(10) = Nothing
            Else : ActiveFile.Sp5StartDate(10) = CDate(FuelDataEntry59.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry59.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(10) = Nothing
            Else : ActiveFile.Sp5EndDate(10) = CDate(FuelDataEntry59.MaskedTextBox2Text)
            End If
            If FuelDataEntry59.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(10) = FuelDataEntry59.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(10) = 0
            End If

            ' FuelDataEntry60 is the last of the sixty entries, five areas of twelve slots each.
            If FuelDataEntry60.TextBoxText = "" Then
                ActiveFile.Sp5Consumption(11) = Nothing
            Else : ActiveFile.Sp5Consumption(11) = CDec(FuelDataEntry60.TextBoxText)
            End If
            If Not IsDate(FuelDataEntry60.MaskedTextBox1Text) Then
                ActiveFile.Sp5StartDate(11) = Nothing
            Else : ActiveFile.Sp5StartDate(11) = CDate(FuelDataEntry60.MaskedTextBox1Text)
            End If
            If Not IsDate(FuelDataEntry60.MaskedTextBox2Text) Then
                ActiveFile.Sp5EndDate(11) = Nothing
            Else : ActiveFile.Sp5EndDate(11) = CDate(FuelDataEntry60.MaskedTextBox2Text)
            End If
            ' This is the last estimate written. The other-fuel name and the floor areas follow it
            ' whatever the flags are.
            If FuelDataEntry60.CheckBox1.Checked Then
                ActiveFile.Sp5Estimate(11) = FuelDataEntry60.ComboBox1.SelectedIndex
            Else : ActiveFile.Sp5Estimate(11) = 0
            End If

        End If

        'Special yearly series
        ActiveFile.OtherName = Label4.Text

        'Separable questions
        If TextBox_B1_SeparableArea.Text = "" Then
            ' Unlike the readings, the floor areas are written for all five areas whatever their
            ' flags. Index k of SpecialsFloorArea holds area k + 1. An exactly empty box stores
            ' Nothing. Other text goes through CDec, and text that is not a number throws.
            ActiveFile.SpecialsFloorArea(0) = Nothing
        Else : ActiveFile.SpecialsFloorArea(0) = CDec(TextBox_B1_SeparableArea.Text)
        End If
        ' TextBox_B2_SeparableArea fills index 1, which is area 2.
        If TextBox_B2_SeparableArea.Text = "" Then
            ' Area 2's floor area is written even when Benchmark_Separable(1) is not 1. UpdateData
            ' shows Yes in area 2's combo whenever this value is not Nothing.
            ActiveFile.SpecialsFloorArea(1) = Nothing
        Else : ActiveFile.SpecialsFloorArea(1) = CDec(TextBox_B2_SeparableArea.Text)
        End If
        ' An area box holding "0" stores 0, not Nothing, so UpdateData shows Yes for area 3 on the
        ' next fill.
        If TextBox_B3_SeparableArea.Text = "" Then
            ActiveFile.SpecialsFloorArea(2) = Nothing
        Else : ActiveFile.SpecialsFloorArea(2) = CDec(TextBox_B3_SeparableArea.Text)
        End If
        ' The floor areas are not cleared first, so their order matters when a conversion fails.
        ' For example, a throw at area 4's box leaves areas 1 to 3 updated and areas 4 and 5
        ' holding their earlier values.
        If TextBox_B4_SeparableArea.Text = "" Then
            ActiveFile.SpecialsFloorArea(3) = Nothing
        Else : ActiveFile.SpecialsFloorArea(3) = CDec(TextBox_B4_SeparableArea.Text)
        End If
        ' Area 5's floor area is the last value this method writes. SpecialsFloorArea needs at
        ' least five elements, or index 4 throws.
        If TextBox_B5_SeparableArea.Text = "" Then
            ActiveFile.SpecialsFloorArea(4) = Nothing
        Else : ActiveFile.SpecialsFloorArea(4) = CDec(TextBox_B5_SeparableArea.Text)
        End If

        ' The result is False on every call, so a caller cannot use it to tell whether the copy
        ' succeeded. A failed number conversion throws before this line is reached.
        Return False
    End Function

#End Region

End Class
