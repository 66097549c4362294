' Stand-in for ORGen's PDF output (see README): writes plain A4 pages of text lines, headings in
' Helvetica-Bold and body lines in Courier, so that columns line up.
Friend Class PdfText
    Private ReadOnly Pages As New List(Of Text.StringBuilder)
    Private Y As Integer

    ''' <summary>A bold line, with some space above it.</summary>
    Public Sub Heading(ByVal s As String, Optional ByVal size As Integer = 12)
        Add(s, "F2", size, size + 10)
    End Sub

    ''' <summary>A body line; a line too long for the page goes on over the next lines.</summary>
    Public Sub Line(ByVal s As String)
        s = If(s, "")
        Do
            Add(Left(s, 90), "F1", 9, 12)
            s = Mid(s, 91)
        Loop While s.Length > 0
    End Sub

    Private Sub Add(ByVal s As String, ByVal font As String, ByVal size As Integer, ByVal lead As Integer)
        If Pages.Count = 0 OrElse Y - lead < 50 Then
            Pages.Add(New Text.StringBuilder)
            Y = 800 + lead
        End If
        Y -= lead
        Dim t As String = s.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
        Pages(Pages.Count - 1).AppendFormat("BT /{0} {1} Tf 50 {2} Td ({3}) Tj ET" & vbLf, font, size, Y, t)
    End Sub

    ''' <summary>Writes the pages as a PDF file at this path.</summary>
    Public Sub Save(ByVal path As String)
        If Pages.Count = 0 Then Line("")
        Dim enc As Text.Encoding = Text.Encoding.GetEncoding("iso-8859-1")
        Dim objs As New List(Of String)
        Dim kids As String = ""
        For i As Integer = 0 To Pages.Count - 1
            kids &= (5 + 2 * i) & " 0 R "
        Next
        objs.Add("<< /Type /Catalog /Pages 2 0 R >>")
        objs.Add("<< /Type /Pages /Kids [" & kids & "] /Count " & Pages.Count & " >>")
        objs.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
        objs.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>")
        For i As Integer = 0 To Pages.Count - 1
            objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " & (6 + 2 * i) & " 0 R >>")
            Dim content As String = Pages(i).ToString
            objs.Add("<< /Length " & enc.GetByteCount(content) & " >>" & vbLf & "stream" & vbLf & content & "endstream")
        Next
        Dim pdf As New Text.StringBuilder("%PDF-1.4" & vbLf)
        Dim offsets As New List(Of Integer)
        For i As Integer = 0 To objs.Count - 1
            offsets.Add(enc.GetByteCount(pdf.ToString))
            pdf.Append(i + 1 & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref As Integer = enc.GetByteCount(pdf.ToString)
        pdf.Append("xref" & vbLf & "0 " & objs.Count + 1 & vbLf & "0000000000 65535 f " & vbLf)
        For Each o As Integer In offsets
            pdf.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        pdf.Append("trailer" & vbLf & "<< /Size " & objs.Count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        IO.File.WriteAllBytes(path, enc.GetBytes(pdf.ToString))
    End Sub
End Class
