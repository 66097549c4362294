Imports CustContLib
Imports System.Text.RegularExpressions
Imports System.Xml

Module Module1

    ''' <summary>
    ''' Only indices 1 to 10 are filled; index 0 stays Nothing. BenchmarkName is placed inside a
    ''' quoted XPath literal, so it must not contain a single quote.
    ''' </summary>
    Public Function Find_Benchmarks(ByVal BenchmarkName As String) As String()
        'looks up CIP deatails
        Dim resultstring(10) As String
        Dim mydoc As XmlDocument = ActiveFile.SV.CIPXMLDoc
        Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(mydoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
        resultstring(1) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:TypicalElectricityEnergyDensity", mydoc, nsmgr)
        resultstring(2) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:TypicalFossilThermalEnergyDensity", mydoc, nsmgr)
        resultstring(3) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:TypicalElectricityCO2Density", mydoc, nsmgr)
        resultstring(4) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:TypicalFossilThermalCO2Density", mydoc, nsmgr)
        resultstring(5) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:TypicalTotalCO2Density", mydoc, nsmgr)
        resultstring(6) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:PrimaryMetric", mydoc, nsmgr)
        resultstring(7) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:ApprovedAlternateMetric", mydoc, nsmgr)
        resultstring(8) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:DefaultMultiplier", mydoc, nsmgr)
        resultstring(9) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:PercentOfElectricityBenchmarkProRatedToIndex", mydoc, nsmgr)
        resultstring(10) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:PercentOfFossilThermalBenchmarkProRatedToIndex", mydoc, nsmgr)

        Return resultstring
    End Function


    Public Function Find_RepMult(ByVal BenchmarkName As String) As String
        'finds the default mugliplier for a benchamrk
        Dim resultstr As String
        Dim mydoc As XmlDocument = ActiveFile.SV.CIPXMLDoc
        Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(mydoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
        resultstr = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:DefaultMultiplier", mydoc, nsmgr)
        Return resultstr

    End Function

    ''' <summary>
    ''' The result has two entries, or only the primary metric when the alternate is "(none)".
    ''' </summary>
    Public Function Find_Metrics(ByVal BenchmarkName As String) As String()
        'finds all the metrics
        Dim resultstr(1) As String
        Dim mydoc As XmlDocument = ActiveFile.SV.CIPXMLDoc
        Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(mydoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
        resultstr(0) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:PrimaryMetric", mydoc, nsmgr)
        resultstr(1) = getNodeText("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:ApprovedAlternateMetric", mydoc, nsmgr)
        If resultstr(1) = "(none)" Then
            ReDim Preserve resultstr(0)
        End If
        Return resultstr

    End Function

    ''' <summary>
    ''' The CIP's benchmark names, in CIP order.
    ''' </summary>
    Public Function Find_BenchmarkNames() As String()
        Dim mydoc As XmlDocument = ActiveFile.SV.CIPXMLDoc
        Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(mydoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
        Return (From n As XmlNode In mydoc.SelectNodes("//cip:Benchmarks/cip:Benchmark/cip:Name", nsmgr) Select n.InnerText).ToArray
    End Function

    ''' <summary>
    ''' The building types (options) the CIP lists under a benchmark; empty for an unknown name.
    ''' </summary>
    Public Function Find_Options(ByVal BenchmarkName As String) As String()
        Dim mydoc As XmlDocument = ActiveFile.SV.CIPXMLDoc
        Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(mydoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
        Return (From n As XmlNode In mydoc.SelectNodes("//cip:Benchmarks/cip:Benchmark[cip:Name='" & BenchmarkName & "']/cip:Options/cip:Option", nsmgr) Select n.InnerText).ToArray
    End Function

    ''' <summary>
    ''' Only the month and year of SDate are used.
    ''' </summary>
    Public Function getDaysInMonth(ByVal SDate As Date)
        '''''''''''''''''''''''''
        '''''''''''''''''''''''''
        'determines the number of days in the entered month taking into account leap years
        ''''''''''''''''''''''''' 
        '''''''''''''''''''''''''
        Dim results As Integer
        Select Case SDate.Month
            Case 1, 3, 5, 7, 8, 10, 12
                results = 31
            Case 4, 6, 9, 11
                results = 30
            Case 2
                If SDate.Year Mod 4 = 0 Then
                    results = 29
                Else
                    results = 28
                End If
        End Select
        Return results
    End Function
    ''' <summary>
    ''' A code of 3 or more characters is needed, otherwise 0 is returned. The first two characters
    ''' are used, cut to one when they contain a digit, e.g. "B1 1AA" gives "B" and "SW1A" gives
    ''' "SW".
    ''' </summary>
    Public Function PostCodeDefinition(ByVal PostCode As String) As Integer
        'gets the postcode
        Dim results As Integer = 0

        Dim ReadCode As String
        If PostCode.Length > 2 Then 'Else period would not have been set
            ReadCode = PostCode.Substring(0, 2)

            If Regex.IsMatch(ReadCode, "\d+") = True Then ' postcode is from setting
                ReadCode = ReadCode.Substring(0, 1)
            End If


            Dim mydoc As XmlDocument = ActiveFile.SV.CIPXMLDoc
            Dim nsmgr As XmlNamespaceManager = SetupNameSpaces(mydoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
            results = getNodeText("//cip:PostCodeWeather/cip:PostCodeLocation[cip:WeatherLocation='" & UCase(ReadCode) & "']/cip:PostCodeArea", mydoc, nsmgr)

        End If

        Return results
    End Function

    ''' <summary>
    ''' Math.Round on a Decimal rounds halves to even, e.g. 2.5 at 0 places gives 2 and 3.5 gives 4.
    ''' No value returns Nothing.
    ''' </summary>
    Public Function RoundWithNullCheck(ByVal d As Decimal?, ByVal dp As Integer)
        If d.HasValue Then
            Return Math.Round(d.Value, dp)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Null entries become 0 in an array of the same length, e.g. {1.5, Nothing} gives {1.5, 0}.
    ''' fromDec must not be Nothing.
    ''' </summary>
    Public Function ConvertFromNullDecimal(ByVal fromDec() As Decimal?)
        Dim ToDec(fromDec.Length - 1) As Decimal
        For n As Integer = 0 To fromDec.Length - 1
            ToDec(n) = fromDec(n).GetValueOrDefault
        Next
        Return ToDec
    End Function


    Public Function DateAddWithNullCheck(ByVal int As DateInterval, ByVal num As Integer, ByVal d As Date?)
        If d.HasValue Then
            Return DateAdd(int, num, d.Value)
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Returns 5 when Output-Engine is found under either root, otherwise -1. The unprefixed paths
    ''' match only elements in no namespace.
    ''' </summary>
    Public Function SchemaVersion(ByVal doc As XmlDocument, ByVal nsp As XmlNamespaceManager) As Integer
        Dim results As Integer = -1
        Try

            Dim l1 As XmlNodeList = doc.SelectNodes("/LodgeReportRequest/Report/Report-Header/Calculation-Details/Output-Engine", nsp)
            Dim l2 As XmlNodeList = doc.SelectNodes("/Reports/Report/Report-Header/Calculation-Details/Output-Engine", nsp)
            If (l1 IsNot Nothing AndAlso l1.Count > 0) Or (l2 IsNot Nothing AndAlso l2.Count > 0) Then
                results = 5 'if we get one v5 tag is present
            End If
        Catch ex As Exception
            results = -1
        End Try
        Return results
    End Function
    ''' <summary>
    ''' Returns 1 when the rating is 200 and both typical uses are about half the annual uses, 2
    ''' when the rating is 0, both annual uses are 0 and an asset rating is present, otherwise 0. A
    ''' missing node raises an exception that is caught, leaving 0.
    ''' </summary>
    Public Function InferDECStatus(ByVal n As XmlNode) As Integer
        Dim results As Integer = 0
        Try

            ' The paths start at n, so in a file with several reports only n's own values are read.
            Dim recordedStatus As XmlNode = n.SelectNodes(".//This-Assessment/Energy-Rating")(0)


            'dont do anything for normals or ACSs
            'need to handle OSRs
            If Not recordedStatus Is Nothing Then
                Dim d As Integer = CInt(recordedStatus.InnerText)
                If d = 200 Then
                    'need to check if the usage values are approximately double the asset ratings when ignoring the differences in scopes in single decimal places
                    Dim croppedTEUS As Decimal? = CDec(n.SelectSingleNode(".//Typical-Electrical-Use").InnerText)
                    Dim croppedTNUS As Decimal? = CDec(n.SelectSingleNode(".//Typical-Thermal-Use").InnerText)
                    Dim AREUS As Decimal? = CDec(n.SelectSingleNode(".//Annual-Energy-Use-Electrical").InnerText)
                    Dim ARNUS As Decimal? = CDec(n.SelectSingleNode(".//Annual-Energy-Use-Fuel-Thermal").InnerText)
                    If croppedTEUS.HasValue And croppedTNUS.HasValue And AREUS.HasValue And ARNUS.HasValue Then
                        If CheckForDefaultDEC(croppedTEUS.Value, AREUS.Value) = True Then
                            If CheckForDefaultDEC(croppedTNUS.Value, ARNUS.Value) = True Then
                                results = 1
                            End If
                        End If
                    End If

                ElseIf d = 0 Then
                    'check if reported 0 (ie not selected - and error condition = value nothing/nothing/nothing)
                    Dim AREUS As Decimal? = CDec(n.SelectSingleNode(".//Annual-Energy-Use-Electrical").InnerText)
                    Dim ARNUS As Decimal? = CDec(n.SelectSingleNode(".//Annual-Energy-Use-Fuel-Thermal").InnerText)
                    Dim AR As Decimal? = CDec(n.SelectSingleNode(".//Asset-Rating").InnerText)
                    If AREUS.HasValue = False Then AREUS = 0
                    If ARNUS.HasValue = False Then ARNUS = 0
                    If AREUS = 0 And ARNUS = 0 And AR.HasValue Then
                        results = 2
                    End If

                End If
                'in all other cases status = 0 - not set


            End If


        Catch ex As Exception
            'possibly not running on a ORC file right now - so nothing happens
        End Try

        Return results
    End Function

    ''' <summary>
    ''' This function determines if the values are within +- 1 unit of being precisely double
    ''' </summary>
    ''' <param name="typ">The half value</param>
    ''' <param name="ann">The presumed double vale</param>
    ''' <returns>True if the values check out</returns>
    ''' <remarks>Added to help deal with migration from Dec 2013</remarks>
    ''' <history>
    ''' 11 Jul 2014 created
    ''' </history>
    Public Function CheckForDefaultDEC(ByVal typ As Decimal, ByVal ann As Decimal) As Boolean
        Dim result As Boolean = False
        Try
            Dim d2 As Decimal = (typ * 2)
            If d2 >= ann - 1 And d2 <= ann + 1 Then
                result = True
            End If
        Catch ex As Exception
            'swallow any error
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Values outside 0 to 3 give "Unknown type".
    ''' </summary>
    Public Function OSRTypeText(ByVal TypeNum As Integer) As String

        Select Case TypeNum
            Case Is = 0
                Return "Electricity"
            Case Is = 1
                Return "Heating"
            Case Is = 2
                Return "Cooling"
            Case Is = 3
                Return "Heating Heat Pump"
            Case Else
                Return "Unknown type"
        End Select

    End Function

    ''' <summary>
    ''' The test uses &gt;=, so a sum landing exactly on Decimal.MaxValue is also reported as
    ''' overflow. On overflow decTotal is set to MaxValue and False returned.
    ''' </summary>
    Friend Function DecimalSafeAdd(ByRef decTotal As Decimal, ByVal decIn As Decimal) As Boolean
        ' Returns: <True> on success, <False> on overflow
        If decTotal >= 0 AndAlso decIn >= Decimal.MaxValue - decTotal Then
            ' We would overflow, so return MaxValue and signify failure
            decTotal = Decimal.MaxValue
            Return False
        End If
        decTotal = decTotal + decIn
        Return True
    End Function

    ''' <summary>
    ''' A zero input returns Nothing, which becomes 0 as a Decimal. Negative inputs count as below 1
    ''' and are multiplied directly. E.g. 2 and 3: 2 &lt; MaxValue/3, so 6 is returned.
    ''' </summary>
    Friend Function DecimalSafeMultiplyReturn(ByRef decIn1 As Decimal, ByVal decIn2 As Decimal) As Decimal
        'From CalcModule 5
        ' Purpose: Safely multiply two decimals.
        ' If either of the inputs is zero, or one of the inputs is less than 1,
        ' then the calculation will be carried out without further checking.
        ' Otherwise, if the output is large enough to cause overflow, then
        ' <decimal.MaxValue> will be returned.
        If decIn1 = 0 Or decIn2 = 0 Then
            Return Nothing
        Else
            If decIn1 < 1 Or decIn2 < 1 Then
                Return decIn1 * decIn2
            Else
                If decIn1 < Decimal.MaxValue / decIn2 Then
                    Return decIn1 * decIn2
                Else
                    Return Decimal.MaxValue
                End If
            End If
        End If

    End Function


    ''' <summary>
    ''' A zero input sets decTotal to 0 and still reports success. Overflow sets it to
    ''' Decimal.MaxValue and returns False.
    ''' </summary>
    Friend Function DecimalSafeMultiply(ByRef decTotal As Decimal, ByVal decIn As Decimal) As Boolean
        'From CalcModule 5
        ' Purpose: Safely multiply two decimals.
        ' If either of the inputs is zero, or one of the inputs is less than 1,
        ' then the calculation will be carried out without further checking.
        ' Otherwise, if the output is large enough to cause overflow, then
        ' <decimal.MaxValue> will be returned.
        ' Returns: <True> on success, <False> on overflow
        If decTotal = 0 Or decIn = 0 Then
            decTotal = 0
            Return True
        Else
            If decTotal < 1 Or decIn < 1 Then
                decTotal = decTotal * decIn
                Return True
            Else
                If decIn < Decimal.MaxValue / decTotal Then
                    decTotal = decTotal * decIn
                    Return True
                Else
                    decTotal = Decimal.MaxValue
                    Return False
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Shows a page's check in its comment label: the message in red, or black when it is empty;
    ''' and enables Next or not.
    ''' </summary>
    Public Sub ShowCheck(ByVal Comment As Label, ByVal NextButton As Control, ByVal Message As String, ByVal NextEnabled As Boolean)
        Comment.ForeColor = If(Message = "", Color.Black, Color.Red)
        Comment.Text = Message
        NextButton.Enabled = NextEnabled
    End Sub
End Module
