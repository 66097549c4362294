Public Class ProxyTests
    <Fact>
    Public Sub ProxySettingsComeBackAtTheNextStartWithTheCredentialsNotStoredAsTyped()
        Start()
        Dim p As New Proxy
        p.Show()
        p.rbManual.Checked = True
        p.cbByPassLocal.Checked = True
        p.tbHost.Text = "proxyhost"
        p.tbPort.Text = "3128"
        p.tbUserName.Text = "someone"
        p.tbPassword.Text = "secret"
        p.OK_Button.PerformClick()
        Assert.DoesNotContain(Global.ORCalc.My.MySettings.Default.ProxyUsername, {"someone", ""})
        Assert.DoesNotContain(Global.ORCalc.My.MySettings.Default.ProxyPassword, {"secret", ""})
        SV = New SharedVar
        Dim w = SV.WebCS
        Assert.Equal("1 True proxyhost 3128 someone secret", String.Join(" ", w.iProxyMode, w.BypassLocalProxy, w.host, w.port, w.username, w.password))
    End Sub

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
