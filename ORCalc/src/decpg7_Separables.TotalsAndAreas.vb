' Works out and shows the annual separable energy for each fuel entry across the page's five
' separable areas, and handles the page's Yes/No area selectors, date pop-up and Next button. Each
' FuelDataEntry control is tied to a result text box by the one- or two-character suffix of its
' name. GetFuelTextBox turns that suffix into a TextBox_Separable_ name and finds the box in one
' of five table layout panels. Calc_365 checks every ticked entry, computes one entry's energy
' through ActiveFile.Year_Energy and writes it to that box, and the focus handler reruns it for
' all ticked entries. Choosing No for an area resets its entries and disables its group boxes, and
' Next only comes back once no area is set to Yes; Next then fills blank result boxes of flagged
' areas with 0 before moving on.
Imports CustContLib

Partial Public Class decpg7_Separables
    Inherits MyForm

    ''' <summary>
    ''' Returns the annual energy for FDataE and writes it through Format2D into its matching result
    ''' box. First it rescans every ticked entry in all five areas, and any entry with empty text,
    ''' or a start or end that is not a date, disables Next and calls REvent(False). The scan only
    ''' ever disables, so Next is not re-enabled here when the data becomes complete. The result is
    ''' 0 when no result box matches the name or when DataIsValid is false.
    ''' </summary>
    Public Function Calc_365(ByVal FDataE As FuelDataEntry)
        ' Clears any earlier message, such as the future-date warning set by the date pop-up.
        Label11.Text = ""
        Dim GroupBoxToCheck As GroupBox
        Dim Separable_Energy As Decimal = 0D
        ' The five entry group boxes are the odd-numbered ones, one for each area.
        For Each GroupBoxToCheck In {GroupBox1, GroupBox3, GroupBox5, GroupBox7, GroupBox9}
            For Each C As Control In GroupBoxToCheck.Controls
                If TypeOf C Is FuelDataEntry Then
                    With CType(C, FuelDataEntry)
                        If .CheckBox1.Checked Then
                            ' Or does not short-circuit, so both dates are tested even when the
                            ' text is empty; a blank or partly filled date fails IsDate.
                            If .TextBoxText = "" Or Not IsDate(.MaskedTextBox1Text) Or Not IsDate(.MaskedTextBox2Text) Then
                                Button_Next.Enabled = False
                                REvent(False)
                            End If
                        End If
                    End With
                End If
            Next
        Next
        Dim Fuel_Consumption As TextBox

        Fuel_Consumption = GetFuelTextBox(FDataE.Name)

        ' With no matching box nothing is displayed and 0 is returned.
        If Not Fuel_Consumption Is Nothing Then

            ' Invalid data still writes a formatted 0 into the box, so an earlier total does not
            ' stay on screen.
            If FDataE.DataIsValid Then
                Separable_Energy = ActiveFile.Year_Energy(FDataE.TextBoxText, FDataE.MaskedTextBox1.Text, FDataE.MaskedTextBox2.Text)
            Else
                Separable_Energy = 0D
            End If

            Fuel_Consumption.Text = General.Format2D(Separable_Energy)

        Else
            Separable_Energy = 0D
        End If

        Return Separable_Energy

    End Function
    ''' <summary>
    ''' Sets the result box tied to FDataE to 0.00, and does nothing if no box matches the name.
    ''' </summary>
    Private Sub ClearAnnual(ByVal FDataE As FuelDataEntry)
        Dim Fuel_Consumption As TextBox

        Fuel_Consumption = GetFuelTextBox(FDataE.Name)

        If Not Fuel_Consumption Is Nothing Then

            Fuel_Consumption.Text = "0.00"
        End If
    End Sub
    Private Function GetFuelTextBox(ByVal FuelControlName As String) As TextBox
        'gets the fuel text box associated with the fuel data entry control
        Dim Temp_Suffix As String
        ' A 14-character name gives its last character as the suffix, so a name ending in 7 looks
        ' for TextBox_Separable_7. Any other length, shorter or longer, gives the last two
        ' characters, so a name ending in 12 looks for TextBox_Separable_12.
        If Len(FuelControlName.ToString) = 14 Then
            Temp_Suffix = Microsoft.VisualBasic.Right(FuelControlName.ToString, 1)
        Else
            Temp_Suffix = Microsoft.VisualBasic.Right(FuelControlName.ToString, 2)
        End If

        ' Panels are searched in order 1 to 5 and the first TextBox with the exact name wins;
        ' Nothing is returned if none matches, which the callers treat as having no result box.
        For Each C As Control In Me.TableLayoutPanel1.Controls
            If TypeOf C Is TextBox Then
                If C.Name = "TextBox_Separable_" & Temp_Suffix Then
                    Return C
                End If
            End If
        Next
        For Each C As Control In Me.TableLayoutPanel2.Controls
            If TypeOf C Is TextBox Then
                If C.Name = "TextBox_Separable_" & Temp_Suffix Then
                    Return C
                End If
            End If
        Next
        For Each C As Control In Me.TableLayoutPanel3.Controls
            If TypeOf C Is TextBox Then
                If C.Name = "TextBox_Separable_" & Temp_Suffix Then
                    Return C
                End If
            End If
        Next
        For Each C As Control In Me.TableLayoutPanel4.Controls
            If TypeOf C Is TextBox Then
                If C.Name = "TextBox_Separable_" & Temp_Suffix Then
                    Return C
                End If
            End If
        Next
        For Each C As Control In Me.TableLayoutPanel5.Controls
            If TypeOf C Is TextBox Then
                If C.Name = "TextBox_Separable_" & Temp_Suffix Then
                    Return C
                End If
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Takes the calendar pop-up's result for the masked text box it was opened from.
    ''' </summary>
    Private Sub CalPopUP_DateSelected(ByVal MTB As MaskedTextBox, ByVal StartDate As Date, _
                                        ByVal EndDate As Date, ByVal Cancelled As Boolean) Handles CalPopUP.DateSelected
        'Put selected date into the correct masked text box
        If Cancelled = True Then
            ' Cancelling hides the pop-up and leaves the box's current text unchanged.
            CalPopUP.Visible = False
            Exit Sub
        End If
        ' Cleared first so that a rejected date leaves the box empty rather than holding an old
        ' date.
        MTB.Text = ""
        ' Only the start date is checked: any start later than now is refused, and the pop-up
        ' stays open with the error shown so another date can be picked.
        If StartDate > Date.Now Then

            MDI.ErrorProvider1.SetError(CalPopUP, "Please enter the correct date.")
            Label11.ForeColor = Color.Red
            Label11.Text = "Please enter the correct date."
            Button_Next.Enabled = False
            REvent(False)
        Else
            ' In a .NET custom format the slashes are replaced by the current culture's date
            ' separator.
            MTB.Text = StartDate.ToString("dd/MM/yyyy")
            MDI.ErrorProvider1.SetError(CalPopUP, "")
            CalPopUP.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Whenever the form gets focus, recomputes the result box of every ticked entry in the five
    ''' entry group boxes. Each Calc_365 call also reruns its validation of all entries, so Next may
    ''' be disabled again here.
    ''' </summary>
    Private Sub decpg2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        For Each ctl As Control In GroupBox1.Controls
            If TypeOf ctl Is CustContLib.FuelDataEntry Then
                Dim FDE As FuelDataEntry = CType(ctl, FuelDataEntry)
                If FDE.CheckBox1.Checked Then Calc_365(FDE)
            End If
        Next
        For Each ctl As Control In GroupBox3.Controls
            If TypeOf ctl Is CustContLib.FuelDataEntry Then
                Dim FDE As FuelDataEntry = CType(ctl, FuelDataEntry)
                If FDE.CheckBox1.Checked Then Calc_365(FDE)
            End If
        Next
        For Each ctl As Control In GroupBox5.Controls
            If TypeOf ctl Is CustContLib.FuelDataEntry Then
                Dim FDE As FuelDataEntry = CType(ctl, FuelDataEntry)
                If FDE.CheckBox1.Checked Then Calc_365(FDE)
            End If
        Next
        For Each ctl As Control In GroupBox7.Controls
            If TypeOf ctl Is CustContLib.FuelDataEntry Then
                Dim FDE As FuelDataEntry = CType(ctl, FuelDataEntry)
                If FDE.CheckBox1.Checked Then Calc_365(FDE)
            End If
        Next
        For Each ctl As Control In GroupBox9.Controls
            If TypeOf ctl Is CustContLib.FuelDataEntry Then
                Dim FDE As FuelDataEntry = CType(ctl, FuelDataEntry)
                If FDE.CheckBox1.Checked Then Calc_365(FDE)
            End If
        Next
    End Sub
    ''' <summary>
    ''' For each area whose Benchmark_Separable flag, indexed 0 to 4, equals 1, empty result boxes
    ''' are set to 0 before the page is left. Index k covers boxes 12k+1 to 12k+12 in
    ''' TableLayoutPanel k+1, so index 2 covers TextBox_Separable_25 to TextBox_Separable_36 in
    ''' TableLayoutPanel3.
    ''' </summary>
    Private Sub Button_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        Dim i As Integer
        Dim c As Control
        If ActiveFile.Benchmark_Separable(0) = 1 Then
            ' For each index the whole panel is scanned to find the box by name, and an index with
            ' no such box is passed over.
            For i = 1 To 12
                For Each c In Me.TableLayoutPanel1.Controls
                    If TypeOf (c) Is TextBox Then
                        Dim txtbox As TextBox = CType(c, TextBox)
                        If txtbox.Name.ToString = "TextBox_Separable_" & i Then
                            If txtbox.Text = "" Then
                                ' The integer 0 is converted to the text "0"; boxes that already
                                ' hold text are left as they are.
                                txtbox.Text = 0
                            End If
                        End If
                    End If
                Next
            Next
        End If
        If ActiveFile.Benchmark_Separable(1) = 1 Then
            For i = 13 To 24
                For Each c In Me.TableLayoutPanel2.Controls
                    If TypeOf (c) Is TextBox Then
                        Dim txtbox As TextBox = CType(c, TextBox)
                        If txtbox.Name.ToString = "TextBox_Separable_" & i Then
                            If txtbox.Text = "" Then
                                txtbox.Text = 0
                            End If
                        End If
                    End If
                Next
            Next
        End If
        If ActiveFile.Benchmark_Separable(2) = 1 Then
            For i = 25 To 36
                For Each c In Me.TableLayoutPanel3.Controls
                    If TypeOf (c) Is TextBox Then
                        Dim txtbox As TextBox = CType(c, TextBox)
                        If txtbox.Name.ToString = "TextBox_Separable_" & i Then
                            If txtbox.Text = "" Then
                                txtbox.Text = 0
                            End If
                        End If
                    End If
                Next
            Next
        End If
        If ActiveFile.Benchmark_Separable(3) = 1 Then
            For i = 37 To 48
                For Each c In Me.TableLayoutPanel4.Controls
                    If TypeOf (c) Is TextBox Then
                        Dim txtbox As TextBox = CType(c, TextBox)
                        If txtbox.Name.ToString = "TextBox_Separable_" & i Then
                            If txtbox.Text = "" Then
                                txtbox.Text = 0
                            End If
                        End If
                    End If
                Next
            Next
        End If
        If ActiveFile.Benchmark_Separable(4) = 1 Then
            For i = 49 To 60
                For Each c In Me.TableLayoutPanel5.Controls
                    If TypeOf (c) Is TextBox Then
                        Dim txtbox As TextBox = CType(c, TextBox)
                        If txtbox.Name.ToString = "TextBox_Separable_" & i Then
                            If txtbox.Text = "" Then
                                txtbox.Text = 0
                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' The pop-up is hidden so it does not stay over the next page, then the page keyed E2i8 is
        ' shown.
        CalPopUP.Visible = False
        ORC_MDI_Pages.MDIChangePage("E2i8")

    End Sub

    ''' <summary>
    ''' ComboBoxN controls area N: its floor-area box TextBox_BN_SeparableArea, its stored area
    ''' ActiveFile.SpecialsFloorArea(N-1), and group boxes 2N-1 and 2N.
    ''' </summary>
    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, _
    ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged

        ' An open calendar pop-up is force-closed first, so it cannot write a date into an entry
        ' that the No branch below may reset.
        If CalPopUP IsNot Nothing Then If CalPopUP.Visible Then CalPopUP.ForceClosed()

        Dim CB As ComboBox = CType(sender, ComboBox)
        ' Any selection other than Yes, including no selection, takes the No branch.
        If CB.SelectedItem = "Yes" Then
            Label11.Text = "Enter the Special Area floor area."
            Select Case CB.Name
                Case "ComboBox1"
                    TextBox_B1_SeparableArea.Enabled = True
                    ' skip is not changed in this handler; while it is set, the REvent(False) call
                    ' is left out.
                    If Not skip Then REvent(False)
                    ' A stored area is copied back into the box and allows Next at once; without a
                    ' stored area Next is disabled.
                    If ActiveFile.SpecialsFloorArea(0) IsNot Nothing Then
                        TextBox_B1_SeparableArea.Text = ActiveFile.SpecialsFloorArea(0).Value
                        Button_Next.Enabled = True
                    Else
                        Button_Next.Enabled = False
                    End If
                Case "ComboBox2"
                    TextBox_B2_SeparableArea.Enabled = True
                    If Not skip Then REvent(False)
                    If ActiveFile.SpecialsFloorArea(1) IsNot Nothing Then
                        TextBox_B2_SeparableArea.Text = ActiveFile.SpecialsFloorArea(1).Value
                        Button_Next.Enabled = True
                    Else
                        Button_Next.Enabled = False
                    End If
                Case "ComboBox3"
                    TextBox_B3_SeparableArea.Enabled = True
                    If Not skip Then REvent(False)
                    If ActiveFile.SpecialsFloorArea(2) IsNot Nothing Then
                        TextBox_B3_SeparableArea.Text = ActiveFile.SpecialsFloorArea(2).Value
                        Button_Next.Enabled = True
                    Else
                        Button_Next.Enabled = False
                    End If
                Case "ComboBox4"
                    TextBox_B4_SeparableArea.Enabled = True
                    If Not skip Then REvent(False)
                    If ActiveFile.SpecialsFloorArea(3) IsNot Nothing Then
                        TextBox_B4_SeparableArea.Text = ActiveFile.SpecialsFloorArea(3).Value
                        Button_Next.Enabled = True
                    Else
                        Button_Next.Enabled = False
                    End If
                Case "ComboBox5"
                    TextBox_B5_SeparableArea.Enabled = True
                    If Not skip Then REvent(False)
                    If ActiveFile.SpecialsFloorArea(4) IsNot Nothing Then
                        TextBox_B5_SeparableArea.Text = ActiveFile.SpecialsFloorArea(4).Value
                        Button_Next.Enabled = True
                    Else
                        Button_Next.Enabled = False
                    End If
            End Select
        Else ' has selected no
            ' Choosing No clears and disables the area box, disables both group boxes of the area
            ' and resets each fuel entry in the first of them, so no entry data for that area
            ' remains.
            Select Case CB.Name
                Case "ComboBox1"
                    TextBox_B1_SeparableArea.Enabled = False
                    TextBox_B1_SeparableArea.Text = ""
                    GroupBox1.Enabled = False
                    For Each ctl As Control In GroupBox1.Controls
                        If TypeOf ctl Is CustContLib.FuelDataEntry Then ResetFDataE(CType(ctl, FuelDataEntry))
                    Next
                    GroupBox2.Enabled = False

                Case "ComboBox2"
                    TextBox_B2_SeparableArea.Enabled = False
                    TextBox_B2_SeparableArea.Text = ""
                    GroupBox3.Enabled = False
                    For Each ctl As Control In GroupBox3.Controls
                        If TypeOf ctl Is CustContLib.FuelDataEntry Then ResetFDataE(CType(ctl, FuelDataEntry))
                    Next
                    GroupBox4.Enabled = False
                Case "ComboBox3"
                    TextBox_B3_SeparableArea.Enabled = False
                    TextBox_B3_SeparableArea.Text = ""
                    GroupBox5.Enabled = False
                    For Each ctl As Control In GroupBox5.Controls
                        If TypeOf ctl Is CustContLib.FuelDataEntry Then ResetFDataE(CType(ctl, FuelDataEntry))
                    Next
                    GroupBox6.Enabled = False
                Case "ComboBox4"
                    TextBox_B4_SeparableArea.Enabled = False
                    TextBox_B4_SeparableArea.Text = ""
                    GroupBox7.Enabled = False
                    For Each ctl As Control In GroupBox7.Controls
                        If TypeOf ctl Is CustContLib.FuelDataEntry Then ResetFDataE(CType(ctl, FuelDataEntry))
                    Next
                    GroupBox8.Enabled = False
                Case "ComboBox5"
                    TextBox_B5_SeparableArea.Enabled = False
                    TextBox_B5_SeparableArea.Text = ""
                    GroupBox9.Enabled = False
                    For Each ctl As Control In GroupBox9.Controls
                        If TypeOf ctl Is CustContLib.FuelDataEntry Then ResetFDataE(CType(ctl, FuelDataEntry))
                    Next
                    GroupBox10.Enabled = False
            End Select
            ' Next is re-enabled only when none of the five boxes is set to Yes, so no area still
            ' needs data.
            If Not Array.Exists({ComboBox1, ComboBox2, ComboBox3, ComboBox4, ComboBox5}, Function(x) x.SelectedItem = "Yes") Then
                REvent(True)
                Button_Next.Enabled = True
            End If
            ' The prompt and any red date warning are cleared on every No choice, even when Next
            ' stays disabled because another area is still set to Yes.
            Label11.Text = ""
            Label11.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Returns an entry to its unticked, empty state. The tick box is cleared, the text and both
    ''' dates are emptied, the inputs and the combo box are disabled, the text box is greyed, and
    ''' the combo box is left with nothing selected.
    ''' </summary>
    Public Sub ResetFDataE(ByVal C As FuelDataEntry)
        With C
            .CheckBox1.Checked = False
            .TextBoxText = ""
            .MaskedTextBox1Text = ""
            .MaskedTextBox2Text = ""
            .TextBox1.Enabled = False
            .MaskedTextBox1.Enabled = False
            .MaskedTextBox2.Enabled = False
            .TextBox1.BackColor = SystemColors.Control
            .ComboBox1.Enabled = False
            .ComboBox1.SelectedIndex = -1
        End With

        Dim Temp_Suffix As String
        If Len(C.Name.ToString) = 14 Then
            Temp_Suffix = Microsoft.VisualBasic.Right(C.Name.ToString, 1)
        Else
            Temp_Suffix = Microsoft.VisualBasic.Right(C.Name.ToString, 2)
        End If

    End Sub
End Class
