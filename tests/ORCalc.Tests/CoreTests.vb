Imports System.IO

''' <summary>
''' Every test here works on the shared SV, GV and ActiveFile state, so each one except the reader
''' test starts by calling NewFile or Start to rebuild that state.
''' </summary>
Public Class CoreTests
    ''' <summary>
    ''' These are the namespace URI of the CIP document's elements; the XPath queries below can only
    ''' match them once this URI is bound to the cip prefix through SetupNameSpaces.
    ''' </summary>
    Private Const CIPNs As String = "https://epbr.digital.communities.gov.uk/nondomestic/cip"

    <Fact>
    Public Sub ReadersTakeTheIndexedNodeAndGiveNothingForAbsentOrMalformed()
        Dim doc As New XmlDocument
        ' The document holds all the reader cases: two S nodes to index, a D and a T in a form
        ' that parses and in one that does not, an integer, and a boolean written as 1.
        doc.LoadXml("<R><S>a</S><S>b</S><D>12.5</D><D>1,5x</D><T>2024-01-31</T><T>31/01/2024</T><I>7</I><B>1</B></R>")
        Dim r As XmlNode = doc.DocumentElement
        ' log starts as Nothing so the test can tell whether a reader wrote to it. Absent nodes
        ' must leave it Nothing, and malformed values must add their text to it.
        Dim log As String = Nothing
        ' The index picks among same-named children: 1 gives the second S. Index 2 is past the end
        ' and gives Nothing rather than throwing.
        Assert.Equal("b", ChangeStr(log, r, Nothing, "S", 1))
        Assert.Null(ChangeStr(log, r, Nothing, "S", 2))
        Assert.Equal(12.5D, ChangeDec(log, r, Nothing, "D", 0).Value)
        Assert.Equal(#1/31/2024#, ChangeDate(log, r, Nothing, "T", 0).Value)
        Assert.Equal(7, ChangeInt(log, r, Nothing, "I").Value)
        Assert.True(ChangeBln(log, r, Nothing, "B"))
        ' An element that is absent gives Nothing from the nullable readers and False from
        ' ChangeBln.
        Assert.Null(ChangeDec(log, r, Nothing, "X", 0))
        Assert.Null(ChangeDate(log, r, Nothing, "X", 0))
        Assert.Null(ChangeInt(log, r, Nothing, "X"))
        Assert.False(ChangeBln(log, r, Nothing, "X"))
        Assert.Null(log)
        ' The day-first date 31/01/2024 is refused like the text 1,5x, so the date reader accepts
        ' the yyyy-MM-dd form but not this one. Both bad texts are appended to log.
        Assert.Null(ChangeDec(log, r, Nothing, "D", 1))
        Assert.Null(ChangeDate(log, r, Nothing, "T", 1))
        Assert.Contains("31/01/2024", log)
        Assert.Contains("1,5x", log)
    End Sub

    <Fact>
    Public Sub PostcodeAreaFromCIPAndZeroWhenUnknown()
        NewFile(True, False)
        ' An unknown postcode district maps to 0, not an error.
        Assert.Equal(3, PostCodeDefinition("LS1 4AP"))
        Assert.Equal(4, PostCodeDefinition("BT7 1NN"))
        Assert.Equal(0, PostCodeDefinition("ZZ1 1ZZ"))
    End Sub

    <Fact>
    Public Sub NewFileTakesCarbonIntensitiesAndSchemesFromCIP()
        Dim f = NewFile(True, True)
        Dim nsmgr = SetupNameSpaces(SV.CIPXMLDoc, "cip", CIPNs)
        ' Each of factors 0 to 8 must equal the CIP CarbonIntensity value for the fuel that
        ' FindNamefromID names for that index. The CIP value is parsed with the invariant culture.
        For i As Integer = 0 To 8
            Dim v = SV.CIPXMLDoc.SelectSingleNode("//cip:CarbonIntensity[cip:Fuel='" & f.ConversionFactors.FindNamefromID(i) & "']/cip:Value", nsmgr)
            Assert.Equal(Decimal.Parse(v.InnerText, Globalization.CultureInfo.InvariantCulture), f.ConversionFactors(i).Value)
        Next
        ' Index 9 has no carbon intensity taken from the CIP and stays Nothing.
        Assert.Null(f.ConversionFactors(9))
        Dim s = Assert.Single(SV.Schemes)
        Assert.Equal({"Example Scheme", "EXAM", "EXAM"}, {s.schemeName, s.schemeCode, s.schemeLeadingNumbers})
    End Sub

    <Fact>
    Public Sub ReloadCIPGivesTheOpenFileTheNewCIP()
        ' First run: the file is made before any CIP is stored, as ProjectChoice does.
        Start()
        ' Clearing the stored path and removing the CIP leaves SV with no document. A file made
        ' now has no conversion factors and no schemes.
        Global.ORCalc.My.MySettings.Default.storedCIPstr = ""
        SV.RemoveCIP()
        ActiveFile = New ORCFile(SV, GV)
        Assert.Null(SV.CIPXMLDoc)
        Assert.Null(ActiveFile.ConversionFactors(0))
        Assert.Empty(SV.Schemes)

        Dim changed As String = Path.Combine(Path.GetTempPath(), "core-tests-cip.xml")
        ' The copy differs from the dummy CIP in one value, 0.550 becoming 0.4, so the reload's
        ' effect shows on factor 0.
        File.WriteAllText(changed, File.ReadAllText(Path.Combine(ExeDir, "Databases", "DUMMY CIP.xml")).Replace("<Value>0.550</Value>", "<Value>0.4</Value>"))
        Global.ORCalc.My.MySettings.Default.storedCIPstr = changed
        ' ReloadCIP must update the file that is already open, not only files made afterwards.
        SV.ReloadCIP()
        Assert.Equal(0.4D, ActiveFile.ConversionFactors(0).Value)
        Assert.Single(SV.Schemes)
        File.Delete(changed)

        Start()
        ' After Start, a fresh file carries 0.55 again, the value in the unmodified dummy CIP.
        Assert.Equal(0.55D, New ORCFile(SV, GV).ConversionFactors(0).Value)
    End Sub

    <Fact>
    Public Sub ReadXMLReadsAReportWhoseBenchmarksAreInTheCIP()
        Dim f = NewFile(False, False)
        Dim orc = Path.Combine(Path.GetTempPath(), "core-tests.orc")
        ' The report uses a default namespace and holds one General Office benchmark, one year of
        ' gas, the DEC status and the metered electric heating flag.
        File.WriteAllText(orc, "<Reports xmlns=""http://localhost/schemas/orc/en""><Report><Report-Header><Report-Type>1</Report-Type>" &
            "<Inspection-Date>2024-01-05</Inspection-Date><Language-Code>1</Language-Code></Report-Header><OR-Operational-Rating>" &
            "<OR-Benchmark-Data><Main-Benchmark>General Office</Main-Benchmark><Benchmarks><Benchmark><Name>Offices</Name><Benchmark-ID>1</Benchmark-ID>" &
            "<TUFA>1000</TUFA><Benchmark>General Office</Benchmark></Benchmark></Benchmarks></OR-Benchmark-Data><OR-Energy-Consumption>" &
            "<Gas><Consumption>110000</Consumption><Start-Date>2023-01-01</Start-Date><End-Date>2023-12-31</End-Date><Estimate>0</Estimate></Gas>" &
            "</OR-Energy-Consumption></OR-Operational-Rating><Display-Certificate><DEC-Status>0</DEC-Status><Technical-Information>" &
            "<Main-Heating-Fuel>Natural Gas</Main-Heating-Fuel><Separately-Metered-Electric-Heating>1</Separately-Metered-Electric-Heating>" &
            "</Technical-Information></Display-Certificate></Report></Reports>")
        Assert.True(f.ReadXML(orc))
        File.Delete(orc)
        ' Benchmark categories are stored upper-cased whatever their case in the report.
        Assert.Equal({"GENERAL OFFICE", "GENERAL OFFICE"}, {f.MainBenchmark, f.Benchmarks(0)})
        Assert.Equal(1000D, f.BenchmarksTUFA(0).Value)
        ' Gas readings land at fuel index 1.
        Assert.Equal(110000D, f.FuelConsumption(1).Value)
        Assert.Equal(#1/1/2023#, f.FuelStartDate(1).Value)
        Assert.Equal(#1/5/2024#, f.InspectionDate.Value)
        Assert.True(f.DECCheck And f.ElectricHeatingMetered)
        ' With False the check runs without prompting. Renaming the type to Hotels, which the CIP
        ' does not list under General Office, makes it fail.
        Assert.True(f.CheckCIPForBenchmarksOK(False))
        f.BenchmarksNames(0) = "Hotels"
        Assert.False(f.CheckCIPForBenchmarksOK(False))
    End Sub

    <Fact>
    Public Sub ProxyCredentialsAreStoredEncryptedAndReadBack()
        Start()
        Dim frm As New Proxy
        frm.Show()
        frm.rbManual.Checked = True
        frm.tbUserName.Text = "proxy-user"
        frm.tbPassword.Text = "pa55word"
        ' The OK button writes the manual proxy mode and both credentials to the settings.
        frm.OK_Button.PerformClick()
        Dim saved = Global.ORCalc.My.MySettings.Default
        ' The settings hold encrypted text, so neither plain value appears in them.
        Assert.DoesNotContain("proxy-user", saved.ProxyUsername)
        Assert.DoesNotContain("pa55word", saved.ProxyPassword)

        ' A new SharedVar reads the settings and decrypts them. Manual mode comes back as proxy
        ' mode 1.
        Dim web = New SharedVar().WebCS
        Assert.Equal({"1", "proxy-user", "pa55word"}, {CStr(web.iProxyMode), web.username, web.password})
        ' Text that EncryptString did not produce decrypts to an empty string rather than
        ' throwing.
        Assert.Equal("", DecryptString("not written by EncryptString"))
    End Sub
End Class
