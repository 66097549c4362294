''' <summary>
''' Checks that saving and reopening keeps what the pages enter. Filled sets every field of a DEC
''' and AR file and runs CheckForData. Values reads each field named in Names by reflection, plus
''' conversion factors 9 to 11, into name=value lines, with Show flattening arrays and nested arrays
''' to text. The first test compares those lines before saving and after Reopened. The second checks
''' that an Asset Rating only file keeps an empty consumption and that a header with no language
''' code reads as language 1.
''' </summary>
Public Class RoundTripTests
    ''' <summary>The fields the pages fill, compared before saving and after reopening.</summary>
    Private ReadOnly Names As String() = ("Status LanguageCode CertificateNumber EAName AccreditationSchemeName TradingAddress TradingName EAStatus " &
        "UPRN Address PropertyType Occupier Inspection Heritage INSInsurer INSPolicyNo INSEffective INSExpiry INSPILimit " &
        "IssueDate ValidUntil InspectionDate NominatedDate DECTransactionTypeNum DECRPDNum MainHeatingFuel DECStatus BuildingEnvironment " &
        "TUFA ElectricHeatingMetered ACSurvey AssessmentStartDate AssessmentEndDate AssessmentPeriodAlignment HVACSystem OtherHVACSystem " &
        "MainBenchmark BenchmarksNames Benchmarks AreaMetric BenchmarksFloorArea SpecialsFloorArea BenchmarksTUFA OccupancyLevel " &
        "FuelConsumption FuelEstimate FuelStartDate FuelEndDate Sp1Consumption Sp1Estimate Sp1StartDate Sp1EndDate " &
        "Sp2Consumption Sp2Estimate Sp2StartDate Sp2EndDate ThermalConsumption ThermalStartDate ThermalEndDate ThermalEstimate OtherName " &
        "UFAName UFAFloorArea TotalUFA PreviousOR PreviousORMM PreviousORYYYY PreviousAssetRating HavePrev1 HavePrev2 " &
        "EnergyRating ElectricityCO2 HeatingCO2 RenewablesCO2 RenewablesFuelThermal RenewablesElectrical " &
        "OSRName OSRStartDate OSREndDate OSRGeneration OSRType ARInspectionDate ARValidUntil ARIssueDate ARNominatedDate OSRUsed ARSpecialsArea " &
        "ServicesName ServicesQty SelectID LowCode LowRecs LowImpact MedCode MedRecs MedImpact HighCode HighRecs HighImpact ARRecs ARImpact").Split(" "c)

    ''' <summary>A DEC and AR file with every page filled, as the open file.</summary>
    Private Function Filled() As ORCFile
        Dim f = NewFile(True, True)
        ' Every dated reading uses these two dates, the 2023 year the assessment period spans.
        Dim y23 As Date = #1/1/2023#, e23 As Date = #12/31/2023#
        With f
            .Status = "entered" : .CertificateNumber = "EXAM000001" : .EAName = "Alex Assessor" : .AccreditationSchemeName = "Example Scheme"
            .TradingName = "Assessor Energy Ltd" : .TradingAddress = "1 High Street, London" : .EAStatus = "Registered"
            .InsuranceGiven = True : .INSInsurer = "Insurer Co" : .INSPolicyNo = "P-1" : .INSEffective = #1/1/2024# : .INSExpiry = #12/31/2024# : .INSPILimit = 1000000
            .Address = {"1 High St", "Floor 2", "Block A", "Estate", "London", "SW1A 1AA"}
            .UPRN = "UPRN-000000000001" : .Occupier = "Occupier Ltd" : .PropertyType = "GENERAL OFFICE"
            .DECTransactionTypeNum = 1 : .DECRPDNum = 2 : .BuildingEnvironment = "Heating and Natural Ventilation"
            .HVACSystem = "Other" : .OtherHVACSystem = "Chilled beams" : .MainHeatingFuel = "Electricity"
            ' NominatedDate, EnergyRating and the CO2 arrays each have three entries that line up
            ' by index.
            .IssueDate = #1/10/2024# : .ValidUntil = #1/9/2025# : .InspectionDate = #1/5/2024# : .NominatedDate = New Date?() {#1/10/2024#, #1/10/2023#, #1/10/2022#}
            .AssessmentStartDate = y23 : .AssessmentEndDate = e23 : .AssessmentPeriodAlignment = "End Of Main Heating Fuel Period" : .PreviousAssetRating = 60
            .MainBenchmark = "GENERAL OFFICE" : .Benchmarks = {"GENERAL OFFICE", "RESTAURANT", Nothing, Nothing, Nothing}
            .BenchmarksNames = {"Offices", "Restaurants", Nothing, Nothing, Nothing} : .OccupancyLevel = {"Standard Occupancy", "Extended Occupancy", Nothing, Nothing, Nothing}
            .AreaMetric = {"Gross internal floor area", "Gross internal floor area", Nothing, Nothing, Nothing}
            .BenchmarksFloorArea = New Decimal?() {1000, 200, Nothing, Nothing, Nothing} : .BenchmarksTUFA = New Decimal?() {1000, 200, Nothing, Nothing, Nothing}
            ' TUFA 1200 is the sum of the two benchmark TUFAs, 1000 + 200.
            .SpecialsFloorArea = New Decimal?() {50, 0, Nothing, Nothing, Nothing} : .TUFA = 1200
            ' Fuels 0, 1 and 9 to 11 get 1000 x (i + 1) + 0.5 and an estimate flag of i Mod 2: i =
            ' 9 gives 10000.5 and 1, and i = 10 gives 11000.5 and 0. The half checks that decimals
            ' survive.
            For Each i In {0, 1, 9, 10, 11}
                .FuelConsumption(i) = 1000 * (i + 1) + 0.5D : .FuelStartDate(i) = y23 : .FuelEndDate(i) = e23 : .FuelEstimate(i) = i Mod 2
            Next
            ' Factors 9 to 11 go with those fuels and are compared separately in Values, since
            ' ConversionFactors is not in Names.
            .ConversionFactors(9) = 0.3D : .ConversionFactors(10) = 0.2D : .ConversionFactors(11) = 0.1D : .OtherName = "Wood pellets"
            .Sp1Consumption(0) = 500 : .Sp1StartDate(0) = y23 : .Sp1EndDate(0) = e23 : .Sp1Estimate(0) = 1
            .Sp2Consumption(1) = 70 : .Sp2StartDate(1) = y23 : .Sp2EndDate(1) = e23
            .ElectricHeatingMetered = True : .ThermalConsumption = 2000 : .ThermalStartDate = y23 : .ThermalEndDate = e23 : .ThermalEstimate = 0
            ' Index 2 is left Nothing between filled entries, so the reopened array must keep
            ' holes in place; TotalUFA is 30 + 20 + 100.
            .UFAName = {"Store", "Plant room", Nothing, "Car park", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing}
            .UFAFloorArea = New Decimal?() {30, 20, Nothing, 100, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing} : .TotalUFA = 150
            .HavePrev1 = True : .HavePrev2 = True : .PreviousOR = New Integer?() {85, 90} : .PreviousORMM = New Integer?() {1, 1} : .PreviousORYYYY = New Integer?() {2023, 2022}
            .EnergyRating = New Decimal?() {80, 85, 90} : .ElectricityCO2 = New Decimal?() {40.5D, 41, 42} : .HeatingCO2 = New Decimal?() {20, 21, 22} : .RenewablesCO2 = New Decimal?() {1, 2, 3}
            .RenewablesFuelThermal = 12 : .RenewablesElectrical = 34
            .OSRName = {"Solar PV", "Ground source"} : .OSRStartDate = New Date?() {y23, y23} : .OSREndDate = New Date?() {e23, e23}
            .OSRGeneration = New Decimal?() {1500, 800} : .OSRType = New Integer?() {0, 3}
            .ACSurvey = {"Yes", "12.5", "10", "1"}
            ' ARIssueDate and ARNominatedDate are today's date, so the compared text changes from
            ' run to run but matches on both sides.
            .Inspection = "1" : .Heritage = "Yes" : .ARInspectionDate = #1/6/2024# : .ARValidUntil = #1/5/2031# : .ARIssueDate = Date.Today : .ARNominatedDate = Date.Today
            .OSRUsed = "Solar PV" : .ARSpecialsArea = "Server room" : .ServicesName = {"Electricity", "Natural Gas", "Oil"} : .ServicesQty = {"90000", "50000", "100"}
            ' SelectID is a jagged array; Show recurses into it.
            .SelectID = {New String() {"0001-000", "0001-001"}, New String() {"0002-000", "0002-003"}}
            .LowCode = {"R001"} : .LowRecs = {"Fit TRVs"} : .LowImpact = {"HIGH"} : .MedCode = {"R002"} : .MedRecs = {"Insulate pipes"} : .MedImpact = {"MEDIUM"}
            .HighCode = {"R003"} : .HighRecs = {"Replace boiler"} : .HighImpact = {"LOW"} : .ARRecs = {"Fit timers"} : .ARImpact = {"LOW"}
        End With
        ' CheckForData sets the page flags, such as p_ACSurvey, which is asserted before the round
        ' trip.
        f.CheckForData(Nothing, True)
        Return f
    End Function

    Private Function Values(ByVal f As ORCFile) As List(Of String)
        ' Each name must be a public field of ORCFile: GetField returns Nothing for a property or
        ' a misspelling, and GetValue on that throws.
        Dim l = Names.Select(Function(n) n & "=" & Show(GetType(ORCFile).GetField(n).GetValue(f))).ToList()
        For i = 9 To 11
            l.Add("ConversionFactors(" & i & ")=" & Show(f.ConversionFactors(i)))
        Next
        Return l
    End Function

    ''' <summary>
    ''' String is checked first because it is itself an IEnumerable of Char. Other enumerables
    ''' become bracketed lists built recursively, so {"Store", Nothing} reads [Store,Nothing] and
    ''' arrays compare by contents.
    ''' </summary>
    Private Function Show(ByVal v As Object) As String
        If v Is Nothing Then Return "Nothing"
        If TypeOf v Is String OrElse Not TypeOf v Is Collections.IEnumerable Then Return v.ToString()
        Return "[" & String.Join(",", DirectCast(v, Collections.IEnumerable).Cast(Of Object).Select(AddressOf Show)) & "]"
    End Function

    <Fact>
    Public Sub DecAndArFileSavedAndReopenedKeepsEveryField()
        Dim f = Filled()
        Assert.True(f.p_ACSurvey)
        ' Comparing lists of name=value lines lets a failure point at the field that changed.
        Assert.Equal(Values(f), Values(Reopened(Outputs.ORCType.Both)))
    End Sub

    <Fact>
    Public Sub AssetRatingOnlyDecKeepsItsEmptyConsumptionAndAHeaderWithoutLanguageCodeReads()
        Dim f = Filled()
        ' With status 2 and no consumption at index 0, the reopened file must keep Nothing rather
        ' than a zero.
        f.DECStatus = 2
        f.FuelConsumption(0) = Nothing
        Assert.Null(Reopened(Outputs.ORCType.Both).FuelConsumption(0))
        Dim doc As New XmlDocument
        ' An empty Report-Header, with the other arguments Nothing, must still read and leave
        ' LanguageCode at 1.
        doc.LoadXml("<Report><Report-Header/></Report>")
        f.XPathXML_Header(Nothing, doc.DocumentElement, Nothing, Nothing)
        Assert.Equal(1, f.LanguageCode)
    End Sub
End Class
