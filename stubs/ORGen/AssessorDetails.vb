' Stand-in for the register's Assessor Details client (see README): it answers from the register
' file instead of the remote service, whatever the connection settings.
Public Module AssessorDetails
    ''' <summary>
    ''' (0) scheme name, (1) name, (3) trading name, (5) trading address of the assessor with this
    ''' number in this country; all empty when the register has no such assessor.
    ''' </summary>
    Public Function GetAssDetails(ByVal x As String, ByVal CountryCode As String, ByVal CertificateNumber As String, ByVal host As String, ByVal port As Integer, ByVal iProxyMode As Integer, ByVal BypassLocalProxy As Boolean, ByVal username As String, ByVal password As String) As String()
        Dim Details() As String = {"", "", "", "", "", ""}
        Dim a As XmlElement = Register.FindAssessor(CountryCode, CertificateNumber)
        If a IsNot Nothing Then
            Details(0) = a("Scheme").InnerText
            Details(1) = a("Name").InnerText
            Details(3) = a("TradingName").InnerText
            Details(5) = a("TradingAddress").InnerText
        End If
        Return Details
    End Function
End Module
