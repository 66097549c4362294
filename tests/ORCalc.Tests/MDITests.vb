Imports System.IO

Public Class MDITests

    <Fact>
    Public Sub MenuUpdateEnablesByReportType()
        For Each kind In {Tuple.Create(True, False), Tuple.Create(False, True), Tuple.Create(True, True)}
            Dim dec As Boolean = kind.Item1, ar As Boolean = kind.Item2
            NewFile(dec, ar).CheckForData(Nothing, True)
            Assert.True(MDI.E1.Enabled)
            Assert.Equal({dec, ar, False, False}, {MDI.E2.Enabled, MDI.E3.Enabled, MDI.E2i1.Enabled, MDI.E4.Enabled})
            Assert.Equal({Not dec, dec And Not ar, dec And ar, dec And ar},
                         {MDI.ImportDECToolStripMenuItem.Enabled, MDI.ImportARToolStripMenuItem.Enabled, MDI.ExportDECToolStripMenuItem1.Enabled, MDI.ExportARToolStripMenuItem1.Enabled})
        Next
    End Sub

End Class
