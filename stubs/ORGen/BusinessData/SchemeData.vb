' Stand-in for ORGen's scheme data class (see README).
Namespace BusinessData
    Public Class SchemeData
        Public Property schemeLeadingNumbers As String
        Public Property schemeCode As String
        Public Property schemeName As String
    End Class
End Namespace
