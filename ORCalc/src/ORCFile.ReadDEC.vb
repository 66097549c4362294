' Fills this partial class's shared fields from one DEC XML node, reading in a fixed order of
' benchmarks, fuel and special-use consumption, header and certificate values, technical and AC
' data, floor areas, previous ratings and renewable sources. Benchmarks come either from a
' Benchmarks list whose entries carry IDs or from fixed Benchmark-1 to Benchmark-5 elements, and
' that choice later decides how special-use consumption is matched to benchmark slots. The order
' matters: benchmark IDs must be stored before specials are matched, DECStatus must be known
' before consumption is read, MainHeatingFuel must be normalised before the default-DEC upgrade
' and the heat pump question, and the assessment years must be read before the previous-rating
' fallback uses them. Every read goes through the Change* helpers with logReply passed ByRef. On a
' rejected file it shows a message box and returns False, leaving any fields already filled in
' place.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Xml

Partial Friend Class ORCFile

    '***********************************************************************
    '*                           READ DEC XML DATA                         *
    '***********************************************************************
    Public Function XPathXML_DEC(ByRef logReply As String, _
                                 ByVal n As XmlNode, _
                                 ByVal FileCalcToolName As String, _
                                 ByVal nsp As XmlNamespaceManager) As Boolean
        ' Stays -1 unless the Benchmarks list layout is found; the fuel loop then uses it to
        ' choose between ID-matched Specials lists and the fixed SP1 to SP5 paths.
        Dim ThrottlingNumFuels As Integer = -1
        ' Holds the Benchmark-ID of each benchmark by slot 0 to 4; slots with no benchmark stay
        ' Nothing, and in the numbered layout every slot stays Nothing.
        Dim ThrottlingIDArray(4) As Integer?

        'Check for filecalctoolname = nothing to prevent pathological possibility of
        'passing nothing to message box tile parameter
        '5.3.7: create possibility to handle version 3.1 (no benchmark Ids)
        Dim benchmarkList As XmlNodeList = n.SelectNodes("./OR-Operational-Rating/OR-Benchmark-Data/Benchmarks/Benchmark", nsp)

        'No benchmark lists only first 5 benchmarks
        'This to cope with version 3.1 and/or edge case
        If (benchmarkList IsNot Nothing AndAlso benchmarkList.Count > 0) Then
            ' Any value of 6 or more turns on the ID-matched specials reading in the fuel loop
            ' below.
            ThrottlingNumFuels = 6
            ' The count is checked before the loop writes anything, so a file with six or more
            ' Benchmark entries is refused with no benchmark field changed.
            If (benchmarkList.Count > 5) Then 'However, only first 5 benchmarks handled...throw an error
                If FileCalcToolName Is Nothing Then FileCalcToolName = "[Unknown tool]"
                MessageBox.Show("This software is limited to the use of 5 benchmark categories." + vbCrLf + _
                                "The selected file, created by """ & FileCalcToolName & """, contains more than 5 benchmark categories and cannot be opened by this software.", _
                                "Error", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                ' The caller gets False and no other field in this method has been read yet.
                Return False
            End If
            ' Slot index in document order; because the count is at most 5 here, bc stays within 0
            ' to 4.
            Dim bc As Integer = 0
            Dim bnode As XmlNode
            For Each bnode In benchmarkList
                ' Paths here are child names relative to the Benchmark element; a name is trimmed
                ' only when one was found.
                BenchmarksNames(bc) = ChangeStr(logReply, bnode, nsp, "Name", 0)
                If BenchmarksNames(bc) IsNot Nothing Then BenchmarksNames(bc) = TrimBenchmarknames(BenchmarksNames(bc))
                ' This ID is what each Special element refers back to when the fuel loop places it
                ' in Sp1 to Sp5.
                ThrottlingIDArray(bc) = ChangeInt(logReply, bnode, nsp, "Benchmark-ID")
                AreaMetric(bc) = ChangeStr(logReply, bnode, nsp, "Area-Metric", 0)
                BenchmarksFloorArea(bc) = ChangeDec(logReply, bnode, nsp, "Floor-Area", 0)
                SpecialsFloorArea(bc) = ChangeDec(logReply, bnode, nsp, "Special-Uses-Area", 0)
                BenchmarksTUFA(bc) = ChangeDec(logReply, bnode, nsp, "TUFA", 0)
                ' The benchmark code is stored upper-cased via UCaseStr.
                Benchmarks(bc) = UCaseStr(ChangeStr(logReply, bnode, nsp, "Benchmark", 0))
                OccupancyLevel(bc) = ChangeStr(logReply, bnode, nsp, "Occupancy-Level", 0)
                TotalEquivalent(bc) = ChangeDec(logReply, bnode, nsp, "Total-Equivalent", 0)
                bc = bc + 1
            Next bnode
        Else 'Assume is a 3.1
            ' Counts elements named exactly Benchmark anywhere in the document, such as the
            ' Benchmark child read below, capped at 5; for example, three Benchmark-n blocks give
            ' cnt = 3 and fill slots 0 to 2 from Benchmark-1 to Benchmark-3.
            Dim cnt As Integer = Math.Min(n.SelectNodes("//Benchmark", nsp).Count, 5)
            If cnt > 0 Then
                For x As Integer = 1 To cnt
                    ' In this layout each field is addressed by its full numbered path from n, and
                    ' no Benchmark-ID is stored.
                    BenchmarksNames(x - 1) = ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Benchmark-Data/Benchmark-" & x & "/Name", 0)
                    If BenchmarksNames(x - 1) IsNot Nothing Then BenchmarksNames(x - 1) = TrimBenchmarknames(BenchmarksNames(x - 1))
                    AreaMetric(x - 1) = ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Benchmark-Data/Benchmark-" & x & "/Area-Metric", 0)
                    BenchmarksFloorArea(x - 1) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Benchmark-Data/Benchmark-" & x & "/Floor-Area", 0)
                    SpecialsFloorArea(x - 1) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Benchmark-Data/Benchmark-" & x & "/Special-Uses-Area", 0)
                    BenchmarksTUFA(x - 1) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Benchmark-Data/Benchmark-" & x & "/TUFA", 0)
                    Benchmarks(x - 1) = UCaseStr(ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Benchmark-Data/Benchmark-" & x & "/Benchmark", 0))
                    OccupancyLevel(x - 1) = ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Benchmark-Data/Benchmark-" & x & "/Occupancy-Level", 0)
                    TotalEquivalent(x - 1) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Benchmark-Data/Benchmark-" & x & "/Total-Equivalent", 0)
                Next x
            End If

        End If
        ' V2.15.7 Main benchmark does not get set during WRITE PROCESS
        MainBenchmark = UCaseStr(ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Benchmark-Data/Main-Benchmark", 0))

        ' Read first because the fuel loop only loads consumption when the status is 0; a missing
        ' status is worked out by InferDECStatus instead.
        DECStatus = ChangeInt(logReply, n, nsp, "./Display-Certificate/DEC-Status")
        If Not DECStatus.HasValue Then 'INFER STATUS: alternative version of test for "is a default DEC" (see Module1)
            DECStatus = CType(InferDECStatus(n), Integer?)
        End If
        ' The index ties each fuel name to the same slot in every fuel array; slots 9, 10 and 11
        ' (Other, DH, DC) line up with the ConversionFactors slots read after the loop.
        For i As Integer = 0 To 11
            Dim FN As String = Nothing
            Select Case i
                Case 0 : FN = "Electricity"
                Case 1 : FN = "Gas"
                Case 2 : FN = "LPG"
                Case 3 : FN = "Biogas"
                Case 4 : FN = "Oil"
                Case 5 : FN = "Coal"
                Case 6 : FN = "Anthracite"
                Case 7 : FN = "Smokeless-Fuel"
                Case 8 : FN = "Biomass"
                Case 9 : FN = "Other"
                Case 10 : FN = "DH"
                Case 11 : FN = "DC"
            End Select
            'OK need to test DEC status - if "is default" no energy data
            If DECStatus = 0 Then FuelConsumption(i) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/Consumption", 0)
            ' Dates and the estimate flag are read for every fuel whatever the DEC status.
            FuelStartDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/Start-Date", 0)
            FuelEndDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/End-Date", 0)
            ' The Estimate text is converted with CInt, so a value that is not numeric raises an
            ' InvalidCastException.
            FuelEstimate(i) = CInt(ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/Estimate", 0))
            ' Only the Benchmarks list layout sets this to 6; otherwise the Else branch reads the
            ' fixed SP1 to SP5 children.
            If ThrottlingNumFuels >= 6 Then '' THROTTLING OFF
                ' Each Special under this fuel names its benchmark by ID, so specials can appear
                ' in any order and need not cover every benchmark.
                Dim spNodeList As XmlNodeList = n.SelectNodes("./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/Specials/Special", nsp)
                For Each spNode As XmlNode In spNodeList
                    Dim spID As Integer? = ChangeInt(logReply, spNode, nsp, "Benchmark-ID")
                    Dim spNdx As Integer = spID
                    Dim spIndex As Integer = -1
                    Dim k As Integer = 0
                    ' Linear search over the five ID slots: with stored IDs 7 and 3 and a special
                    ' whose ID is 3, k stops at 1 and the special goes to Sp2. Comparing with a
                    ' Nothing slot yields Nothing, which If treats as false, so empty slots never
                    ' match.
                    Do
                        If spNdx = ThrottlingIDArray(k) Then
                            spIndex = k
                            Exit Do
                        End If
                        k = k + 1
                    Loop While k <= 4
                    ' No benchmark has this ID; the load stops with False, and specials already
                    ' placed for earlier fuels stay in their arrays.
                    If spIndex = -1 Then
                        MessageBox.Show("Corrupt File:  The special energy uses can not be related " & _
                                        "to the appropriate benchmark category.", _
                                        "Error", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error)
                        Return False
                    End If
                    ' The matched slot picks which of the five special-use array sets gets this
                    ' fuel's values, at fuel index i.
                    Select Case spIndex
                        Case 0
                            Sp1Consumption(i) = ChangeDec(logReply, spNode, nsp, "Consumption", 0)
                            Sp1StartDate(i) = ChangeDate(logReply, spNode, nsp, "Start-Date", 0)
                            Sp1EndDate(i) = ChangeDate(logReply, spNode, nsp, "End-Date", 0)
                            Sp1Estimate(i) = CInt(ChangeStr(logReply, spNode, nsp, "Estimate", 0))
                        Case 1
                            Sp2Consumption(i) = ChangeDec(logReply, spNode, nsp, "Consumption", 0)
                            Sp2StartDate(i) = ChangeDate(logReply, spNode, nsp, "Start-Date", 0)
                            Sp2EndDate(i) = ChangeDate(logReply, spNode, nsp, "End-Date", 0)
                            Sp2Estimate(i) = CInt(ChangeStr(logReply, spNode, nsp, "Estimate", 0))
                        Case 2
                            Sp3Consumption(i) = ChangeDec(logReply, spNode, nsp, "Consumption", 0)
                            Sp3StartDate(i) = ChangeDate(logReply, spNode, nsp, "Start-Date", 0)
                            Sp3EndDate(i) = ChangeDate(logReply, spNode, nsp, "End-Date", 0)
                            Sp3Estimate(i) = CInt(ChangeStr(logReply, spNode, nsp, "Estimate", 0))
                        Case 3
                            Sp4Consumption(i) = ChangeDec(logReply, spNode, nsp, "Consumption", 0)
                            Sp4StartDate(i) = ChangeDate(logReply, spNode, nsp, "Start-Date", 0)
                            Sp4EndDate(i) = ChangeDate(logReply, spNode, nsp, "End-Date", 0)
                            Sp4Estimate(i) = CInt(ChangeStr(logReply, spNode, nsp, "Estimate", 0))
                        Case 4
                            Sp5Consumption(i) = ChangeDec(logReply, spNode, nsp, "Consumption", 0)
                            Sp5StartDate(i) = ChangeDate(logReply, spNode, nsp, "Start-Date", 0)
                            Sp5EndDate(i) = ChangeDate(logReply, spNode, nsp, "End-Date", 0)
                            Sp5Estimate(i) = CInt(ChangeStr(logReply, spNode, nsp, "Estimate", 0))
                    End Select
                Next spNode
            Else
                ' In the numbered layout the special-use blocks are named SP1 to SP5 and map
                ' directly to Sp1 to Sp5 without any ID lookup.
                Sp1Consumption(i) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP1/Consumption", 0)
                Sp1StartDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP1/Start-Date", 0)
                Sp1EndDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP1/End-Date", 0)
                Sp1Estimate(i) = CInt(ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP1/Estimate", 0))
                Sp2Consumption(i) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP2/Consumption", 0)
                Sp2StartDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP2/Start-Date", 0)
                Sp2EndDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP2/End-Date", 0)
                Sp2Estimate(i) = CInt(ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP2/Estimate", 0))
                Sp3Consumption(i) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP3/Consumption", 0)
                Sp3StartDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP3/Start-Date", 0)
                Sp3EndDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP3/End-Date", 0)
                Sp3Estimate(i) = CInt(ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP3/Estimate", 0))
                Sp4Consumption(i) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP4/Consumption", 0)
                Sp4StartDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP4/Start-Date", 0)
                Sp4EndDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP4/End-Date", 0)
                Sp4Estimate(i) = CInt(ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP4/Estimate", 0))
                Sp5Consumption(i) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP5/Consumption", 0)
                Sp5StartDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP5/Start-Date", 0)
                Sp5EndDate(i) = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP5/End-Date", 0)
                Sp5Estimate(i) = CInt(ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/" & FN & "/SP5/Estimate", 0))
            End If
        Next i
        ' Thermal is a single consumption record outside the twelve-fuel arrays.
        ThermalConsumption = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/Thermal/Consumption", 0)
        ThermalStartDate = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/Thermal/Start-Date", 0)
        ThermalEndDate = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/Thermal/End-Date", 0)
        ThermalEstimate = CType(ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/Thermal/Estimate", 0), Integer)
        OtherName = ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/Other-Name", 0)
        TotalSpecialEnergy = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/Total-Special-Energy", 0)
        ' Only conversion factors 9 to 11 come from the file, for the Other, DH and DC fuels; the
        ' other slots are not changed here.
        ConversionFactors(9) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/Other-Conversion", 0)
        ConversionFactors(10) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/DH-Conversion", 0)
        ConversionFactors(11) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Energy-Consumption/DC-Conversion", 0)

        ' Report header dates.
        IssueDate = ChangeDate(logReply, n, nsp, "./Report-Header/Issue-Date", 0)
        ValidUntil = ChangeDate(logReply, n, nsp, "./Report-Header/Valid-Until", 0)
        InspectionDate = ChangeDate(logReply, n, nsp, "./Report-Header/Inspection-Date", 0)
        NominatedDate(0) = ChangeDate(logReply, n, nsp, "./Report-Header/Registration-Date", 0)

        'Asset rating carry forward...if set
        AnnualEnergyUseFuelThermal = ChangeDec(logReply, n, nsp, "./Display-Certificate/DEC-Annual-Energy-Summary/Annual-Energy-Use-Fuel-Thermal", 0)
        AnnualEnergyUseFuelElectrical = ChangeDec(logReply, n, nsp, "./Display-Certificate/DEC-Annual-Energy-Summary/Annual-Energy-Use-Electrical", 0)
        RenewablesFuelThermal = ChangeDec(logReply, n, nsp, "./Display-Certificate/DEC-Annual-Energy-Summary/Renewables-Fuel-Thermal", 0)
        RenewablesElectrical = ChangeDec(logReply, n, nsp, "./Display-Certificate/DEC-Annual-Energy-Summary/Renewables-Electrical", 0)
        TypicalThermalUse = ChangeDec(logReply, n, nsp, "./Display-Certificate/DEC-Annual-Energy-Summary/Typical-Thermal-Use", 0)
        TypicalElectricalUse = ChangeDec(logReply, n, nsp, "./Display-Certificate/DEC-Annual-Energy-Summary/Typical-Electrical-Use", 0)

        ' Reason type and related-party disclosure are kept as nullable integer codes.
        DECTransactionTypeNum = ChangeInt(logReply, n, nsp, "./Display-Certificate/Reason-Type")
        DECRPDNum = ChangeInt(logReply, n, nsp, "./Display-Certificate/DEC-Related-Party-Disclosure")
        NominatedDate(0) = ChangeDate(logReply, n, nsp, "./Display-Certificate/This-Assessment/Nominated-Date", 0)
        ' Index 0 is this assessment and 1 and 2 are the two earlier years; the year 1 and year 2
        ' values feed the previous-rating fallback further down.
        EnergyRating(0) = ChangeDec(logReply, n, nsp, "./Display-Certificate/This-Assessment/Energy-Rating", 0)
        ElectricityCO2(0) = ChangeDec(logReply, n, nsp, "./Display-Certificate/This-Assessment/Electricity-CO2", 0)
        HeatingCO2(0) = ChangeDec(logReply, n, nsp, "./Display-Certificate/This-Assessment/Heating-CO2", 0)
        RenewablesCO2(0) = ChangeDec(logReply, n, nsp, "./Display-Certificate/This-Assessment/Renewables-CO2", 0)
        NominatedDate(1) = ChangeDate(logReply, n, nsp, "./Display-Certificate/Year1-Assessment/Nominated-Date", 0)
        EnergyRating(1) = ChangeDec(logReply, n, nsp, "./Display-Certificate/Year1-Assessment/Energy-Rating", 0)
        ElectricityCO2(1) = ChangeDec(logReply, n, nsp, "./Display-Certificate/Year1-Assessment/Electricity-CO2", 0)
        HeatingCO2(1) = ChangeDec(logReply, n, nsp, "./Display-Certificate/Year1-Assessment/Heating-CO2", 0)
        RenewablesCO2(1) = ChangeDec(logReply, n, nsp, "./Display-Certificate/Year1-Assessment/Renewables-CO2", 0)
        NominatedDate(2) = ChangeDate(logReply, n, nsp, "./Display-Certificate/Year2-Assessment/Nominated-Date", 0)
        EnergyRating(2) = ChangeDec(logReply, n, nsp, "./Display-Certificate/Year2-Assessment/Energy-Rating", 0)
        ElectricityCO2(2) = ChangeDec(logReply, n, nsp, "./Display-Certificate/Year2-Assessment/Electricity-CO2", 0)
        HeatingCO2(2) = ChangeDec(logReply, n, nsp, "./Display-Certificate/Year2-Assessment/Heating-CO2", 0)
        RenewablesCO2(2) = ChangeDec(logReply, n, nsp, "./Display-Certificate/Year2-Assessment/Renewables-CO2", 0)
        MainHeatingFuel = ChangeStr(logReply, n, nsp, "./Display-Certificate/Technical-Information/Main-Heating-Fuel", 0)
        ' Two long fuel names are shortened so the later test against "Electricity" for the heat
        ' pump question sees the same text.
        If MainHeatingFuel = "Grid Supplied Electricity" Then
            MainHeatingFuel = "Electricity"
        ElseIf MainHeatingFuel = "Smokeless Fuel (inc Coke)" Then
            MainHeatingFuel = "Smokeless Fuel"
        End If
        ' Status 1 is a default DEC, per the warning; the status is reset to 0 so the rest of the
        ' program treats the report as a full DEC.
        If DECStatus = 1 Then
            'SET DEFAULT DEC MESSAGE -> UPGRADE SCHEME
            MessageBox.Show("The loaded/imported file is for a Default DEC.  These are no longer permitted." + vbCrLf + _
                            "ORCalc will treat the report as a full, but incomplete, DEC", _
                            "Warning", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            DECStatus = 0
            ' Because consumption was only read for status 0, the main heating fuel's consumption
            ' slot is explicitly set to Nothing through the index FindIDfromName returns for that
            ' fuel name.
            Dim HF As Integer = ConversionFactors.FindIDfromName(MainHeatingFuel)
            FuelConsumption(HF) = Nothing
            'END UPGRADE TO DEC
        End If
        ' Technical information block of the certificate.
        BuildingEnvironment = ChangeStr(logReply, n, nsp, "./Display-Certificate/Technical-Information/Building-Environment", 0)
        OtherFuelDescription = ChangeStr(logReply, n, nsp, "./Display-Certificate/Technical-Information/Other-Fuel-Description", 0)
        TUFA = ChangeDec(logReply, n, nsp, "./Display-Certificate/Technical-Information/Floor-Area", 0)
        ' Separately metered electric heating is read as a Boolean through ChangeBln.
        ElectricHeatingMetered = ChangeBln(logReply, n, nsp, "./Display-Certificate/Technical-Information/Separately-Metered-Electric-Heating")
        ' ACSurvey slots 0 to 3 hold the questionnaire answers as strings in the order AC present,
        ' rated output, estimated output, inspection commissioned.
        ACSurvey(0) = ChangeStr(logReply, n, nsp, "./Display-Certificate/AC-Questionnaire/AC-Present", 0)
        ACSurvey(1) = ChangeStr(logReply, n, nsp, "./Display-Certificate/AC-Questionnaire/AC-Rated-Output/AC-Rating-Unknown-Flag", 0)
        ACSurvey(1) = ChangeStr(logReply, n, nsp, "./Display-Certificate/AC-Questionnaire/AC-Rated-Output/AC-kW-Rating", 0)
        ACSurvey(2) = ChangeStr(logReply, n, nsp, "./Display-Certificate/AC-Questionnaire/AC-Estimated-Output", 0)
        ACSurvey(3) = ChangeStr(logReply, n, nsp, "./Display-Certificate/AC-Questionnaire/AC-Inspection-Commissioned", 0)

        'MM/YYYY start and end dates for assessment
        AssessmentStartDate = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Assessment-Start-Date", 0)
        AssessmentEndDate = ChangeDate(logReply, n, nsp, "./OR-Operational-Rating/OR-Assessment-End-Date", 0)
        BuildingCategory = ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/Building-Category", 0)
        ' BuildingEnvironment is assigned again here from OR-Building-Data, so this value is the
        ' one the field keeps.
        BuildingEnvironment = ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Building-Data/Internal-Environment", 0)
        AssessmentPeriodAlignment = ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Building-Data/Assessment-Period-Alignment", 0)
        HVACSystem = ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Building-Data/HVAC-System", 0)
        OtherHVACSystem = ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Building-Data/Other-HVAC-System", 0)
        'Up to 5 names  and floor areas
        Dim ucount As Integer = 0
        ' The loop below runs to UFAName.Length, so the size of that array sets how many numbered
        ' UFA-n elements are read.
        Dim UFAList As XmlNodeList = n.SelectNodes("./OR-Operational-Rating/OR-Usable-Floor-Area", nsp)
        If UFAList.Count > 0 AndAlso UFAList.Item(0).ChildNodes IsNot Nothing Then
            ' UFA-1 to UFA-10 go into slots 0 to 9 by their number. The writer leaves out empty
            ' rows, so some numbers may be missing; their slots stay empty.
            For iu As Integer = 1 To UFAName.Length
                UFAName(iu - 1) = ChangeStr(logReply, n, nsp, "./OR-Operational-Rating/OR-Usable-Floor-Area/UFA-" & iu & "/Name", 0)
                UFAFloorArea(iu - 1) = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Usable-Floor-Area/UFA-" & iu & "/Floor-Area", 0)
            Next iu
        End If
        ' The total is read even when the floor-area container is absent, in which case the helper
        ' gets no node to read.
        TotalUFA = ChangeDec(logReply, n, nsp, "./OR-Operational-Rating/OR-Usable-Floor-Area/Total-UFA", 0)
        'Energy information as above and Technical information
        PreviousOR(0) = ChangeInt(logReply, n, nsp, "./OR-Operational-Rating/OR-Previous-Data/Previous-Rating-1/OR")
        PreviousORMM(0) = ChangeInt(logReply, n, nsp, "./OR-Operational-Rating/OR-Previous-Data/Previous-Rating-1/ORMM")
        PreviousORYYYY(0) = ChangeInt(logReply, n, nsp, "./OR-Operational-Rating/OR-Previous-Data/Previous-Rating-1/ORYYYY")
        ' When DataNotNothing accepts the rating, month and year from Previous-Rating-1, the flag
        ' is set; otherwise the year 1 assessment fills them in if it has a date later than
        ' Date.MinValue.
        If DataNotNothing(PreviousOR(0), PreviousORMM(0), PreviousORYYYY(0)) Then
            HavePrev1 = True
        ElseIf (NominatedDate(1).HasValue AndAlso NominatedDate(1) > Date.MinValue) Then
            ' EnergyRating is decimal and PreviousOR integer, so the implicit conversion allowed
            ' by Option Strict Off rounds to the nearest whole number, for example 72.6 becomes
            ' 73.
            PreviousOR(0) = EnergyRating(1)
            ' Month and year are taken from the year 1 nominated date, so a date in month 3 gives
            ' PreviousORMM(0) = 3.
            PreviousORMM(0) = NominatedDate(1).Value.Month
            PreviousORYYYY(0) = NominatedDate(1).Value.Year
            ' The flag is set only if the substituted values also pass DataNotNothing.
            If DataNotNothing(PreviousOR(0), PreviousORMM(0), PreviousORYYYY(0)) Then HavePrev1 = True
        End If
        ' The second previous rating follows the same rule, falling back on the year 2 assessment.
        PreviousOR(1) = ChangeInt(logReply, n, nsp, "./OR-Operational-Rating/OR-Previous-Data/Previous-Rating-2/OR")
        PreviousORMM(1) = ChangeInt(logReply, n, nsp, "./OR-Operational-Rating/OR-Previous-Data/Previous-Rating-2/ORMM")
        PreviousORYYYY(1) = ChangeInt(logReply, n, nsp, "./OR-Operational-Rating/OR-Previous-Data/Previous-Rating-2/ORYYYY")
        If DataNotNothing(PreviousOR(1), PreviousORMM(1), PreviousORYYYY(1)) Then
            HavePrev2 = True
        ElseIf (NominatedDate(2).HasValue AndAlso NominatedDate(2) > Date.MinValue) Then
            PreviousOR(1) = EnergyRating(2)
            PreviousORMM(1) = NominatedDate(2).Value.Month
            PreviousORYYYY(1) = NominatedDate(2).Value.Year
            If DataNotNothing(PreviousOR(1), PreviousORMM(1), PreviousORYYYY(1)) Then HavePrev2 = True
        End If
        PreviousAssetRating = ChangeInt(logReply, n, nsp, "./OR-Operational-Rating/OR-Previous-Data/Asset-Rating")

        ' Only the children of the first Renewable-Energy-Source element are read; when there is
        ' none, the OSR arrays are not changed.
        Dim OSRList As XmlNodeList = n.SelectNodes("./OR-Operational-Rating/Renewable-Energy-Source", nsp)
        If OSRList.Count > 0 AndAlso OSRList.Item(0).ChildNodes IsNot Nothing Then
            Dim k As Integer = 0
            For Each oNode As XmlNode In OSRList.Item(0).ChildNodes
                ' Children with empty text are skipped and use no index, so the five OSR arrays
                ' stay packed and each grows by one through ReDim Preserve per source kept.
                If oNode.InnerText <> "" Then 'Not nillNode
                    ReDim Preserve OSRStartDate(k)
                    ReDim Preserve OSREndDate(k)
                    ReDim Preserve OSRName(k)
                    ReDim Preserve OSRGeneration(k)
                    ReDim Preserve OSRType(k)
                    OSRStartDate(k) = ChangeDate(logReply, oNode, nsp, "Start-Date", 0)
                    OSREndDate(k) = ChangeDate(logReply, oNode, nsp, "End-Date", 0)
                    OSRName(k) = ChangeStr(logReply, oNode, nsp, "Name", 0)
                    OSRGeneration(k) = ChangeDec(logReply, oNode, nsp, "Generation", 0)
                    'v2.15.5 Support for electric heat pump
                    OSRType(k) = ChangeInt(logReply, oNode, nsp, "Energy-Type")
                    ' When Energy-Type is missing, the type is derived from the first five
                    ' characters of the name: Type1 gives 0, Type2 gives 1, and Type3 gives 2; any
                    ' other name leaves it Nothing.
                    If OSRType(k) Is Nothing Then
                        Select Case Microsoft.VisualBasic.Left(OSRName(k), 5)
                            Case "Type1" : OSRType(k) = 0
                            Case "Type2" : OSRType(k) = 1
                                ' A Type2 source with electricity as main heating fuel triggers a
                                ' Yes/No prompt, and a Yes answer sets type 3 for a heat pump.
                                If MainHeatingFuel = "Electricity" AndAlso _
                                    MsgBox("Is " & OSRName(k) & " heating plant a heat pump?", _
                                           vbYesNo, _
                                           "Energy Data Query") _
                                    = vbYes Then
                                    OSRType(k) = 3
                                End If
                            Case "Type3" : OSRType(k) = 2
                        End Select
                    End If
                    ' The index only advances for sources actually stored.
                    k = k + 1
                End If
            Next oNode
        End If

        ' True means every section was read; the values themselves are not range-checked in this
        ' method.
        Return True
    End Function

End Class
