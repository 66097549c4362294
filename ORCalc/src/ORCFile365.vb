' Works out yearly renewable percentages and CO2 totals from the OSR entries, and yearly
' electricity, thermal and CO2 totals for five separable spaces. Calc_OSR_365 zeroes the shared
' OSR running totals and then calls Calc_A_OSR_365 once per entry. That routine adds into those
' totals by type and weights each energy value by a factor from TempFactors. The percentages and
' the CO2 figure are worked out only after every entry has been added. CalcTotalsForTT is
' separate: it fills the SeparableEnergy arrays from the Sp1 to Sp5 consumption arrays.
Partial Class ORCFile

    'SEPARABLE CALCS ONE CORRECT
    'CALC ONE CORRECT
    Public Sub Calc_OSR_365(ByVal TempFactors As ListFuelData)
        'function to calc OSR renewables percentages

        'if total output of OSR is positive
        'set ratomony% for electricity

        'if the OSR has a final output

        'REN elec = 100 X TEOSR/(Rel365Elec + TEOSR)
        RenewablesElectrical = 0 : RenewablesFuelThermal = 0 : RenewablesCO2(0) = 0
        ' With no OSR array the three results keep the zeros set just above.
        If Not OSRGeneration Is Nothing Then
            'heat content?

            TEOSR = 0 : THOSR = 0 : TCOSR = 0 : TECO2OSR = 0 : TH_MHF_CO2OSR = 0 : TH_Gas_CO2OSR = 0 : TCCO2OSR = 0
            For i As Integer = 0 To OSRGeneration.Length - 1
                Calc_A_OSR_365(i, TempFactors)
            Next
            ' This guard avoids dividing by zero. For example, Rel365Elec 900 and TEOSR 100 give
            ' 100 × 100 / 1000 = 10.00 percent.
            If Rel365Elec + TEOSR > 0 Then
                DecimalSafeAdd(RenewablesElectrical, RoundWithNullCheck(100 * (TEOSR / (Rel365Elec + TEOSR)), 2))
            End If
            If Rel365NonElec + THOSR + TCOSR > 0 Then
                ' Thermal and cooling OSR are pooled against non-electric use. The value is
                ' rounded to 1 place here and rounded again at the end, which has no further
                ' effect.
                DecimalSafeAdd(RenewablesFuelThermal, RoundWithNullCheck(100D * ((THOSR + TCOSR) / (Rel365NonElec + THOSR + TCOSR)), 1))
            End If
            ' The four CO2 parts are summed and divided by 1000.
            DecimalSafeAdd(RenewablesCO2(0), (TECO2OSR + TH_MHF_CO2OSR + TH_Gas_CO2OSR + TCCO2OSR) / 1000)
            RenewablesElectrical = RoundWithNullCheck(RenewablesElectrical, 1)
            RenewablesFuelThermal = RoundWithNullCheck(RenewablesFuelThermal, 1)
            ' Int drops the fraction, so 12.9 becomes 12.
            RenewablesCO2(0) = Int(RenewablesCO2(0))
        End If
    End Sub
    ''' <summary>
    ''' Each space uses slot 0 of its arrays for electricity and slots 1 to 11 for other fuels. The
    ''' same slot of ConversionFactors prices each one.
    ''' </summary>
    Public Sub CalcTotalsForTT()
        'calculates the totals for the TT option (separable only)
        For t As Integer = 0 To 4
            ' All five slots are cleared because the thermal loops only add. A space with no data
            ' then reads 0.
            SeparableEnergy_Electricity(t) = 0
            SeparableEnergy_Thermal(t) = 0
            SeparableEnergy_CO2(t) = 0
        Next
        'sp1
        Dim sp1value As Decimal
        If Sp1Consumption(0).HasValue Then
            sp1value = Year_Energy(Sp1Consumption(0), Sp1StartDate(0), Sp1EndDate(0))
            SeparableEnergy_Electricity(0) = sp1value
            ' This CO2 line assigns rather than adds, so it must run before the thermal loop
            ' below. For example, 5000 × 0.2 / 1000 = 1.
            SeparableEnergy_CO2(0) = (sp1value * ConversionFactors(0)) / 1000
        End If
        ' Each fuel with a value adds its yearly energy to the thermal total and its weighted CO2
        ' to the CO2 total.
        For i = 1 To 11
            If Sp1Consumption(i).HasValue Then
                sp1value = Year_Energy(Sp1Consumption(i), Sp1StartDate(i), Sp1EndDate(i))
                DecimalSafeAdd(SeparableEnergy_Thermal(0), sp1value)
                DecimalSafeAdd(SeparableEnergy_CO2(0), (sp1value * ConversionFactors(i)) / 1000)
            End If
        Next
        'sp2
        Dim sp2Value As Decimal
        If Sp2Consumption(0).HasValue Then
            sp2Value = Year_Energy(Sp2Consumption(0), Sp2StartDate(0), Sp2EndDate(0))
            SeparableEnergy_Electricity(1) = sp2Value
            SeparableEnergy_CO2(1) = (sp2Value * ConversionFactors(0)) / 1000

        End If
        For i = 1 To 11
            If Sp2Consumption(i).HasValue Then
                sp2Value = Year_Energy(Sp2Consumption(i), Sp2StartDate(i), Sp2EndDate(i))
                DecimalSafeAdd(SeparableEnergy_Thermal(1), sp2Value)
                DecimalSafeAdd(SeparableEnergy_CO2(1), (sp2Value * ConversionFactors(i)) / 1000)
            End If
        Next
        'sp3
        Dim sp3value As Decimal
        If Sp3Consumption(0).HasValue Then
            sp3value = Year_Energy(Sp3Consumption(0), Sp3StartDate(0), Sp3EndDate(0))
            SeparableEnergy_Electricity(2) = sp3value
            SeparableEnergy_CO2(2) = (sp3value * ConversionFactors(0)) / 1000
        End If
        For i = 1 To 11
            If Sp3Consumption(i).HasValue Then
                sp3value = Year_Energy(Sp3Consumption(i), Sp3StartDate(i), Sp3EndDate(i))
                DecimalSafeAdd(SeparableEnergy_Thermal(2), sp3value)
                DecimalSafeAdd(SeparableEnergy_CO2(2), (sp3value * ConversionFactors(i)) / 1000)
            End If
        Next
        'sp4
        Dim sp4value As Decimal
        If Sp4Consumption(0).HasValue Then
            sp4value = Year_Energy(Sp4Consumption(0), Sp4StartDate(0), Sp4EndDate(0))
            SeparableEnergy_Electricity(3) = sp4value
            SeparableEnergy_CO2(3) = (sp4value * ConversionFactors(0)) / 1000
        End If
        For i = 1 To 11
            If Sp4Consumption(i).HasValue Then
                sp4value = Year_Energy(Sp4Consumption(i), Sp4StartDate(i), Sp4EndDate(i))
                DecimalSafeAdd(SeparableEnergy_Thermal(3), sp4value)
                DecimalSafeAdd(SeparableEnergy_CO2(3), (sp4value * ConversionFactors(i)) / 1000)
            End If
        Next
        'sp5
        Dim sp5value As Decimal
        If Sp5Consumption(0).HasValue Then
            sp5value = Year_Energy(Sp5Consumption(0), Sp5StartDate(0), Sp5EndDate(0))
            SeparableEnergy_Electricity(4) = sp5value
            SeparableEnergy_CO2(4) = (sp5value * ConversionFactors(0)) / 1000
        End If
        For i = 1 To 11
            If Sp5Consumption(i).HasValue Then
                Dim sp5 As Decimal
                sp5 = Year_Energy(Sp5Consumption(i), Sp5StartDate(i), Sp5EndDate(i))
                DecimalSafeAdd(SeparableEnergy_Thermal(4), sp5)
                DecimalSafeAdd(SeparableEnergy_CO2(4), (sp5 * ConversionFactors(i)) / 1000)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Adds entry i's yearly energy from Year_Energy and its CO2 to the running totals that
    ''' Calc_OSR_365 zeroed beforehand.
    ''' </summary>
    Private Sub Calc_A_OSR_365(ByVal i As Integer, ByVal TempFactors As ListFuelData)
        Dim t As Decimal = 0
        t = Year_Energy(OSRGeneration(i), OSRStartDate(i), OSREndDate(i))
        ' Type 3 counts as gas only while MainHeatingFuel is "Electricity", and as main heating fuel
        ' (1) otherwise. The stored type is kept, so a later change of fuel prices it again.
        Dim osrT As Integer? = OSRType(i)
        ' A null or unmatched type fails every test below, so such an entry adds nothing.
        If osrT = 3 AndAlso MainHeatingFuel <> "Electricity" Then
            'choose between mainheating and gas
            osrT = 1
        End If
        If osrT = 0 Then 'electrical
            'Calc one correct
            TEOSR += t
            ' Electricity is weighted directly, with no divisor.
            TECO2OSR += t * TempFactors.FindValuefromName("Electricity")
        ElseIf osrT = 1 Then  'thermal (main heating fuel)
            'Calc one correct
            THOSR += t
            ' Dividing by 0.8 turns heat output into fuel input, so 80 becomes 100 before the
            ' factor is applied.
            TH_MHF_CO2OSR += t / (80 / 100) * TempFactors.FindValuefromName(MainHeatingFuel)
        ElseIf osrT = 3 Then 'thermal (gas)
            'calc one correct
            THOSR += t
            TH_Gas_CO2OSR += t / (80 / 100) * TempFactors.FindValuefromName("Natural Gas")
        ElseIf osrT = 2 Then  'cooling
            'calc one correct
            TCOSR += t
            ' Dividing by 2.25 turns cooling output into electricity input, so 225 becomes 100.
            TCCO2OSR += t / (225 / 100) * (TempFactors.FindValuefromName("Electricity"))

        End If
    End Sub
End Class
