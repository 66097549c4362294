''' <summary>
''' How the program reaches the internet (SV.WebCS): iProxyMode 0 automatic, 1 through the proxy
''' at host and port with username and password, 2 no connection. Made from the Proxy* user
''' settings; the Proxy dialog writes them back.
''' </summary>
Friend Class WebConnSettings
    Public iProxyMode As Integer
    Public BypassLocalProxy As Boolean
    Public host As String
    ''' <summary>
    ''' -1 when no port is given.
    ''' </summary>
    Public port As Integer
    Public username As String
    Public password As String

    Public Sub New()
        iProxyMode = My.Settings.ProxyChoice
        BypassLocalProxy = My.Settings.ProxyBypass
        host = My.Settings.ProxyAddress
        port = My.Settings.ProxyPort
        ' The credentials are stored encrypted (Proxy.UploadWebCSSettings).
        username = DecryptString(My.Settings.ProxyUsername)
        password = DecryptString(My.Settings.ProxyPassword)
    End Sub
End Class
