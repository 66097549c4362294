' Holds everything recorded for one assessment file (insurance, address, benchmarks, fuel and
' special consumption, on-site renewables, advisory report records and carbon totals) and tracks
' whether each data section is complete. The constructor takes shared and GUI variables and seeds
' twelve fuel entries, taking the first nine conversion factors from the shared variables.
' CheckForData either runs every section check or clears the completeness flags and re-runs only
' the checks for sections that come before the one just edited, then raises CheckMyPropertiesNow
' so listeners can read the updated flags. Check_InitialInfo validates insurance, address,
' postcode and either the DEC or the non-DEC fields, and for DEC ends with a degree-day coverage
' test through CheckFileDD. OutputEnabled combines the confirmation flag with validity flags
' chosen by DECStatus and the main heating fuel.
Partial Friend Class ORCFile
    ''' <summary>
    ''' The instance created here is replaced in the constructor by the one passed in; ReadOnly only
    ''' stops reassignment after construction. Its SV_ConversionFactors supplies fuel entries 0 to
    ''' 8.
    ''' </summary>
    Public ReadOnly SV As New SharedVar
    ''' <summary>
    ''' Also replaced by the constructor argument.
    ''' </summary>
    Private GV As New GUIVar
    ''' <summary>
    ''' Selects which branch of Check_InitialInfo runs: the DEC checks when True, the trading and
    ''' UPRN checks when False.
    ''' </summary>
    Public DECCheck As Boolean = False
    Public ARCheck As Boolean = False

    'carbon-related fields
    Private CompositeBenchmarkE As Decimal?
    Private CompositeBenchmarkNE As Decimal?
    Public CompositeBenchmark As Decimal?
    Private count As Integer?                   'This variable counts the benchmarks
    Public Benchmark_count As Integer?
    Public TUFA As Decimal?
    Private SpecialsArea As Decimal?
    Public TADA As Decimal?
    Public InsuranceGiven As Boolean
    Public INSInsurer As String
    Public INSPolicyNo As String
    Public INSEffective As Date?
    Public INSExpiry As Date?
    Public INSPILimit As Decimal?


    Private Rel365Elec As Decimal? = Nothing
    Private Rel365NonElec As Decimal? = Nothing
    ''' <summary>
    ''' Twelve elements, indices 0 to 11, like the other (11) arrays below.
    ''' </summary>
    Public Relevant365CO2(11) As Decimal?
    Public Relevant365Energy(11) As Decimal?
    Public Relevant365TotalCO2 As Decimal? = Nothing
    Private EstimatedEnergyData As Integer? = 0
    Public DDOCCCorrectEED, DDOCCCorrectNEED As Decimal?
    Public EED As Decimal?
    Public EER As Integer?
    Public NEED As Decimal?
    Public NEER As Integer?
    Private TotalEnergy_Electricity, TotalEnergy_Thermal As Decimal?
    Public OpRating As Integer?
    Private ORColor As Drawing.Color    'not needed for carbon report
    ''' <summary>
    ''' Five elements each, indices 0 to 4.
    ''' </summary>
    Public SeparableEnergy_Electricity(4), SeparableEnergy_Thermal(4), SeparableEnergy_CO2(4) As Decimal?

    ' Variables to store the different parts of the EA's GUI, since these need 
    ' to be read from the Saved File
    Private RRN As String
    Public Status, CertificateNumber As String
    Public IssueDate, ValidUntil, InspectionDate As Date?
    Public PropertyRefResponse As Boolean = False            ' yes/no whether reference has been answered.
    Public InspectionDECResponse As Boolean = False            ' yes/no whether inspection has been answered.
    Public InspectionARResponse As Boolean = False            ' yes/no whether inspection has been answered.
    Public DECLoaded As Boolean = False ' yes/no if any existing DEC has been loaded in
    Public ARLoaded As Boolean = False ' yes/no if any existing AR has been loaded in
    Public LanguageCode As Integer = 1 'default to English
    Public EAName As String
    Public AccreditationSchemeName As String
    Public TradingAddress As String
    Public TradingName As String
    Public EAStatus As String
    Public LocationDescription As String
    Public UPRN As String
    ''' <summary>
    ''' Six lines. Check_InitialInfo needs at least one of indices 0 to 3 set, treats index 4 as a
    ''' required field and reads index 5 as the postcode.
    ''' </summary>
    Public Address(5) As String
    Public PropertyType As String
    Public Occupier As String
    Private AnnualEnergyUseFuelThermal, AnnualEnergyUseFuelElectrical As Decimal?
    Public RenewablesFuelThermal, RenewablesElectrical As Decimal?
    Private TypicalThermalUse, TypicalElectricalUse As Decimal?
    Public DECTransactionTypeNum, DECRPDNum As Integer?
    ''' <summary>
    ''' Index 0 must be set for the DEC initial information to count as complete.
    ''' </summary>
    Public NominatedDate(2) As Date?
    Public EnergyRating(2) As Decimal?
    Public ElectricityCO2(2), HeatingCO2(2), RenewablesCO2(2) As Decimal?
    Public MainHeatingFuel As String
    Private OtherFuelDescription As String
    Public BuildingEnvironment As String
    Private FloorArea As Decimal? 'Only needed for the carbon calculations
    Public AssessmentStartDate As Date?
    Public AssessmentEndDate As Date?
    Public BuildingCategory As String
    Public AssessmentPeriodAlignment As String
    ' Variables that need to be saved

    Public HVACSystem, OtherHVACSystem As String
    Public MainBenchmark As String
    Public BenchmarksNames(4), Benchmarks(4), AreaMetric(4) As String
    Public BenchmarksFloorArea(4), SpecialsFloorArea(4), BenchmarksTUFA(4) As Decimal?
    Public OccupancyLevel(4) As String
    Public TotalEquivalent(4) As Decimal?   ' Future benchmarks
    ''' <summary>
    ''' Indexed by fuel ID: Check_InitialInfo reads FuelStartDate and FuelEndDate at the ID that
    ''' ConversionFactors.FindIDfromName returns for MainHeatingFuel.
    ''' </summary>
    Public FuelConsumption(11) As Decimal?, FuelEstimate(11) As Integer ' These are the main fuel data
    Public FuelStartDate(11), FuelEndDate(11) As Date?
    Public Sp1Consumption(11) As Decimal?, Sp1Estimate(11) As Integer  ' These are special 1
    Public Sp1StartDate(11), Sp1EndDate(11) As Date?
    Public Sp2Consumption(11) As Decimal?, Sp2Estimate(11) As Integer  ' These are special 2
    Public Sp2StartDate(11), Sp2EndDate(11) As Date?
    Public Sp3Consumption(11) As Decimal?, Sp3Estimate(11) As Integer  ' These are special 3
    Public Sp3StartDate(11), Sp3EndDate(11) As Date?
    Public Sp4Consumption(11) As Decimal?, Sp4Estimate(11) As Integer  ' These are special 4
    Public Sp4StartDate(11), Sp4EndDate(11) As Date?
    Public Sp5Consumption(11) As Decimal?, Sp5Estimate(11) As Integer  ' These are special 5
    Public Sp5StartDate(11), Sp5EndDate(11) As Date?
    Public YearConsumption(11) As Decimal?  ' For  making the year from up to 5 fuels
    Public YearThermalConsumption, ThermalConsumption As Decimal?
    Public ThermalStartDate, ThermalEndDate As Date?
    Public ThermalEstimate As Integer?  ' Where consumption is estimated
    Public ElectricHeatingMetered As Boolean
    Public OtherName As String = "Other"

    Private TotalSpecialEnergy As Decimal?
    Public ConversionFactors As New ListFuelData
    Public UFAName(9) As String
    Public UFAFloorArea(9) As Decimal?
    Public TotalUFA As Decimal?
    Private PreviousCO2(1), PreviousLZC(1) As Decimal?
    ''' <summary>
    ''' PreviousAssetRating is the only value Check_InitialInfo requires in the DEC branch when
    ''' DECStatus is 2.
    ''' </summary>
    Public PreviousOR(1), PreviousORMM(1), PreviousORYYYY(1), PreviousORGrade(1), PreviousAssetRating As Integer?
    ''' <summary>
    ''' Declared without bounds, so these OSR arrays stay Nothing until sized elsewhere.
    ''' </summary>
    Public OSRGeneration() As Decimal?
    Public OSRStartDate(), OSREndDate() As Date?
    Public OSRName() As String
    Public OSRType() As Integer?
    Public ARPageNo As Integer? = 1
    Private SelectedQ(), SelectedA() As String
    Private tRecRef As String = Nothing
    Public ARRefReport As String
    ''' <summary>
    ''' A bound of -1 gives zero-length arrays rather than Nothing, so Length is 0 and loops over
    ''' them run no passes.
    ''' </summary>
    Public LowCode(-1), MedCode(-1), HighCode(-1), LowRecs(-1), MedRecs(-1), HighRecs(-1), ARRecs(-1), LowImpact(-1), MedImpact(-1), HighImpact(-1), ARImpact(-1) As String
    Public Inspection, Heritage As String
    Public ARIssueDate, ARNominatedDate, ARInspectionDate, ARValidUntil As Date?
    Public ARSpecialsArea As String
    Public OSRUsed As String
    Public ServicesName(2), ServicesQty(2) As String
    Private SurveyDate As String
    ''' <summary>
    ''' Starts as an empty jagged array, so it has no rows and its Length is 0 rather than it being
    ''' Nothing.
    ''' </summary>
    Public SelectID()() As String = New String(-1)() {}

    'carbon-related fields
    Private Temp_Image_Path As String
    Private ElectricThermalCO2 As Decimal? = 0
    Private Composite_DD_Dependency As Decimal? = 0
    Private BenchmarkCO2(5, 3) As Decimal?                       'first dimension is benchmarks, second dimension is benchmark Etotal, Ethermal,Eelec and CO2total
    Public Benchmark_Separable(5) As Integer?
    Public TEOSR As Decimal? = 0, THOSR As Decimal? = 0, TCOSR As Decimal? = 0
    Public Total_Fuel_CO2(11) As Decimal?
    Public Total_kWh As Decimal?
    Private Total_Electricity_CO2, Total_Heating_CO2 As Decimal?
    Public Total_CO2 As Decimal?
    Public ActivationCode As String = Nothing
    Public ActivationCodeEnabled As Boolean = False
    Public CountryAnalysis As String = Nothing
    Public CountryCode As String = Nothing
    Private SEDE(60), SEDNE(60), SEDT(60), TotalSEDE, TotalSEDNE As Decimal?   'SED driven by OSR. NB SEDE excludes electrical heating.  TotalSED excludes electricity - for all other derived variables.  TotalSEDE is here so the required DD sensitivity is flagged even where heating is by electricity.
    Public TECO2OSR, TH_MHF_CO2OSR, TH_Gas_CO2OSR, TCCO2OSR As Decimal?
    Public HavePrev1, HavePrev2 As Boolean
    Public ACSurvey(3) As String
    Public OutputEnabled_NinetyFiveStatement As Boolean = False
    ''' <summary>
    ''' A value of 2 makes OutputEnabled depend only on the ninety-five statement flag and makes
    ''' Check_InitialInfo require only PreviousAssetRating.
    ''' </summary>
    Public DECStatus As Integer? = 0
    Public HasChanged As Boolean = False
    Public SavedFilePath As String = Nothing
    Private OldToolName As String

    'Events for DEC
    Public Event CheckMyPropertiesNow As CheckMyPropertiesNowEventHandler
    ''' <summary>
    ''' Section completeness flags, set by the Check_ routines and cleared in CheckForData before a
    ''' partial recheck.
    ''' </summary>
    Private m_DataComplete, m_InitialInfo, m_Benchmarks, m_FloorAreas, m_PastData, _
         m_DDCorrect, m_OccCorrect, m_ElecHeatValidData, m_ElecHeat, m_FuelConsumptionValidData, m_FuelConsumptionExists, m_SepConsumption, m_OSRGeneration, m_CO2Factors, m_ACSurvey, _
         m_BuildingInfo, m_ARQuestion, m_ARSelect, m_ARCarbon As Boolean

    ''' <summary>
    ''' A DECStatus of Nothing compares to 2 as Nothing, which If treats as False, so it takes the
    ''' fuller check. Example: DECStatus 1 with MainHeatingFuel "Electricity" needs the statement
    ''' flag, p_ElecHeatValidData and p_FuelConsumptionValidData all True, while any other fuel
    ''' drops the electric heating term.
    ''' </summary>
    Public ReadOnly Property OutputEnabled() As Boolean
        Get

            If DECStatus = 2 Then
                Return OutputEnabled_NinetyFiveStatement
            Else
                If MainHeatingFuel = "Electricity" Then
                    Return OutputEnabled_NinetyFiveStatement And p_ElecHeatValidData And p_FuelConsumptionValidData

                Else
                    Return OutputEnabled_NinetyFiveStatement And p_FuelConsumptionValidData
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Entries are added in the order of FuelNames, so each entry's ID matches its list index. For
    ''' indices 0 to 8 (Electricity through Biomass) the new entry is replaced by the entry at the
    ''' same index in SV.SV_ConversionFactors, while Other, District Heating and District Cooling
    ''' keep the fresh entries with Nothing as their third argument.
    ''' </summary>
    Public Sub New(ByVal impSV As SharedVar, ByVal impGV As GUIVar)
        SV = impSV
        GV = impGV
        Dim FuelNames As String() = New String() {"Electricity", "Natural Gas", "LPG", "Biogas", "Oil", "Coal", "Anthracite", "Smokeless Fuel", "Biomass", "Other", "District Heating", "District Cooling"}
        For i As Integer = 0 To 11
            ConversionFactors.Add(New SingleFuelData(i, FuelNames(i), Nothing))
            If i < 9 Then ConversionFactors(i) = SV.SV_ConversionFactors(i)
        Next

    End Sub

    ''' <summary>
    ''' With complete True every check runs except Check_ARSelect. Otherwise all flags are reset and
    ''' only the checks for sections before prop in the fixed order run, so the edited section and
    ''' every later one stay False. Example: prop "PastData" reruns InitialInfo, Benchmarks and
    ''' FloorAreas, leaving m_PastData onward False; "InitialInfo" reruns nothing. Check_DDCorrect
    ''' runs only when complete is True, and an unlisted prop falls to Case Else.
    ''' </summary>
    Public Sub CheckForData(ByVal prop As String, ByVal complete As Boolean)

        If complete Then
            Check_InitialInfo()
            Check_Benchmarks()
            Check_FloorAreas()
            Check_PastData()
            Check_DDCorrect()
            Check_OccCorrect()
            Check_ElecHeat()
            Check_FuelConsumption()
            Check_SepConsumption()
            Check_OSRGeneration()
            Check_CO2Factors()
            Check_ACSurvey()
            Check_BuildingInfo()
            Check_ARQuestion()
            Check_ARCarbon()
        Else
            m_InitialInfo = False
            m_Benchmarks = False
            m_FloorAreas = False
            m_PastData = False
            m_DDCorrect = False
            m_OccCorrect = False
            m_ElecHeat = False
            m_FuelConsumptionValidData = False
            m_FuelConsumptionExists = False
            m_SepConsumption = False
            m_OSRGeneration = False
            m_CO2Factors = False
            m_ACSurvey = False
            m_BuildingInfo = False
            m_ARQuestion = False
            m_ARSelect = False
            m_ARCarbon = False
            Select Case prop
                Case "InitialInfo" 'User has just changed Initial Info
                Case "Benchmarks"
                    Check_InitialInfo()
                Case "FloorAreas"
                    Check_InitialInfo()
                    Check_Benchmarks()
                Case "PastData"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                Case "OccCorrect"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                Case "ElecHeat"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                    Check_OccCorrect()
                Case "FuelConsumption"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                    Check_OccCorrect()
                    Check_ElecHeat()
                Case "SepConsumption"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                    Check_OccCorrect()
                    Check_ElecHeat()
                    Check_FuelConsumption()
                Case "OSRGeneration"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                    Check_OccCorrect()
                    Check_ElecHeat()
                    Check_FuelConsumption()
                    Check_SepConsumption()
                Case "CO2Factors"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                    Check_OccCorrect()
                    Check_ElecHeat()
                    Check_FuelConsumption()
                    Check_SepConsumption()
                    Check_OSRGeneration()
                Case "ACSurvey"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                    Check_OccCorrect()
                    Check_ElecHeat()
                    Check_FuelConsumption()
                    Check_SepConsumption()
                    Check_OSRGeneration()
                    Check_CO2Factors()
                Case "BuildingInfo"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                    Check_OccCorrect()
                    Check_ElecHeat()
                    Check_FuelConsumption()
                    Check_SepConsumption()
                    Check_OSRGeneration()
                    Check_CO2Factors()
                    Check_ACSurvey()
                Case "ARQuestion"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                    Check_OccCorrect()
                    Check_ElecHeat()
                    Check_FuelConsumption()
                    Check_SepConsumption()
                    Check_OSRGeneration()
                    Check_CO2Factors()
                    Check_ACSurvey()
                    Check_BuildingInfo()
                Case "ARCarbon"
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                    Check_OccCorrect()
                    Check_ElecHeat()
                    Check_FuelConsumption()
                    Check_SepConsumption()
                    Check_OSRGeneration()
                    Check_CO2Factors()
                    Check_ACSurvey()
                    Check_BuildingInfo()
                    Check_ARQuestion()
                Case Else
                    Check_InitialInfo()
                    Check_Benchmarks()
                    Check_FloorAreas()
                    Check_PastData()
                    Check_OccCorrect()
                    Check_ElecHeat()
                    Check_FuelConsumption()
                    Check_SepConsumption()
                    Check_OSRGeneration()
                    Check_CO2Factors()
                    Check_ACSurvey()
                    Check_BuildingInfo()
                    Check_ARQuestion()
                    Check_ARCarbon()
              End Select

        End If

        ' Raised in both branches after the flags are updated, so handlers see the new values.
        RaiseEvent CheckMyPropertiesNow()
    End Sub

    'Functions to check for data completeness
#Region "CheckForData Functions"
    ''' <summary>
    ''' True when no argument is Nothing, and also for an empty argument list. A Decimal? or Date?
    ''' with no value boxes to Nothing and so fails, but an empty string passes, which is why
    ''' Check_InitialInfo also tests for "".
    ''' </summary>
    Private Function DataNotNothing(ByVal ParamArray var() As Object) As Boolean
        Dim a As Boolean = True
        For i As Integer = 0 To var.Length - 1
            If var(i) Is Nothing Then a = False
        Next
        Return a
    End Function

    ''' <summary>
    ''' True only when every argument is Nothing (also for an empty list). Callers negate it to
    ''' require at least one of the values to be set.
    ''' </summary>
    Private Function DataIsNothing(ByVal ParamArray var() As Object) As Boolean
        Dim a As Boolean = True
        For i As Integer = 0 To var.Length - 1
            If Not (var(i) Is Nothing) Then a = False
        Next
        Return a
    End Function

    ''' <summary>
    ''' Builds m_InitialInfo step by step, and each later step only runs or keeps its result while
    ''' the flag is still True.
    ''' </summary>
    Private Sub Check_InitialInfo()
        If InsuranceGiven Then
            m_InitialInfo = DataNotNothing(INSInsurer, INSPolicyNo, INSEffective, INSExpiry, INSPILimit)
            ' In VB, a string that is Nothing also equals "", so this catches both unset and blank
            ' insurer or policy values.
            If INSInsurer = "" Or INSPolicyNo = "" Then m_InitialInfo = False
            If m_InitialInfo Then m_InitialInfo = Not DataIsNothing(Address(0), Address(1), Address(2), Address(3))
        Else
            m_InitialInfo = Not DataIsNothing(Address(0), Address(1), Address(2), Address(3))
        End If

        'Check the post code is valid for nations and English regions in the CIP
        Dim tPC As String
        Dim tLoc As Integer
        If m_InitialInfo Then
            ' Address(5) is the postcode and must be present, match the pattern and map to a
            ' nonzero location.
            If Address(5) IsNot Nothing Then
                tPC = Address(5).ToUpper
                ' Spaces are removed and letters upper-cased before matching. Example: "ab12 3cd"
                ' becomes "AB123CD", which matches as AB, 1, 2, 3, CD. IsMatch is not anchored, so
                ' the pattern only has to occur somewhere in the string.
                If tPC.Contains(" ") Then tPC = Replace(tPC, " ", "")
                If System.Text.RegularExpressions.Regex.IsMatch(tPC, "[A-Z]{1,2}[0-9R][0-9A-Z]?[0-9][A-Z]{2}") Then
                    Try
                        ' PostCodeDefinition receives Address(5) with spaces removed but in its
                        ' original case. A result of 0 or any exception fails the section.
                        tLoc = PostCodeDefinition(Replace(Address(5), " ", ""))
                        If tLoc = 0 Then m_InitialInfo = False
                    Catch ex As Exception
                        m_InitialInfo = False
                    End Try
                Else
                    m_InitialInfo = False
                End If

            Else
                m_InitialInfo = False
            End If
        Else
            m_InitialInfo = False
        End If

        If DECCheck Then
            ' DEC-specific fields. Address(4) is required here as well as in the non-DEC branch.
            If m_InitialInfo Then m_InitialInfo = DataNotNothing(DECRPDNum, Address(4), DECTransactionTypeNum, BuildingEnvironment, HVACSystem)

            If m_InitialInfo Then
                ' Both values are known to be set at this point, so a zero or negative code is
                ' what fails.
                If (DECRPDNum <= 0) Or (DECTransactionTypeNum <= 0) Then m_InitialInfo = False
            End If

            If m_InitialInfo Then
                ' Choosing "Other" makes the free-text OtherHVACSystem mandatory.
                If HVACSystem = "Other" Then
                    m_InitialInfo = DataNotNothing(OtherHVACSystem) 'These two variables can't be Nothing if "Other" was chosen
                End If
            End If

            Dim fNum As Integer = ConversionFactors.FindIDfromName(MainHeatingFuel)
            ' The dates are read at the main heating fuel's ID, so that fuel must have both a
            ' start and an end date. The assessment dates are checked here, before CheckFileDD
            ' reads their Value.
            If m_InitialInfo Then m_InitialInfo = DataNotNothing(MainHeatingFuel, FuelStartDate(fNum), FuelEndDate(fNum), NominatedDate(0), AssessmentStartDate, AssessmentEndDate, InspectionDate)

            If m_InitialInfo Then
                ' if the EA wishes to continue with the old rating then skip the full check
                If DECStatus = 2 Then
                    ' Keeping the previous rating replaces the degree-day check with a single
                    ' required value.
                    m_InitialInfo = DataNotNothing(PreviousAssetRating)
                Else
                    Dim DDStartDate, DDEndDate As Date
                    ' Here PostCodeDefinition gets Address(5) with its spaces intact, and
                    ' CheckFileDD then tests the dates left in DDStartDate and DDEndDate after
                    ' Get_DD_Dates.
                    Dim pcd As Integer = PostCodeDefinition(Address(5))
                    Get_DD_Dates(DDStartDate, DDEndDate, pcd)
                    ' silent is True, so a failed coverage check only clears the flag and shows no
                    ' message box.
                    m_InitialInfo = CheckFileDD(DDStartDate, DDEndDate, True)
                End If
            End If
        Else
            ' The non-DEC path needs trading details, accreditation scheme, Address(4), UPRN and
            ' building environment instead of the DEC fields.
            If m_InitialInfo Then m_InitialInfo = DataNotNothing(TradingName, TradingAddress, AccreditationSchemeName, Address(4), UPRN, BuildingEnvironment)
            If m_InitialInfo Then
                ' If DECRPDNum is Nothing, the comparison yields Nothing and If treats it as
                ' False, so only a set value of zero or less fails here.
                If DECRPDNum <= 0 Then m_InitialInfo = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' AssessmentStartDate and AssessmentEndDate must both have values, since .Value is read
    ''' without a check. Only years and months are compared, so days inside the first or last month
    ''' never matter. Example: degree-day data from January 2010 to December 2020 with an assessment
    ''' from March 2019 to February 2020 gives True, while an end in January 2021 fails InPeriod2.
    ''' </summary>
    Public Function CheckFileDD(ByVal DDStartDate As Date, ByVal DDEndDate As Date, ByVal silent As Boolean) As Boolean
        'This checks DD data coverage from CIP
        Dim InPeriod1, InPeriod2 As Boolean
        InPeriod1 = False
        InPeriod2 = False
        ' Assigning to the function name sets the return value, and the assignment at the end
        ' overrides it.
        CheckFileDD = False

        ' A later start year passes outright. Within the same year the start month must be on or
        ' after the first degree-day month.
        If AssessmentStartDate.Value.Year > DDStartDate.Year Then
            InPeriod1 = True
        ElseIf (AssessmentStartDate.Value.Year = DDStartDate.Year And AssessmentStartDate.Value.Month >= DDStartDate.Month) Then
            InPeriod1 = True
        End If

        ' Mirrors the start test: an earlier end year passes, and within the same year the end
        ' month must not be after the last degree-day month.
        If AssessmentEndDate.Value.Year < DDEndDate.Year Then
            InPeriod2 = True
        ElseIf (AssessmentEndDate.Value.Year = DDEndDate.Year And AssessmentEndDate.Value.Month <= DDEndDate.Month) Then
            InPeriod2 = True
        End If

        If Not silent Then
            ' When both ends fall outside the data, only the end-month message appears, because it
            ' is tested first.
            If Not InPeriod2 Then
                MsgBox("No Degree Day Data available on the CIP for the Assessment end month." & vbLf & "Please update your CIP or wait until the next CIP release.", MsgBoxStyle.Critical, "Data Exception")
            ElseIf Not InPeriod1 Then
                MsgBox("No Degree Day Data available on the CIP for the Assessment start month." & vbLf & "Please select an assessment period within the CIP period.", MsgBoxStyle.Critical, "Data Exception")
            End If
        End If

        CheckFileDD = InPeriod1 And InPeriod2
    End Function
#End Region

End Class
