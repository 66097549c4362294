' Lets the user enter CO2 factors for the "other" fuel, district heating and district cooling, and
' shows the resulting per-fuel CO2 figures for the active file. UpdateData copies the file's
' conversion factors into a private working list, decides from the recorded consumption which of
' the three inputs apply, and fills the boxes. Each edit then rounds the entry into that working
' list, re-runs the file's OSR and CO2 calculations, and redraws the results through CheckBoxes
' and dec9Update_Boxes. Validity is reported through the PageNowValid event, and only DataUpload
' copies the typed factors back into the file.
Imports CustContLib
Imports CustContLib.General

Public Class decpg9_CO2

#Region "Declarations +  code to handle validity passing events"

    ''' <summary>
    ''' Raised with a property name and whether the page is complete; Load subscribes the active
    ''' file's CheckForData to it.
    ''' </summary>
    Public Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)

    Private WhichControl As FuelDataEntry
    Private WhichBox As MaskedTextBox
    Private ChkBox As CheckBox

    Private newDS1 As New DataSet


    Private m_PageValid As Boolean = False

    ''' <summary>
    ''' Raises PageNowValid under the fixed key "CO2Factors" and records the same state in
    ''' m_PageValid, so the two always agree.
    ''' </summary>
    Private Sub REvent(ByVal complete As Boolean)
        RaiseEvent PageNowValid("CO2Factors", complete)
        m_PageValid = complete
    End Sub

#End Region

    ''' <summary>
    ''' Filters keystrokes for the three factor boxes through the shared numeric helper before any
    ''' text reaches the TextChanged handlers.
    ''' </summary>
    Private Sub numericTextboxKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_CO2factor_DistrictCooling.KeyPress, TextBox_CO2factor_DistrictHeating.KeyPress, TextBox_CO2factor_Other.KeyPress
        GeneralNumericTextboxKeyPress(sender, e, False, False)
    End Sub

    Public PFloorAreaUncdtd As Decimal = 0

    Public Sub decpg9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must be subscribed before UpdateData runs. UpdateData may set box text, which fires
        ' TextChanged and then CheckBoxes, and CheckBoxes raises PageNowValid to this handler.
        AddHandler Me.PageNowValid, AddressOf LoadModule.ActiveFile.CheckForData

        Label11.Text = ""
        Button_Next.Enabled = True

        UpdateData()
        ' The NumericTextbox wrappers are not kept in fields. They are created after UpdateData
        ' has already put the stored factors in the boxes.
        Dim utb As New NumericTextbox(TextBox_CO2factor_DistrictHeating, False, False)
        Dim utb2 As New NumericTextbox(TextBox_CO2factor_DistrictCooling, False, False)
        Dim utb3 As New NumericTextbox(TextBox_CO2factor_Other, False, False)
    End Sub

    ' temp factor variable to be used to recalculate without touching the real variable
    Dim TempFactors As New ORCFile.ListFuelData
    ''' <summary>
    ''' Set by UpdateData. Each flag is True when the file's consumption for that fuel is zero or
    ''' more, which means its factor box is enabled and must not be left empty.
    ''' </summary>
    Dim haveOther As Boolean
    Dim haveDH As Boolean
    Dim haveDC As Boolean


    Private Sub TextBox_CO2factor_Other_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_CO2factor_Other.TextChanged


        ' An empty box for an applicable fuel counts as a factor of zero and marks the page
        ' incomplete. Any other text is parsed and rounded to two places: 0.236 becomes 0.24, and
        ' a tie such as 0.125 goes to the even 0.12. Text that will not parse, including empty
        ' text for a fuel that does not apply, is swallowed and leaves the working factor and page
        ' state unchanged.
        If haveOther = True And (TextBox_CO2factor_Other.Text = "") Then
            ' This box edits slot 9 of the working list; the district heating and cooling handlers
            ' use slots 10 and 11.
            TempFactors(9) = 0
            CheckBoxes(False)
        Else
            Try
                Dim tmp As Decimal = Decimal.Round(CDec(TextBox_CO2factor_Other.Text), 2)
                TempFactors(9) = tmp
                CheckBoxes(True)
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub TextBox_CO2factor_DistrictHeating_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_CO2factor_DistrictHeating.TextChanged

        ' Applies the same empty, parse and round rule as the other-fuel handler, here to district
        ' heating.
        If haveDH = True And (TextBox_CO2factor_DistrictHeating.Text = "") Then
            TempFactors(10) = 0
            CheckBoxes(False)
        Else
            Try
                Dim tmp As Decimal = Decimal.Round(CDec(TextBox_CO2factor_DistrictHeating.Text), 2)
                TempFactors(10) = tmp
                CheckBoxes(True)
            Catch ex As Exception
                'do nothing
            End Try
        End If
    End Sub


    Private Sub TextBox_CO2factor_DistrictCooling_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_CO2factor_DistrictCooling.TextChanged

        If haveDC = True And (TextBox_CO2factor_DistrictCooling.Text = "") Then
            TempFactors(11) = Decimal.Zero
            CheckBoxes(False)
        Else
            Try
                Dim tmp As Decimal = Decimal.Round(CDec(TextBox_CO2factor_DistrictCooling.Text), 2)
                TempFactors(11) = tmp
                CheckBoxes(True)
            Catch ex As Exception
                'do nothing
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Decides page validity from the flag passed in plus a re-check of all three applicable boxes,
    ''' so an empty required box blocks Next even when another handler passes True. In either case
    ''' it then recalculates the file's OSR and relevant CO2 from the working factors and refreshes
    ''' the displayed figures.
    ''' </summary>
    Sub CheckBoxes(ByVal enable As Boolean)
        If enable = False Or (haveOther = True And TextBox_CO2factor_Other.Text = "") Or (haveDH = True And TextBox_CO2factor_DistrictHeating.Text = "") Or (haveDC = True And TextBox_CO2factor_DistrictCooling.Text = "") Then
            Button_Next.Enabled = False
            REvent(False)
        Else
            REvent(True)
            Button_Next.Enabled = True
        End If

        ActiveFile.Calc_OSR_365(TempFactors)
        ActiveFile.Calc_Relevant_365CO2(TempFactors)
        dec9Update_Boxes()
    End Sub

    ''' <summary>
    ''' A null result from RoundWithNullCheck shows as zero. Otherwise the rounded value goes
    ''' through Format2D to produce the final string.
    ''' </summary>
    Function RoundandFormat(ByVal d As Nullable(Of Decimal), ByVal dp As Integer) As String
        Dim r As Object = RoundWithNullCheck(d, dp)
        Dim t As Decimal = 0
        If Not r Is Nothing Then t = CDbl(r)
        Return Format2D(t)
    End Function

    Sub dec9Update_Boxes()

        ' The per-fuel CO2 values come straight from the file's Relevant365CO2 after the latest
        ' calculation; fuels set to Nothing display as zero.
        TextBox_Electric_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.GL1_Elec), 3)
        TextBox_NaturalGas_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.GL1_Gas), 3)
        TextBox_LPG_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.GL1_LPG), 3)
        TextBox_Biogas_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.GL1_Biogas), 3)
        TextBox_Oil_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.GL1_Oil), 3)
        TextBox_Coal_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.GL1_Coal), 3)
        TextBox_Anthracite_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.GL1_Anthracite), 3)
        TextBox_SmokelessFuel_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.GL1_Smokeless), 3)
        TextBox_Biomass_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.GL1_Biomass), 3)
        TextBox_Other_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.Other), 3)
        TextBox_DistrictHeating_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.DH), 3)
        TextBox_DistrictCooling_CO2.Text = RoundandFormat(ActiveFile.Relevant365CO2(einx.DC), 3)

        ' The second column groups OSR CO2 by fuel. e sums the two electric totals and e_gas holds
        ' the gas total. The main heating fuel's total is added to e or e_gas when it is
        ' electricity or gas; otherwise it goes to e_lpg, which then holds whichever other fuel
        ' heats the building.
        Dim e, e_gas, e_lpg As Decimal
        e = 0
        e_gas = 0
        e_lpg = 0
        If Not ActiveFile.TECO2OSR Is Nothing Then e += ActiveFile.TECO2OSR
        If Not ActiveFile.TCCO2OSR Is Nothing Then e += ActiveFile.TCCO2OSR

        If Not ActiveFile.TH_Gas_CO2OSR Is Nothing Then e_gas += ActiveFile.TH_Gas_CO2OSR
        If Not ActiveFile.TH_MHF_CO2OSR Is Nothing Then
            If ActiveFile.MainHeatingFuel = "Electricity" Then
                e += ActiveFile.TH_MHF_CO2OSR
            ElseIf ActiveFile.MainHeatingFuel = "Natural Gas" Then
                e_gas += ActiveFile.TH_MHF_CO2OSR
            Else
                e_lpg += ActiveFile.TH_MHF_CO2OSR
            End If
        End If

        ' Totals are divided by 1000 before display. For example, TECO2OSR 1500 plus TCCO2OSR 500
        ' shows 2 in the electric box.
        e /= 1000
        e_lpg /= 1000
        e_gas /= 1000
        TextBox_Electric_CO2_D.Text = RoundandFormat(e, 3)
        TextBox_NaturalGas_CO2_D.Text = RoundandFormat(e_gas, 3)
        ' Only the box that matches the main heating fuel receives e_lpg. Electricity and Natural
        ' Gas have no case here because their share is already in e or e_gas.
        Select Case ActiveFile.MainHeatingFuel
            Case "LPG"
                TextBox_LPG_CO2_D.Text = RoundandFormat(e_lpg, 3)
            Case "District Heating"
                TextBox_DistrictHeating_CO2_D.Text = RoundandFormat(e_lpg, 3)
            Case "Biogas"
                TextBox_Biogas_CO2_D.Text = RoundandFormat(e_lpg, 3)
            Case "Oil"
                TextBox_Oil_CO2_D.Text = RoundandFormat(e_lpg, 3)
            Case "Coal"
                TextBox_Coal_CO2_D.Text = RoundandFormat(e_lpg, 3)
            Case "Biomass"
                TextBox_Biomass_CO2_D.Text = RoundandFormat(e_lpg, 3)
            Case "Anthracite"
                TextBox_Anthracite_CO2_D.Text = RoundandFormat(e_lpg, 3)
            Case "Smokeless Fuel"
                TextBox_SmokelessFuel_CO2_D.Text = RoundandFormat(e_lpg, 3)
            Case "Other"
                TextBox_Other_CO2_D.Text = RoundandFormat(e_lpg, 3)
        End Select
    End Sub

    Private Sub Button_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        ORC_MDI_Pages.MDIChangePage("E2i10")
    End Sub


    ''' <summary>
    ''' Rebuilds the page from the active file, and the order matters. The working factors are
    ''' copied before the calculations use them, and the applicability flags are set before any box
    ''' text is assigned, because each assignment can fire a TextChanged handler that reads those
    ''' flags.
    ''' </summary>
    Public Overrides Sub UpdateData()
        Dim cf As ORCFile.SingleFuelData
        ' Save default factors
        For i As Integer = 0 To ActiveFile.ConversionFactors.Count - 1
            cf = ActiveFile.ConversionFactors.Item(i)
            ' Each factor is copied into a new SingleFuelData, so edits on this page change only
            ' TempFactors and leave the file's list alone until DataUpload.
            TempFactors.Add(New ORCFile.SingleFuelData(cf.id, cf.name, cf.value))
        Next
        ' Missing factors for the three user-entered fuels default to zero, so the calculations
        ' below have a value to use.
        If TempFactors(einx.Other) Is Nothing Then TempFactors(einx.Other) = Decimal.Zero
        If TempFactors(einx.DH) Is Nothing Then TempFactors(einx.DH) = Decimal.Zero
        If TempFactors(einx.DC) Is Nothing Then TempFactors(einx.DC) = Decimal.Zero

        If Not ActiveFile.OtherName Is Nothing Then
            lblOtherFactor.Text = ActiveFile.OtherName & ":"
            lblOther.Text = ActiveFile.OtherName
            lblOther_D.Text = ActiveFile.OtherName
        End If

        ActiveFile.Add_Energy()
        ActiveFile.Calc_OSR_365(TempFactors)


        ActiveFile.Calc_Relevant_365CO2(TempFactors)

        ' changeDefault becomes True when an applicable fuel has no stored factor; that box is
        ' left empty and Next stays disabled until the user fills it. A negative consumption marks
        ' a fuel as absent, while zero still counts as present.
        Dim changeDefault As Boolean = False
        'Start of Bug 2124 alter to allow/disallow for no OTHER fuels.
        If ActiveFile.FuelConsumption(einx.Other) >= 0 Then
            haveOther = True
        Else
            haveOther = False

        End If
        If ActiveFile.FuelConsumption(einx.DH) >= 0 Then
            haveDH = True
        Else
            haveDH = False
        End If
        If ActiveFile.FuelConsumption(einx.DC) >= 0 Then
            haveDC = True
        Else
            haveDC = False
        End If

        If haveOther Then
            If ActiveFile.ConversionFactors(einx.Other) IsNot Nothing Then
                TextBox_CO2factor_Other.Enabled = True
                ' Assigning Text fires the TextChanged handler, which updates TempFactors and
                ' recalculates.
                TextBox_CO2factor_Other.Text = ActiveFile.ConversionFactors(einx.Other)
                TextBox_CO2factor_Other.SelectedText = Nothing
            Else
                ' With no stored factor, this fuel's CO2 is held at zero until a value is typed.
                ActiveFile.Relevant365CO2(einx.Other) = Decimal.Zero
                changeDefault = True
                TextBox_CO2factor_Other.Enabled = True
            End If
        Else
            ' For an absent fuel the box is disabled and its CO2 is cleared to Nothing, which the
            ' display shows as zero.
            TextBox_CO2factor_Other.Enabled = False
            ActiveFile.Relevant365CO2(einx.Other) = Nothing
        End If
        If haveDH Then
            If ActiveFile.ConversionFactors(einx.DH) IsNot Nothing Then
                TextBox_CO2factor_DistrictHeating.Enabled = True
                TextBox_CO2factor_DistrictHeating.Text = ActiveFile.ConversionFactors(einx.DH)
                TextBox_CO2factor_DistrictHeating.SelectedText = Nothing
            Else
                ActiveFile.Relevant365CO2(einx.DH) = Decimal.Zero
                changeDefault = True
                TextBox_CO2factor_DistrictHeating.Enabled = True
            End If
        Else
            TextBox_CO2factor_DistrictHeating.Enabled = False
            ActiveFile.Relevant365CO2(einx.DH) = Nothing
        End If

        If haveDC Then
            If ActiveFile.ConversionFactors(einx.DC) IsNot Nothing Then
                TextBox_CO2factor_DistrictCooling.Enabled = True
                TextBox_CO2factor_DistrictCooling.Text = ActiveFile.ConversionFactors(einx.DC)
                TextBox_CO2factor_DistrictCooling.SelectedText = Nothing
            Else
                ActiveFile.Relevant365CO2(einx.DC) = Decimal.Zero
                changeDefault = True
                TextBox_CO2factor_DistrictCooling.Enabled = True
            End If
        Else
            TextBox_CO2factor_DistrictCooling.Enabled = False
            ActiveFile.Relevant365CO2(einx.DC) = Nothing
        End If

        ' This runs after all text assignments, so it overrides whatever the TextChanged handlers
        ' set for Next.
        Button_Next.Enabled = Not changeDefault
        dec9Update_Boxes()
    End Sub

    ''' <summary>
    ''' Writes the three box texts back to the file's conversion factors, storing Nothing for an
    ''' empty box. The raw text is stored, not the two-place value held in TempFactors. Always
    ''' returns False.
    ''' </summary>
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        If TextBox_CO2factor_Other.Text = "" Then
            ActiveFile.ConversionFactors(einx.Other) = Nothing
        Else
            ActiveFile.ConversionFactors(einx.Other) = TextBox_CO2factor_Other.Text
        End If

        If TextBox_CO2factor_DistrictHeating.Text = "" Then
            ActiveFile.ConversionFactors(einx.DH) = Nothing
        Else
            ActiveFile.ConversionFactors(einx.DH) = TextBox_CO2factor_DistrictHeating.Text
        End If

        If TextBox_CO2factor_DistrictCooling.Text = "" Then
            ActiveFile.ConversionFactors(einx.DC) = Nothing
        Else
            ActiveFile.ConversionFactors(einx.DC) = TextBox_CO2factor_DistrictCooling.Text
        End If

        Return False
    End Function

End Class
