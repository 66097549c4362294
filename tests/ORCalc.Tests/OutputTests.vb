Imports System.IO

Public Class OutputTests
    ''' <summary>
    ''' A 1000 m2 general office in London (degree-day area 1), with a year of electricity and gas
    ''' readings over the 2023 assessment year, as the DEC pages leave it.
    ''' </summary>
    Private Function OfficeFile(ByVal ar As Boolean) As ORCFile
        Dim f = NewFile(True, ar)
        f.Address = {"1 High Street", "", "", "", "London", "SW1A 1AA"}
        f.UPRN = "UPRN-000000000001"
        f.EAName = "Alex Assessor"
        f.CertificateNumber = "EXAM000001"
        f.DECRPDNum = 1
        f.MainHeatingFuel = "Natural Gas"
        f.MainBenchmark = "GENERAL OFFICE"
        f.Benchmarks(0) = "GENERAL OFFICE"
        f.BenchmarksNames(0) = "Offices"
        f.BenchmarksTUFA(0) = 1000
        f.AssessmentStartDate = #1/1/2023#
        f.AssessmentEndDate = #1/1/2024#
        f.SetMainNominatedDate(#1/10/2024#)
        f.InspectionDate = #1/5/2024#
        f.FuelConsumption(0) = 100000
        f.FuelConsumption(1) = 150000
        For i As Integer = 0 To 1
            f.FuelStartDate(i) = f.AssessmentStartDate
            f.FuelEndDate(i) = f.AssessmentEndDate
        Next
        Return f
    End Function

    <Fact>
    Public Sub SumOutWorksOutTheOperationalRatingAndTheCertificateValues()
        Dim f = OfficeFile(False)
        f.EnergyRating(1) = 95
        f.NominatedDate(1) = #1/10/2023#
        f.EnergyRating(2) = 0
        f.NominatedDate(2) = #1/10/2022#
        Using page As New SumOut
            page.UpdateData()
            ' CO2: 100000 kWh x 0.55 + 150000 kWh x 0.19 = 83.5 t over 1000 m2 = 83.5 kg/m2.
            ' The CIP's office benchmark, degree-day corrected with 2043 degree days in 2023:
            ' electricity 95 x 0.55 = 52.25, heating (120 x 0.45 + 120 x 0.55 x 2043 / 2021) x 0.19 = 22.94,
            ' together 75.19 kg/m2. Rating 100 x 83.5 / 75.19 = 111.05.
            Assert.Equal(111, f.OpRating)
            Assert.Equal(111D, f.EnergyRating(0))
            Assert.Equal(75.19D, f.CompositeBenchmark)
            ' Electricity 100 kWh/m2 against 52.25 / 0.55 = 95; heating 150 against 22.94 / 0.19 = 120.74.
            Assert.Equal(105, f.EER)
            Assert.Equal(124, f.NEER)
            Assert.Equal("Operational Rating: 111", page.Label_Rating.Text)
            Assert.NotNull(page.PictureBox_DEC.Image)

            Dim v As String() = f.GetDECvalues()
            Assert.Equal({"111", "150.00", "100", "120.74", "95", "actual meter readings.", "0"}, {v(26), v(29), v(30), v(33), v(34), v(25), v(50)})
            ' A previous rating of 0 is shown, but only ratings above 0 get their date.
            Assert.Equal({"95", "0", "01-2023", ""}, {v(35), v(36), v(37), v(38)})
            Assert.Equal({"10-01-2024", "09-01-2034", "UPRN-000000000001", "SW1A 1AA"}, {v(19), v(20), v(1), v(8)})
        End Using
    End Sub

    <Fact>
    Public Sub SumOutSetsAnAssetRatingOnlyDec()
        Dim f = OfficeFile(False)
        f.DECStatus = 2
        f.PreviousAssetRating = 60
        f.OutputEnabled_NinetyFiveStatement = True
        f.ElectricityCO2(0) = 5
        Using page As New SumOut
            page.UpdateData()
            Assert.Null(f.EnergyRating(0))
            Assert.Null(f.ElectricityCO2(0))
            Assert.Equal(1000D, f.TADA)
            Assert.Equal(75.19D, f.CompositeBenchmark)
            Assert.Equal("Asset Rating only DEC: asset rating 60", page.Label_Rating.Text)
            Dim v As String() = f.GetDECvalues()
            Assert.Equal({"9999", "Void", "Void", "This is an Asset Rating only DEC.", "60", "2"}, {v(26), v(29), v(34), v(25), v(9), v(50)})
            ' The declaration alone lets the DEC out; the technical table needs an operational rating.
            Assert.True(page.Button_DEC.Enabled)
            Assert.False(page.Button_TechTable.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TheNinetyFivePercentDeclarationGatesTheDecOutputsButNotTheReport()
        Dim f = OfficeFile(True)
        f.Check_FuelConsumption()
        Using page As New SumOut
            page.UpdateData()
            Assert.Equal({False, False, False, True}, {page.Button_DEC.Enabled, page.Button_Both.Enabled, page.Button_TechTable.Enabled, page.Button_AR.Enabled})
            Assert.NotEqual("", page.Label_Comment.Text)
        End Using
        f.OutputEnabled_NinetyFiveStatement = True
        Using page As New SumOut
            page.UpdateData()
            Assert.Equal({True, True, True, True}, {page.Button_DEC.Enabled, page.Button_Both.Enabled, page.Button_TechTable.Enabled, page.Button_AR.Enabled})
        End Using
    End Sub

    <Fact>
    Public Sub AVerifiedOutputShowsTheRegistersAnswer()
        Dim f = OfficeFile(True)
        f.Check_FuelConsumption()
        ' Number, and the message CreateOutputs shows for the register's answer.
        Dim cases As String(,) = {
            {"EXAM000009", "No assessors found on register with that id"},
            {"EXAM000002", "Assessor found but status is not marked as Registered (i.e. Inactive, Suspended or Struck-off)"},
            {"EXAM000003", "Assessors found but qualifications don't include 'DEC'"}}
        For c As Integer = 0 To cases.GetUpperBound(0)
            f.CertificateNumber = cases(c, 0)
            Dim shown As New List(Of String)
            ' Mono's message boxes are forms that keep their text in msgbox_text: each is read and closed.
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList
                                       Dim text = frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If text IsNot Nothing Then
                                           shown.Add(text.GetValue(frm))
                                           frm.Close()
                                       End If
                                   Next
                               End Sub
            t.Start()
            OutputClass.CreateOutputs(f, False, OuputRequired.BothTogether)
            t.Dispose()
            Assert.Equal({cases(c, 1), "No output created."}, shown)
        Next
    End Sub
End Class
