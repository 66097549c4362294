' Sets up and reads settings for the active assessment file. NewDEC creates a fresh ActiveFile and
' wires its change event to ORC_MDI_Pages.MenuUpdate. UploadInitialPageSettings copies that file's
' assessor, insurance and country details into My.Settings, and GetUatNoConnSetting reads one
' value from a standalone XML file.
Imports System.Xml

Module ORC_Functions
    Public Sub NewDEC(ByVal ResetVarsAndForms As Boolean)
        Cursor.Current = Cursors.WaitCursor
        ' When False nothing is reset and only the cursor changes.
        If ResetVarsAndForms Then
            ActiveFile = New ORCFile(SV, GV)
            AddHandler ActiveFile.CheckMyPropertiesNow, AddressOf ORC_MDI_Pages.MenuUpdate
            ' Pages still open belong to the previous file, so each MDI child is closed.
            For Each F As Form In MDI.MdiChildren
                F.Close()
            Next
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub UploadInitialPageSettings()
        My.Settings.AssessorName = ActiveFile.EAName
        My.Settings.TradingName = ActiveFile.TradingName
        My.Settings.TradingAddress = ActiveFile.TradingAddress
        My.Settings.AccreditingBody = ActiveFile.AccreditationSchemeName
        My.Settings.AssessorNumber = ActiveFile.CertificateNumber
        My.Settings.Insurance = ActiveFile.InsuranceGiven
        My.Settings.InsurerName = ActiveFile.INSInsurer
        My.Settings.InsurerNo = ActiveFile.INSPolicyNo
        ' Nullable values are copied only when set, so an empty date or limit keeps the earlier
        ' setting.
        If ActiveFile.INSEffective.HasValue Then My.Settings.InsuranceStart = ActiveFile.INSEffective.Value
        If ActiveFile.INSExpiry.HasValue Then My.Settings.InsuranceEnd = ActiveFile.INSExpiry.Value
        If ActiveFile.INSPILimit.HasValue Then My.Settings.InsurancePI = ActiveFile.INSPILimit.Value
        My.Settings.SelectedRegistryCode = ActiveFile.CountryAnalysis
        My.Settings.SelectedCountry = ActiveFile.CountryCode
        My.Settings.ActivationCodeEnabled = ActiveFile.ActivationCodeEnabled
    End Sub

    ''' <summary>
    ''' Returns the trimmed text of the single element /Settings/strSetting, so "Mode" selects
    ''' /Settings/Mode. It returns an empty string for a missing or unreadable file, and also when
    ''' zero or several elements match.
    ''' </summary>
    Function GetUatNoConnSetting(ByVal strFile As String, _
                        ByVal strSetting As String) As String
        Dim strReturnValue As String = ""
        Dim xmldoc As XmlDocument
        Dim xmlnode As XmlNodeList
        Dim fileExists As Boolean
        Dim SubNode As XmlNode

        'does appDATA data file exist?
        fileExists = False
        Try
            If System.IO.File.Exists(strFile) Then
                fileExists = True
            End If
        Catch ex As Exception
        End Try
        If fileExists Then
            'this version does not use config file as it was getting locked by two copies running at once
            Try
                xmldoc = New XmlDocument()
                ' With no resolver, loading fetches no external DTDs or entities.
                xmldoc.XmlResolver = Nothing
                xmldoc.Load(strFile)
                xmlnode = xmldoc.SelectNodes("/Settings/" & strSetting)
                If xmlnode.Count = 1 Then
                    SubNode = xmlnode.Item(0)
                    strReturnValue = SubNode.InnerText.Trim
                End If
            Catch ex As Exception
            Finally
                xmldoc = Nothing
            End Try
        End If
        Return strReturnValue
    End Function

End Module
