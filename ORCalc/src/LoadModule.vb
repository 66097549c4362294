Imports CustContLib
Imports System.IO
Imports System.Xml
Module LoadModule
    Friend SecurityErrorMessages As New Dictionary(Of Integer, String)


    Friend WithEvents OutputClass As New Outputter
    Public MDI As frmMDI
    Public DataLoaded As Boolean
    Public LoadingCheck As Boolean = False
    Public ActiveFile As ORCFile
    Public SV As SharedVar
    Public GV As GUIVar
    ''' <summary>
    ''' Cleared while a file dialog is open and set back afterwards.
    ''' </summary>
    Friend allowmdidrop As Boolean = True

    ''' <summary>
    ''' E.g. assembly version 5.2.1 gives a name ending ", v5.2.1".
    ''' </summary>
    Public Sub SetVersionInfo()
        'Sets version output name including version number
        '|| ==================================================
        '|| Change Name and Version Here
        '|| Note NamePart MUST BE "ORC"
        SV.CalculationTool = "VELVAVAN, " & My.Application.Info.AssemblyName & ", v" & My.Application.Info.Version.Major & "." & _
          Format(My.Application.Info.Version.Minor, "0") & "." & _
          Format(My.Application.Info.Version.Build, "0")
        '|| ==================================================
    End Sub

    <STAThread()>
    Public Sub Main(ByVal args As String())


        ' Upgrade runs only when the recorded version differs from the running one, so user
        ' settings such as the stored CIP path carry over once per new version rather than on
        ' every start.
        If My.Settings.SettingsUpgradedToVersion <> My.Application.Info.Version.ToString() Then
            My.Settings.Upgrade()
            My.Settings.SettingsUpgradedToVersion = My.Application.Info.Version.ToString()
            My.Settings.Save()
        End If

        ' SV must exist before SetVersionInfo writes SV.CalculationTool and before the MDI form is
        ' created.
        SV = New SharedVar
        GV = New GUIVar

        SetVersionInfo()
        Application.EnableVisualStyles()
        LoadingCheck = True
        MDI = New frmMDI
        MDI.LoadArgs = args
        ' ShowDialog blocks until the MDI form closes, so the save that follows keeps any settings
        ' changed during the session.
        MDI.ShowDialog()

        MDI = Nothing
        My.Settings.Save()

    End Sub
    ''' <summary>
    ''' These handlers forward Outputter events to the MDI form and expect MDI to be set, as it is
    ''' only while the form is open.
    ''' </summary>
    Public Sub IncreaseStatusValue(ByVal Increment As Integer) Handles OutputClass.IncreaseStatusValue

        MDI.IncreaseProgressBarValue(Increment)

    End Sub

    Public Sub FinishProgressBar() Handles OutputClass.FinishProgressBar

        MDI.FinishProgressBar()

    End Sub

    Public Sub SetupProgreessBar(ByVal MinVal As Integer, ByVal maxVal As Integer, ByVal StepSize As Integer) Handles OutputClass.SetupProgreessBar

        MDI.SetupProgreessBar(MinVal, maxVal, StepSize)


    End Sub

    Public Sub SetStatusText(ByVal TheText As String) Handles OutputClass.SetStatusText

        MDI.SetStatusText(TheText)

    End Sub
    ''' <summary>
    ''' False means no usable CIP location was found or set.
    ''' </summary>
    Public Function CheckForCIP()
        Dim results As Boolean = True

        ' File.Exists returns False for an empty string, so the second test alone would also catch
        ' an unset path.
        If My.Settings.storedCIPstr = "" Or Not File.Exists(My.Settings.storedCIPstr) Then
            'file does not exist / cannot be found
            results = CIPSetup()
        End If

        Return results
    End Function
    Friend Function CIPSetup() As Boolean
        'runs the main CIP setup config
        Dim userdecision As MsgBoxResult
        Dim result As Boolean
        userdecision = MsgBox("The CIP is either missing or has not been set!" & Chr(13) & Chr(10) & "Would you like to set the location of the CIP? Pressing NO will exit application" & Chr(13) & Chr(10) & "For more information and to download the latest data visit the central register website.", MsgBoxStyle.YesNo, "Critical Data Warning")
        If userdecision = MsgBoxResult.Yes Then
            result = CIPSetupFile()
            If result = False Then
                MsgBox("CIP file missing or location has not been set." & vbLf & "Exiting application.", MsgBoxStyle.Critical, "CIP Database Error")
            End If
        Else
            result = False
        End If


        Return result

    End Function

    ''' <summary>
    ''' Lets the user pick a CIP XML file and keeps it only if it passes the checks. Returns True
    ''' for an accepted file, or on Cancel when the stored path points to an existing file.
    ''' </summary>
    Friend Function CIPSetupFile() As Boolean
        'runs the sub components of cip setup
        Dim MyFD As New OpenFileDialog  'open file dialog to get cip xml location
        Dim dlgResult As DialogResult
        Dim result As Boolean           'the result from cipsetup file
        Dim settingsstring As String    'the current stored cip settings
        Dim ValCheck As Boolean = True          'validity of the XML file
        Dim ValCheckStr As String = Nothing         'validity string
        Dim CheckDoc As XmlDocument                 'temp document for checking while chaging
        Dim OldCIP As String                        'previous stored CIP file if had

        'set the diallog box options
        allowmdidrop = False
        result = False
        ' First run with no stored path: the dialog opens on the Databases folder beside the
        ' executable.
        If My.Settings.storedCIPstr = "" Then
            'is the first time we have run - set suggested locastion to database folder and warn user must locate file manually
            MyFD.InitialDirectory = My.Application.Info.DirectoryPath & "\Databases"
            MyFD.FileName = "DUMMY CIP.xml"
        Else
            settingsstring = My.Settings.storedCIPstr
            ' A stored value without an .xml extension is discarded.
            If UCase(Path.GetExtension(settingsstring)) = ".XML" Then
                'have we got any xml file
                MyFD.FileName = settingsstring
                MyFD.InitialDirectory = Path.GetDirectoryName(settingsstring)
            Else
                My.Settings.storedCIPstr = ""
                MyFD.FileName = ""
            End If
        End If
        MyFD.Filter = "XML File|*.xml"
        MyFD.Title = "Locate CIP XML"

        'get results
        dlgResult = MyFD.ShowDialog()

        'deal with outcome
        If dlgResult = DialogResult.OK Then
            'did we get a file??
            OldCIP = My.Settings.storedCIPstr
            ' The chosen path is written to the setting before the CIP is removed and SV.CIPXMLDoc
            ' is read, and it is put back to OldCIP if the checks fail.
            My.Settings.storedCIPstr = MyFD.FileName
            'need to check if XML file is compliant (the location of the CIP is defined in different locations so need to check these 
            '(Date,NCB class, location, benchmarks and Org)
            SV.RemoveCIP()
            Dim mynamespace As String = Nothing

            ' GetNamespaceOfPrefix(String.Empty) gives the root element's default namespace, or an
            ' empty string when it has none; a file in the older namespace is rejected before any
            ' node checks run, and a file that is not XML leaves it Nothing.
            Try
                CheckDoc = SV.CIPXMLDoc
                mynamespace = CheckDoc.DocumentElement.GetNamespaceOfPrefix(String.Empty)
            Catch ex As Exception
            End Try
            If mynamespace Is Nothing Then
                ValCheck = False
                ValCheckStr = "An error was detected reading the CIP file.  It is not an XML file."
            ElseIf mynamespace.Trim.ToLower() = "http://www.landmark.co.uk/solutions/registers/nondomestic/cip" Then
                'Check for old schema date that caused problems in migration of schemas; and reject
                ValCheck = False
                ValCheckStr = "An error was detected reading the CIP file.  It uses an old format and must be replaced with a more recent version."

            Else
                'now check what we have and if it is valid
                Dim nsmgr As XmlNamespaceManager = XML_Functions.SetupNameSpaces(CheckDoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")

                ' The checks run in this order and stop at the first failure, so ValCheckStr names
                ' only the first section with no entries. Each section needs at least one entry.
                If CheckDoc.SelectNodes("//cip:CarbonIntensities/cip:CarbonIntensity", nsmgr).Count = 0 Then
                    ValCheck = False
                    ValCheckStr = "An error was detected in the CarbonIntensities node."
                Else
                    If CheckDoc.SelectNodes("//cip:PostCodeWeather/cip:PostCodeLocation", nsmgr).Count = 0 Then
                        ValCheck = False
                        ValCheckStr = "An error was detected in the PostCodeWeather node."
                    Else
                        If CheckDoc.SelectNodes("//cip:DegreeDayRegions/cip:DegreeDayRegion", nsmgr).Count = 0 Then
                            ValCheck = False
                            ValCheckStr = "An error was detected in the DegreeDayRegions node."
                        Else
                            If CheckDoc.SelectNodes("//cip:Benchmarks/cip:Benchmark", nsmgr).Count = 0 Then
                                ValCheck = False
                                ValCheckStr = "An error was detected in the Benchmarks node."
                            End If
                        End If
                    End If
                End If
            End If

            If ValCheck Then
                'file passes test commit changes to the internal CIP and update the cip XML doc

                SV.ReloadCIP()
                My.Settings.storedCIPstr = MyFD.FileName.ToString
                My.Settings.Save()

                ReloadPageCIP()

                MsgBox("CIP XML located and examined successfully.", MsgBoxStyle.Information, "CIP XML")


                result = True
            Else
                'file fails revalidation
                MsgBox(ValCheckStr & vbNewLine & "Please try again.", MsgBoxStyle.Critical, "CIP XML")
                ' On rejection the previous path is restored and the CIP is removed and read again
                ' from that path.
                My.Settings.storedCIPstr = OldCIP
                SV.RemoveCIP()
                CheckDoc = SV.CIPXMLDoc
            End If

        ElseIf dlgResult = DialogResult.Cancel Then
            'wasnt changing file
            If File.Exists(My.Settings.storedCIPstr) Then
                'only set result to true if the stored CIP file exists
                result = True
            End If
            'If DialogResult = Cancel & the stored CIP file is missing then keep result as false
        End If
        allowmdidrop = True
        Return result

    End Function
    Private Sub ReloadPageCIP()

        'schemeformhas a dependency on the CIP which upon changing cannot be loaded. Therefore on changing the cip reload the page (only if on an E1 page)
        If ORC_MDI_Pages.CurrentForm = "E1" Or ORC_MDI_Pages.CurrentForm = "E4" Or ORC_MDI_Pages.CurrentForm = "E2i1" Or ORC_MDI_Pages.CurrentForm = "E2i2" Or ORC_MDI_Pages.CurrentForm = "E2i4a" Or ORC_MDI_Pages.CurrentForm = "E2i4b" Or ORC_MDI_Pages.CurrentForm = "E2i7" Then
            Dim FormStore As String = ORC_MDI_Pages.CurrentForm
            ORC_MDI_Pages.CurrentForm = Nothing
            ORC_MDI_Pages.MDIChangePage(FormStore)
        End If

    End Sub

    ''' <summary>
    ''' A fresh ORCFile is always created and its menu-update handler attached. ResetVarsAndForms
    ''' additionally closes every MDI child first.
    ''' </summary>
    Friend Function LoadORC(ByVal ORCFileName As String, ByVal ResetVarsAndForms As Boolean) As Boolean
        Dim result As Boolean

        'close old forms
        If ResetVarsAndForms Then
            ActiveFile = New ORCFile(SV, GV)
            ' MdiChildren is an array copy, so closing forms inside the loop does not alter the
            ' collection being walked.
            Dim frms As Form() = MDI.MdiChildren
            For Each f As Form In frms
                f.Close()
            Next
        End If

        Cursor.Current = Cursors.WaitCursor

        ActiveFile = New ORCFile(SV, GV)
        AddHandler ActiveFile.CheckMyPropertiesNow, AddressOf ORC_MDI_Pages.MenuUpdate
        result = ActiveFile.ReadXML(ORCFileName)

        ' Title, menus, page, saved path and recent-file list are set only after ReadXML succeeds.
        ' On failure the state is cleared so no half-loaded file shows as active.
        If result Then
            DataLoaded = True
            MDI.UpdateMDIText(Path.GetFileNameWithoutExtension(ORCFileName))
            ActiveFile.HasChanged = False
            MDI.EnableMenus()

            ORC_MDI_Pages.MDIChangePage("E1")

            ActiveFile.SavedFilePath = ORCFileName
            MDI.mrumanager.Add(ORCFileName)

        Else
            DataLoaded = False
            MDI.UpdateMDIText("")
            ActiveFile.SavedFilePath = ""
            ActiveFile.HasChanged = False
            MDI.DisbleMenus()


        End If

        Cursor.Current = Cursors.Default


        MDI.UpdateInfoBar()



        Return result

    End Function

    ''' <summary>
    ''' Returns True only when SaveFunction succeeds. Cancel and any exception return False and
    ''' leave only a status message.
    ''' </summary>
    Public Function SaveORCFile() As Boolean
        'save a orc file 

        allowmdidrop = False 'disable drop on mdi form

        Dim SaveFileName As String = ""
        Dim result As Boolean = False
        Try


            Dim mySaveFile As New SaveFileDialog

            With mySaveFile
                .Filter = "ORC File (*.orc)|*.orc"
                .Title = "Save Data Input File"
            End With
            ' VB compares Nothing as an empty string here, so an empty SavedFilePath also skips
            ' the suggestion.
            If ActiveFile.SavedFilePath <> Nothing Then
                'if the file has been saved before work out the
                Dim SuggestedSaveFile As String = ""
                ' A non-.orc extension is dropped so the dialog can add .orc, e.g. C:\a\b.xml is
                ' suggested as b in C:\a.
                If Path.GetExtension(ActiveFile.SavedFilePath).ToLower <> ".orc" Then
                    SuggestedSaveFile = Path.Combine(Path.GetDirectoryName(ActiveFile.SavedFilePath), Path.GetFileNameWithoutExtension(ActiveFile.SavedFilePath))
                Else
                    SuggestedSaveFile = ActiveFile.SavedFilePath
                End If
                mySaveFile.InitialDirectory = Path.GetDirectoryName(SuggestedSaveFile)
                mySaveFile.FileName = Path.GetFileName(SuggestedSaveFile)


            End If

            Dim dlgResult As DialogResult = mySaveFile.ShowDialog()

            If dlgResult = DialogResult.OK Then
                SaveFileName = mySaveFile.FileName
                result = ActiveFile.SaveFunction(SaveFileName)

            ElseIf dlgResult = DialogResult.Cancel Then
                MDI.SetStatusText("Save cancelled")

            End If
        Catch ex As Exception
            MDI.SetStatusText("Save Failed")
        End Try

        ' The title and recent-file list change only after a successful save.
        If result = True Then
            MDI.SetStatusText("Data saved")
            ActiveFile.HasChanged = False
            MDI.UpdateMDIText(Path.GetFileNameWithoutExtension(SaveFileName))
            MDI.mrumanager.Add(SaveFileName)
        End If

        allowmdidrop = True 'reenable mdi drop

        Return result
    End Function


End Module
