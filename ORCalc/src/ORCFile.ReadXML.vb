' Loads a report XML file into the fields of this partial class and reports any failure to the
' user in a message box. ReadXML rewrites the raw text so namespace prefixes and default
' namespaces vanish, parses it, and then walks the Report nodes. For each report it uses
' Report-Type and the requested ReportType to decide whether to fill the DEC data, the AR data or
' both. Each branch calls XPathXML_Header first, so the shared header fields and the calculation
' tool name are set before the type-specific reader runs. TrimBenchmarknames separately normalises
' a '::'-separated list of names.
Imports System.Xml
Imports ORCalc.XML_Functions

Partial Friend Class ORCFile

    ''' <summary>
    ''' ReportType Dec or AR reads only the reports of that type (an import into the open file);
    ''' Both reads every report.
    ''' </summary>
    Public Function ReadXML(ByVal filepath As String, Optional ByVal ReportType As Outputs.ORCType = Outputs.ORCType.Both) As Boolean
        ' Starts as True; only the early Return False paths, the outer handler and the final
        ' lgstat check change the result.
        ReadXML = True

        Try
            Dim xmldoc As XmlDocument
            Dim nsp As XmlNamespaceManager
            Dim FileCalcToolName As String = ""

            Dim reportnodes As XmlNodeList
            Dim node As XmlNode
            Dim header As String = Nothing
            Dim lgstat As Boolean = True

            Try
                Dim txtLoad As String = My.Computer.FileSystem.ReadAllText(filepath)
                ' Dropping the CEPC: prefix and renaming every xmlns attribute leaves element
                ' names unqualified, which is why the XPath queries below can run with a Nothing
                ' namespace manager.
                Dim txtCleaned As String = txtLoad.Replace("CEPC:", "")
                txtCleaned = txtCleaned.Replace("xmlns=", "ignoreme=")
                ' The check runs on the cleaned, lower-cased text, so any casing of
                ' lodgereportrequest shows the notice; loading continues either way.
                If txtCleaned.ToLower.Contains("lodgereportrequest") Then
                    MessageBox.Show("The specified file has been upgraded to meet the latest register requirements, if you wish to keep the original file please use the 'save-as' function to avoid overwriting the original.", "Important Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                xmldoc = New XmlDocument
                ' With no resolver, external DTDs or entities referenced by the file are not
                ' fetched during LoadXml.
                xmldoc.XmlResolver = Nothing
                xmldoc.LoadXml(txtCleaned)
            Catch ex As Exception
                ' A read or parse failure ends here, before the loop has set any field.
                MessageBox.Show("The specified file was not loaded due to read errors.", "Load Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try

            nsp = Nothing
            ' //Report matches Report elements at any depth, whether they are wrapped in another
            ' element or not.
            reportnodes = xmldoc.SelectNodes("//Report", nsp)

            If (reportnodes.Count < 1) Then
                MessageBox.Show("The file doesn't appear to be in the correct format, please contact your schemes help desk.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' lgstat carries over between iterations: it holds the result of the most recent DEC
            ' read, and AR reports are read only while it is True.
            For i = 0 To reportnodes.Count - 1
                node = reportnodes.Item(i)
                ' special case requires the combi-report nodes to be treated as both AR and DEC versions rather than just 1 type
                If ReportType = Outputs.ORCType.Both AndAlso reportnodes.Count = 1 AndAlso (node.SelectNodes("./Report-Header/Report-Type", nsp).Item(0).InnerText = "0" Or (node.SelectNodes("./Report-Header/Report-Type", nsp).Item(0).InnerText = "1" AndAlso node.SelectNodes("//AR-Questions", nsp).Count = 1 AndAlso node.SelectNodes("//AR-Questions", nsp)(0).HasChildNodes)) Then
                    ' Combined case: a single report with Report-Type 0, or with Report-Type 1 and
                    ' exactly one non-empty AR-Questions element anywhere in the document
                    ' (//AR-Questions searches from the root, not from node), is read twice, first
                    ' as DEC and then as AR. The AR pass runs only if the DEC pass succeeded. A
                    ' file with two reports never takes this path, so each of its reports is read
                    ' by its own type below.
                    DECCheck = True
                    DECLoaded = True
                    XPathXML_Header(header, node, nsp, FileCalcToolName)
                    lgstat = XPathXML_DEC(header, node, FileCalcToolName, nsp)
                    If lgstat Then
                        If DECStatus = 1 Then
                            AddInDatesOnLoad()
                        End If

                        ARCheck = True
                        ARLoaded = True
                        ' The header is read again before the AR pass, so both passes see the same
                        ' header values and tool name.
                        XPathXML_Header(header, node, nsp, FileCalcToolName)
                        XPathXML_AR(header, node, nsp)
                    End If
                Else
                    ' Report-Type 1 is read as DEC unless only AR was requested. If
                    ' Report-Header/Report-Type is missing, Item(0) returns Nothing and the
                    ' resulting exception lands in the outer handler.
                    If ReportType <> Outputs.ORCType.AR AndAlso node.SelectNodes("./Report-Header/Report-Type", nsp).Item(0).InnerText = "1" Then
                        DECCheck = True
                        DECLoaded = True
                        XPathXML_Header(header, node, nsp, FileCalcToolName)
                        lgstat = XPathXML_DEC(header, node, FileCalcToolName, nsp)

                        If lgstat Then
                            If DECStatus = 1 Then AddInDatesOnLoad()
                        End If

                    End If

                    ' Report-Type 2 is read as AR unless only DEC was requested or an earlier DEC
                    ' read failed.
                    If lgstat AndAlso ReportType <> Outputs.ORCType.Dec AndAlso node.SelectNodes("./Report-Header/Report-Type", nsp).Item(0).InnerText = "2" Then
                        ARCheck = True
                        ARLoaded = True
                        XPathXML_Header(header, node, nsp, FileCalcToolName)
                        Call XPathXML_AR(header, node, nsp)
                    End If
                End If
            Next

            ' Fields already filled by earlier reports are not rolled back when False is returned.
            If Not lgstat Then
                MessageBox.Show("The specified file was not loaded due to read errors.", "Load Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ReadXML = False
            MessageBox.Show("An error occurred loading the file: " + ex.Message, "Error", MessageBoxButtons.OK)
        End Try

    End Function

    ''' <summary>
    ''' Reads header and insurance values from paths relative to the report node n into the class
    ''' fields. logReply is handed by reference to each Change helper, and FileCalcToolName is
    ''' returned to the caller for the DEC reader.
    ''' </summary>
    Public Sub XPathXML_Header(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByRef FileCalcToolName As String)

        Status = ChangeStr(logReply, n, nsp, "./Report-Header/Status", 0)
        ' A file without Language-Code keeps the language already set (English by default).
        LanguageCode = ChangeInt(logReply, n, nsp, "./Report-Header/Language-Code").GetValueOrDefault(LanguageCode)
        CertificateNumber = ChangeStr(logReply, n, nsp, "./Report-Header/Energy-Assessor/Certificate-Number", 0)
        EAName = ChangeStr(logReply, n, nsp, "./Report-Header/Energy-Assessor/Name", 0)
        AccreditationSchemeName = ChangeStr(logReply, n, nsp, "./Report-Header/Energy-Assessor/Accreditation-Scheme-Name", 0)
        TradingAddress = ChangeStr(logReply, n, nsp, "./Report-Header/Energy-Assessor/Trading-Address", 0)
        TradingName = ChangeStr(logReply, n, nsp, "./Report-Header/Energy-Assessor/Company-Name", 0)
        EAStatus = ChangeStr(logReply, n, nsp, "./Report-Header/Energy-Assessor/Status", 0)
        LocationDescription = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/Location-Description", 0)
        UPRN = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/UPRN", 0)
        ' Slots 0 to 3 hold the four address lines, slot 4 the post town and slot 5 the postcode.
        Address(0) = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/Property-Address/Address-Line-1", 0)
        Address(1) = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/Property-Address/Address-Line-2", 0)
        Address(2) = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/Property-Address/Address-Line-3", 0)
        Address(3) = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/Property-Address/Address-Line-4", 0)
        Address(4) = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/Property-Address/Post-Town", 0)
        Address(5) = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/Property-Address/Postcode", 0)
        PropertyType = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/Property-Type", 0)
        Occupier = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/Occupier", 0)
        FileCalcToolName = ChangeStr(logReply, n, nsp, "./Report-Header/Calculation-Details/Calculation-Tool", 0)
        Inspection = ChangeStr(logReply, n, nsp, "./Report-Header/Calculation-Details/Inspection-Type", 0)

        ' Insurance-Details is read as a direct child of the report node, not from Report-Header.
        INSInsurer = ChangeStr(logReply, n, nsp, "./Insurance-Details/Insurer", 0)
        INSPolicyNo = ChangeStr(logReply, n, nsp, "./Insurance-Details/Policy-No", 0)
        INSEffective = ChangeDate(logReply, n, nsp, "./Insurance-Details/Effective-Date", 0)
        INSExpiry = ChangeDate(logReply, n, nsp, "./Insurance-Details/Expiry-Date", 0)
        INSPILimit = ChangeDec(logReply, n, nsp, "./Insurance-Details/PI-Limit", 0)

    End Sub

    ''' <summary>
    ''' Normalises a '::'-separated name list: each part is trimmed, empty parts are dropped and the
    ''' rest are rejoined with '::'.
    ''' </summary>
    Private Function TrimBenchmarknames(ByVal strNames As String) As String
        Dim lastname As String = ""
        Dim namecount As Integer = 1
        Dim names(0) As String

        If strNames.Contains("::") Then
            ' Splitting on a single ':' turns each '::' into an empty part, e.g. ' A :: B ' gives
            ' ' A ', '', ' B ', which the loops below trim and skip; text containing only single
            ' colons is kept as one name.
            namecount = strNames.Split(":").Length
            ReDim names(namecount - 1)
            names = strNames.Split(":")
        Else
            names(0) = strNames
        End If

        For i = 0 To namecount - 1
            names(i) = Trim(names(i))
        Next

        ' nameused is the index of the first non-empty part; if every part is empty it stays 0 and
        ' the result is an empty string.
        Dim nameused As Integer = 0
        For i = 0 To namecount - 1
            If (names(i) <> "") Then
                nameused = i
                Exit For
            End If
        Next

        If namecount > 1 Then
            lastname = names(nameused)
            ' In the example, 'A' starts the result, the empty part is skipped and 'B' is
            ' appended, giving 'A::B'; 'A:::B' gives the same result.
            For i = nameused + 1 To namecount - 1
                If (names(i) <> "") Then
                    lastname = lastname + "::" + names(i)
                End If
            Next
        Else
            lastname = names(nameused)
        End If

        TrimBenchmarknames = lastname
    End Function

End Class
