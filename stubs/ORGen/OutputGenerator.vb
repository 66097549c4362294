' Stand-in for the output generator ORGen, which can't be had here (see README). It writes the DEC,
' the advisory (recommendation) report and the technical table as plain PDF files from the values it
' is handed, and checks a verified output against the stand-in register (Register.xml) instead of the
' register's remote services. Error and return codes are those of ORCalc's Outputs.vb.
Public Class OutputGenerator
    Public Event StepProgress(ByVal StepSize As Integer)
    Public Event ChangeStatus(ByVal StatusText As String)

    ' Return types (Outputs.ReturnTypes)
    Private Const Draft As Integer = 1, DEC_AR As Integer = 4, TechTableDraft As Integer = 6, TechTableFull As Integer = 7

    ' The DEC's lines: label and path below the Report node ("#" starts a heading).
    Private Shared ReadOnly DECLines As String(,) = {
        {"#Property", ""},
        {"Address", "Report-Header/Property-Details/Property-Address/*"},
        {"UPRN", "Report-Header/Property-Details/UPRN"},
        {"Occupier", "Report-Header/Property-Details/Occupier"},
        {"#Operational rating", ""},
        {"Operational rating", "Display-Certificate/This-Assessment/Energy-Rating"},
        {"DEC status (0 full, 2 asset rating only)", "Display-Certificate/DEC-Status"},
        {"Previous asset rating", "OR-Operational-Rating/OR-Previous-Data/Asset-Rating"},
        {"Nominated date", "Display-Certificate/This-Assessment/Nominated-Date"},
        {"Valid until", "Report-Header/Valid-Until"},
        {"Issue date", "Report-Header/Issue-Date"},
        {"Inspection date", "Report-Header/Inspection-Date"},
        {"Assessment period start", "OR-Operational-Rating/OR-Assessment-Start-Date"},
        {"Assessment period end", "OR-Operational-Rating/OR-Assessment-End-Date"},
        {"#Total CO2 emissions (tonnes per year)", ""},
        {"Electricity", "Display-Certificate/This-Assessment/Electricity-CO2"},
        {"Heating", "Display-Certificate/This-Assessment/Heating-CO2"},
        {"Renewables", "Display-Certificate/This-Assessment/Renewables-CO2"},
        {"#Previous operational ratings", ""},
        {"Year 1 nominated date", "Display-Certificate/Year1-Assessment/Nominated-Date"},
        {"Year 1 rating", "Display-Certificate/Year1-Assessment/Energy-Rating"},
        {"Year 2 nominated date", "Display-Certificate/Year2-Assessment/Nominated-Date"},
        {"Year 2 rating", "Display-Certificate/Year2-Assessment/Energy-Rating"},
        {"#Annual energy use (kWh/m2 per year)", ""},
        {"Heating, this building", "Display-Certificate/DEC-Annual-Energy-Summary/Annual-Energy-Use-Fuel-Thermal"},
        {"Heating, typical", "Display-Certificate/DEC-Annual-Energy-Summary/Typical-Thermal-Use"},
        {"Electricity, this building", "Display-Certificate/DEC-Annual-Energy-Summary/Annual-Energy-Use-Electrical"},
        {"Electricity, typical", "Display-Certificate/DEC-Annual-Energy-Summary/Typical-Electrical-Use"},
        {"Renewables, heating (%)", "Display-Certificate/DEC-Annual-Energy-Summary/Renewables-Fuel-Thermal"},
        {"Renewables, electricity (%)", "Display-Certificate/DEC-Annual-Energy-Summary/Renewables-Electrical"},
        {"#Technical information", ""},
        {"Main heating fuel", "Display-Certificate/Technical-Information/Main-Heating-Fuel"},
        {"Building environment", "Display-Certificate/Technical-Information/Building-Environment"},
        {"Total useful floor area (m2)", "Display-Certificate/Technical-Information/Floor-Area"},
        {"Main benchmark", "OR-Operational-Rating/OR-Benchmark-Data/Main-Benchmark"},
        {"Related party disclosure", "Display-Certificate/DEC-Related-Party-Disclosure"}}

    ' The advisory report's lines besides its recommendations.
    Private Shared ReadOnly ARLines As String(,) = {
        {"#Property", ""},
        {"Address", "Report-Header/Property-Details/Property-Address/*"},
        {"UPRN", "Report-Header/Property-Details/UPRN"},
        {"Occupier", "Report-Header/Property-Details/Occupier"},
        {"Issue date", "Report-Header/Issue-Date"},
        {"Valid until", "Report-Header/Valid-Until"},
        {"Inspection date", "Report-Header/Inspection-Date"},
        {"Inspection type", "Report-Header/Calculation-Details/Inspection-Type"},
        {"#Technical information", ""},
        {"Main heating fuel", "Advisory-Report/Technical-Information/Main-Heating-Fuel"},
        {"Building environment", "Advisory-Report/Technical-Information/Building-Environment"},
        {"Total useful floor area (m2)", "Advisory-Report/Technical-Information/Floor-Area"},
        {"Renewable sources", "Advisory-Report/Technical-Information/Renewable-Sources"},
        {"Special energy uses", "Advisory-Report/Technical-Information/Special-Energy-Uses"},
        {"#Site services", ""},
        {"Service 1", "Advisory-Report/Site-Services/Service-1/*"},
        {"Service 2", "Advisory-Report/Site-Services/Service-2/*"},
        {"Service 3", "Advisory-Report/Site-Services/Service-3/*"}}

    ' The fuels of the energy arrays, by index.
    Private Shared ReadOnly FuelNames As String() = {"Electricity", "Natural Gas", "LPG", "Biogas", "Oil", "Coal", "Anthracite", "Smokeless Fuel", "Biomass", "Other", "District Heating", "District Cooling"}

    ' Both reports end with the assessor.
    Private Shared ReadOnly AssessorLines As String(,) = {
        {"#Assessor", ""},
        {"Name", "Report-Header/Energy-Assessor/Name"},
        {"Assessor number", "Report-Header/Energy-Assessor/Certificate-Number"},
        {"Accreditation scheme", "Report-Header/Energy-Assessor/Accreditation-Scheme-Name"},
        {"Employer/trading name", "Report-Header/Energy-Assessor/Company-Name"},
        {"Trading address", "Report-Header/Energy-Assessor/Trading-Address"},
        {"Calculation tool", "Report-Header/Calculation-Details/Calculation-Tool"}}

    Public Sub GenerateDECOutput(ByVal IsDraft As Boolean, ByVal xmlDoc As XmlDocument, ByVal TempPath As String, ByRef iError As Integer, ByRef ReturnType As Integer, ByRef OutputFile1 As String, ByRef OutputFile2 As String, ByRef XMLFile As String)
        Generate(IsDraft, xmlDoc, TempPath, iError, ReturnType, OutputFile1, OutputFile2, XMLFile, True, False)
    End Sub

    Public Sub GenerateAROutput(ByVal IsDraft As Boolean, ByVal xmlDoc As XmlDocument, ByVal TempPath As String, ByRef iError As Integer, ByRef ReturnType As Integer, ByRef OutputFile1 As String, ByRef OutputFile2 As String, ByRef XMLFile As String)
        Generate(IsDraft, xmlDoc, TempPath, iError, ReturnType, OutputFile1, OutputFile2, XMLFile, False, True)
    End Sub

    Public Sub GenerateOutputsBasedOnReportNodes(ByVal IsDraft As Boolean, ByVal xmlDoc As XmlDocument, ByVal TempPath As String, ByRef iError As Integer, ByRef ReturnType As Integer, ByRef OutputFile1 As String, ByRef OutputFile2 As String, ByRef XMLFile As String)
        Generate(IsDraft, xmlDoc, TempPath, iError, ReturnType, OutputFile1, OutputFile2, XMLFile, True, True)
    End Sub

    ''' <summary>
    ''' The DEC goes to OutputFile1 and the advisory report to OutputFile2. A verified output also
    ''' gets report reference numbers, its files are named by them, and the certificate XML goes to
    ''' XMLFile.
    ''' </summary>
    Private Sub Generate(ByVal IsDraft As Boolean, ByVal xmlDoc As XmlDocument, ByVal TempPath As String, ByRef iError As Integer, ByRef ReturnType As Integer, ByRef OutputFile1 As String, ByRef OutputFile2 As String, ByRef XMLFile As String, ByVal WantDEC As Boolean, ByVal WantAR As Boolean)
        Dim dec As XmlNode = Nothing, ar As XmlNode = Nothing
        If xmlDoc IsNot Nothing Then
            For Each r As XmlNode In xmlDoc.SelectNodes("//*[local-name()='Report']")
                If Value(r, "Report-Header/Report-Type") = "1" Then dec = r
                If Value(r, "Report-Header/Report-Type") = "2" Then ar = r
            Next
        End If
        If WantDEC AndAlso dec Is Nothing Then iError = 100 : Return
        If WantAR AndAlso ar Is Nothing Then iError = 110 : Return

        Dim decRRN As String = "", arRRN As String = ""
        If Not IsDraft Then
            RaiseEvent ChangeStatus("Checking the assessor on the register")
            iError = CheckAssessor(dec, ar)
            RaiseEvent StepProgress(1)
            If iError <> 0 Then Return
            Dim rnd As New Random
            If WantDEC Then decRRN = NewRRN(rnd)
            If WantAR Then arRRN = NewRRN(rnd)
        End If

        Try
            If WantDEC Then
                RaiseEvent ChangeStatus("Writing the Display Energy Certificate")
                OutputFile1 = OutputPath(TempPath, decRRN, "DEC.pdf")
                Dim pdf As PdfText = WriteReport(dec, "Display Energy Certificate", decRRN, DECLines)
                AddLines(pdf, dec, AssessorLines)
                pdf.Save(OutputFile1)
                RaiseEvent StepProgress(1)
            End If
            If WantAR Then
                RaiseEvent ChangeStatus("Writing the advisory report")
                OutputFile2 = OutputPath(TempPath, arRRN, "Report.pdf")
                Dim title As String = If(Left(Value(ar, "Report-Header/Property-Details/Property-Address/Postcode"), 2).ToUpper = "BT", "Advisory Report", "Recommendation Report")
                Dim pdf As PdfText = WriteReport(ar, title, arRRN, ARLines)
                pdf.Heading("Recommendations")
                For Each payback As String In {"Short", "Medium", "Long", "Other"}
                    pdf.Heading(payback & " payback", 10)
                    For Each r As XmlNode In Nodes(ar, "Advisory-Report/AR-Recommendations/" & payback & "-Payback")
                        pdf.Line(Value(r, "Recommendation-Code") & "  " & Value(r, "Recommendation") & "  (CO2 impact: " & Value(r, "CO2-Impact") & ")")
                    Next
                Next
                AddLines(pdf, ar, AssessorLines)
                pdf.Save(OutputFile2)
                RaiseEvent StepProgress(1)
            End If
            If Not IsDraft Then
                RaiseEvent ChangeStatus("Writing the certificate XML")
                For Each n As XmlNode In Nodes(dec, "Report-Header/RRN")
                    n.InnerText = decRRN
                Next
                For Each n As XmlNode In Nodes(dec, "Report-Header/Related-RRN")
                    n.InnerText = arRRN
                Next
                For Each n As XmlNode In Nodes(ar, "Report-Header/RRN")
                    n.InnerText = arRRN
                Next
                For Each n As XmlNode In Nodes(ar, "Report-Header/Related-RRN")
                    n.InnerText = decRRN
                Next
                XMLFile = OutputPath(TempPath, If(decRRN <> "", decRRN, arRRN), "Certificate.xml")
                xmlDoc.Save(XMLFile)
                RaiseEvent StepProgress(1)
            End If
        Catch ex As IO.IOException
            iError = 800
            Return
        End Try
        ReturnType = If(IsDraft, Draft, DEC_AR)
    End Sub

    ''' <summary>
    ''' 0 when the register has the assessor of the reports, registered and, for a DEC, qualified
    ''' for DECs; else the code of Outputs.vb's list. The country is that of the building's
    ''' postcode: "BT" is Northern Ireland.
    ''' </summary>
    Private Function CheckAssessor(ByVal dec As XmlNode, ByVal ar As XmlNode) As Integer
        Dim report As XmlNode = If(dec, ar)
        Dim number As String = Value(report, "Report-Header/Energy-Assessor/Certificate-Number")
        If number = "" Then Return 120
        If dec IsNot Nothing AndAlso ar IsNot Nothing AndAlso Value(ar, "Report-Header/Energy-Assessor/Certificate-Number") <> number Then Return 120
        Dim country As String = If(Left(Value(report, "Report-Header/Property-Details/Property-Address/Postcode"), 2).ToUpper = "BT", "NIR", "EAW")
        Dim assessor As XmlElement = Register.FindAssessor(country, number)
        If assessor Is Nothing Then Return 410
        If assessor.GetAttribute("Status") <> "Registered" Then Return 420
        If dec IsNot Nothing AndAlso Not assessor.GetAttribute("Qualifications").Split(" "c).Contains("DEC") Then Return 400
        Return 0
    End Function

    Private Shared Function NewRRN(ByVal rnd As Random) As String
        Return String.Join("-", Enumerable.Range(0, 5).Select(Function(i) rnd.Next(10000).ToString("0000")))
    End Function

    ''' <summary>A draft gets a fresh temporary name; a verified file is named by its RRN.</summary>
    Private Shared Function OutputPath(ByVal TempPath As String, ByVal RRN As String, ByVal name As String) As String
        If RRN = "" Then Return IO.Path.Combine(TempPath, IO.Path.ChangeExtension(IO.Path.GetRandomFileName, IO.Path.GetExtension(name)))
        Return IO.Path.Combine(TempPath, RRN & " " & name)
    End Function

    Private Function WriteReport(ByVal report As XmlNode, ByVal title As String, ByVal RRN As String, ByVal lines As String(,)) As PdfText
        Dim pdf As New PdfText
        pdf.Heading(title, 18)
        pdf.Line(If(RRN = "", "DRAFT - not lodged on the register", "Report reference number: " & RRN))
        AddLines(pdf, report, lines)
        Return pdf
    End Function

    Private Shared Sub AddLines(ByVal pdf As PdfText, ByVal report As XmlNode, ByVal lines As String(,))
        For i As Integer = 0 To lines.GetUpperBound(0)
            If lines(i, 0).StartsWith("#") Then
                pdf.Heading(lines(i, 0).Substring(1))
            Else
                pdf.Line(lines(i, 0).PadRight(42) & Value(report, lines(i, 1)))
            End If
        Next
    End Sub

    ''' <summary>The elements at this path (element names split by "/", "*" for all) below n.</summary>
    Private Shared Function Nodes(ByVal n As XmlNode, ByVal path As String) As XmlNodeList
        If n Is Nothing Then Return New XmlDocument().ChildNodes
        Return n.SelectNodes(String.Join("/", path.Split("/"c).Select(Function(p) If(p = "*", p, "*[local-name()='" & p & "']"))))
    End Function

    ''' <summary>The texts of the elements at this path, joined by commas; "" when there are none.</summary>
    Private Shared Function Value(ByVal n As XmlNode, ByVal path As String) As String
        Return String.Join(", ", Nodes(n, path).Cast(Of XmlNode).Select(Function(x) x.InnerText).Where(Function(s) s <> ""))
    End Function

    Public Sub CreateTechnicalTablePDF(ByVal IsDraft As Boolean, ByVal OutputPath As String, ByRef iError As Integer, ByRef ReturnType As Integer, ByVal UPRN As String, ByVal InspectionDate As Date, ByVal MainHeatingFuel As String, ByVal Relevant365Energy() As Decimal, ByVal YearThermalConsumption As Decimal, ByVal ThermalEstimate As Integer, ByVal ElectricHeatingMetered As Boolean, ByVal ElectricityFactor As Decimal, ByVal SeparableEnergy_Electricity() As Decimal, ByVal SeparableEnergy_Thermal() As Decimal, ByVal SeparableEnergy_CO2() As Decimal, ByVal TEOSR As Decimal, ByVal THOSR As Decimal, ByVal TCOSR As Decimal, ByVal Benchmark_count As Integer, ByVal Benchmarks() As String, ByVal SpecialsFloorArea() As Decimal, ByVal BenchmarksTUFA() As Decimal, ByVal TotalUFA As Decimal, ByVal Relevant365TotalCO2 As Decimal, ByVal TADA As Decimal, ByVal TUFA As Decimal, ByVal DDOCCCorrectEED As Decimal, ByVal DDOCCCorrectNEED As Decimal, ByVal EED As Decimal, ByVal EER As Integer, ByVal NEED As Decimal, ByVal NEER As Integer, ByVal CompositeBenchmark As Decimal, ByVal OpRating As Integer, ByVal RenewablesFuelThermal As Decimal, ByVal RenewablesElectrical As Decimal, ByVal Address() As String, ByVal CalculationTool As String, ByVal AssessmentStartDate As Date?, ByVal AssessmentEndDate As Date?, ByVal NominatedDate() As Date?, ByVal FuelStartDate() As Date?, ByVal FuelEndDate() As Date?, ByVal MainFuelIndex As Integer)
        RaiseEvent ChangeStatus("Writing the Technical Table")
        Dim pdf As New PdfText
        pdf.Heading("Technical Table" & If(IsDraft, " - DRAFT", ""), 18)
        pdf.Line("UPRN".PadRight(42) & UPRN)
        pdf.Line("Address".PadRight(42) & String.Join(", ", Address.Where(Function(s) s <> "")))
        pdf.Line("Inspection date".PadRight(42) & Format(InspectionDate, "dd-MM-yyyy"))
        pdf.Line("Nominated date".PadRight(42) & Format(NominatedDate(0), "dd-MM-yyyy"))
        pdf.Line("Assessment period".PadRight(42) & Format(AssessmentStartDate, "dd-MM-yyyy") & " to " & Format(AssessmentEndDate, "dd-MM-yyyy"))
        pdf.Line("Main heating fuel".PadRight(42) & MainHeatingFuel)
        pdf.Line("Calculation tool".PadRight(42) & CalculationTool)
        pdf.Heading("Energy by fuel (* main heating fuel)")
        pdf.Line("Fuel".PadRight(18) & "Start".PadLeft(12) & "End".PadLeft(12) & "Relevant kWh/year".PadLeft(20))
        For i As Integer = 0 To Relevant365Energy.Length - 1
            If Relevant365Energy(i) <> 0 Then pdf.Line((FuelNames(i) & If(i = MainFuelIndex, "*", "")).PadRight(18) & Format(FuelStartDate(i), "dd-MM-yyyy").PadLeft(12) & Format(FuelEndDate(i), "dd-MM-yyyy").PadLeft(12) & Num(Relevant365Energy(i)).PadLeft(20))
        Next
        pdf.Line("Electric heating separately metered".PadRight(42) & If(ElectricHeatingMetered, "Yes", "No"))
        pdf.Line("Electric heating, kWh/year".PadRight(42) & Num(YearThermalConsumption) & If(ThermalEstimate = 1, " (estimate)", ""))
        pdf.Line("Electricity CO2 factor (kg/kWh)".PadRight(42) & ElectricityFactor)
        pdf.Heading("Benchmarks and separable energy uses")
        pdf.Line("Benchmark".PadRight(28) & "TUFA m2".PadLeft(10) & "Special m2".PadLeft(11) & "Sep. elec".PadLeft(13) & "Sep. heat".PadLeft(13) & "Sep. CO2".PadLeft(11))
        For b As Integer = 0 To Benchmark_count - 1
            pdf.Line(Left(Benchmarks(b), 27).PadRight(28) & Num(BenchmarksTUFA(b)).PadLeft(10) & Num(SpecialsFloorArea(b)).PadLeft(11) & Num(SeparableEnergy_Electricity(b)).PadLeft(13) & Num(SeparableEnergy_Thermal(b)).PadLeft(13) & Num(SeparableEnergy_CO2(b)).PadLeft(11))
        Next
        pdf.Line("Total useful floor area (TUFA), m2".PadRight(42) & Num(TUFA))
        pdf.Line("Unconditioned area (total UFA), m2".PadRight(42) & Num(TotalUFA))
        pdf.Line("Total area less separables (TADA), m2".PadRight(42) & Num(TADA))
        pdf.Heading("On-site renewables (kWh/year)")
        pdf.Line("Electrical".PadRight(42) & Num(TEOSR))
        pdf.Line("Heat".PadRight(42) & Num(THOSR))
        pdf.Line("Cooling".PadRight(42) & Num(TCOSR))
        pdf.Line("Renewables share, heating / electricity %".PadRight(42) & Num(RenewablesFuelThermal) & " / " & Num(RenewablesElectrical))
        pdf.Heading("Results")
        pdf.Line("Relevant CO2, tonnes/year".PadRight(42) & Num(Relevant365TotalCO2))
        pdf.Line("Composite benchmark, kgCO2/m2".PadRight(42) & Num(CompositeBenchmark))
        pdf.Line("Operational rating".PadRight(42) & OpRating)
        pdf.Line("Electricity kWh/m2 (EED) / typical".PadRight(42) & Num(EED) & " / " & Num(DDOCCCorrectEED))
        pdf.Line("Electricity ratio (EER)".PadRight(42) & EER)
        pdf.Line("Heating kWh/m2 (NEED) / typical".PadRight(42) & Num(NEED) & " / " & Num(DDOCCCorrectNEED))
        pdf.Line("Heating ratio (NEER)".PadRight(42) & NEER)
        Try
            pdf.Save(OutputPath)
        Catch ex As IO.IOException
            iError = 800
            Return
        End Try
        RaiseEvent StepProgress(1)
        ReturnType = If(IsDraft, TechTableDraft, TechTableFull)
    End Sub

    Private Shared Function Num(ByVal d As Decimal) As String
        Return d.ToString("0.##")
    End Function

    ''' <summary>Draws the certificate's values (slots of ORCFile.GetDECvalues) as a plain preview.</summary>
    Public Function GenerateDraftBitmap(ByVal DECValues() As String, ByVal iLanguageCode As Integer) As Bitmap
        Dim v As String() = DECValues
        Dim bmp As New Bitmap(560, 420)
        Using g As Graphics = Graphics.FromImage(bmp), f As New Font(FontFamily.GenericSansSerif, 9), big As New Font(FontFamily.GenericSansSerif, 20, FontStyle.Bold)
            g.Clear(Color.White)
            g.DrawRectangle(Pens.DarkGreen, 0, 0, bmp.Width - 1, bmp.Height - 1)
            g.DrawString("Display Energy Certificate - DRAFT", big, Brushes.DarkGreen, 10, 8)
            g.DrawString(If(v(50) = "0", "Operational rating: " & v(26), v(25) & "  Asset rating: " & v(9)), big, Brushes.Black, 10, 44)
            Dim lines As String() = {
                String.Join(", ", Enumerable.Range(3, 6).Select(Function(i) v(i)).Where(Function(s) s <> "")),
                "UPRN: " & v(1) & "    Occupier: " & v(2),
                "Based on: " & v(25),
                "Nominated date: " & v(19) & "    Valid until: " & v(20) & "    Issued: " & v(21),
                "Total useful floor area: " & v(18) & " m2    Main heating fuel: " & v(16),
                "Building environment: " & v(17),
                "Heating: " & v(29) & " kWh/m2 a year (typical " & v(33) & ")",
                "Electricity: " & v(30) & " kWh/m2 a year (typical " & v(34) & ")",
                "Renewables: heating " & v(31) & ", electricity " & v(32),
                "CO2 (tonnes/year): electricity " & v(47) & ", heating " & v(48) & ", renewables " & v(49),
                "Previous ratings: " & v(35) & " (" & v(37) & "), " & v(36) & " (" & v(38) & ")",
                "Previous CO2: " & v(41) & ", " & v(42) & ", " & v(43) & " / " & v(44) & ", " & v(45) & ", " & v(46),
                "Assessor: " & v(10) & " (" & v(11) & "), " & v(14),
                "Employer: " & v(12) & ", " & v(13),
                "Related party disclosure: " & v(15),
                "Calculation tool: " & v(24)}
            For i As Integer = 0 To lines.Length - 1
                g.DrawString(lines(i), f, Brushes.Black, New RectangleF(10, 90 + i * 20, bmp.Width - 20, 20))
            Next
        End Using
        Return bmp
    End Function
End Class
