' Stand-in for the register's Assessor Details client (see README).
Public Module AssessorDetails
    Public Function GetAssDetails(ByVal x As String, ByVal CountryCode As String, ByVal CertificateNumber As String, ByVal host As String, ByVal port As Integer, ByVal iProxyMode As Integer, ByVal BypassLocalProxy As Boolean, ByVal username As String, ByVal password As String) As String()
        Return New String(5) {"", "", "", "", "", ""}
    End Function
End Module
