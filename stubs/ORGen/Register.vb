' Stand-in for the register of energy assessors, which can't be had here (see README): it looks
' assessors up in Register.xml, which ships beside this assembly.
Friend Module Register
    ''' <summary>The assessor with this number in this country, or Nothing.</summary>
    Friend Function FindAssessor(ByVal CountryCode As String, ByVal CertificateNumber As String) As XmlElement
        Dim doc As New XmlDocument
        doc.Load(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Register).Assembly.Location), "Register.xml"))
        For Each a As XmlElement In doc.SelectNodes("/Register/Assessor")
            If a.GetAttribute("CountryCode") = CountryCode AndAlso a.GetAttribute("Number") = CertificateNumber Then Return a
        Next
        Return Nothing
    End Function
End Module
