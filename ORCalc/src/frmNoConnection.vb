''' <summary>
''' Builds a setup web address for the active file's country and certificate number from XML
''' settings, lets the user open it or pick a .rea file, and on OK saves the chosen path and
''' refreshes the active file's accreditation details. The Load handler fills strWebPageURL and
''' ReaFilePath, the link and browse handlers read and update them, and OK_Button_Click writes
''' ReaFilePath back to settings before fetching details.
''' </summary>
Public Class frmNoConnection
    ''' <summary>
    ''' Stays Nothing unless exactly one settings entry matches the country code, in which case the
    ''' link click falls through to the InputBox fallback.
    ''' </summary>
    Dim strWebPageURL As String
    Dim ReaFilePath As String
    Private Sub frmNoConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strLiveSettingsFilePath As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Databases\Test_Config.xml")
        'Try getting the settings from file first as RoamingUserSettingsFilePath and LiveUserSettingsFilePath can vary depending on the
        'executing assembly's Company name and Product name used in the AssemblyInfo.vb file 
        Dim bAccessSettingsFromFile As Boolean = False
        Try
            ' Any error checking the file is swallowed, leaving the flag False so the settings
            ' string built into the application is used.
            If System.IO.File.Exists(strLiveSettingsFilePath) Then bAccessSettingsFromFile = True

        Catch Ex As Exception

        End Try
        Dim objSettingsXMLDoc As System.Xml.XmlDocument
        Try
            objSettingsXMLDoc = New System.Xml.XmlDocument
            If bAccessSettingsFromFile = True Then objSettingsXMLDoc.Load(strLiveSettingsFilePath) Else objSettingsXMLDoc.LoadXml(My.Settings.LiveSettingsXML)
            ' The country code is placed inside doubled quotes to form an XPath attribute match.
            Dim objURLList As System.Xml.XmlNodeList = objSettingsXMLDoc.SelectNodes("/Settings/NoConnectionBrowserSettings/NoConnectionBrowserSetting[@CountryCode=""" & ActiveFile.CountryCode & """]")
            ' SetupURL is a format string: {0} becomes the certificate number and {1} the
            ' calculation tool. For example, "x?c={0}&t={1}" with certificate 123 and tool T gives
            ' "x?c=123&t=T".
            If objURLList.Count = 1 Then strWebPageURL = String.Format(objURLList.Item(0).SelectSingleNode("SetupURL").InnerText.Trim, ActiveFile.CertificateNumber, ActiveFile.SV.CalculationTool)
        Catch ex As Exception
            MsgBox("The web page settings could not be read: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
        Finally
            objSettingsXMLDoc = Nothing
        End Try
        ReaFilePath = My.Settings.NoConnReaFilePath
    End Sub

    Private Sub llWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llWeb.LinkClicked
        Try
            Call System.Diagnostics.Process.Start(strWebPageURL)
        Catch ex As Exception
            ' The URL is shown pre-filled so the user can copy it; the returned text is ignored.
            InputBox("The web page failed to load, please copy this text into your browsers address bar and press enter:", "Error", strWebPageURL)
        End Try
    End Sub

    Private Sub butCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCheck.Click
        Dim objOFD As New System.Windows.Forms.OpenFileDialog
        ' The last path is reused only while that file still exists; otherwise the dialog opens in
        ' My Documents.
        If System.IO.File.Exists(ReaFilePath) Then
            objOFD.InitialDirectory = System.IO.Path.GetDirectoryName(ReaFilePath)
            objOFD.FileName = System.IO.Path.GetFileName(ReaFilePath)
        Else
            objOFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
        objOFD.Filter = "REA File (*.rea)|*.rea"
        ' Cancelling keeps the previous path.
        If objOFD.ShowDialog = Windows.Forms.DialogResult.OK Then ReaFilePath = objOFD.FileName
        objOFD.Dispose()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The path is saved whether or not the lookup below succeeds.
        My.Settings.NoConnReaFilePath = ReaFilePath
        Dim strSettings() As String = GetAssDetails("", ActiveFile.CountryCode, ActiveFile.CertificateNumber, _
                                                    SV.WebCS.host, SV.WebCS.port, SV.WebCS.iProxyMode, SV.WebCS.BypassLocalProxy, _
                                                    SV.WebCS.username, SV.WebCS.password)
        ' An empty second element counts as a failed lookup, so nothing is changed. Elements 0, 1,
        ' 3 and 5 are used, so the array must hold at least six.
        If Not strSettings(1) = "" Then
            ActiveFile.AccreditationSchemeName = strSettings(0)
            ActiveFile.EAName = strSettings(1)
            ActiveFile.TradingName = strSettings(3)
            ActiveFile.TradingAddress = strSettings(5)
            UploadInitialPageSettings()
            ' The E1 form's data is refreshed only when it is the current form.
            If CurrentForm = "E1" Then SV.meForm.UpdateData()
        End If
    End Sub

End Class
