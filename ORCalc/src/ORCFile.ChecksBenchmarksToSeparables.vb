Imports System.Xml
Imports System.Math
Partial Friend Class ORCFile

#Region "Instance Variables"

#End Region

#Region "Load from Cert Variables"

    'added in Release 1 File Tab
    'Added in Release 3 OTM tab
    'added in Release 2 (Benchmarks) tab
    'added for Release 3 (FloorAreas) tab
    'added for Release 3 (Occ) tab

    'added for Release 4 (Fueldata.aspx and FuelConsumption.aspx) page

    'NB Read only once used in Heating Fuel Dates page - must use Fuel.xml to get Main Heating Fuel ID

    'added in Release 5 Thermaldata.aspx page

    'added in Release 6


#End Region

#Region "ws function checks"

    ''' <summary>
    ''' Reads the first and last month of heating degree-day data held for region DDR. A DDR of zero
    ''' returns False without reading the CIP.
    ''' </summary>
    Public Function Get_DD_Dates(ByRef StartDate As Date, ByRef EndDate As Date, ByVal DDR As Integer) As Boolean
        Dim Data1Filled As Boolean = True
        Dim Res As Boolean = False
        If Not DDR = 0 Then
            Dim l_CIPXMLDoc As XmlDocument = SV.CIPXMLDoc
            Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(l_CIPXMLDoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
            ' The predicate keeps a year only when no later sibling year is equal or greater, so
            ' it picks the latest year. The ">=" form on the next line picks the earliest. Months
            ' are then searched only within that chosen year.
            Dim ddmaxy As String = getNodeText("//cip:DegreeDayRegion[@PostCodeArea='" & CStr(DDR) & "']/cip:Heating/cip:Year/@value[not(. <= ../following-sibling::cip:Year/@value)]", l_CIPXMLDoc, nsmgr)
            Dim ddminy As String = getNodeText("//cip:DegreeDayRegion[@PostCodeArea='" & CStr(DDR) & "']/cip:Heating/cip:Year/@value[not(. >= ../following-sibling::cip:Year/@value)]", l_CIPXMLDoc, nsmgr)
            Dim ddmaxm As String = getNodeText("//cip:DegreeDayRegion[@PostCodeArea='" & CStr(DDR) & "']/cip:Heating/cip:Year[@value='" & ddmaxy & "']/cip:Month/@value[not(. <= ../following-sibling::cip:Month/@value)]", l_CIPXMLDoc, nsmgr)
            Dim ddminm As String = getNodeText("//cip:DegreeDayRegion[@PostCodeArea='" & CStr(DDR) & "']/cip:Heating/cip:Year[@value='" & ddminy & "']/cip:Month/@value[not(. >= ../following-sibling::cip:Month/@value)]", l_CIPXMLDoc, nsmgr)
            Dim DateString As Object

            Try
                Try
#Disable Warning BC42016 ' Conversion from 'String' to 'Date' may introduce data loss
                    ' The "month/year" string is parsed with the current culture. A date is
                    ' written back only when IsDate accepts it.
                    DateString = ddmaxm & "/" & ddmaxy
#Enable Warning BC42016 ' Conversion from 'String' to 'Date' may introduce data loss
                    If Not IsNothing(DateString) Then
                        If IsDate(DateString) Then
                            EndDate = DateString
                            Res = True
                        End If
                    End If
                Catch ex As Exception

                End Try

                Try
#Disable Warning BC42016 ' Conversion from 'String' to 'Date' may introduce data loss
                    DateString = ddminm & "/" & ddminy
#Enable Warning BC42016 ' Conversion from 'String' to 'Date' may introduce data loss
                    If Not IsNothing(DateString) Then
                        If IsDate(DateString) Then
                            StartDate = DateString
                            ' Only the end date sets the result. A parsed start date leaves the
                            ' result as it was. A date that fails to parse leaves the caller's
                            ' value untouched.
                            Res = Res And Data1Filled
                        End If
                    End If
                Catch ex As Exception

                End Try
            Catch ex As Exception
                MessageBox.Show("File not found, load not complete, exiting", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Return Res
        Else
            Return Res
        End If
    End Function

    ''' <summary>
    ''' The first benchmark and the main benchmark must both be filled before the CIP is consulted.
    ''' The main benchmark must then be one of the first five slots, so Benchmarks needs at least
    ''' five entries.
    ''' </summary>
    Private Sub Check_Benchmarks()
        'checks main benchmark in benchmarks list and cip options
        m_Benchmarks = DataNotNothing(Benchmarks(0), MainBenchmark)
        If m_Benchmarks Then
            If Not CheckCIPForBenchmarksOK(False) Then
                m_Benchmarks = False
            End If
        End If
        If m_Benchmarks Then
            Dim Res As Boolean = False
            For I As Integer = 0 To 4
                If Benchmarks(I) = MainBenchmark Then
                    Res = True
                End If
            Next
            m_Benchmarks = Res
        End If
    End Sub

    ''' <summary>
    ''' With bCorrectBenchmark False, the first option not found under its benchmark stops the check
    ''' for that slot. With True, the user is asked for a replacement. The result stays False even
    ''' after a replacement is chosen.
    ''' </summary>
    Public Function CheckCIPForBenchmarksOK(ByVal bCorrectBenchmark As Boolean) As Boolean

        'Checks all the benchmark data in the xml bs stored in the file variables
        'optionally won't correct the file variables, just make sure all the data is consistent within the cip (similarly to the check function)
        'WORKED EXAMPLE
        '       the CIP has benchmarks in this order: Office  School, All, All, Restaurant
        '                                             All Offices, Primary, , Leisure, All Sports 
        '       the file has benchmarks Office, School, Restaurant, , 
        '                               All Offices::Primary, Leisure::All Sports

        Dim Res As Boolean = True
        Dim l_CIPXMLDoc As XmlDocument = SV.CIPXMLDoc
        Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(l_CIPXMLDoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
        Dim xmlnodelist As XmlNodeList = l_CIPXMLDoc.SelectNodes("//cip:Benchmark", nsmgr)
        Dim NBF As Integer ' number of benchmark names in file
        Dim bRenamed As Boolean

        For I = 0 To Me.Benchmarks.Length - 1
            If Benchmarks(I) IsNot Nothing AndAlso Benchmarks(I) <> "" Then 'non blank bench
                'First check that the correct nodes match for this benchmark name 
                'in this case if the benchmark name at node[i] is Office then this should return true Res = True
                'break on first mismatch, if this happens correct the benchmark if passed a Boolean to correct it 
                NBF = 1
                Dim NBNF(0) As String
                ' Splitting on a single ':' leaves an empty entry between the two colons. "All
                ' Offices::Primary" gives three parts with the middle one blank. Blank parts are
                ' skipped below and dropped again when the names are rebuilt.
                If BenchmarksNames(I).Contains("::") Then
                    'this list can be more than two
                    NBF = BenchmarksNames(I).Split(CChar(":")).Length
                    ReDim NBNF(NBF - 1)
                    NBNF = BenchmarksNames(I).Split(CChar(":"))
                Else
                    NBNF(0) = BenchmarksNames(I)
                End If
                bRenamed = False

                For J As Integer = 0 To NBF - 1
                    If NBNF(J) <> "" Then
                        If l_CIPXMLDoc.SelectNodes("//cip:Benchmarks/cip:Benchmark[cip:Name=""" & Benchmarks(I) & """]/cip:Options/cip:Option[.=""" & NBNF(J) & """]", nsmgr).Count < 1 Then
                            Res = False
                            If bCorrectBenchmark Then
                                Dim MB As New Missingbenchmark
                                MB.strMissingName = Benchmarks(I)
                                MB.strMissingOption = NBNF(J)
                                ' The dialog repeats only while the chosen category and option are
                                ' already used by some slot, this one included. Cancel leaves the
                                ' entry unchanged.
                                Do
                                    If MB.ShowDialog(MDI) = DialogResult.OK Then
                                        'check MB.strFoundName and MB.strFoundOption are not already in use 
                                        Dim InUse = False
                                        For IU = 0 To Benchmarks.Length - 1
                                            If Benchmarks(IU) = MB.strFoundName Then
                                                If Benchmarks(IU) IsNot Nothing AndAlso Benchmarks(IU) <> "" Then
                                                    Dim NBNFIU As String() = BenchmarksNames(IU).Split(CChar(":"))
                                                    For jj As Integer = 0 To NBNFIU.Length - 1
                                                        If NBNFIU(jj) = MB.strFoundOption Then
                                                            MessageBox.Show("You have selected a combination of Benchmark Category and Building Type that is already in use, please re-select or cancel", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                            InUse = True
                                                            Exit For
                                                        End If
                                                    Next jj
                                                End If
                                            End If
                                            If InUse Then
                                                Exit For
                                            End If
                                        Next
                                        If InUse Then
                                            Continue Do
                                        End If
                                        Benchmarks(I) = MB.strFoundName
                                        NBNF(J) = MB.strFoundOption ' is used for the renaming

                                        bRenamed = True
                                    End If
                                    Exit Do
                                Loop
                            Else
                                Exit For
                            End If
                        End If
                    End If
                Next

                'Deal with rename/change label code here also needs each benchmark name finding from the list of options but with the picky character rule deal with this in the user entry not the xml data swapping as required
                If bCorrectBenchmark And bRenamed Then
                    'now need to rename nodes from the first benchmark that matched to the one found 
                    Dim FirstIndex = 0
                    ' Finds the first non-blank part. The "::" list is rebuilt from there out of
                    ' non-blank parts only, so a replaced option keeps its position.
                    For i1 = 0 To NBF - 1
                        'order of FirstIndex
                        If NBNF(i1) <> "" Then
                            FirstIndex = i1
                            Exit For
                        End If
                    Next
                    'we know we have nodes to rename and we know where the cursor should be
                    If NBF > 1 Then
                        BenchmarksNames(I) = NBNF(FirstIndex)
                        For i1 = FirstIndex + 1 To NBF - 1
                            If NBNF(i1) <> "" Then
                                BenchmarksNames(I) &= "::" & NBNF(i1)
                            End If
                        Next
                    Else
                        BenchmarksNames(I) = NBNF(FirstIndex)
                    End If

                End If
            End If
        Next
        Return (Res)
    End Function

    Private Sub Check_FloorAreas()
        Bmark_Count()
        Dim I As Integer
        For I = 0 To Benchmark_count - 1
            Dim Metrics() As String = Find_Metrics(Benchmarks(I))
            Dim Valid = False
            ' The area metric must be one that Find_Metrics lists for that benchmark. The first
            ' failing slot stops the check.
            For j = 0 To Metrics.Length - 1
                If AreaMetric(I) = Metrics(j) Then Valid = True

            Next
            If Not Valid Then
                m_FloorAreas = False
                Exit For
            End If
            m_FloorAreas = DataNotNothing(BenchmarksFloorArea(I), BenchmarksTUFA(I), AreaMetric(I))
            If Not m_FloorAreas Then
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Previous rating n, held at PreviousOR index n-1, pairs with index n of EnergyRating and of
    ''' the CO2 arrays.
    ''' </summary>
    Private Sub Check_PastData()
        'checks second stage is filled if first stage filled. Validate data by going to page DataTest.xmlfunc
        If HavePrev1 Then
            'Check previous data values provided
            m_PastData = DataNotNothing(PreviousOR(0), EnergyRating(1), PreviousORMM(0), PreviousORYYYY(0), ElectricityCO2(1), HeatingCO2(1), RenewablesCO2(1))
        Else
            m_PastData = True
        End If
        ' The second previous rating is checked only when the first one passed.
        If HavePrev2 And m_PastData Then
            m_PastData = DataNotNothing(PreviousOR(1), EnergyRating(2), PreviousORMM(1), PreviousORYYYY(1), ElectricityCO2(2), HeatingCO2(2), RenewablesCO2(2))
        End If
        ' m_DDCorrect follows the past-data result.
        m_DDCorrect = m_PastData
    End Sub 'CheckPastData

    Private Sub Check_DDCorrect()
    End Sub

    ''' <summary>
    ''' With no benchmarks, m_OccCorrect is left as it was. Otherwise the last slot decides, unless
    ''' an earlier slot fails.
    ''' </summary>
    Private Sub Check_OccCorrect()
        Dim MaxHoursOccupancy() As String = Nothing
        Dim BenchmarkHoursOccupancy() As String = Nothing

        Bmark_Count()

        Dim xmlDoc As XmlDocument = SV.CIPXMLDoc

        Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(xmlDoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")

        Dim benchMarksList As XmlNode = xmlDoc.SelectSingleNode("//cip:Benchmarks", nsmgr)

        For i As Integer = 1 To Benchmark_count
            ReDim Preserve MaxHoursOccupancy(i - 1)
            ' Names come from LoadModule.ActiveFile, not this instance, and the hours are looked
            ' up in the CIP by that name.
            MaxHoursOccupancy(i - 1) = getNodeText("cip:Benchmark[cip:Name='" & LoadModule.ActiveFile.Benchmarks(i - 1) _
                & "']/cip:MaximumAllowedHoursPerYear", benchMarksList, nsmgr)
            ReDim Preserve BenchmarkHoursOccupancy(i - 1)
            BenchmarkHoursOccupancy(i - 1) = getNodeText("cip:Benchmark[cip:Name='" & LoadModule.ActiveFile.Benchmarks(i - 1) _
                & "']/cip:BenchmarkHoursPerYear", benchMarksList, nsmgr)
        Next
        For i As Integer = 0 To Benchmark_count - 1
            ' Extended occupancy must lie between the benchmark hours and the maximum allowed
            ' hours for that benchmark, both ends included. For example, 3000 with bounds 2000 and
            ' 4000 passes.
            If OccupancyLevel(i) = "Extended Occupancy" Then
                If TotalEquivalent(i) < BenchmarkHoursOccupancy(i) Or TotalEquivalent(i) > MaxHoursOccupancy(i) Then
                    m_OccCorrect = False
                    Exit For
                Else
                    m_OccCorrect = DataNotNothing(OccupancyLevel(i), TotalEquivalent(i))
                    If Not m_OccCorrect Then Exit For
                End If
            ElseIf OccupancyLevel(i) = "Standard Occupancy" Then
                m_OccCorrect = True
            ElseIf Not OccupancyLevel(i) = "Standard Occupancy" Then
                m_OccCorrect = False
                Exit For
            End If
        Next
    End Sub

    Private Sub Check_ElecHeat()
        'picks up when check at page load is carried out
        m_ElecHeat = False
        ' With Address(5) empty, the check stops here, leaving m_ElecHeat False and
        ' m_ElecHeatValidData True.
        m_ElecHeatValidData = True
        'thermal not used in Scotland and the address should already be filled
        If Not DataNotNothing(Address(5)) Or Address(5) = "" Then Exit Sub
        'Next test equivalent to Fuel = Electricity and "Electricity" is made up ORCID # for electricity
        If MainHeatingFuel = "Electricity" Then
            m_ElecHeat = DataNotNothing(FuelConsumption(0), FuelStartDate(0), FuelEndDate(0), ThermalConsumption, ThermalStartDate, ThermalEndDate)

            If m_ElecHeat Then
                ' Electricity for the main heating fuel over the assessment year must be at least
                ' the thermal energy over the same year.
                If Not Main_Heating_Fuel_Year_Energy(CStr(FuelConsumption(0)), CStr(FuelStartDate(0)), CStr(FuelEndDate(0)), AssessmentStartDate, AssessmentEndDate) >=
                    Main_Heating_Fuel_Year_Energy(CStr(ThermalConsumption), CStr(ThermalStartDate), CStr(ThermalEndDate), AssessmentStartDate, AssessmentEndDate) Then m_ElecHeat = False
            End If
            ' Without the thermal dates (page E2i5 not yet filled) there is no period to check.
            If Not DataNotNothing(ThermalStartDate, ThermalEndDate) Then Exit Sub

            Dim EndDate As Integer
            Dim StartDate As Integer
            Dim DateDiffMax As Integer

            EndDate = 31
            ' This is a day count, not a date: how far the period differs from 365 days. A 400-day
            ' period gives 35 and fails; a 340-day period gives 25 and passes. Each end must also
            ' lie within 31 days of the matching assessment date.
            StartDate = CInt(Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365.0R, ThermalStartDate.Value), ThermalEndDate.Value)))
            DateDiffMax = CInt(Max(Abs(DateDiff(DateInterval.Day, ThermalStartDate.Value, LoadModule.ActiveFile.AssessmentStartDate.Value)), Abs(DateDiff(DateInterval.Day, ThermalEndDate.Value, LoadModule.ActiveFile.AssessmentEndDate.Value))))
            If StartDate > EndDate Or DateDiffMax > 31 Then
                m_ElecHeatValidData = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Unless a failure stops the loop early, both flags keep the values set by the last filled
    ''' row.
    ''' </summary>
    Friend Sub Check_FuelConsumption()
        Dim StartDate As Integer
        Dim EndDate As Integer
        Dim DateDiffMax As Integer

        ' Indexes 0 to 11 are fuel IDs, which ConversionFactors maps to names compared with
        ' MainHeatingFuel. The main heating fuel must have a non-negative consumption.
        For I As Integer = 0 To 11
            If ConversionFactors.FindNamefromID(I) = MainHeatingFuel Then
                If FuelConsumption(I) Is Nothing OrElse FuelConsumption(I) < 0 Then
                    m_FuelConsumptionValidData = False
                    m_FuelConsumptionExists = False
                    Exit For
                Else
                    m_FuelConsumptionExists = DataNotNothing(FuelConsumption(I), FuelStartDate(I), FuelEndDate(I))
                End If

            End If
            ' Rows left wholly empty are skipped. A row with only some of consumption, start and
            ' end filled fails and ends the check.
            If Not DataIsNothing(FuelConsumption(I), FuelStartDate(I), FuelEndDate(I)) Then

                m_FuelConsumptionValidData = DataNotNothing(FuelConsumption(I), FuelStartDate(I), FuelEndDate(I))
                m_FuelConsumptionExists = DataNotNothing(FuelConsumption(I), FuelStartDate(I), FuelEndDate(I))
                If Not m_FuelConsumptionValidData Then
                    Exit Sub
                End If

                If FuelConsumption(I) < 0 Then
                    m_FuelConsumptionValidData = False
                    Exit For
                Else
                    EndDate = 31
                    ' Uses the same window as the thermal data. The length must be within 31 days
                    ' of a year, and both ends within 31 days of the assessment dates.
                    StartDate = CInt(Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365.0R, FuelStartDate(I).Value), FuelEndDate(I).Value)))
                    DateDiffMax = CInt(Max(Abs(DateDiff(DateInterval.Day, FuelStartDate(I).Value, LoadModule.ActiveFile.AssessmentStartDate.Value)), Abs(DateDiff(DateInterval.Day, FuelEndDate(I).Value, LoadModule.ActiveFile.AssessmentEndDate.Value))))
                    If I = 0 Then EndDate = 31
                    If StartDate > EndDate Or DateDiffMax > 31 Then
                        m_FuelConsumptionValidData = False
                        If Not m_FuelConsumptionValidData Then
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub Check_SepConsumption()
        'picks up when check at page load is carried out and some VB too

        'Check the other separable forms have been filled
        m_SepConsumption = DataNotNothing(Sp1Consumption, Sp2Consumption, _
                                          Sp3Consumption, Sp4Consumption, Sp5Consumption)
        ' An empty Address(5) fails the separable check outright.
        If Not DataNotNothing(Address(5)) Or Address(5) = "" Then
            m_SepConsumption = False
            Exit Sub
        End If
        ' Each separable use 1 to 5 must pass CheckCIPForSeparables, and the first failure stops.
        ' This result replaces the fill check above.
        For I As Integer = 1 To 5
            m_SepConsumption = CheckCIPForSeparables(I, True)
            If Not m_SepConsumption Then Exit For
        Next
        Dim MainHeatingFuelYearEnergy As Decimal
        Dim SepEnergyAdd As Decimal
        ' For each fuel, the separable uses booked against it may not exceed that fuel's year
        ' energy. The main heating fuel is measured over the assessment period. A fuel with no
        ' readings counts as zero, so any separable reading on it fails. For example, 1200 of
        ' separables against 1000 of fuel fails.
        For I As Integer = 0 To 11
            If DataNotNothing(FuelConsumption(I), FuelStartDate(I), FuelEndDate(I)) Then
                MainHeatingFuelYearEnergy = Year_Energy(CStr(FuelConsumption(I)), CStr(FuelStartDate(I)), CStr(FuelEndDate(I)))
                If ConversionFactors.FindNamefromID(I) = MainHeatingFuel Then
                    MainHeatingFuelYearEnergy = Main_Heating_Fuel_Year_Energy(CStr(FuelConsumption(I)), CStr(FuelStartDate(I)), CStr(FuelEndDate(I)), AssessmentStartDate, AssessmentEndDate)
                End If
            Else
                MainHeatingFuelYearEnergy = 0
            End If
            SepEnergyAdd = 0
            If DataNotNothing(Sp1Consumption(I), Sp1StartDate(I), Sp1EndDate(I)) Then
                DecimalSafeAdd(SepEnergyAdd, Year_Energy(CStr(Sp1Consumption(I)), CStr(Sp1StartDate(I)), CStr(Sp1EndDate(I))))
            End If
            If DataNotNothing(Sp2Consumption(I), Sp2StartDate(I), Sp2EndDate(I)) Then
                DecimalSafeAdd(SepEnergyAdd, Year_Energy(CStr(Sp2Consumption(I)), CStr(Sp2StartDate(I)), CStr(Sp2EndDate(I))))
            End If
            If DataNotNothing(Sp3Consumption(I), Sp3StartDate(I), Sp3EndDate(I)) Then
                DecimalSafeAdd(SepEnergyAdd, Year_Energy(CStr(Sp3Consumption(I)), CStr(Sp3StartDate(I)), CStr(Sp3EndDate(I))))
            End If
            If DataNotNothing(Sp4Consumption(I), Sp4StartDate(I), Sp4EndDate(I)) Then
                DecimalSafeAdd(SepEnergyAdd, Year_Energy(CStr(Sp4Consumption(I)), CStr(Sp4StartDate(I)), CStr(Sp4EndDate(I))))
            End If
            If DataNotNothing(Sp5Consumption(I), Sp5StartDate(I), Sp5EndDate(I)) Then
                DecimalSafeAdd(SepEnergyAdd, Year_Energy(CStr(Sp5Consumption(I)), CStr(Sp5StartDate(I)), CStr(Sp5EndDate(I))))
            End If
            If SepEnergyAdd > MainHeatingFuelYearEnergy Then
                m_SepConsumption = False
                Exit For
            End If
        Next


    End Sub

#End Region


End Class 'ORCFile
