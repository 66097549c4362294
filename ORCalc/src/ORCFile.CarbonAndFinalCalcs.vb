Imports System.Xml
Imports System.Xml.XPath
Imports VB = Microsoft.VisualBasic

Partial Friend Class ORCFile

    Public Sub Calc_Relevant_365CO2(ByVal TempFactors As ListFuelData)

        Relevant365TotalCO2 = 0
        Total_CO2 = 0

        'Calculate the CO2 conversion factors for the fuel entries
        For intLoop = 1 To 9
            If Not (Relevant365Energy(intLoop - 1) Is Nothing) Then
                ' Energy times factor over 1000. For example, 50000 × 0.2 / 1000 = 10.
                Relevant365CO2(intLoop - 1) = Relevant365Energy(intLoop - 1) * TempFactors(intLoop - 1) / 1000
                DecimalSafeAdd(Relevant365TotalCO2, Relevant365CO2(intLoop - 1))
            End If

            Total_Fuel_CO2(intLoop - 1) = YearConsumption(intLoop - 1) * TempFactors(intLoop - 1) / 1000
            DecimalSafeAdd(Total_CO2, Total_Fuel_CO2(intLoop - 1))
        Next intLoop

        'Calculate the CO2 conversion factors for holiday heating, if it exists
        If Not (Relevant365Energy(9) Is Nothing) Then Relevant365CO2(9) = Relevant365Energy(9) * TempFactors(9) / 1000
        If Not (Relevant365Energy(10) Is Nothing) Then Relevant365CO2(10) = Relevant365Energy(10) * TempFactors(10) / 1000
        If Not (Relevant365Energy(11) Is Nothing) Then Relevant365CO2(11) = Relevant365Energy(11) * TempFactors(11) / 1000

        If Not Relevant365Energy(9) Is Nothing Then Total_Fuel_CO2(9) = YearConsumption(9) * TempFactors(9) / 1000
        If Not Relevant365Energy(10) Is Nothing Then Total_Fuel_CO2(10) = YearConsumption(10) * TempFactors(10) / 1000
        If Not Relevant365Energy(11) Is Nothing Then Total_Fuel_CO2(11) = YearConsumption(11) * TempFactors(11) / 1000

        'Calculate the emissions due to holiday heating
        If Not ThermalConsumption Is Nothing Then ElectricThermalCO2 = YearThermalConsumption * TempFactors.FindValuefromName("Electricity") / 1000

        'Calculate the Totals for Total CO2 and Total 365 CO2
        Total_CO2 = Total_CO2 + Total_Fuel_CO2(9).GetValueOrDefault(0) + Total_Fuel_CO2(10).GetValueOrDefault(0) + Total_Fuel_CO2(11).GetValueOrDefault(0)
        ' Slots 9 to 11 are added after the loop. GetValueOrDefault(0) makes a missing slot count
        ' as zero instead of making the total Nothing.
        Relevant365TotalCO2 = Relevant365TotalCO2 + Relevant365CO2(9).GetValueOrDefault(0) + Relevant365CO2(10).GetValueOrDefault(0) + Relevant365CO2(11).GetValueOrDefault(0)

        'Populate the electricity and heating CO2 dataset with data.
        ElectricityCO2(0) = RoundWithNullCheck(Total_Fuel_CO2(0), 0)
        ' Slot 0 is reported as electricity, and everything else in the total is reported as
        ' heating.
        HeatingCO2(0) = RoundWithNullCheck(Total_CO2 - Total_Fuel_CO2(0), 0)
    End Sub


    Public Sub Calc_Composite_Benchmark(ByVal TUFA As Decimal)
        Dim tempbm(10) As String 'stores the found benchmark values
        Dim tempdd(3) As Decimal 'stores the calculated DD values CIBSE, BREXCo and BRExh
        Dim tempocc(3) As Decimal 'stores the calculated OCC values CIBSE, BREXCo and BRExh
        Dim maxE(-1), maxNE(-1), benchE(-1), benchNE(-1) As String ' stores the Benchmark values to be used in the calculations

        Bmark_Count()

        CompositeBenchmarkE = 0
        CompositeBenchmarkNE = 0
        CompositeBenchmark = 0

        Dim qualifiedName As String = "cip"
        Dim uri As String = "https://epbr.digital.communities.gov.uk/nondomestic/cip"
        Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(SV.CIPXMLDoc, qualifiedName, uri)
        Dim base As XmlNode = SV.CIPXMLDoc.SelectSingleNode("//cip:Benchmarks", nsmgr)

        For j As Integer = 1 To ActiveFile.Benchmark_count
            ' The arrays grow by one per benchmark so that index j - 1 stays aligned with
            ' Benchmarks and TotalEquivalent.
            ReDim Preserve maxNE(j - 1), benchNE(j - 1), maxE(j - 1), benchE(j - 1)

            ' All four hours values are looked up by the benchmark's Name.
            maxE(j - 1) = getNodeText("cip:Benchmark[cip:Name='" & ActiveFile.Benchmarks(j - 1) & "']/cip:MaximumAllowedHoursPerYear", base, nsmgr)
            benchE(j - 1) = getNodeText("cip:Benchmark[cip:Name='" & ActiveFile.Benchmarks(j - 1) & "']/cip:BenchmarkHoursPerYear", base, nsmgr)
            maxNE(j - 1) = getNodeText("cip:Benchmark[cip:Name='" & ActiveFile.Benchmarks(j - 1) & "']/cip:PercentageIncreaseInElectricityBenchmarkAtMaximumAllowed", base, nsmgr)
            benchNE(j - 1) = getNodeText("cip:Benchmark[cip:Name='" & ActiveFile.Benchmarks(j - 1) & "']/cip:PercentageIncreaseInFossilThermalBenchmarkAtMaximumAllowed", base, nsmgr)
        Next

        Dim intLoop As Integer?
        For intLoop = 0 To Benchmark_count - 1

            ' With no operating-hours change the degree-day benchmark is used directly. Otherwise
            ' Occ_Calcs adjusts it using the hours limits read above.
            If TotalEquivalent(intLoop) Is Nothing Then 'No change is required for this benchmark, so just add the detail

                tempbm = Find_Benchmarks(Benchmarks(intLoop))
                tempdd = Find_DD(tempbm(1), tempbm(9), tempbm(2), tempbm(10))
                ' Each benchmark is weighted by its own area. Elements 1, 2 and 3 hold the
                ' electric, non-electric and total figures, and element 0 is not used.
                DecimalSafeAdd(CompositeBenchmarkE, DecimalSafeMultiplyReturn(tempdd(1), BenchmarksTUFA(intLoop))) 'Add the benchmark to the electricity benchmark
                DecimalSafeAdd(CompositeBenchmarkNE, DecimalSafeMultiplyReturn(tempdd(2), BenchmarksTUFA(intLoop))) 'Add the benchmark to the gas benchmark
                DecimalSafeAdd(CompositeBenchmark, DecimalSafeMultiplyReturn(tempdd(3), BenchmarksTUFA(intLoop))) 'Add the benchmark

            Else 'a change has been requested for operating hours, so calculate the appropriate benchmark
                tempbm = Find_Benchmarks(Benchmarks(intLoop))
                tempdd = Find_DD(tempbm(1), tempbm(9), tempbm(2), tempbm(10)) 'Obtain DD values
                tempocc = Occ_Calcs(TotalEquivalent(intLoop), benchE(intLoop), maxE(intLoop), maxNE(intLoop), benchNE(intLoop), tempdd(1), tempdd(2))

                DecimalSafeAdd(CompositeBenchmarkE, DecimalSafeMultiplyReturn(tempocc(1), BenchmarksTUFA(intLoop))) 'Add the benchmark to the electricity benchmark
                DecimalSafeAdd(CompositeBenchmarkNE, DecimalSafeMultiplyReturn(tempocc(2), BenchmarksTUFA(intLoop))) 'Add the benchmark to the gas benchmark
                DecimalSafeAdd(CompositeBenchmark, DecimalSafeMultiplyReturn(tempocc(3), BenchmarksTUFA(intLoop))) 'Add the benchmark

            End If
        Next intLoop

        ' Turns the area-weighted sum into a weighted mean. For example, 100 over 600 and 200 over
        ' 400 with a TUFA of 1000 gives (60000 + 80000) / 1000 = 140. TUFA must be nonzero or the
        ' Decimal division throws.
        CompositeBenchmarkE = CompositeBenchmarkE / TUFA 'Calculate Electricity Benchmark
        CompositeBenchmarkNE = CompositeBenchmarkNE / TUFA 'Calculate Gas Benchmark
        CompositeBenchmark = CompositeBenchmark / TUFA 'Calculate Benchmark
    End Sub


    Public Sub FinalCalcs()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim Temp As Decimal = 0

        'Calculate the EEI for the building
        CalcTotalsForTT()

        MDI.IncreaseProgressBarValue(1)

        ' TUFA must be set before the composite benchmark, which divides by it.
        Calc_TUFA() 'Calculate the TUFA values (so we can pick up any headroom values)

        MDI.IncreaseProgressBarValue(1)
        Calc_Composite_Benchmark(TUFA) 'Calculate the composite benchmarks

        MDI.IncreaseProgressBarValue(1)

        ' SpecialsArea must be set before TADA is derived from it.
        Calc_SepArea() 'Calculate the area of the special areas in the building

        ' TADA is rounded to 2 decimals before it is used as the divisor for every per-area
        ' figure.
        TADA = RoundWithNullCheck(TUFA - SpecialsArea, 2)

        ' Emissions per unit of floor area, scaled by 1000. For example, 50 × 1000 / 500 = 100.
        Temp = Relevant365TotalCO2 * 1000 / TADA
        ' The rating is actual over benchmark as a percentage. For example, 100 / 80 gives 125.
        ' Convert.ToInt32 rounds halves to even, so 124.5 becomes 124.
        OpRating = Convert.ToInt32(100 * (Temp / CompositeBenchmark))

        'Op Rating Check
        If OpRating < 0 Then
            OpRating = 0
        End If


        EnergyRating(0) = OpRating

        ' Dividing by the electricity factor gives a benchmark on the same per-area basis as EED.
        DDOCCCorrectEED = CompositeBenchmarkE / ConversionFactors.FindValuefromName("Electricity")
        ' All non-electric use is compared against the Natural Gas factor.
        DDOCCCorrectNEED = CompositeBenchmarkNE / ConversionFactors.FindValuefromName("Natural Gas")

        EED = Rel365Elec / TADA

        ' A zero, negative or Nothing benchmark fails this test, so the rating becomes 0 instead
        ' of dividing.
        If DDOCCCorrectEED > 0 Then
            EER = Convert.ToInt32(100 * (EED / DDOCCCorrectEED))
        Else
            EER = 0
        End If

        NEED = Rel365NonElec / TADA

        If DDOCCCorrectNEED > 0 Then
            NEER = Convert.ToInt32(100 * (NEED / DDOCCCorrectNEED))
        Else
            NEER = 0
        End If

        TotalEnergy_Electricity = EED
        TotalEnergy_Thermal = NEED

        ' The import runs only after every rating has been calculated.
        If ARCheck = True Then
            BuildingInfoImport()
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
End Class
