''' <summary>
''' Shared enums and the lookup that turns numeric error codes into readable messages. Codes are
''' grouped by hundreds, with a mixed 1300 to 1500 list at the end.
''' </summary>
Module Outputs
    ''' <summary>The type of ORC that can be generated</summary>
    Public Enum ORCType As Integer
        ''' <summary>Display Energy Certificate</summary>
        Dec = 1
        ''' <summary>Advisory report</summary>
        AR = 2
        ''' <summary>Both reports together</summary>
        Both = 3
    End Enum

    ''' <summary>The type of report (paper certificate and report or technical table) to be produced</summary>
    Public Enum OuputRequired As Integer
        ''' <summary>Display Energy Certificate</summary>
        Dec = 1

        ''' <summary>Advisory Report</summary>
        AR = 2

        ''' <summary>Display Energy Certificate and Advisory Report combined</summary>
        BothTogether = 4

        ''' <summary>Technical Data Table</summary>
        TechTable = 5
    End Enum

    ''' <summary>The type of reports generated and to be used within file locations</summary>
    Public Enum ReturnTypes As Integer
        ''' <summary>No report generated, usally means an error occurred</summary>
        None = 0

        ''' <summary>Draft output generated</summary>
        Draft = 1

        '' <summary>Full paper certificates and advisory reports generated</summary>
        DEC_AR = 4

        ''' <summary>Draft technical data table generated</summary>
        TechTableDraft = 6

        ''' <summary>Full Technical table Generated</summary>
        TechTableFull = 7
    End Enum


    ''' <summary>
    ''' Returns the message for an error code, or "Unknown error" for any code not listed. That
    ''' includes 0, so callers only ask when the code is non-zero.
    ''' </summary>
    Friend Function GetSecurityErrorMessage(ByVal iKey As Integer) As String
        'Use dictionary to pull out error message
        If SecurityErrorMessages.Count = 0 Then
            ' The dictionary is filled on the first call, while it is still empty, and reused
            ' after that. Dictionary.Add throws on a duplicate key, so each new code must not
            ' already be in this list.
            With SecurityErrorMessages
                .Add(100, "DEC data not found within the XML file")
                .Add(110, "Recommendation/ Advisory Report data not found within the XML file")
                .Add(120, "The XML file contains no Assessor IDs OR more than one report with non-matching Assessor IDs")
                '200 - Errors in the WebOutputVerification Class
                'Errors in setting up connection
                .Add(200, "An error occurred setting up a connection to the Assessor Details remote service\page")

                'Errors in getting Response from webserice or timeout
                .Add(210, "Unknown error occurred whilst getting a response from the Assessor Details remote service, please retry")

                'Errors with internet website response
                .Add(220, "The Assessor Details remote service responded with a HTTP code other that 200 (OK)")

                'Errors in Reading\parsing the XML data received back from the Webservice
                .Add(230, "Unknown error occurred whilst processing the response from the Assessor Details remote service")

                '300 - Errors getting Assessor details from WebOutputVerification Server/Repsonse
                'Error with response structure from webpage - i.e. no Status or Password attributes to parse (very specific)
                .Add(300, "A problem was encountered when retrieving the assessor details")

                '400 - Errors in validating the Assessor details respsonse with the supplied data
                .Add(400, "Assessors found but qualifications don't include 'DEC'")
                .Add(410, "No assessors found on register with that id")
                .Add(420, "Assessor found but status is not marked as Registered (i.e. Inactive, Suspended or Struck-off)")

                '500 - Errors in preparing and receiving outputs
                .Add(500, "Error in preparing data to be sent to the remote services - digital certificate missing")
                .Add(510, "Error in preparing data to be sent to the remote services - configuration settings missing\corrupt")
                .Add(520, "The Password returned by the remote service website was incorrect")

                'Error whilst retrieving outputs
                .Add(550, "An error occurred when retrieving data from the remote service")


                '600 - Errors in the WebOutputVerification Class
                'Errors in setting up connection
                .Add(600, "An error occurred setting up a connection to the Output Verification remote service")

                'Errors in getting Repsonse from webserice or timeout
                .Add(610, "Unknown error occurred whilst getting a response from the Output Verification remote service, please retry")

                'Errors with internet website response
                .Add(620, "The Output Verification remote service responded with a HTTP code other that 200 (OK)")

                'Errors in Reading\parsing the XML data received back from the Webservice
                .Add(630, "Unknown error occurred whilst processing the response from the Output Verification remote service")

                '700 - Errors updating the XML
                .Add(750, "Unable to update XML file with Assessor details retrieved from the remote service")
                '800 - Errors creating draft outputs
                'General file read\write\locking error (can't find base file or write to location)
                .Add(800, "File input/output error.  Please check that the file is not in use")

                .Add(810, "Unknown error whilst generating outputs")

                .Add(820, "Default DECs are no longer permitted")

                .Add(830, "The XML schema address located in the test config file does not start with the same characters as the current test mode")
                .Add(831, "The Assessor details in the REA file are missing a value, please update your file (i.e. repeat the web connection setup process)")
                .Add(832, "The Assessor details contained in the REA file are for an environment that does not match the current configuration (i.e. you are try to use a live assessor in a UAT environment or vice versa)")
                .Add(833, "The Assessor details contained in the REA file do not match the assessor Id provided")
                .Add(834, "The REA file may not exist, be protected or have been edited (prohibited for security reasons)")

                '900 - Errors generating Technical Table
                .Add(900, "Unknown error whilst generating Technical Table")
                .Add(910, "Technical Table Generation Error: Benchmark and Area array lengths don't match")
                .Add(920, "Technical Table Generation Error: Benchmark array contains less items than the benchmark count")
                .Add(930, "Technical Table Generation Error: Separable energy use and Area array lengths don't match")
                .Add(940, "Technical Table Generation Error: Separable energy use array contains less items than the benchmark count")

                '1000
                .Add(1050, "The Calculation Tool is not on the list of authorised tools")

                '******** main list starts here ********
                .Add(1321, "The Output Verification remote service responded with an internal server error")
                .Add(1322, "The Output Verification remote service responded with a XML Validation error")
                .Add(1324, "Assessor ID is missing")
                .Add(1325, "The Output Verification remote service responded with an unrecognised 'Bad request' error")
                .Add(1327, "Software name and version missing")
                .Add(1328, "No digital certificate supplied")
                .Add(1329, "Digital certificate invalid")
                .Add(1335, "The Output Verification remote service responded with an unrecognised 'Not Authorised' error")
                .Add(1336, "Energy Assessor is not qualified")
                .Add(1345, "UPRN is missing")
                .Add(1346, "RRN is missing")
                .Add(1348, "RRN is invalid")
                .Add(1350, "Calculation tool details are missing")
                .Add(1355, "Energy Assessor not found/practising/registered in, or deleted from, the selected Registry (Please check the Country of Registration and Assessor Number)")
                .Add(1360, "Energy Assessor is Not Registered in the selected Register")
                .Add(1400, "Unknown server error")
                .Add(1500, "Functionalty removed from ORGen")
            End With
        End If

        ' Any unlisted code falls through to the generic text, so a new code only gets its own
        ' message once it is added above.
        If SecurityErrorMessages.ContainsKey(iKey) Then
            Return SecurityErrorMessages.Item(iKey)
        Else
            Return "Unknown error"
        End If
    End Function

End Module

''' <summary>
''' Wraps the output generator. It forwards the generator's progress and status events to the UI,
''' runs one output request, and asks the user where to save each result.
''' </summary>
Class Outputter
    ''' <summary>
    ''' Created on first use and then reused, so the Handles clauses below stay attached for the
    ''' life of this object.
    ''' </summary>
    Private WithEvents ORGen As ORGen.OutputGenerator
    Public Event IncreaseStatusValue(ByVal Increment As Integer)
    Public Event FinishProgressBar()

    Public Event SetupProgreessBar(ByVal MinVal As Integer, ByVal maxVal As Integer, ByVal StepSize As Integer)
    Public Event SetStatusText(ByVal TheText As String)

    ''' <summary>
    ''' Passes each progress step from the generator straight on to the progress bar.
    ''' </summary>
    Public Sub ChangeProgressHandler(ByVal StepSize As Integer) Handles ORGen.StepProgress
        RaiseEvent IncreaseStatusValue(StepSize)
    End Sub

    ''' <summary>
    ''' Passes the generator's status text straight on to the status display.
    ''' </summary>
    Public Sub ChangeStatusHandler(ByVal StatusText As String) Handles ORGen.ChangeStatus
        RaiseEvent SetStatusText(StatusText)
    End Sub

    ''' <summary>
    ''' Generates outputs depending on the required type and certificate status. 
    ''' Draft outputs require the Digital Certificate to be decrypted.
    ''' </summary>
    ''' <param name="TheFile">Current OR file to generate output for</param>
    ''' <param name="IsDraft">True if creating a draft output</param>
    ''' <param name="OutType">Type of output to produce (DEC, AR, both or technical table)</param>
    ''' <param name="xmlDoc">Optional XmlDocument to be passed into the ORGen (instead of OR File), speeds up process for ARs which would always create a copy of the ORFile XML</param>
    ''' <remarks></remarks>
    Public Sub CreateOutputs(ByVal TheFile As ORCFile, ByVal IsDraft As Boolean, ByVal OutType As OuputRequired, Optional ByVal xmlDoc As Xml.XmlDocument = Nothing)
        ' An exception anywhere below ends the method with an error message, and FinishProgressBar
        ' is still raised.
        Try
            Dim iError As Integer
            ' Sets the bar to 0 to 16 in steps of 1. Each step below (a rebuilt XML document, the
            ' tidy-up, the results message, each offered file) and each generator progress event
            ' moves it on by its own amount.
            RaiseEvent SetupProgreessBar(0, 16, 1)
            RaiseEvent SetStatusText("Output process started")

            If Me.ORGen Is Nothing Then Me.ORGen = New ORGen.OutputGenerator

            'Setup vars for ORGen to work with
            Dim tempath As String
            tempath = System.IO.Path.GetTempPath
            iError = 0

            Dim TheOutputFile1 As String = ""
            Dim TheOutputFile2 As String = ""
            Dim TheXMLFile As String = ""
            ' These start empty, with a return type of None. Any output the generator does not
            ' fill is then skipped when saving, and the result counts as "No output created".
            Dim TheReturnOutputType As ReturnTypes = ReturnTypes.None
            Dim strTechTableOutput As String = ""

            Select Case OutType
                Case OuputRequired.Dec
                    'Need to reconstruct the XML file for passing to ORGen so that unsaved data is included
                    If xmlDoc Is Nothing Then
                        ' For a DEC alone, the first nominated date is passed as both dates.
                        xmlDoc = WriteXMLtoXMLDoc(TheFile, TheFile.NominatedDate(0).Value, TheFile.NominatedDate(0).Value, OuputRequired.Dec)
                        RaiseEvent IncreaseStatusValue(1)
                    End If
                    Me.ORGen.GenerateDECOutput(IsDraft, xmlDoc, tempath, iError, TheReturnOutputType, TheOutputFile1, TheOutputFile2, TheXMLFile)
                Case OuputRequired.AR
                    'Need to reconstruct the XML file for passing to ORGen so that unsaved data is included
                    If xmlDoc Is Nothing Then
                        ' For an AR alone, the AR inspection date is passed as both dates.
                        xmlDoc = WriteXMLtoXMLDoc(TheFile, TheFile.ARInspectionDate.Value, TheFile.ARInspectionDate.Value, OuputRequired.AR)
                        RaiseEvent IncreaseStatusValue(1)
                    End If
                    Me.ORGen.GenerateAROutput(IsDraft, xmlDoc, tempath, iError, TheReturnOutputType, TheOutputFile1, TheOutputFile2, TheXMLFile)
                Case OuputRequired.BothTogether
                    'Need to reconstruct the XML file for passing to ORGen so that unsaved data is included
                    If xmlDoc Is Nothing Then
                        ' For both reports together, the first nominated date and the general
                        ' inspection date are passed.
                        xmlDoc = WriteXMLtoXMLDoc(TheFile, TheFile.NominatedDate(0).Value, TheFile.InspectionDate.Value, OuputRequired.BothTogether)
                        RaiseEvent IncreaseStatusValue(1)
                    End If
                    Me.ORGen.GenerateOutputsBasedOnReportNodes(IsDraft, xmlDoc, tempath, iError, TheReturnOutputType, TheOutputFile1, TheOutputFile2, TheXMLFile)

                Case OuputRequired.TechTable
                    Dim strORNumber As String
                    strORNumber = TheFile.CertificateNumber

                    ' Builds a random name in the temp folder with a .pdf extension. This path is
                    ' set before generation, so it is never empty for a technical table request.
                    strTechTableOutput = System.IO.Path.Combine(System.IO.Path.GetTempPath, System.IO.Path.ChangeExtension(System.IO.Path.GetRandomFileName, ".pdf"))

                    'Need to find the index of the HF string in the array to pass to the old calc
                    Dim iMainFuelIndex As Integer = TheFile.FindMHFFromNumber(TheFile.MainHeatingFuel)
                    Me.ORGen.CreateTechnicalTablePDF(IsDraft, strTechTableOutput, iError, TheReturnOutputType, TheFile.UPRN, TheFile.InspectionDate.Value, TheFile.MainHeatingFuel, ConvertFromNullDecimal(TheFile.Relevant365Energy), TheFile.YearThermalConsumption.GetValueOrDefault(0), TheFile.ThermalEstimate.GetValueOrDefault(0), TheFile.ElectricHeatingMetered, TheFile.ConversionFactors.FindValuefromName("Electricity").Value, ConvertFromNullDecimal(TheFile.SeparableEnergy_Electricity), ConvertFromNullDecimal(TheFile.SeparableEnergy_Thermal), ConvertFromNullDecimal(TheFile.SeparableEnergy_CO2), TheFile.TEOSR.Value, TheFile.THOSR.Value, TheFile.TCOSR.Value, TheFile.Benchmark_count.Value, TheFile.Benchmarks, ConvertFromNullDecimal(TheFile.SpecialsFloorArea), ConvertFromNullDecimal(TheFile.BenchmarksTUFA), TheFile.TotalUFA.GetValueOrDefault(0), TheFile.Relevant365TotalCO2.Value, TheFile.TADA.Value, TheFile.TUFA.Value, TheFile.DDOCCCorrectEED.Value, TheFile.DDOCCCorrectNEED.Value, TheFile.EED.Value, TheFile.EER.Value, TheFile.NEED.Value, TheFile.NEER.Value, TheFile.CompositeBenchmark.Value, TheFile.OpRating.Value, TheFile.RenewablesFuelThermal.Value, TheFile.RenewablesElectrical.Value, TheFile.Address, ActiveFile.SV.CalculationTool, TheFile.AssessmentStartDate, TheFile.AssessmentEndDate, TheFile.NominatedDate, TheFile.FuelStartDate, TheFile.FuelEndDate, iMainFuelIndex)
            End Select

            'Tidy up after ORGen
            RaiseEvent IncreaseStatusValue(1)

            xmlDoc = Nothing

            'If draft and not DEC and AR both empty then error generating draft
            If IsDraft And TheOutputFile1 = "" And TheOutputFile2 = "" And strTechTableOutput = "" Then
                ' A code the generator has already set is kept, so the more specific message is
                ' shown instead of 810.
                If iError = 0 Then
                    iError = 810
                    TheReturnOutputType = ReturnTypes.None
                End If
            End If

            'Show errors
            If iError <> 0 Then
                Dim theErrorMessage As String
                theErrorMessage = GetSecurityErrorMessage(iError)

                MessageBox.Show(theErrorMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            'Display outputs
            Select Case TheReturnOutputType
                Case ReturnTypes.Draft
                    MessageBox.Show("Draft output created.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case ReturnTypes.DEC_AR
                    MessageBox.Show("Verified output created.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case ReturnTypes.None
                    MessageBox.Show("No output created.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case ReturnTypes.TechTableDraft
                    MessageBox.Show("Draft Technical Table created using your details.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case ReturnTypes.TechTableFull
                    MessageBox.Show("Verified Technical Table created.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select


            RaiseEvent IncreaseStatusValue(1)

            '****** Process output files where required: BT number is AR, other is rec reort in EW, SCT or NI
            Dim ProcessFileCollection As New Collection

            'First only combined certificates will be returned by the live server i.e. not just a DEC
            If TheReturnOutputType = ReturnTypes.DEC_AR Then RenameFileAndViewPDF(TheXMLFile, "Save XML Certificate", "Certificate.xml", "XML File|*.xml", TheReturnOutputType, ProcessFileCollection)

            ' The default names apply to drafts. For verified output the generator's own file name
            ' is used instead.
            RenameFileAndViewPDF(TheOutputFile1, "Save Display Energy Certificate", "Draft DEC.pdf", "PDF File|*.pdf", TheReturnOutputType, ProcessFileCollection)

            'NOTE: in NI, only ARs exist but are returned in TheOutputFile2, so filenames and save dialog swapped!!!

            If TheFile.Address(5) IsNot Nothing AndAlso Left(LoadModule.ActiveFile.Address(5), 2) = "BT" Then
                RenameFileAndViewPDF(TheOutputFile2, "Save Advisory Report", "Draft Advisory Report.pdf", "PDF File|*.pdf", TheReturnOutputType, ProcessFileCollection)
            Else
                RenameFileAndViewPDF(TheOutputFile2, "Save Recommendation Report", "Draft Recommendation Report.pdf", "PDF File|*.pdf", TheReturnOutputType, ProcessFileCollection)
            End If

            RenameFileAndViewPDF(strTechTableOutput, "Save Technical Table", "Technical Table.pdf", "PDF File|*.pdf", TheReturnOutputType, ProcessFileCollection)

            'View files
            Try
                ' Each saved PDF is opened with the shell's default handler. The Try is outside
                ' the loop, so one failure stops the rest from opening.
                For Each FileReport As String In ProcessFileCollection
                    Process.Start(FileReport)
                Next
            Catch ex As Exception
                MessageBox.Show("An error trying to view the file: " & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ProcessFileCollection = Nothing

            RaiseEvent FinishProgressBar()
            RaiseEvent SetStatusText("Outputs Complete")

        Catch ex As Exception
            MessageBox.Show("An error occurred generating the outputs: " & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RaiseEvent FinishProgressBar()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the draft preview image, creating the generator on first use in the same way as
    ''' CreateOutputs.
    ''' </summary>
    Public Function GenerateDraftBitmap(ByVal DECValues() As String, ByVal iLanguageCode As Integer) As Bitmap
        If Me.ORGen Is Nothing Then Me.ORGen = New ORGen.OutputGenerator

        Return Me.ORGen.GenerateDraftBitmap(DECValues, iLanguageCode)
    End Function


    ''' <summary>
    ''' Writes active file stream to an XMLDocument so that draft outputs can be run
    ''' </summary>
    ''' <returns>Contents of Write XML method to an XmlDocument</returns>
    ''' <remarks></remarks>
    Private Function WriteXMLtoXMLDoc(ByVal TheFile As ORCFile, ByVal TheRegDate As Date, ByVal TheInspDate As Date, ByVal TheReportType As OuputRequired) As Xml.XmlDocument
        ' Serialises the in-memory file, including unsaved edits, into an XmlDocument. Any
        ' exception is passed on to the caller. A report type other than DEC, AR or both
        ' writes nothing, so Load fails and the exception is passed on.
        Try
            Dim strXMLMemoryStream As New IO.MemoryStream
            Dim writer As New Xml.XmlTextWriter(strXMLMemoryStream, System.Text.Encoding.UTF8)
            'Generate the XML file
            Select Case TheReportType
                Case OuputRequired.Dec 'DEC
                    TheFile.WriteXML(writer, ORCType.Dec, True)
                Case OuputRequired.AR 'AR
                    TheFile.WriteXML(writer, ORCType.AR, True)
                Case OuputRequired.BothTogether 'DEC & AR
                    TheFile.WriteXML(writer, ORCType.Both, True)
            End Select

            'Load XML stream into XmlDoc for ORGen
            strXMLMemoryStream.Position = 0
            ' The stream is rewound before this point because Load reads from the current
            ' position, which is at the end after writing.
            Dim XMLContents As New Xml.XmlDocument
            XMLContents.Load(strXMLMemoryStream)

            writer.Close()

            Return XMLContents
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Prompts user to save completed output files acting on reutnrs from OutputGenerator and DO call
    ''' </summary>
    ''' <param name="ExistingFileName">Filename as returned by OutputGenerator</param>
    ''' <param name="strSaveTitle">The title of the save dialogue box</param>
    ''' <param name="strSaveName">Default filename - will be prepended with "Draft" for draft technical tables</param>
    ''' <param name="SaveFilter">Filetype - PDF or XML</param>
    ''' <param name="iOutputType">Actual output type as reutned by ORGen</param>
    ''' <param name="colFilesToProcess">Collection of save files that are returned to calling method for processing (viewedd etc...)</param> 
    ''' <remarks>Works by passing saved filename to a collection for return to calling method which determines what to do with the files.</remarks>
    Private Sub RenameFileAndViewPDF(ByVal ExistingFileName As String, ByVal strSaveTitle As String, ByVal strSaveName As String, ByVal SaveFilter As String, ByVal iOutputType As ReturnTypes, ByVal colFilesToProcess As Collection)

        'Only process if the passed file was written; an empty name or a file the generator did not write is skipped
        If System.IO.File.Exists(ExistingFileName) Then
            'Post process untill file saved/output cancelled
            'Create draft name and filter

            If iOutputType = ReturnTypes.TechTableDraft Then
                ' Only the draft technical table gets "Draft" added here. The DEC and report
                ' defaults passed in already include it.
                strSaveTitle = strSaveTitle.Replace("Save", "Save Draft")
                strSaveName = "Draft " & strSaveName
            End If

            'If the output is full certificate then use the default name of the live file output
            Dim strSaveBaseFileName As String
            ' Verified output keeps the file name the generator gave it. Everything else defaults
            ' to the name passed in.
            If iOutputType = ReturnTypes.DEC_AR Then
                strSaveBaseFileName = System.IO.Path.GetFileName(ExistingFileName)
            Else
                strSaveBaseFileName = strSaveName
            End If

            Dim SaveDialgBox As New SaveFileDialog
            SaveDialgBox.Filter = SaveFilter
            SaveDialgBox.Title = strSaveTitle
            SaveDialgBox.FileName = strSaveBaseFileName

            Dim strFileToSaveAs As String
' The retry below jumps back to this label, so the dialog reopens until the user saves or cancels.
' Cancelling deletes the temp file, so the output is lost.
SaveAs:     If SaveDialgBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                strFileToSaveAs = SaveDialgBox.FileName
                Try
                    'NEED TO DELETE FILE IF EXISTS OR CALL DOES NOT OVERWRITE, only err if EXCEPTION caught from IO.File.Move - i.e. path not valid
                    If System.IO.File.Exists(strFileToSaveAs) Then
                        ' File.Move throws if the destination already exists. The user already
                        ' agreed to overwrite in the dialog, so the old file is removed first.
                        System.IO.File.Delete(strFileToSaveAs)
                    End If

                    ' This moves the file rather than copying it. After a successful save, the
                    ' temp file no longer exists.
                    System.IO.File.Move(ExistingFileName, strFileToSaveAs)

                    'Only PDF files are passed back for viewing
                    If (System.IO.Path.GetExtension(strFileToSaveAs).ToLower = ".pdf") Then colFilesToProcess.Add(strFileToSaveAs)
                Catch ex As IO.IOException
                    ' Only IOException, such as a file in use, offers a retry. Other exceptions
                    ' show a message and leave the temp file in place.
                    If MessageBox.Show("An error occured saving the file, it may be in use." & vbCrLf & "Would you like to retry?", "Save Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                        GoTo SaveAs
                    End If
                Catch ex As Exception
                    MessageBox.Show("An unknown error occured saving the file.")
                End Try
            Else
                'Delete file from temp location to remove from machine
                System.IO.File.Delete(ExistingFileName)
            End If
            ' Moves the bar on by one for each non-empty file, whether it was saved, cancelled or
            ' failed. An empty name moves nothing.
            RaiseEvent IncreaseStatusValue(1)
        End If
    End Sub
End Class
