''' <summary>
''' Checks frmNoConnection's OK button against the open file's certificate number. EXAM999999 leaves
''' the typed assessor name alone, while EXAM000001 fills scheme, name, trading name and trading
''' address and stores the name in settings.
''' </summary>
Public Class ProxyTests
    <Fact>
    Public Sub OfflineSetupFillsTheAssessorDetailsOnlyForARegisteredNumber()
        Dim f = NewFile(True, True)
        f.CountryCode = "EAW"
        f.CertificateNumber = "EXAM999999"
        f.EAName = "Typed Name"
        Dim frm As New frmNoConnection
        frm.Show()
        frm.OK_Button.PerformClick()
        Assert.Equal("Typed Name", f.EAName)
        f.CertificateNumber = "EXAM000001"
        frm.OK_Button.PerformClick()
        Assert.Equal("Example Scheme|Alex Assessor|Assessor Energy Ltd|1 High Street, London, SW1A 1AA", String.Join("|", f.AccreditationSchemeName, f.EAName, f.TradingName, f.TradingAddress))
        Assert.Equal("Alex Assessor", Global.ORCalc.My.MySettings.Default.AssessorName)
        frm.Close()
    End Sub
End Class
