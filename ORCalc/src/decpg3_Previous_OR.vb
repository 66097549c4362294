' Lets the user fill in up to two previous Display Energy Certificate operational ratings by
' importing DEC XML files, and shows and stores those values alongside the current assessment. An
' import button calls ImpXML, which opens a file dialog and passes the chosen path to ImpXMLData.
' ImpXMLData parses the report into a string array, runs consistency prompts, and returns Nothing
' if the import is rejected; the click handler then copies the array into the fields and text
' boxes. The fields are shared with UpdateData, which fills them from ActiveFile, and with
' DataUpload, which writes them back. SetImportClearButtons forces year 1 to be imported before
' year 2, and the year 2 checks compare against Previous1Date.
Imports System.Xml

Public Class decpg3_Previous_OR
    Inherits MyForm


    ''' <summary>
    ''' Raised only through REvent, always with the property name "PastData"; the load handler
    ''' subscribes ActiveFile.CheckForData to it.
    ''' </summary>
    Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)
    Private m_PageValid As Boolean = False

    ''' <summary>
    ''' Nothing means no value is held for that year. DataUpload copies only non-Nothing values into
    ''' ActiveFile, and any copied value marks that year as present.
    ''' </summary>
    Dim Previous1RenewCO2 As Nullable(Of Decimal) = Nothing
    Dim Previous2RenewCO2 As Nullable(Of Decimal) = Nothing

    Dim Previous1ECO2 As Nullable(Of Decimal) = Nothing
    Dim Previous2ECO2 As Nullable(Of Decimal) = Nothing

    Dim Previous1ThCO2 As Nullable(Of Decimal) = Nothing
    Dim Previous2ThCO2 As Nullable(Of Decimal) = Nothing

    ''' <summary>
    ''' DateTime.MinValue is the "no date" marker that DataUpload tests for. Previous1Date is also
    ''' the reference date when a year 2 file is checked for gaps and overlaps.
    ''' </summary>
    Public Previous1Date As Date = DateTime.MinValue
    Public Previous2Date As Date = DateTime.MinValue

    ''' <summary>
    ''' These flags only drive which import and clear buttons are enabled. They become True on an
    ''' import attempt or when ActiveFile already holds data, and only the matching ClearText
    ''' routine resets them.
    ''' </summary>
    Dim PY1DataComplete As Boolean = False
    Dim PY2DataComplete As Boolean = False


    ''' <summary>
    ''' Raises the validity event and records the same state locally, so listeners and m_PageValid
    ''' cannot disagree.
    ''' </summary>
    Private Sub REvent(ByVal complete As Boolean)

        RaiseEvent PageNowValid("PastData", complete)
        m_PageValid = complete
    End Sub

    Public Sub decpg3_Reset()

        ' Re-runs the load routine, so the text boxes and fields are refilled from ActiveFile
        ' through UpdateData and the label text is set again.
        decpg3_Load(Me, Nothing)

    End Sub


    Public Sub decpg3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set up page events
        AddHandler PageNowValid, AddressOf LoadModule.ActiveFile.CheckForData

        'initialise page data

        UpdateData()

        ' Set after UpdateData, so this instruction text is in place whether or not previous data
        ' was loaded.
        Label11.Text = "If available enter the information from previous DECs, otherwise leave blank and continue to next page."
    End Sub

    Private Sub Button_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Next.Click

        ' Switches the MDI container to the page with this key. Nothing is written to ActiveFile
        ' here; that happens in DataUpload.
        ORC_MDI_Pages.MDIChangePage("E2i4a")

    End Sub
    Private Sub CheckControls()
        ' Imports are taken whole or not at all, so the page is always complete.
        REvent(True)
    End Sub

    ''' <summary>
    ''' Filters typing in the two rating boxes. A digit is accepted only if the current text with
    ''' that digit appended is still numeric. A minus sign is accepted only with the caret at
    ''' position 0 and when the text does not already start with "-". Any other printable key is
    ''' swallowed, while control keys such as backspace pass through. The test always appends to the
    ''' end of the text, whatever the caret position.
    ''' </summary>
    Private Sub AssetRatingTextboxKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Previous_OR1.KeyPress, TextBox_Previous_OR2.KeyPress
        Dim my_box As TextBox = sender
        Dim charOld As Char = e.KeyChar
        If (IsNumeric(e.KeyChar) And e.KeyChar <> "-") Then
            e.Handled = IsNumeric(my_box.Text & e.KeyChar) = False
        ElseIf e.KeyChar = "-" Then
            If (my_box.SelectionStart <> 0) Or Strings.Left(my_box.Text, 1) = "-" Then
                e.Handled = True
            End If
        Else
            If Char.IsControl(e.KeyChar) = False Then
                e.Handled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Expects "description: first - second", splits on ": " and then on " - ", and rewrites both
    ''' parts as dd/MM/yyyy dates. A string missing either separator, or holding an unparsable date,
    ''' throws; the Try in PY1Import_Click catches that.
    ''' </summary>
    Private Function AddTab(ByVal s As String)
        Dim ss() As String = Split(s, ": ")
        Dim descr As String = ss(0)
        Dim dates As String = ss(1)
        Dim dates_ss() As String = Split(dates, " - ")
        Dim date1 As String = dates_ss(0)
        Dim date2 As String = dates_ss(1)
        Dim return_text As String = descr
        return_text = return_text & ": " & Format(Convert.ToDateTime(date1), "dd/MM/yyyy") & " - " & Format(Convert.ToDateTime(date2), "dd/MM/yyyy")
        Return return_text
    End Function

    Private Sub PY1Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PY1Import.Click

        ' Upper bound 5 gives six slots: 0 nominated date, 1 rating, 2 electricity CO2, 3 heating
        ' CO2, 4 renewables CO2, 5 assessment period. ImpXMLData may grow the array for metered
        ' periods, shrink it, or replace it with Nothing, because the array is passed ByRef.
        Dim sArray(5) As String

        ImpXML(sArray, True)
        If sArray IsNot Nothing Then

            ' Set before the Try, so the clear button becomes available even if copying the values
            ' below raises an error.
            PY1DataComplete = True
            Try

                Previous1Date = CDate(sArray(0))

                TextBox_Previous_OR1.Text = sArray(1)
                ' Month and year come from the parsed nominated date; DataUpload later stores only
                ' these two parts.
                TextBox_Previous_OR1_Month.Text = Previous1Date.Month
                TextBox_Previous_OR1_Year.Text = Previous1Date.Year


                ' A CO2 slot that fails the decimal test leaves the field at Nothing and the box
                ' blank. A missing node arrives as "0", which passes the test and is shown
                ' formatted as zero.
                If Convert.ToBoolean(CustContLib.General.IsNumericDecimal(sArray(2))) Then
                    Previous1ECO2 = CDec(sArray(2))
                    TextBox_Previous_OR1_ElecCO2.Text = CustContLib.General.Format2D(Previous1ECO2)
                Else
                    Previous1ECO2 = Nothing
                    TextBox_Previous_OR1_ElecCO2.Text = ""
                End If

                If Convert.ToBoolean(CustContLib.General.IsNumericDecimal(sArray(3))) Then
                    Previous1ThCO2 = CDec(sArray(3))
                    TextBox_Previous_OR1_HeatCO2.Text = CustContLib.General.Format2D(Previous1ThCO2)
                Else
                    Previous1ThCO2 = Nothing
                    TextBox_Previous_OR1_HeatCO2.Text = ""
                End If

                If Convert.ToBoolean(CustContLib.General.IsNumericDecimal(sArray(4))) Then
                    Previous1RenewCO2 = CDec(sArray(4))
                    TextBox_Previous_OR1_OSR.Text = CustContLib.General.Format2D(Previous1RenewCO2)
                Else
                    Previous1RenewCO2 = Nothing
                    TextBox_Previous_OR1_OSR.Text = ""
                End If

                ' Extra slots beyond the five core values hold additional information. A default
                ' DEC is trimmed to five slots, giving 0 and no dialog. A normal DEC with two
                ' metered periods has eight slots, giving 3.
                Dim otherdecs As Integer = sArray.Length - 5
                If otherdecs > 0 Then
                    ' show the additional information of the imported DEC
                    Dim f As frmPastDec = New frmPastDec
                    f.txtOut.Text = "Previous 1 OR Additional Information:" & vbNewLine & vbNewLine

                    ' The string "0" in slot 5 is the placeholder for "no assessment period
                    ' found", so that slot is skipped. Slots 6 and up are always real measurement
                    ' periods.
                    If sArray(5) <> "0" Then f.txtOut.AppendText(AddTab(sArray(5)) & vbNewLine)
                    For i As Integer = 6 To sArray.Length - 1
                        f.txtOut.AppendText(AddTab(sArray(i)) & vbNewLine)
                    Next
                    f.ShowDialog()
                End If
            Catch ex As Exception
                Dim mesg As String = "Data Quality Warning!" & vbNewLine & "The software encountered an error while importing the XML file."
                MsgBox(mesg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Data Quality Warning")
            End Try


        End If

        SetImportClearButtons()
    End Sub

    Private Sub PY2Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PY2Import.Click

        ' Upper bound 4 gives five slots. ImpXMLData is called with year1 False, so it never
        ' writes slot 5 or the metered-period slots for year 2.
        Dim sArray(4) As String

        ImpXML(sArray, False)
        If sArray IsNot Nothing Then

            ' As for year 1, the flag is set before parsing, so the year 2 clear button is enabled
            ' even when the Catch runs.
            PY2DataComplete = True

            Try

                Previous2Date = CDate(sArray(0))

                TextBox_Previous_OR2.Text = sArray(1)
                TextBox_Previous_OR2_Month.Text = Previous2Date.Month
                TextBox_Previous_OR2_Year.Text = Previous2Date.Year

                If Convert.ToBoolean(CustContLib.General.IsNumericDecimal(sArray(2))) Then
                    Previous2ECO2 = CDec(sArray(2))
                    TextBox_Previous_OR2_ElecCO2.Text = CustContLib.General.Format2D(Previous2ECO2)
                Else
                    Previous2ECO2 = Nothing
                    TextBox_Previous_OR2_ElecCO2.Text = ""
                End If

                If Convert.ToBoolean(CustContLib.General.IsNumericDecimal(sArray(3))) Then
                    Previous2ThCO2 = CDec(sArray(3))
                    TextBox_Previous_OR2_HeatCO2.Text = CustContLib.General.Format2D(Previous2ThCO2)
                Else
                    Previous2ThCO2 = Nothing
                    TextBox_Previous_OR2_HeatCO2.Text = ""
                End If

                If Convert.ToBoolean(CustContLib.General.IsNumericDecimal(sArray(4))) Then
                    Previous2RenewCO2 = CDec(sArray(4))
                    TextBox_Previous_OR2_OSR.Text = CustContLib.General.Format2D(Previous2RenewCO2)
                Else
                    Previous2RenewCO2 = Nothing
                    TextBox_Previous_OR2_OSR.Text = ""
                End If
            Catch ex As Exception
                Dim mesg As String = "Data Quality Warning!" & vbNewLine & "The software encountered an error while importing the XML file."
                MsgBox(mesg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Data Quality Warning")
            End Try
        End If

        SetImportClearButtons()
    End Sub

    ''' <summary>
    ''' Clearing year 1 is only reachable while year 2 is empty, because SetImportClearButtons
    ''' disables this button once year 2 holds data.
    ''' </summary>
    Private Sub ButClearPastDec1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PY1Clear.Click

        PY1ClearText()
        SetImportClearButtons()

    End Sub

    ''' <summary>
    ''' Resets every year 1 field to its "no value" marker. DataUpload will then leave HavePrev1
    ''' False unless a rating remains in the text box.
    ''' </summary>
    Private Sub PY1ClearText()
        Previous1Date = DateTime.MinValue
        Previous1RenewCO2 = Nothing
        Previous1ECO2 = Nothing
        Previous1ThCO2 = Nothing
        TextBox_Previous_OR1.Text = ""
        TextBox_Previous_OR1_Month.Text = ""
        TextBox_Previous_OR1_Year.Text = ""
        TextBox_Previous_OR1_OSR.Text = ""
        TextBox_Previous_OR1_ElecCO2.Text = ""
        TextBox_Previous_OR1_HeatCO2.Text = ""

        PY1DataComplete = False
    End Sub

    ''' <summary>
    ''' Clearing year 2 re-enables the year 2 import, and the year 1 clear once more, through
    ''' SetImportClearButtons.
    ''' </summary>
    Private Sub ButClearPastDec2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PY2Clear.Click

        PY2ClearText()

        SetImportClearButtons()
    End Sub

    Private Sub PY2ClearText()
        Previous2Date = DateTime.MinValue
        Previous2RenewCO2 = Nothing
        Previous2ECO2 = Nothing
        Previous2ThCO2 = Nothing
        TextBox_Previous_OR2.Text = ""
        TextBox_Previous_OR2_Month.Text = ""
        TextBox_Previous_OR2_Year.Text = ""
        TextBox_Previous_OR2_OSR.Text = ""
        TextBox_Previous_OR2_ElecCO2.Text = ""
        TextBox_Previous_OR2_HeatCO2.Text = ""

        PY2DataComplete = False
    End Sub

    ''' <summary>
    ''' s is ByRef so both paths can replace it. A cancelled dialog sets it to Nothing, and
    ''' ImpXMLData sets it to Nothing on any rejection. Callers treat Nothing as "import nothing".
    ''' </summary>
    Private Sub ImpXML(ByRef s() As String, ByVal year1 As Boolean)
        Dim ofile As New OpenFileDialog
        ofile.Filter = "XML File (*.xml)|*.xml"
        ofile.Title = "Open Data Input File"
        Dim dresult As DialogResult = ofile.ShowDialog

        If dresult = Windows.Forms.DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor
            ImpXMLData(ofile.FileName, s, year1)
            Cursor.Current = Cursors.Default
        Else
            s = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Acts as a small state machine. With neither year held, only year 1 import is on. With year 1
    ''' only, year 1 clear and year 2 import are on. With both years, only year 2 clear is on. Any
    ''' state where year 1 is not complete falls into the first case.
    ''' </summary>
    Private Sub SetImportClearButtons()
        If PY1DataComplete Then
            If PY2DataComplete Then
                PY1Import.Enabled = False
                PY1Clear.Enabled = False
                PY2Import.Enabled = False
                PY2Clear.Enabled = True
            Else
                PY1Import.Enabled = False
                PY1Clear.Enabled = True
                PY2Import.Enabled = True
                PY2Clear.Enabled = False
            End If
        Else
            PY1Import.Enabled = True
            PY1Clear.Enabled = False
            PY2Import.Enabled = False
            PY2Clear.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' reads a previous DEC from an XML file and checks it against the current assessment
    ''' </summary>
    Private Sub ImpXMLData(ByVal filepath As String, ByRef s() As String, ByVal year1 As Boolean)
        ' prevAddress1 stays Nothing and is only passed through to the XML_Functions helpers.
        Dim prevAddress1, prevUPRN, mainHeatingFuelString As String
        ' Create the XML Objects
        Dim xmlDoc As XmlDocument = Nothing
        ' The namespace manager is never created, which is why the namespace text is stripped
        ' before parsing so unprefixed XPath queries can match.
        Dim xmlNameSpaceMngr As XmlNamespaceManager = Nothing
        Dim TUFA As Decimal

        ' Attempt to load the input file
        Try
            'Create the XML Document from the input file
            Dim FileContents As String = My.Computer.FileSystem.ReadAllText(filepath)
            Dim FromReplace As String
            ' Removing the "CEPC:" prefix and renaming every xmlns attribute puts elements in no
            ' namespace. Plain paths such as "//Report" can then match without a namespace
            ' manager.
            FromReplace = FileContents.Replace("CEPC:", "")
            FromReplace = FromReplace.Replace("xmlns=", "ignoreme=")
            xmlDoc = New XmlDocument
            ' With no resolver, the XmlDocument does not fetch external resources such as DTDs
            ' referenced by the file.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.LoadXml(FromReplace)
        Catch ex As Exception
            ' Execution continues after a load failure with xmlDoc still Nothing. The first
            ' SelectNodes below then throws, the outer Catch shows the import warning, and s
            ' becomes Nothing.
            MessageBox.Show("The specified file was not loaded due to read errors.", "Load Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' TUFA starts at zero and is summed across all benchmarks below.
        TUFA = Nothing
        mainHeatingFuelString = ""
        prevUPRN = ""
        prevAddress1 = Nothing


        Try
            Dim Report As XmlNode = Nothing
            Dim node As XmlNode
            ' Matches Report elements at any depth in the document.
            Dim Reports As XmlNodeList = xmlDoc.SelectNodes("//Report", xmlNameSpaceMngr)

            ' Find valid report.
            If Reports.Count < 1 Then
                MessageBox.Show("The file doesn't appear to be in the correct format, please contact your schemes help desk.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                s = Nothing
                GoTo finish
            Else
                ' Picks the report to use: a sole report of type "0", or any report of type "1".
                ' When several reports qualify, the last one in document order wins. For example,
                ' reports of types "0" and "1" resolve to the type "1" report.
                For i As Integer = 0 To Reports.Count - 1
                    node = Reports.Item(i)
                    If (Reports.Count = 1 And node.SelectNodes("./Report-Header/Report-Type", xmlNameSpaceMngr).Item(0).InnerText = "0") Then
                        Report = node
                    ElseIf node.SelectNodes("./Report-Header/Report-Type", xmlNameSpaceMngr).Item(0).InnerText = "1" Then
                        Report = node
                    End If
                Next
            End If

            If Report Is Nothing Then
                Dim msg As String = "Data Quality Warning!" & vbNewLine & "The XML file does not contain a DEC Report. Please try again."
                MsgBox(msg, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Data Quality Warning")
                s = Nothing
                GoTo finish
            End If
            ' ok we have the report so get specified values
            Dim DECStatus As Integer = 0
            ' DEC Status
            Dim decStatusNode As XmlNode = Report.SelectNodes(".//Display-Certificate/DEC-Status", xmlNameSpaceMngr).Item(0)
            ' The DEC-Status text is converted implicitly to Integer. When the node is absent, the
            ' status is inferred from the report instead.
            If decStatusNode IsNot Nothing Then
                DECStatus = decStatusNode.InnerText
            Else
                DECStatus = Module1.InferDECStatus(Report)
            End If

            ' Only statuses 0 and 1 are imported; any other status goes to the rejection branch
            ' below.
            If DECStatus = 0 Or DECStatus = 1 Then
                ' nominated Date

                s(0) = Report.SelectNodes(".//This-Assessment/Nominated-Date").Item(0).InnerText

                ' Operational Rating
                s(1) = Report.SelectNodes(".//This-Assessment/Energy-Rating").Item(0).InnerText
                ' Elec CO2 This Assessment 
                If Report.SelectNodes(".//This-Assessment/Electricity-CO2").Count > 0 Then
                    s(2) = Report.SelectNodes(".//This-Assessment/Electricity-CO2").Item(0).InnerText
                Else
                    ' Missing CO2 nodes are stored as "0" rather than left empty.
                    s(2) = 0
                End If
                ' Heating CO2 This Assessment 
                If Report.SelectNodes(".//This-Assessment/Heating-CO2").Count > 0 Then
                    s(3) = Report.SelectNodes(".//This-Assessment/Heating-CO2").Item(0).InnerText
                Else
                    s(3) = 0
                End If
                ' Renewables CO2 This Assessment 
                If Report.SelectNodes(".//This-Assessment/Renewables-CO2").Count > 0 Then
                    s(4) = Report.SelectNodes(".//This-Assessment/Renewables-CO2").Item(0).InnerText
                Else
                    s(4) = 0
                End If

                ' Additional information
                If DECStatus = 0 Then
                    ' Additional information is gathered only for year 1, whose array has slot 5.
                    ' The year 2 array has only five slots.
                    If year1 Then
                        'Assessment Date
                        If Report.SelectNodes(".//OR-Assessment-Start-Date").Count > 0 And Report.SelectNodes(".//OR-Assessment-End-Date").Count > 0 Then
                            s(5) = "Assessment Period: " & Report.SelectNodes(".//OR-Assessment-Start-Date").Item(0).InnerText & " - " & Report.SelectNodes(".//OR-Assessment-End-Date").Item(0).InnerText
                        Else
                            s(5) = 0
                        End If

                        'Metered date ranges
                        If Report.SelectNodes(".//Start-Date").Count > 0 Then
                            ' Each Start-Date is paired with the End-Date at the same index, and
                            ' its parent element name is used as the label. Each pass grows the
                            ' array by one before writing slot i + 6. For example, length 6
                            ' becomes 7, so slot 6 exists for the first period.
                            For i As Integer = 0 To Report.SelectNodes(".//Start-Date").Count - 1
                                ReDim Preserve s(s.Length)
                                s(i + 6) = Report.SelectNodes(".//Start-Date").Item(i).ParentNode.Name & " Measurement Period: " & Report.SelectNodes(".//Start-Date").Item(i).InnerText & " - " & Report.SelectNodes(".//End-Date").Item(i).InnerText
                            Next
                        End If
                    End If
                ElseIf DECStatus = 1 Then

                    ' For status 1 the rating slot is overwritten with a fixed value chosen by the
                    ' schema version, and all CO2 slots are zeroed.
                    If Module1.SchemaVersion(xmlDoc, xmlNameSpaceMngr) >= 5 Then
                        s(1) = 9999
                        s(2) = 0
                        s(3) = 0
                        s(4) = 0
                    Else
                        s(1) = 200
                        s(2) = 0
                        s(3) = 0
                        s(4) = 0
                    End If
                    ' Trimming to upper bound 4 drops slot 5 and any period slots, so
                    ' PY1Import_Click shows no additional information dialog for this file.
                    ReDim Preserve s(4)
                    Dim msg As String = "The imported file is a Default DEC."
                    MsgBox(msg, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Previous OR Information")
                End If


                ' UPRN
                prevUPRN = XML_Functions.ChangeStr(prevAddress1, Report, xmlNameSpaceMngr, "./Report-Header/Property-Details/UPRN", 0)
                ' Main Heating Fuel
                mainHeatingFuelString = XML_Functions.ChangeStr(prevAddress1, Report, xmlNameSpaceMngr, "./Display-Certificate/Technical-Information/Main-Heating-Fuel", 0)
                ' TUFA                   
                Dim benchmarks As XmlNodeList

                ' TUFA is summed from either of two layouts: repeated Benchmarks/Benchmark
                ' elements, or numbered Benchmark-1, Benchmark-2 and so on. The numbered layout is
                ' capped at five. For example, numbered benchmarks with TUFA 100, 200 and 50 give
                ' 350.
                benchmarks = Report.SelectNodes("./OR-Operational-Rating/OR-Benchmark-Data/Benchmarks/Benchmark", xmlNameSpaceMngr)
                If benchmarks IsNot Nothing AndAlso benchmarks.Count > 0 Then
                    Dim i As Integer = 0
                    For Each benchmark As XmlNode In benchmarks
                        Dim tmpTUFA As Decimal = TUFA
                        Dim tmpTUFAStr As Nullable(Of Decimal) = XML_Functions.ChangeDec(prevAddress1, benchmark, xmlNameSpaceMngr, "TUFA", 0)
                        TUFA = tmpTUFA + tmpTUFAStr
                    Next
                Else
                    For i As Integer = 1 To Math.Min(Report.SelectNodes("./OR-Operational-Rating/OR-Benchmark-Data/*[starts-with(name(), 'Benchmark-')]", xmlNameSpaceMngr).Count, 5)
                        Dim tmpTUFA As Decimal = TUFA
                        Dim tmpTUFAStr As Nullable(Of Decimal) = XML_Functions.ChangeDec(prevAddress1, Report, xmlNameSpaceMngr, "./OR-Operational-Rating/OR-Benchmark-Data/Benchmark-" & i & "/TUFA", 0)
                        TUFA = tmpTUFA + tmpTUFAStr
                    Next
                End If
            Else
                ' Reached for any status other than 0 or 1.
                Dim msg As String = "The imported file is an EPC-only DEC and could not be imported."
                MsgBox(msg, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Previous OR Information")
                s = Nothing
                GoTo finish
            End If

        Catch ex As Exception
            Dim msg As String = "Data Quality Warning!" & vbNewLine & "The software encountered an error while importing the XML file."
            MsgBox(msg, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Data Quality Warning")
            s = Nothing
        End Try
        ' Each check below shows a Yes/No prompt. Answering No sets s to Nothing and jumps to
        ' finish, so the caller imports nothing.
        If s IsNot Nothing Then

            ' do some basic consistency checks

            Dim pyTitle1, pyTitle2 As String
            Dim pyDate1, pyDate2 As Date
            ' Year 1 is compared with the current assessment's nominated date, and year 2 with the
            ' year 1 date already imported. This is why year 1 must be present first.
            If year1 Then
                pyTitle1 = "Previous Year 1"
                pyTitle2 = "Current Year"
                pyDate1 = CDate(s(0))
                pyDate2 = ActiveFile.NominatedDate(0)
            Else
                pyTitle1 = "Previous Year 2"
                pyTitle2 = "Previous Year 1"
                pyDate1 = CDate(s(0))
                pyDate2 = Previous1Date
            End If


            Dim mesg As String = ""

            'check the number of days between this and the existing certificate
            Dim days As Integer = DateDiff(DateInterval.Day, pyDate1.AddYears(1), pyDate2, _
                      FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

            ' A difference of up to one day either way is accepted silently.
            If Math.Abs(days) > 1 Then
                Dim t As String = "gap"
                If days < 0 Then t = "overlap"
                mesg = "Warning: The validity of the " & pyTitle1 & " DEC ends on " & Format(pyDate1.AddYears(1), "dd-MM-yyyy") _
                     & ", the validity of the " & pyTitle2 & " DEC starts on " & Format(pyDate2, "dd-MM-yyyy") & "." & vbNewLine _
                     & "This is a " & t & " of " & Math.Abs(days) & " days." & vbNewLine _
                     & "Do you wish to continue with the import?"
                If MessageBox.Show(mesg, "Warning", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    s = Nothing
                    GoTo finish
                End If

            End If

            'check the UPRNs are the same
            If prevUPRN Is Nothing OrElse prevUPRN.Trim = "" Then
                prevUPRN = "[blank]"
            Else
                prevUPRN = prevUPRN.Trim

                If prevUPRN.Length < 13 Then
                    prevUPRN = "UPRN-" & prevUPRN
                End If


            End If

            Dim actUPRN As String
            If ActiveFile.UPRN Is Nothing OrElse ActiveFile.UPRN.Trim = "" Then
                actUPRN = "[blank]"
            Else
                actUPRN = ActiveFile.UPRN.Trim
            End If

            If actUPRN.ToLower <> prevUPRN.ToLower Then

                mesg = "Warning: The " & pyTitle1 & " DEC UPRN is " & prevUPRN & ", the " & pyTitle2 & " UPRN is " & actUPRN & "." & vbNewLine _
                     & "Do you wish to continue with the import?"
                If MessageBox.Show(mesg, "Warning", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    s = Nothing
                    GoTo finish
                End If

            End If

            'check the TUFAs are similar
            Dim TUFApercent As Decimal = Math.Abs(ActiveFile.TUFA.Value - TUFA) / ActiveFile.TUFA.Value * 100D

            If TUFApercent > 5 Then
                mesg = "Warning: The " & pyTitle1 & " DEC area is " & Format(TUFA, "####.0") & ", the " & pyTitle2 & " area is " & Format(ActiveFile.TUFA.Value, "####.0") & "." & vbNewLine _
                     & "This is a difference of " & Format(TUFApercent, "###.0") & "%." & vbNewLine _
                     & "Do you wish to continue with the import?"
                If MessageBox.Show(mesg, "Warning", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    s = Nothing
                    GoTo finish
                End If


            End If


            'check the main heating fuels are the same

            If ActiveFile.MainHeatingFuel.Trim.ToLower <> ConvertMHFNameFromRead(mainHeatingFuelString.Trim).ToLower Then

                mesg = "Warning: The " & pyTitle1 & " DEC Main Heating Fuel is " & mainHeatingFuelString & ", the " & pyTitle2 & " Main Heating Fuel is " & ActiveFile.MainHeatingFuel & "." & vbNewLine _
                     & "Do you wish to continue with the import?"

                If MessageBox.Show(mesg, "Warning", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    s = Nothing
                Else
                    GoTo finish
                End If

            End If

        End If
' Every rejection path and every completed path meets here; s at this point is what the caller
' receives.
finish:


        If xmlDoc IsNot Nothing Then
            xmlDoc = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Maps two fuel names as read from the file onto the names used for the current assessment.
    ''' Any other name is returned unchanged.
    ''' </summary>
    Function ConvertMHFNameFromRead(ByVal MHFname As String) As String
        Dim ReturnName As String = MHFname
        If MHFname = "Grid Supplied Electricity" Then
            ReturnName = "Electricity"
        ElseIf MHFname = "Smokeless Fuel (inc Coke)" Then
            ReturnName = "Smokeless Fuel"
        End If
        Return ReturnName
    End Function

    ''' <summary>
    ''' Returns a three-letter month abbreviation for 1 to 12, and Nothing for any other number.
    ''' </summary>
    Private Function FindMonth(ByVal MNo As Integer)
        Dim mthName As String = Nothing
        Select Case MNo
            Case 1
                mthName = "Jan"
            Case 2
                mthName = "Feb"
            Case 3
                mthName = "Mar"
            Case 4
                mthName = "Apr"
            Case 5
                mthName = "May"
            Case 6
                mthName = "Jun"
            Case 7
                mthName = "Jul"
            Case 8
                mthName = "Aug"
            Case 9
                mthName = "Sep"
            Case 10
                mthName = "Oct"
            Case 11
                mthName = "Nov"
            Case 12
                mthName = "Dec"
        End Select
        Return mthName
    End Function


    ''' <summary>
    ''' Loads from ActiveFile. The year 1 and year 2 ratings and months sit at indexes 0 and 1 of
    ''' the PreviousOR arrays, but at indexes 1 and 2 of the CO2 arrays, matching the layout
    ''' DataUpload writes.
    ''' </summary>
    Public Overrides Sub UpdateData()
        ' UPDATE
        If ActiveFile.HavePrev1 Then
            TextBox_Previous_OR1.Text = ActiveFile.PreviousOR(0)
            TextBox_Previous_OR1_Month.Text = ActiveFile.PreviousORMM(0)
            TextBox_Previous_OR1_Year.Text = ActiveFile.PreviousORYYYY(0)

            Previous1ECO2 = ActiveFile.ElectricityCO2(1)
            If Previous1ECO2 IsNot Nothing Then
                TextBox_Previous_OR1_ElecCO2.Text = CustContLib.General.Format2D(Previous1ECO2)
            Else
                TextBox_Previous_OR1_ElecCO2.Text = ""
            End If

            Previous1ThCO2 = ActiveFile.HeatingCO2(1)
            If Previous1ThCO2 IsNot Nothing Then
                TextBox_Previous_OR1_HeatCO2.Text = CustContLib.General.Format2D(Previous1ThCO2)
            Else
                TextBox_Previous_OR1_HeatCO2.Text = ""
            End If

            Previous1RenewCO2 = ActiveFile.RenewablesCO2(1)
            If Previous1RenewCO2 IsNot Nothing Then
                TextBox_Previous_OR1_OSR.Text = CustContLib.General.Format2D(Previous1RenewCO2)
            Else
                TextBox_Previous_OR1_OSR.Text = ""
            End If
            ' The date is rebuilt from month and year only, so the day of the original nominated
            ' date is not restored.
            Previous1Date = CDate(ActiveFile.PreviousORMM(0) & "-" & ActiveFile.PreviousORYYYY(0))

            PY1DataComplete = True
        End If


        If ActiveFile.HavePrev2 Then
            TextBox_Previous_OR2.Text = ActiveFile.PreviousOR(1)

            TextBox_Previous_OR2_Month.Text = ActiveFile.PreviousORMM(1)
            TextBox_Previous_OR2_Year.Text = ActiveFile.PreviousORYYYY(1)

            Previous2ECO2 = ActiveFile.ElectricityCO2(2)
            If Previous2ECO2 IsNot Nothing Then
                TextBox_Previous_OR2_ElecCO2.Text = CustContLib.General.Format2D(Previous2ECO2)
            Else
                TextBox_Previous_OR2_ElecCO2.Text = ""
            End If

            Previous2ThCO2 = ActiveFile.HeatingCO2(2)
            If Previous2ThCO2 IsNot Nothing Then
                TextBox_Previous_OR2_HeatCO2.Text = CustContLib.General.Format2D(Previous2ThCO2)
            Else
                TextBox_Previous_OR2_HeatCO2.Text = ""
            End If

            Previous2RenewCO2 = ActiveFile.RenewablesCO2(2)
            If Previous2RenewCO2 IsNot Nothing Then
                TextBox_Previous_OR2_OSR.Text = CustContLib.General.Format2D(Previous2RenewCO2)
            Else
                TextBox_Previous_OR2_OSR.Text = ""
            End If
            Previous2Date = CDate(ActiveFile.PreviousORMM(1) & "-" & ActiveFile.PreviousORYYYY(1))
            PY2DataComplete = True
        End If

        ' CheckControls always reports the page as valid. The button states then follow the PY
        ' flags set above.
        CheckControls()
        SetImportClearButtons()
    End Sub

    ''' <summary>
    ''' Clears all previous-year data in ActiveFile and rebuilds it from the page. HavePrev1 or
    ''' HavePrev2 becomes True if any single value for that year is present, whether the rating
    ''' text, a date or a CO2 field.
    ''' </summary>
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean


        ActiveFile.HavePrev1 = False
        ActiveFile.HavePrev2 = False

        ' Upper bound 1 gives two slots, index 0 for year 1 and index 1 for year 2.
        ActiveFile.PreviousOR = New Nullable(Of Integer)(1) {}
        ActiveFile.PreviousORMM = New Nullable(Of Integer)(1) {}
        ActiveFile.PreviousORYYYY = New Nullable(Of Integer)(1) {}

        ActiveFile.EnergyRating(1) = Nothing
        ActiveFile.ElectricityCO2(1) = Nothing
        ActiveFile.HeatingCO2(1) = Nothing
        ActiveFile.RenewablesCO2(1) = Nothing
        ActiveFile.EnergyRating(2) = Nothing
        ActiveFile.ElectricityCO2(2) = Nothing
        ActiveFile.HeatingCO2(2) = Nothing
        ActiveFile.RenewablesCO2(2) = Nothing

        If TextBox_Previous_OR1.Text <> "" Then
            ActiveFile.PreviousOR(0) = CInt(TextBox_Previous_OR1.Text)
            ActiveFile.HavePrev1 = True
        End If

        ' The same rating text is stored a second time as a decimal in EnergyRating, which uses
        ' index 1 for year 1.
        If TextBox_Previous_OR1.Text <> "" Then
            ActiveFile.EnergyRating(1) = CDec(TextBox_Previous_OR1.Text)
            ActiveFile.HavePrev1 = True
        End If

        If Previous1Date <> DateTime.MinValue Then
            ActiveFile.PreviousORMM(0) = Previous1Date.Month
            ActiveFile.PreviousORYYYY(0) = Previous1Date.Year
            ActiveFile.HavePrev1 = True
        End If

        If Previous1ECO2 IsNot Nothing Then
            ActiveFile.ElectricityCO2(1) = Previous1ECO2
            ActiveFile.HavePrev1 = True
        End If
        If Previous1ThCO2 IsNot Nothing Then
            ActiveFile.HeatingCO2(1) = Previous1ThCO2
            ActiveFile.HavePrev1 = True
        End If
        If Previous1RenewCO2 IsNot Nothing Then
            ActiveFile.RenewablesCO2(1) = Previous1RenewCO2
            ActiveFile.HavePrev1 = True
        End If

        If TextBox_Previous_OR2.Text <> "" Then
            ActiveFile.PreviousOR(1) = CInt(TextBox_Previous_OR2.Text)
            ActiveFile.HavePrev2 = True
        End If

        If TextBox_Previous_OR2.Text <> "" Then
            ActiveFile.EnergyRating(2) = CDec(TextBox_Previous_OR2.Text)
            ActiveFile.HavePrev2 = True
        End If


        If Previous2Date <> DateTime.MinValue Then
            ActiveFile.PreviousORMM(1) = Previous2Date.Month
            ActiveFile.PreviousORYYYY(1) = Previous2Date.Year
            ActiveFile.HavePrev2 = True
        End If
        If Previous2ECO2 IsNot Nothing Then
            ActiveFile.ElectricityCO2(2) = Previous2ECO2
            ActiveFile.HavePrev2 = True
        End If
        If Previous2ThCO2 IsNot Nothing Then
            ActiveFile.HeatingCO2(2) = Previous2ThCO2
            ActiveFile.HavePrev2 = True
        End If
        If Previous2RenewCO2 IsNot Nothing Then
            ActiveFile.RenewablesCO2(2) = Previous2RenewCO2
            ActiveFile.HavePrev2 = True
        End If
        ' Formatting as "MMM-yyyy" and parsing back keeps only month and year. An exception on
        ' either line skips any remaining assignment without a message.
        Try
            ActiveFile.NominatedDate(1) = CDate(Format(Previous1Date, "MMM-yyyy"))
            ActiveFile.NominatedDate(2) = CDate(Format(Previous2Date, "MMM-yyyy"))
        Catch ex As Exception

        End Try
    End Function

End Class
