' Stand-in for the output generator ORGen, which can't be had here (see README).
Public Class OutputGenerator
    Public Event StepProgress(ByVal StepSize As Integer)
    Public Event ChangeStatus(ByVal StatusText As String)

    Public Sub GenerateDECOutput(ByVal IsDraft As Boolean, ByVal xmlDoc As XmlDocument, ByVal TempPath As String, ByRef iError As Integer, ByRef ReturnType As Integer, ByRef OutputFile1 As String, ByRef OutputFile2 As String, ByRef XMLFile As String)
    End Sub

    Public Sub GenerateAROutput(ByVal IsDraft As Boolean, ByVal xmlDoc As XmlDocument, ByVal TempPath As String, ByRef iError As Integer, ByRef ReturnType As Integer, ByRef OutputFile1 As String, ByRef OutputFile2 As String, ByRef XMLFile As String)
    End Sub

    Public Sub GenerateOutputsBasedOnReportNodes(ByVal IsDraft As Boolean, ByVal xmlDoc As XmlDocument, ByVal TempPath As String, ByRef iError As Integer, ByRef ReturnType As Integer, ByRef OutputFile1 As String, ByRef OutputFile2 As String, ByRef XMLFile As String)
    End Sub

    Public Sub CreateTechnicalTablePDF(ByVal IsDraft As Boolean, ByVal OutputPath As String, ByRef iError As Integer, ByRef ReturnType As Integer, ByVal UPRN As String, ByVal InspectionDate As Date, ByVal MainHeatingFuel As String, ByVal Relevant365Energy() As Decimal, ByVal YearThermalConsumption As Decimal, ByVal ThermalEstimate As Integer, ByVal ElectricHeatingMetered As Boolean, ByVal ElectricityFactor As Decimal, ByVal SeparableEnergy_Electricity() As Decimal, ByVal SeparableEnergy_Thermal() As Decimal, ByVal SeparableEnergy_CO2() As Decimal, ByVal TEOSR As Decimal, ByVal THOSR As Decimal, ByVal TCOSR As Decimal, ByVal Benchmark_count As Integer, ByVal Benchmarks() As String, ByVal SpecialsFloorArea() As Decimal, ByVal BenchmarksTUFA() As Decimal, ByVal TotalUFA As Decimal, ByVal Relevant365TotalCO2 As Decimal, ByVal TADA As Decimal, ByVal TUFA As Decimal, ByVal DDOCCCorrectEED As Decimal, ByVal DDOCCCorrectNEED As Decimal, ByVal EED As Decimal, ByVal EER As Integer, ByVal NEED As Decimal, ByVal NEER As Integer, ByVal CompositeBenchmark As Decimal, ByVal OpRating As Integer, ByVal RenewablesFuelThermal As Decimal, ByVal RenewablesElectrical As Decimal, ByVal Address() As String, ByVal CalculationTool As String, ByVal AssessmentStartDate As Date?, ByVal AssessmentEndDate As Date?, ByVal NominatedDate() As Date?, ByVal FuelStartDate() As Date?, ByVal FuelEndDate() As Date?, ByVal MainFuelIndex As Integer)
    End Sub

    Public Function GenerateDraftBitmap(ByVal DECValues() As String, ByVal iLanguageCode As Integer) As Bitmap
        Return New Bitmap(400, 300)
    End Function
End Class
