' Reads the advisory-report part of a saved XML report into this object's fields, and writes the
' object back out as a "Reports" XML document. XPathXML_AR fills header dates, four groups of
' recommendations, site services and the selected question/answer pairs, using ChangeStr and
' ChangeDate to fetch the index-th match of each path. WriteXML must be called with a writer
' positioned at the start. It writes the document header, then one Report element per requested
' type, then the footer. WriteReport reads the same fields that XPathXML_AR fills.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Math
Imports Microsoft.VisualBasic

Partial Friend Class ORCFile


    ''' <summary>
    ''' logReply is passed by reference to every ChangeStr and ChangeDate call, so whatever they
    ''' record builds up across the whole read.
    ''' </summary>
    Public Sub XPathXML_AR(ByRef logReply As String, ByVal n As Xml.XmlNode, ByVal nsp As Xml.XmlNamespaceManager)
        Dim nodes As Xml.XmlNodeList

        'Calculation Header
        Inspection = ChangeStr(logReply, n, nsp, "./Report-Header/Calculation-Details/Inspection-Type", 0)
        Heritage = ChangeStr(logReply, n, nsp, "./Report-Header/Property-Details/Is-Heritage-Site", 0)
        ' Is kept non-Nothing so that the plain "" comparison in WriteReport decides whether
        ' Is-Heritage-Site is written.
        If Heritage Is Nothing Then Heritage = ""

        ARIssueDate = ChangeDate(logReply, n, nsp, "./Report-Header/Issue-Date", 0)
        ARValidUntil = ChangeDate(logReply, n, nsp, "./Report-Header/Valid-Until", 0)
        ARInspectionDate = ChangeDate(logReply, n, nsp, "./Report-Header/Inspection-Date", 0)
        ARNominatedDate = ChangeDate(logReply, n, nsp, "./Report-Header/Registration-Date", 0)

        'Short-Payback-Recommendations
        nodes = n.SelectNodes("./Advisory-Report/AR-Recommendations/Short-Payback", nsp)
        ' The loop runs once per Short-Payback element, and index i picks the i-th matching child
        ' path across the whole document. The three arrays therefore stay parallel. When no group
        ' exists, the arrays keep whatever they held before.
        If nodes.Count > 0 AndAlso nodes.Item(0).ChildNodes IsNot Nothing Then
            For i = 0 To nodes.Count - 1
                ' Each pass resizes to upper bound i, so after the loop each array holds exactly
                ' nodes.Count entries. For example, 3 groups give bounds 0 to 2.
                ReDim Preserve LowCode(i)
                ReDim Preserve LowRecs(i)
                ReDim Preserve LowImpact(i)
                LowCode(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Short-Payback/Recommendation-Code", i)
                LowRecs(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Short-Payback/Recommendation", i)
                LowImpact(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Short-Payback/CO2-Impact", i)
            Next
        End If

        'Medium-Payback-Recommendations
        nodes = n.SelectNodes("./Advisory-Report/AR-Recommendations/Medium-Payback", nsp)
        ' Same pattern as the short-payback block, filling the parallel Med arrays.
        If nodes.Count > 0 AndAlso nodes.Item(0).ChildNodes IsNot Nothing Then
            For i = 0 To nodes.Count - 1
                ReDim Preserve MedCode(i)
                ReDim Preserve MedRecs(i)
                ReDim Preserve MedImpact(i)
                MedCode(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Medium-Payback/Recommendation-Code", i)
                MedRecs(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Medium-Payback/Recommendation", i)
                MedImpact(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Medium-Payback/CO2-Impact", i)
            Next
        End If

        'Long-Payback-Recommendations
        nodes = n.SelectNodes("./Advisory-Report/AR-Recommendations/Long-Payback", nsp)
        ' Same pattern again, filling the parallel High arrays.
        If nodes.Count > 0 AndAlso nodes.Item(0).ChildNodes IsNot Nothing Then
            For i = 0 To nodes.Count - 1
                ReDim Preserve HighCode(i)
                ReDim Preserve HighRecs(i)
                ReDim Preserve HighImpact(i)
                HighCode(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Long-Payback/Recommendation-Code", i)
                HighRecs(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Long-Payback/Recommendation", i)
                HighImpact(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Long-Payback/CO2-Impact", i)
            Next
        End If

        'Other-Payback-Recommendations
        nodes = n.SelectNodes("./Advisory-Report/AR-Recommendations/Other-Payback", nsp)
        ' Other-Payback has no recommendation code, so only two parallel arrays are filled.
        If nodes.Count > 0 AndAlso nodes.Item(0).ChildNodes IsNot Nothing Then
            For i = 0 To nodes.Count - 1
                ReDim Preserve ARRecs(i)
                ReDim Preserve ARImpact(i)
                ARRecs(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Other-Payback/Recommendation", i)
                ARImpact(i) = ChangeStr(logReply, n, nsp, "./Advisory-Report/AR-Recommendations/Other-Payback/CO2-Impact", i)
            Next
        End If

        OSRUsed = ChangeStr(logReply, n, nsp, "./Advisory-Report/Technical-Information/Renewable-Sources", 0)
        ARSpecialsArea = ChangeStr(logReply, n, nsp, "./Advisory-Report/Technical-Information/Special-Energy-Uses", 0)

        ' Values already set elsewhere take priority; the file only supplies these when they are
        ' still empty.
        If BuildingEnvironment Is Nothing Then BuildingEnvironment = ChangeStr(logReply, n, nsp, "./Advisory-Report/Technical-Information/Building-Environment", 0)
        ' CDec throws if the floor-area text is not numeric, so a missing Floor-Area here stops
        ' the read.
        If Not (TUFA.HasValue) Then TUFA = CDec(ChangeStr(logReply, n, nsp, "./Advisory-Report/Technical-Information/Floor-Area", 0))

        ' Reads Service-1 to Service-3 into indexes 0 to 2. ServicesName and ServicesQty must
        ' already have at least three elements, since they are not resized. Trim turns a Nothing
        ' result into "".
        For i = 0 To 2
            ServicesName(i) = Trim(ChangeStr(logReply, n, nsp, "./Advisory-Report/Site-Services/Service-" & i + 1 & "/Description", 0))
            ServicesQty(i) = Trim(ChangeStr(logReply, n, nsp, "./Advisory-Report/Site-Services/Service-" & i + 1 & "/Quantity", 0))
        Next


        ' Each of the three strategies below runs only when the ones before it added no pair.
        Dim SelectIDsFound = False
        'New Added for Selected (+OSR) since v2.8.0
        nodes = n.SelectNodes("./AR-Questions/AR-Question-Answer", nsp)

        ' Uses the newer layout, where each question lists one or more answer code numbers.
        If nodes.Count > 0 AndAlso nodes.Item(0).ChildNodes IsNot Nothing Then
            For i = 0 To nodes.Count - 1
                If nodes.Item(i).SelectNodes("./Answer/Answer-Code/Answer-Code-Number")(0) IsNot Nothing Then
                    ' Each answer number becomes its own pair, so a question with two answers
                    ' appears twice with the same question code.
                    For j = 0 To nodes.Item(i).SelectNodes("./Answer/Answer-Code/Answer-Code-Number").Count - 1
                        ' SelectID must already be an array (possibly empty), because Length is
                        ' read before growing it by one slot.
                        ReDim Preserve SelectID(SelectID.Length)
                        ' The new slot gets a two-element array: (0) is the question code and (1)
                        ' is the answer code.
                        ReDim SelectID(SelectID.Length - 1)(1)
                        SelectID(SelectID.Length - 1)(0) = ChangeStr(logReply, nodes.Item(i), nsp, "./Question-Code/Question-Code-Number", 0)
                        SelectID(SelectID.Length - 1)(1) = ChangeStr(logReply, nodes.Item(i), nsp, "./Answer/Answer-Code/Answer-Code-Number", j)
                        SelectIDsFound = True
                    Next
                End If
            Next
        End If

        'Otherwise old method for selected recommendation (<2.8.0)
        If Not SelectIDsFound Then
            ' Uses the older layout, where the answer code itself carries the question prefix
            ' before the hyphen.
            nodes = n.SelectNodes("./AR-Questions/AR-Question-Answer/Answer/Answer-Code", nsp)
            For Each node As Xml.XmlNode In nodes
                Dim code = node.InnerText
                If Not String.IsNullOrEmpty(code) Then
                    ' Each code must contain a hyphen, otherwise array(1) does not exist. For
                    ' example, "12-003" gives the pair ("12-000", "12-003"), while "12-000" is
                    ' skipped.
                    Dim array() As String = code.Split("-")
                    If Not array(1) = "000" Then
                        ReDim Preserve SelectID(SelectID.Length)
                        ReDim SelectID(SelectID.Length - 1)(1)
                        SelectID(SelectID.Length - 1)(0) = array(0) & "-000"
                        SelectID(SelectID.Length - 1)(1) = code
                        ' The loop keeps going after a match, so every non-zero answer code is
                        ' collected.
                        SelectIDsFound = True
                    End If
                End If
            Next
        End If

        'If v2.7-1.2 (<=2.8.0)
        If Not SelectIDsFound Then
            ' Oldest layout: the question-code elements are split and paired in the same way, with
            ' the same hyphen requirement.
            nodes = n.SelectNodes("./AR-Questions/AR-Question-Answer/Question-Code", nsp)
            If nodes.Count > 0 AndAlso nodes.Item(0).ChildNodes IsNot Nothing Then
                For Each node As Xml.XmlNode In nodes
                    Dim code = node.InnerText
                    If Not String.IsNullOrEmpty(code) Then
                        Dim array() As String = code.Split("-")
                        If Not array(1) = "000" Then
                            ReDim Preserve SelectID(SelectID.Length)
                            ReDim SelectID(SelectID.Length - 1)(1)
                            SelectID(SelectID.Length - 1)(0) = array(0) & "-000"
                            SelectID(SelectID.Length - 1)(1) = code
                            SelectIDsFound = True
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' For Both, two separate Report elements are written, Dec first and then AR, inside the single
    ''' Reports root. Any exception from the report writing is passed on to the caller unchanged.
    ''' </summary>
    Public Sub WriteXML(ByVal writer As Xml.XmlTextWriter, ByVal SaveType As Outputs.ORCType, ByVal FinalVersionXML As Boolean)
        Try
            WriteXMLHeader(writer)
            Select Case SaveType
                Case Outputs.ORCType.Dec
                    WriteReport(writer, Outputs.ORCType.Dec, FinalVersionXML)
                Case Outputs.ORCType.AR
                    WriteReport(writer, Outputs.ORCType.AR, FinalVersionXML)
                Case Outputs.ORCType.Both
                    WriteReport(writer, Outputs.ORCType.Dec, FinalVersionXML)
                    WriteReport(writer, Outputs.ORCType.AR, FinalVersionXML)
            End Select
            WriteXMLFooter(writer)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Leaves the Reports element open so that the Report elements written next become its
    ''' children.
    ''' </summary>
    Private Sub WriteXMLHeader(ByVal writer As Xml.XmlTextWriter)
        Try
            writer.Formatting = Xml.Formatting.Indented
            writer.WriteStartDocument()
            writer.WriteStartElement("Reports")

            ' A postcode (Address(5)) starting with "BT", in any case, selects the NI namespace
            ' and schema location from settings. Every other postcode uses the EN ones.
            If Left(LoadModule.ActiveFile.Address(5), 2).ToUpper = "BT" Then
                writer.WriteAttributeString("", "xmlns", Nothing, My.Settings.NINS)
                writer.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
                writer.WriteAttributeString("xsi", "schemaLocation", Nothing, My.Settings.NISchemaLocation)
            Else
                writer.WriteAttributeString("", "xmlns", Nothing, My.Settings.ENNS)
                writer.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
                writer.WriteAttributeString("xsi", "schemaLocation", Nothing, My.Settings.ENSchemaLocation)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes one complete Report element. Every WriteStartElement here is matched by a
    ''' WriteEndElement in the same order, so the writer is back at the Reports level afterwards.
    ''' </summary>
    Private Sub WriteReport(ByVal writer As Xml.XmlTextWriter, ByVal SaveType As Outputs.ORCType, ByVal FinalVersionXML As Boolean)
        Try

            writer.WriteStartElement("Report")
            writer.WriteStartElement("Report-Header", Nothing)
            'Writes the Certificate Issue Date, Expiry Date and Registration date
            If FinalVersionXML Then writer.WriteElementString("RRN", "") 'RRN Not available
            Select Case SaveType
                Case Outputs.ORCType.Dec
                    ' The DEC dates come from IssueDate, ValidUntil and InspectionDate.
                    ' Registration-Date reuses IssueDate.
                    writer.WriteElementString("Issue-Date", Format(IssueDate, "yyyy-MM-dd"))
                    writer.WriteElementString("Valid-Until", Format(ValidUntil, "yyyy-MM-dd"))
                    ' The enum is converted implicitly, so Report-Type holds its underlying number
                    ' rather than its name.
                    writer.WriteElementString("Report-Type", Outputs.ORCType.Dec)
                    writer.WriteElementString("Inspection-Date", Format(InspectionDate, "yyyy-MM-dd"))
                    writer.WriteElementString("Registration-Date", Format(IssueDate, "yyyy-MM-dd"))

                Case Outputs.ORCType.AR
                    ' The AR Issue-Date and Registration-Date are always the day of writing. The
                    ' read ARIssueDate and ARNominatedDate are not used here.
                    writer.WriteElementString("Issue-Date", Format(Date.Today, "yyyy-MM-dd"))
                    writer.WriteElementString("Valid-Until", Format(ARValidUntil, "yyyy-MM-dd"))
                    writer.WriteElementString("Report-Type", Outputs.ORCType.AR)
                    writer.WriteElementString("Inspection-Date", Format(ARInspectionDate, "yyyy-MM-dd"))
                    writer.WriteElementString("Registration-Date", Format(Date.Today, "yyyy-MM-dd"))
                Case Outputs.ORCType.Both
                    ' The combined header carries both sets of dates, with AR- prefixed names for
                    ' the advisory report's own dates.
                    writer.WriteElementString("Issue-Date", Format(IssueDate, "yyyy-MM-dd"))
                    writer.WriteElementString("Valid-Until", Format(ValidUntil, "yyyy-MM-dd"))

                    writer.WriteElementString("AR-Issue-Date", Format(Date.Today, "yyyy-MM-dd"))
                    writer.WriteElementString("AR-Valid-Until", Format(ARValidUntil, "yyyy-MM-dd"))

                    writer.WriteElementString("Report-Type", Outputs.ORCType.Both)
                    writer.WriteElementString("Inspection-Date", Format(InspectionDate, "yyyy-MM-dd"))
                    writer.WriteElementString("Registration-Date", Format(IssueDate, "yyyy-MM-dd"))

                    writer.WriteElementString("AR-Inspection-Date", Format(ARInspectionDate, "yyyy-MM-dd"))
                    writer.WriteElementString("AR-Registration-Date", Format(Date.Today, "yyyy-MM-dd"))

            End Select

            writer.WriteElementString("Status", Status)
            If FinalVersionXML Then
                ' Related-RRN is written only for a final version where both ARCheck and DECCheck
                ' are True.
                If ARCheck = True And DECCheck = True Then writer.WriteElementString("Related-RRN", "") 'RRN Not available

            End If
            writer.WriteElementString("Language-Code", LanguageCode)

            writer.WriteStartElement("Energy-Assessor", Nothing)
            writer.WriteElementString("Certificate-Number", CertificateNumber)
            writer.WriteElementString("Name", EAName)
            writer.WriteElementString("Accreditation-Scheme-Name", AccreditationSchemeName)
            writer.WriteElementString("Trading-Address", TradingAddress)
            writer.WriteElementString("Company-Name", TradingName)
            writer.WriteElementString("Status", EAStatus)
            writer.WriteEndElement() 'Energy-Assessor

            writer.WriteStartElement("Property-Details", Nothing)
            'Writes to the Certificate Details including Location Description, UPRN, Address, Type of Occupation
            writer.WriteElementString("Location-Description", LocationDescription)
            ' UPRN is omitted when it is Nothing or only whitespace.
            If UPRN IsNot Nothing AndAlso UPRN.Trim.Length <> 0 Then writer.WriteElementString("UPRN", UPRN)

            writer.WriteStartElement("Property-Address", Nothing)
            writer.WriteElementString("Address-Line-1", Address(0))
            writer.WriteElementString("Address-Line-2", Address(1))
            writer.WriteElementString("Address-Line-3", Address(2))
            writer.WriteElementString("Address-Line-4", Address(3))
            writer.WriteElementString("Post-Town", Address(4))
            writer.WriteElementString("Postcode", Address(5))
            writer.WriteEndElement() 'Property-Address

            If SaveType = Outputs.ORCType.AR Then
                ' Is-Heritage-Site is only written in an AR report, and only when a value was
                ' read.
                If Not Heritage = "" Then writer.WriteElementString("Is-Heritage-Site", Heritage)
            End If

            ' Property-Type is left out when empty.
            If Not (PropertyType = "") Then writer.WriteElementString("Property-Type", PropertyType)
            writer.WriteElementString("Occupier", Occupier)
            writer.WriteEndElement() 'Property-Details

            writer.WriteStartElement("Calculation-Details", Nothing)

            writer.WriteElementString("Methodology", "ORCalc")
            writer.WriteElementString("Calculation-Tool", SV.CalculationTool)

            'Added v2.x.x AR Inspection Type
            If SaveType = Outputs.ORCType.AR Or SaveType = Outputs.ORCType.Both Then writer.WriteElementString("Inspection-Type", Inspection)
            writer.WriteEndElement() 'Calculation-Details

            writer.WriteEndElement() 'Report-Header

            'Content
            If SaveType = Outputs.ORCType.Dec Or SaveType = Outputs.ORCType.Both Then
                ' DEC content, in this order: operational rating, insurance details, display
                ' certificate.
                OperationalRatingXML(writer)
                InsuranceDetailsXML(writer)
                DisplayCertificateXML(writer)
            End If

            If SaveType = Outputs.ORCType.AR Or SaveType = Outputs.ORCType.Both Then
                ' AR content, in this order: questions, insurance details, advisory report. For
                ' Both, both blocks run, so insurance details are written twice.
                ARQuestionsXML(writer)
                InsuranceDetailsXML(writer)
                AdvisoryReportXML(writer)
            End If

            writer.WriteEndElement() 'Report
        Catch ex As Exception
            ' Exceptions are re-thrown, which leaves the writer partway through the document.
            Throw
        End Try
    End Sub


End Class
