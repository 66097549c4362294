Imports System.Xml

Partial Friend Class ORCFile
    ' This class holds a CSV file and its contents

#Region "SPECIALS"
#End Region

    ''' <summary>
    ''' Returns the degree days between two dates, prorating the first and last month by day count.
    ''' The end date is exclusive.
    ''' </summary>
    Public Function Find_LDD(AssessStartDate As String, AssessEndDate As String) As Single

        Dim DegreeDays As Single = 0
        Dim AreaCode As Integer
        ' Address(5) supplies the postcode that selects the degree-day region.
        AreaCode = PostCodeDefinition(Address(5))
        Dim Month_StartDate As Date = CDate(AssessStartDate)
        ' The end date is exclusive, so the last counted day is the day before it.
        Dim Month_EndDate As Date = CDate(AssessEndDate).AddDays(-1)
        Dim yy, mm, y As Integer
        Dim Thermal_StartMonth As Single
        Dim Thermal_EndMonth As Single
        Dim StartMonthDaysinMonth As Single
        Dim StartMonthTotalDays As Single
        Dim StartMonthPartionOfLDD As Single
        Dim StartMonthVariable As Single
        Dim EndMonthDaysinMonth As Single
        Dim EndMonthDayPartOfLDD As Single
        Dim EndMonthPartionOfLDD As Single
        Dim EndMonthVariable As Single
        Dim TotalMonths As Integer
        Dim AllMonths As Single = 0

        Dim CipDoc As XmlDocument = SV.CIPXMLDoc
        Dim CipNamespace As XmlNamespaceManager = SetupNameSpaces(CipDoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
        Dim PostCodeRegion As XmlNode = CipDoc.SelectSingleNode("//cip:DegreeDayRegion[@PostCodeArea='" & AreaCode & "']", CipNamespace)

        'The first month is the start month - (Number of Days in month - Start Day Number + 1)/ Number of Days in month - multiplied by the LDD value for that month

        'The End Month - the end day in the month divided by the number days in month * LDD
        'Get degree days for the start month
        Thermal_StartMonth = getNodeText("cip:Heating/cip:Year[@value='" & Month_StartDate.Year & "']/cip:Month[@value='" & Month_StartDate.Month & "']",
                                    PostCodeRegion, CipNamespace)
        StartMonthDaysinMonth = getDaysInMonth(Month_StartDate)
        ' The start day itself is counted. For 15 March: (31 - 15 + 1) / 31 = 17/31 of March's
        ' value.
        StartMonthTotalDays = StartMonthDaysinMonth - Month_StartDate.Day + 1
        StartMonthPartionOfLDD = StartMonthTotalDays / StartMonthDaysinMonth
        StartMonthVariable = Thermal_StartMonth * StartMonthPartionOfLDD

        'Get degree days for the end month
        Thermal_EndMonth = getNodeText("cip:Heating/cip:Year[@value='" & Month_EndDate.Year & "']/cip:Month[@value='" & Month_EndDate.Month & "']",
                                    PostCodeRegion, CipNamespace)
        EndMonthDaysinMonth = getDaysInMonth(Month_EndDate)
        ' With an exclusive end of 11 April, the last day is 10 April, giving 10/30 of April's
        ' value.
        EndMonthDayPartOfLDD = Month_EndDate.Day
        EndMonthPartionOfLDD = EndMonthDayPartOfLDD / EndMonthDaysinMonth
        EndMonthVariable = Thermal_EndMonth * EndMonthPartionOfLDD
        If Month_EndDate.Year = Month_StartDate.Year AndAlso Month_EndDate.Month = Month_StartDate.Month Then
            EndMonthVariable = Thermal_EndMonth * (Month_EndDate.Day - Month_StartDate.Day + 1) / EndMonthDaysinMonth
            StartMonthVariable = 0
        End If

        mm = Month_StartDate.Month
        yy = Month_StartDate.Year
        If Month_EndDate.Year = Month_StartDate.Year Then
            ' This counts only the whole months strictly between the start and end months. March
            ' to April gives 0.
            TotalMonths = Month_EndDate.Month - Month_StartDate.Month - 1
        ElseIf Month_EndDate.Year > Month_StartDate.Year Then
            ' For a later year, October 2022 to March 2023 gives 12 + 3 - 10 - 1 = 4 (November to
            ' February).
            TotalMonths = 12 + Month_EndDate.Month - Month_StartDate.Month - 1
        End If
        For y = 1 To TotalMonths
            ' The month is advanced before the lookup, so the start month is never counted twice.
            ' December rolls over to January of the next year.
            If mm = 12 Then
                mm = 1
                yy = yy + 1
            Else
                mm = mm + 1
            End If
            AllMonths = AllMonths + getNodeText("cip:Heating/cip:Year[@value='" & yy & "']/cip:Month[@value='" & mm & "']",
                                    PostCodeRegion, CipNamespace)
        Next
        DegreeDays = AllMonths + StartMonthVariable + EndMonthVariable
        Return DegreeDays
    End Function

    ' in the calc 1 sheet we adjust the fuel for the weather in relation to the degree days in the current year. This routine fixes this.
    'Synthesizes the main heating fuel energy by calculating the heating proportion of the energy (based on the prorated benchmark), and correcting this for the degree days at the current year and the new assessment year
    ' This is apart from the routine above which is used on the summer product transfer cells
    Public Function Main_Heating_Fuel_Year_Energy(MeasuredEnergy As String, MeasureStartDate As String, MeasureEndDate As String,
                AssessStartDate As String, AssessEndDate As String) As Decimal
        'Instead of degree days we now use LDD which is a figure per cip for harmonised degree days within the last 12 months - this would be a single number per month - and could be looked up at the cip when needed.
        'In accordance with the New.Degday sheet we won't need to use degree days for the year as LDD will be available.
        'However - there are some issues with this - particularly defining the LDD at the start and end of a year (e.g.. between measure start date and the 1st Jan, and between the 1st Jan and the measure end date).
        ' a further call to find the LDD on this date is required.
        Dim PostCode As Integer
        PostCode = PostCodeDefinition(Address(5))

        Dim Month_StartDate As Date = CDate(MeasureStartDate)
        Dim Month_EndDate As Date = CDate(MeasureEndDate)
        ' This is taken before the end date is moved back a day, so it is the plain
        ' end-minus-start day count.
        Dim numGapDays As Integer = (Month_EndDate - Month_StartDate).Days ' number of days between the start and end of the energy period
        Dim Month_original_StartDate As Date = CDate(AssessStartDate)
        Dim Month_original_EndDate As Date = CDate(AssessEndDate)
        ' Degree-day lookups treat the end date as exclusive, but numGapDays above does not.
        Month_EndDate = CDate(MeasureEndDate).AddDays(-1) 'removing 1 day from the end date 
        Month_original_EndDate = CDate(AssessEndDate).AddDays(-1)
        Dim n As Integer
        Dim y, m As Integer
        Dim LDD_StartMonth_New As String
        Dim Month_StartDaysinMonth_New As String
        Dim StartMonthTotalDays_New As String
        Dim StartMonthPartionOfLDD_New As String
        Dim StartMonthVariable_New As String
        Dim TotalEnergy_New As Decimal = 0
        Dim LDD_StartMonth_New_Original As String
        Dim Month_StartDaysinMonth_New_Original As String
        Dim StartMonthTotalDays_New_Original As String
        Dim StartMonthPartionOfLDD_New_Original As String
        Dim StartMonthVariable_New_Original As String
        Dim TotalEnergy_New_Original As Decimal = 0
        Dim TotalMonths_New As Integer

        Dim CipDoc As XmlDocument = SV.CIPXMLDoc
        Dim CipNamespace As XmlNamespaceManager = SetupNameSpaces(CipDoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
        Dim PostCodeRegion As XmlNode = CipDoc.SelectSingleNode("//cip:DegreeDayRegion[@PostCodeArea='" & PostCode & "']", CipNamespace)

        'Get degree days for the start month
        LDD_StartMonth_New = getNodeText("cip:Heating/cip:Year[@value='" & Month_StartDate.Year & "']/cip:Month[@value='" & Month_StartDate.Month & "']",
                                    PostCodeRegion, CipNamespace)
        Month_StartDaysinMonth_New = CStr(getDaysInMonth(Month_StartDate))
        StartMonthTotalDays_New = CStr(CDbl(Month_StartDaysinMonth_New) - Month_StartDate.Day + 1)
        StartMonthPartionOfLDD_New = CStr(CDbl(StartMonthTotalDays_New) / CDbl(Month_StartDaysinMonth_New))
        StartMonthVariable_New = CStr(CDbl(LDD_StartMonth_New) * CDbl(StartMonthPartionOfLDD_New))

        'Get degree days for the end month
        Dim LDD_EndMonth_New As String = getNodeText("cip:Heating/cip:Year[@value='" & Month_EndDate.Year & "']/cip:Month[@value='" & Month_EndDate.Month & "']",
                                    PostCodeRegion, CipNamespace)
        Dim Month_EndDaysinMonth_New As String = CStr(getDaysInMonth(Month_EndDate))
        Dim EndMonthDayPartOfLDD_New As String = CStr(Month_EndDate.Day)
        Dim EndMonthPartionOfLDD_New As String = CStr(CDbl(EndMonthDayPartOfLDD_New) / CDbl(Month_EndDaysinMonth_New))
        Dim EndMonthVariable_New As String = CStr(CDbl(LDD_EndMonth_New) * CDbl(EndMonthPartionOfLDD_New))
        If Month_EndDate.Year = Month_StartDate.Year AndAlso Month_EndDate.Month = Month_StartDate.Month Then
            EndMonthVariable_New = CStr(CDbl(LDD_EndMonth_New) * (Month_EndDate.Day - Month_StartDate.Day + 1) / CDbl(Month_EndDaysinMonth_New))
            StartMonthVariable_New = CStr(0)
        End If

        m = Month_StartDate.Month
        y = Month_StartDate.Year
        ' The measured period may span up to two calendar year boundaries.
        If Month_EndDate.Year = Month_StartDate.Year Then
            TotalMonths_New = Month_EndDate.Month - Month_StartDate.Month - 1
        ElseIf Month_EndDate.Year - Month_StartDate.Year = 1 Then
            TotalMonths_New = 12 + Month_EndDate.Month - Month_StartDate.Month - 1
        ElseIf Month_EndDate.Year - Month_StartDate.Year = 2 Then
            TotalMonths_New = 24 + Month_EndDate.Month - Month_StartDate.Month - 1
        End If
        For n = 1 To TotalMonths_New
            If m = 12 Then
                m = 1
                y = y + 1
            Else
                m = m + 1
            End If
            TotalEnergy_New = TotalEnergy_New + getNodeText("cip:Heating/cip:Year[@value='" & y & "']/cip:Month[@value='" & m & "']",
                                PostCodeRegion, CipNamespace)
        Next
        ' Degree days over the measured period, in the same form Find_LDD produces.
        TotalEnergy_New = TotalEnergy_New + StartMonthVariable_New + EndMonthVariable_New

        LDD_StartMonth_New_Original = getNodeText("cip:Heating/cip:Year[@value='" & Month_original_StartDate.Year & "']/cip:Month[@value='" & Month_original_StartDate.Month & "']",
                                    PostCodeRegion, CipNamespace)
        Month_StartDaysinMonth_New_Original = CStr(getDaysInMonth(Month_original_StartDate))
        StartMonthTotalDays_New_Original = CStr(CDbl(Month_StartDaysinMonth_New_Original) - Month_original_StartDate.Day + 1)
        StartMonthPartionOfLDD_New_Original = CStr(CDbl(StartMonthTotalDays_New_Original) / CDbl(Month_StartDaysinMonth_New_Original))
        StartMonthVariable_New_Original = CStr(CDbl(LDD_StartMonth_New_Original) * CDbl(StartMonthPartionOfLDD_New_Original))

        'Get degree days for the end month
        Dim LDD_EndMonth_New_Original As String = getNodeText("cip:Heating/cip:Year[@value='" & Month_original_EndDate.Year & "']/cip:Month[@value='" & Month_original_EndDate.Month & "']",
                                    PostCodeRegion, CipNamespace)
        Dim Month_EndDaysinMonth_New_Original As String = CStr(getDaysInMonth(Month_original_EndDate))
        Dim EndMonthDayPartOfLDD_New_Original As String = CStr(Month_original_EndDate.Day)
        Dim EndMonthPartionOfLDD_New_Original As String = CStr(CDbl(EndMonthDayPartOfLDD_New_Original) / CDbl(Month_EndDaysinMonth_New_Original))
        Dim EndMonthVariable_New_Original As String = CStr(CDbl(LDD_EndMonth_New_Original) * CDbl(EndMonthPartionOfLDD_New_Original))
        If Month_original_EndDate.Year = Month_original_StartDate.Year AndAlso Month_original_EndDate.Month = Month_original_StartDate.Month Then
            EndMonthVariable_New_Original = CStr(CDbl(LDD_EndMonth_New_Original) * (Month_original_EndDate.Day - Month_original_StartDate.Day + 1) / CDbl(Month_EndDaysinMonth_New_Original))
            StartMonthVariable_New_Original = CStr(0)
        End If

        m = Month_original_StartDate.Month
        y = Month_original_StartDate.Year
        ' The assessment period is handled like Find_LDD: any later end year is counted as 12 +
        ' month difference.
        If Month_original_EndDate.Year = Month_original_StartDate.Year Then
            TotalMonths_New = Month_original_EndDate.Month - Month_original_StartDate.Month - 1
        ElseIf Month_original_EndDate.Year > Month_original_StartDate.Year Then
            TotalMonths_New = 12 + Month_original_EndDate.Month - Month_original_StartDate.Month - 1
        End If
        For n = 1 To TotalMonths_New
            If m = 12 Then
                m = 1
                y = y + 1
            Else
                m = m + 1
            End If
            TotalEnergy_New_Original = TotalEnergy_New_Original + getNodeText("cip:Heating/cip:Year[@value='" & y & "']/cip:Month[@value='" & m & "']",
                            PostCodeRegion, CipNamespace)
        Next
        TotalEnergy_New_Original = TotalEnergy_New_Original + StartMonthVariable_New_Original + EndMonthVariable_New_Original
        ' select single node for benchmark where the nodetext for the name is equal to the main benchmark
        Dim PercentOfFossilThermalBenchmarkProRatedToIndex As Single = CSng(getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & MainBenchmark & "']/cip:PercentOfFossilThermalBenchmarkProRatedToIndex", CipDoc, CipNamespace))

        Try
            ' Example: 1000 kWh over 365 days, share 0.6, assessment degree days 1800 against
            ' measured 2000. This gives 400 + 0.6 × 1000 × 0.9 = 940.
            Return CDec(MeasuredEnergy * (1 - PercentOfFossilThermalBenchmarkProRatedToIndex) * 365 / numGapDays) + CDec(PercentOfFossilThermalBenchmarkProRatedToIndex * MeasuredEnergy * (TotalEnergy_New_Original / TotalEnergy_New))
        Catch ex As Exception
            Return Decimal.MaxValue
        End Try
    End Function

    ''' <summary>
    ''' Annualises a period total pro rata. For example, 1000 over 91 days gives 1000 × 365/91 ≈
    ''' 4011.
    ''' </summary>
    Public Function Year_Energy(TotalEnergy As String, StartDate As String, EndDate As String) As Decimal
        ' this takes a total energy and puts it into year format

        Dim date1 As Date = CDate(StartDate)
        Dim date2 As Date = CDate(EndDate)
        ' The end date is not made exclusive here. A period of exactly one year gives 365 and a
        ' factor of 1.
        Dim numGapDays As Integer = (date2 - date1).Days ' number of days between the start and end of the energy period
        Dim year_conv_fact, Energy_in_year As Decimal

        Energy_in_year = CDec(TotalEnergy)      ' this is the value to convert on a pro rata basis, if needed, from that in the period to that in the year

        year_conv_fact = 365.0 / CDec(numGapDays)
        ' Only a period shorter than 365 days can make the result larger than the input. The guard
        ' returns Decimal.MaxValue instead of overflowing.
        If year_conv_fact > 1 Then
            If Energy_in_year > Decimal.MaxValue / year_conv_fact Then Return Decimal.MaxValue
        End If

        Return Energy_in_year * year_conv_fact

    End Function

    ''' <summary>
    ''' Fills YearConsumption for all 12 fuel slots and YearThermalConsumption. Every fuel with a
    ''' consumption value must also have start and end dates.
    ''' </summary>
    Public Sub Calc365EnergyData()
        Dim i As Integer
        'Used only offline
        'this method sets up the YearConsumption table and adds the main_heating_fuel/electricity_if_metered
        ' remainder are just the synthesis via specials etc

        Dim Main_Fuel_ID As Integer
        Main_Fuel_ID = ConversionFactors.FindIDfromName(MainHeatingFuel)

        For i = 0 To 11         ' convert all of the data to annual figures
            ' Only the main heating fuel is weather-corrected. All other fuels are scaled by days
            ' alone.
            If i = Main_Fuel_ID Then      ' this is the main_heating_fuel data which needs to go through the Degree days thing
                If FuelConsumption(i).HasValue Then 'Main_Heating_Fuel has data
                    ' AssessmentStartDate and AssessmentEndDate must have values whenever the main
                    ' fuel has data.
                    YearConsumption(i) = Main_Heating_Fuel_Year_Energy(CStr(FuelConsumption(i).Value), CStr(FuelStartDate(i).Value), CStr(FuelEndDate(i).Value), CStr(AssessmentStartDate.Value), CStr(AssessmentEndDate.Value))
                Else
                    ' A fuel with no data contributes 0 rather than Nothing, so later sums stay
                    ' defined.
                    YearConsumption(i) = 0
                End If
            Else
                If FuelConsumption(i).HasValue Then 'Not Main_Heating_Fuel and has data
                    YearConsumption(i) = Year_Energy(CStr(FuelConsumption(i).Value), CStr(FuelStartDate(i).Value), CStr(FuelEndDate(i).Value))
                Else
                    YearConsumption(i) = 0
                End If
            End If
        Next
        If ThermalConsumption.HasValue Then
            ' Without a separate electric-heating meter, thermal consumption is derived from
            ' electricity times the category default. This overwrites ThermalConsumption on every
            ' call.
            If LoadModule.ActiveFile.ElectricHeatingMetered = False Then ' need to get the non-degree day corrected electrical heating consumption
                ThermalConsumption = Decimal.Round(FuelConsumption(0).Value * GetCatDefaultDDValue(True), 2)
            End If
            YearThermalConsumption = Year_Energy(CStr(ThermalConsumption.Value), CStr(ThermalStartDate.Value), CStr(ThermalEndDate.Value))
        Else
            YearThermalConsumption = 0
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds all yearly totals from the raw readings. Every total is reset first, so repeated
    ''' calls do not accumulate.
    ''' </summary>
    Public Sub Add_Energy()
        Dim n As Integer
        TotalSEDE = 0
        TotalSEDNE = 0
        Rel365Elec = 0
        Rel365NonElec = 0
        Total_kWh = 0

        ' The annualised electric specials (index 0) are fed into TotalSEDE, which is subtracted
        ' from the electricity total below.
        If Sp1Consumption(0).HasValue Then DecimalSafeAdd(TotalSEDE, Year_Energy(CStr(Sp1Consumption(0).Value), CStr(Sp1StartDate(0).Value), CStr(Sp1EndDate(0).Value)))
        If Sp2Consumption(0).HasValue Then DecimalSafeAdd(TotalSEDE, Year_Energy(CStr(Sp2Consumption(0).Value), CStr(Sp2StartDate(0).Value), CStr(Sp2EndDate(0).Value)))
        If Sp3Consumption(0).HasValue Then DecimalSafeAdd(TotalSEDE, Year_Energy(CStr(Sp3Consumption(0).Value), CStr(Sp3StartDate(0).Value), CStr(Sp3EndDate(0).Value)))
        If Sp4Consumption(0).HasValue Then DecimalSafeAdd(TotalSEDE, Year_Energy(CStr(Sp4Consumption(0).Value), CStr(Sp4StartDate(0).Value), CStr(Sp4EndDate(0).Value)))
        If Sp5Consumption(0).HasValue Then DecimalSafeAdd(TotalSEDE, Year_Energy(CStr(Sp5Consumption(0).Value), CStr(Sp5StartDate(0).Value), CStr(Sp5EndDate(0).Value)))

        ' The annualised non-electric specials, slots 1 to 11, are fed into TotalSEDNE.
        For n = 1 To 11
            If Sp1Consumption(n).HasValue Then DecimalSafeAdd(TotalSEDNE, Year_Energy(CStr(Sp1Consumption(n).Value), CStr(Sp1StartDate(n).Value), CStr(Sp1EndDate(n).Value)))
            If Sp2Consumption(n).HasValue Then DecimalSafeAdd(TotalSEDNE, Year_Energy(CStr(Sp2Consumption(n).Value), CStr(Sp2StartDate(n).Value), CStr(Sp2EndDate(n).Value)))
            If Sp3Consumption(n).HasValue Then DecimalSafeAdd(TotalSEDNE, Year_Energy(CStr(Sp3Consumption(n).Value), CStr(Sp3StartDate(n).Value), CStr(Sp3EndDate(n).Value)))
            If Sp4Consumption(n).HasValue Then DecimalSafeAdd(TotalSEDNE, Year_Energy(CStr(Sp4Consumption(n).Value), CStr(Sp4StartDate(n).Value), CStr(Sp4EndDate(n).Value)))
            If Sp5Consumption(n).HasValue Then DecimalSafeAdd(TotalSEDNE, Year_Energy(CStr(Sp5Consumption(n).Value), CStr(Sp5StartDate(n).Value), CStr(Sp5EndDate(n).Value)))
        Next

        '   Fuel consumption has underlying data and element 0 is electricity if Electric metering
        Calc365EnergyData()

        ' Add in the energy only if the underlying consumption data for the year periods have values. if no data has a value then nothing will be added.
        If FuelConsumption(0).HasValue Then
            Rel365Elec = YearConsumption(0)
            ' Relevant electricity is the yearly electricity less all electric specials.
            Rel365Elec = Rel365Elec - TotalSEDE
            Relevant365Energy(0) = Rel365Elec
            ' The gross electricity, not the net figure, goes into Total_kWh.
            DecimalSafeAdd(Total_kWh, YearConsumption(0).Value)
        Else
            Relevant365Energy(0) = 0
        End If

        For n = 1 To 11 'This loops through the rest of the fuel price tables in turn
            'If data doesn't exist in period = mismatch between date this isn't taken into account yet
            If FuelConsumption(n).HasValue Then 'Data for the year table exists
                ' Each non-electric fuel loses only its own specials, those at the same index.
                Relevant365Energy(n) = YearConsumption(n)
                ' pull the underlying specials year consumption out of the YEARCONSUMPTION value) 
                If Sp1Consumption(n).HasValue Then Relevant365Energy(n) -= (Year_Energy(CStr(Sp1Consumption(n).Value), CStr(Sp1StartDate(n).Value), CStr(Sp1EndDate(n).Value)))
                If Sp2Consumption(n).HasValue Then Relevant365Energy(n) -= (Year_Energy(CStr(Sp2Consumption(n).Value), CStr(Sp2StartDate(n).Value), CStr(Sp2EndDate(n).Value)))
                If Sp3Consumption(n).HasValue Then Relevant365Energy(n) -= (Year_Energy(CStr(Sp3Consumption(n).Value), CStr(Sp3StartDate(n).Value), CStr(Sp3EndDate(n).Value)))
                If Sp4Consumption(n).HasValue Then Relevant365Energy(n) -= (Year_Energy(CStr(Sp4Consumption(n).Value), CStr(Sp4StartDate(n).Value), CStr(Sp4EndDate(n).Value)))
                If Sp5Consumption(n).HasValue Then Relevant365Energy(n) -= (Year_Energy(CStr(Sp5Consumption(n).Value), CStr(Sp5StartDate(n).Value), CStr(Sp5EndDate(n).Value)))
                ' The net figure feeds Rel365NonElec, while Total_kWh takes the gross
                ' YearConsumption.
                DecimalSafeAdd(Rel365NonElec, (Relevant365Energy(n)).Value)
                DecimalSafeAdd(Total_kWh, YearConsumption(n).Value)
            Else
                Relevant365Energy(n) = 0
            End If
        Next
    End Sub

End Class
