Imports System.IO

Public Class MDITests
    Implements IDisposable

    ''' <summary>Closes the pages these tests open, so the next test starts with none.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' MDI state is shared between tests, so it is reset here through NewDEC and by clearing
        ' CurrentForm.
        NewDEC(True)
        ORC_MDI_Pages.CurrentForm = Nothing
    End Sub

    ''' <summary>A .orc file holding a DEC report and an AR report, in a temporary folder.</summary>
    Private Shared Function BothReportsFile() As String
        ' One fixed temp path, rewritten on each call. The type 1 report carries the TUFA 1000 and
        ' gas 110000 that the DEC import test reads back. The type 2 report carries a
        ' short-payback recommendation, which the command-line test expects in LowRecs(0) as Fit
        ' TRVs.
        Dim orc = Path.Combine(Path.GetTempPath(), "mdi-tests-both.orc")
        File.WriteAllText(orc, "<Reports><Report><Report-Header><Report-Type>1</Report-Type><Language-Code>1</Language-Code>" &
            "<Property-Details><Property-Address><Postcode>LS1 4AP</Postcode></Property-Address></Property-Details></Report-Header>" &
            "<OR-Operational-Rating><OR-Assessment-Start-Date>2023-01-01</OR-Assessment-Start-Date><OR-Assessment-End-Date>2023-12-31</OR-Assessment-End-Date><OR-Benchmark-Data><Main-Benchmark>General Office</Main-Benchmark><Benchmarks><Benchmark>" &
            "<Name>Offices</Name><Benchmark-ID>1</Benchmark-ID><TUFA>1000</TUFA><Benchmark>General Office</Benchmark></Benchmark>" &
            "</Benchmarks></OR-Benchmark-Data><OR-Energy-Consumption><Gas><Consumption>110000</Consumption><Start-Date>2023-01-01</Start-Date>" &
            "<End-Date>2023-12-31</End-Date><Estimate>0</Estimate></Gas></OR-Energy-Consumption></OR-Operational-Rating>" &
            "<Display-Certificate><DEC-Status>0</DEC-Status><Technical-Information><Main-Heating-Fuel>Natural Gas</Main-Heating-Fuel>" &
            "</Technical-Information></Display-Certificate></Report>" &
            "<Report><Report-Header><Report-Type>2</Report-Type><Language-Code>1</Language-Code></Report-Header><Advisory-Report>" &
            "<AR-Recommendations><Short-Payback><Recommendation-Code>R001</Recommendation-Code><Recommendation>Fit TRVs</Recommendation>" &
            "<CO2-Impact>HIGH</CO2-Impact></Short-Payback></AR-Recommendations></Advisory-Report></Report></Reports>")
        Return orc
    End Function

    <Fact>
    Public Sub MenuUpdateEnablesByReportType()
        ' Each tuple is (dec, ar): DEC only, AR only, then both. For (True, False) the test
        ' expects E2 on, E3 off, Import DEC off, Import AR on and both exports off.
        For Each kind In {Tuple.Create(True, False), Tuple.Create(False, True), Tuple.Create(True, True)}
            Dim dec As Boolean = kind.Item1, ar As Boolean = kind.Item2
            NewFile(dec, ar).CheckForData(Nothing, True)
            Assert.True(MDI.E1.Enabled)
            ' E1 is on in every case, while E2i1 and E4 stay off for a new file.
            Assert.Equal({dec, ar, False, False}, {MDI.E2.Enabled, MDI.E3.Enabled, MDI.E2i1.Enabled, MDI.E4.Enabled})
            Assert.Equal({Not dec, dec And Not ar, dec And ar, dec And ar},
                         {MDI.ImportDECToolStripMenuItem.Enabled, MDI.ImportARToolStripMenuItem.Enabled, MDI.ExportDECToolStripMenuItem1.Enabled, MDI.ExportARToolStripMenuItem1.Enabled})
        Next
    End Sub

    <Fact>
    Public Sub RecentFilesNewestFirstOnceEachAtMostFour()
        Start()
        ' The setting persists between runs, so the list is cleared before adding.
        Global.ORCalc.My.MySettings.Default.MRUList = ""
        ' Newest first with room for four: after a to e the list is e, d, c, b, and adding B.orc
        ' puts it on top, leaving B, e, d, c. Each item's Tag holds the path.
        For Each f In {"a.orc", "b.orc", "c.orc", "d.orc", "e.orc", "B.orc"}
            MDI.mrumanager.Add(f)
        Next
        Assert.Equal({"B.orc", "e.orc", "d.orc", "c.orc"}, MDI.RecentFilesToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) CStr(i.Tag)))
    End Sub

    <Fact>
    Public Sub ExportedDECImportsIntoAnAROnlyFileKeepingItsAR()
        Start()
        Assert.True(LoadORC(BothReportsFile(), True))
        Dim dec = Path.Combine(Path.GetTempPath(), "mdi-tests-dec.orc")
        Assert.True(MDI.ExportReport(Outputs.ORCType.Dec, dec))
        Dim written As New XmlDocument
        ' Renaming xmlns drops the default namespace, which would otherwise stop the unprefixed
        ' XPath from matching any element.
        written.LoadXml(File.ReadAllText(dec).Replace("xmlns=", "ignoreme="))
        ' Exactly one Report, of type 1, shows the export wrote the DEC alone.
        Assert.Equal("1", Assert.Single(written.SelectNodes("//Report").Cast(Of XmlNode)).SelectSingleNode("Report-Header/Report-Type").InnerText)

        NewDEC(True)
        ' An AR recommendation is set on the target so the import can be seen to keep it.
        Dim target = ActiveFile
        target.ARCheck = True
        target.LowRecs = {"Keep me"}
        Assert.True(MDI.ImportReport(Outputs.ORCType.Dec, dec))
        Assert.True(target.DECCheck And target.ARCheck And target.HasChanged)
        Assert.Equal({1000D, 110000D}, {target.BenchmarksTUFA(0).Value, target.FuelConsumption(1).Value})
        Assert.Equal("Keep me", target.LowRecs(0))
        ' Import DEC from a file that also holds an AR reads the DEC alone.
        Assert.True(MDI.ImportReport(Outputs.ORCType.Dec, BothReportsFile()))
        Assert.Equal("Keep me", target.LowRecs(0))
    End Sub

    <Fact>
    Public Sub FileOnTheCommandLineOpensAtTheStartAndSaves()
        Start()
        Dim orc = BothReportsFile()
        MDI.Dispose()
        ' The path goes in through LoadArgs as on a command line, and DoEvents lets work queued by
        ' Show run before the checks.
        MDI = New frmMDI With {.LoadArgs = {orc}}
        LoadingCheck = True
        MDI.Show()
        Application.DoEvents()
        Assert.Equal({orc, "E1"}, {ActiveFile.SavedFilePath, ORC_MDI_Pages.CurrentForm})
        Assert.Equal("Fit TRVs", ActiveFile.LowRecs(0))
        ' Saved as File > Save saves it, with E1 open, and opened again.
        Dim saved = Path.Combine(Path.GetTempPath(), "mdi-tests-saved.orc")
        ActiveFile.LowRecs(0) = "Fit timers"
        ' Saving under a new name and loading it back checks the edited recommendation and that
        ' SavedFilePath follows the new file.
        Assert.True(ActiveFile.SaveFunction(saved))
        Assert.True(LoadORC(saved, True))
        Assert.Equal({saved, "Fit timers"}, {ActiveFile.SavedFilePath, ActiveFile.LowRecs(0)})
    End Sub

    <Fact>
    Public Sub ChkCtrlHashChangesWithAValueOnThePage()
        NewFile(True, True)
        ORC_MDI_Pages.MDIChangePage("E1")
        ' The hash is taken over the open page; one character appended to TextBox_EA_Name must
        ' change it.
        Dim before = MDI.ChkCtrlHash()
        CType(SV.meForm, Initial).TextBox_EA_Name.Text &= "x"
        Assert.NotEqual(before, MDI.ChkCtrlHash())
    End Sub

End Class
