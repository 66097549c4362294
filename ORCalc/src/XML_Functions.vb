Imports System.Globalization

''' <summary>
''' Readers for the XML the program takes in: the CIP and .orc/lodged report files. A path that
''' finds no node gives Nothing; so does a value that cannot be read as the type asked for, and
''' that case also adds a line to logReply. Numbers are read with "." as decimal point and dates as
''' yyyy-MM-dd, as WriteXML writes them.
''' </summary>
Module XML_Functions

    ''' <summary>
    ''' A namespace manager for doc with the one prefix, e.g. "cip" for the CIP's namespace.
    ''' </summary>
    Public Function SetupNameSpaces(ByVal doc As XmlDocument, ByVal prefix As String, ByVal uri As String) As XmlNamespaceManager
        Dim nsmgr As New XmlNamespaceManager(doc.NameTable)
        nsmgr.AddNamespace(prefix, uri)
        Return nsmgr
    End Function

    ''' <summary>
    ''' The text of the first node xpath finds from node (an attribute's value for an @ path), or
    ''' Nothing when it finds none.
    ''' </summary>
    Public Function getNodeText(ByVal xpath As String, ByVal node As XmlNode, ByVal nsmgr As XmlNamespaceManager) As String
        Dim found As XmlNode = node.SelectSingleNode(xpath, nsmgr)
        If found Is Nothing Then Return Nothing
        Return found.InnerText
    End Function

    ''' <summary>
    ''' The text of the index-th node (from 0) that xpath finds from n, or Nothing when there are
    ''' fewer. An empty element gives "".
    ''' </summary>
    Public Function ChangeStr(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String, ByVal index As Integer) As String
        Dim found As XmlNode = n.SelectNodes(xpath, nsp).Item(index)
        If found Is Nothing Then Return Nothing
        Return found.InnerText
    End Function

    ''' <summary>
    ''' The index-th node's number, e.g. "1234.5"; Nothing when absent or empty.
    ''' </summary>
    Public Function ChangeDec(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String, ByVal index As Integer) As Decimal?
        Return ReadValue(Of Decimal)(logReply, n, nsp, xpath, index, "a number",
            Function(text As String, ByRef value As Decimal) Decimal.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, value))
    End Function

    ''' <summary>
    ''' The index-th node's date, written yyyy-MM-dd; Nothing when absent or empty.
    ''' </summary>
    Public Function ChangeDate(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String, ByVal index As Integer) As Date?
        Return ReadValue(Of Date)(logReply, n, nsp, xpath, index, "a date (yyyy-MM-dd)",
            Function(text As String, ByRef value As Date) Date.TryParseExact(text, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, value))
    End Function

    ''' <summary>
    ''' The first node's whole number; Nothing when absent or empty.
    ''' </summary>
    Public Function ChangeInt(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String) As Integer?
        Return ReadValue(Of Integer)(logReply, n, nsp, xpath, 0, "a whole number",
            Function(text As String, ByRef value As Integer) Integer.TryParse(text, NumberStyles.Integer, CultureInfo.InvariantCulture, value))
    End Function

    ''' <summary>
    ''' True for "1" or "true" in the first node; False when absent, empty, "0" or "false".
    ''' </summary>
    Public Function ChangeBln(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String) As Boolean
        Return ReadValue(Of Boolean)(logReply, n, nsp, xpath, 0, "1/0 or true/false",
            Function(text As String, ByRef value As Boolean)
                If text = "1" OrElse text = "0" Then
                    value = (text = "1")
                    Return True
                End If
                Return Boolean.TryParse(text, value)
            End Function).GetValueOrDefault()
    End Function

    Private Delegate Function TryParser(Of T)(ByVal text As String, ByRef value As T) As Boolean

    ''' <summary>
    ''' The index-th node's text read by parse; Nothing when absent or empty, and also when parse
    ''' fails, which adds a line to logReply.
    ''' </summary>
    Private Function ReadValue(Of T As Structure)(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String, ByVal index As Integer, ByVal kind As String, ByVal parse As TryParser(Of T)) As T?
        Dim text As String = ChangeStr(logReply, n, nsp, xpath, index)
        If String.IsNullOrWhiteSpace(text) Then Return Nothing
        Dim value As T
        If parse(text.Trim, value) Then Return value
        logReply &= xpath & ": """ & text & """ is not " & kind & "." & vbCrLf
        Return Nothing
    End Function

    ''' <summary>
    ''' s in upper case; Nothing stays Nothing.
    ''' </summary>
    Public Function UCaseStr(ByVal s As String) As String
        If s Is Nothing Then Return Nothing
        Return s.ToUpper()
    End Function

End Module
