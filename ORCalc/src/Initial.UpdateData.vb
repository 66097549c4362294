' Fills the first page of the Initial form from saved user settings and the active file, and
' builds the boolean array control_count, which records which fields hold acceptable values.
' UpdateData first calls GetInitialPageSettings, which overwrites the assessor, insurance and
' country fields of ActiveFile with My.Settings values. It then copies ActiveFile fields into the
' controls, normalising the UPRN in place. Fuel, assessment-date and status fields load only when
' DECCheck is set. When GV.LoadNow is 1, the flags go to Enable_Controls_Pg1, with LoadNow held at
' 0 during that call.
Partial Public Class Initial
    Inherits ORCalc.MyForm

    ''' <summary>
    ''' Overwrites whatever the file held for these fields with the user's saved defaults, so
    ''' UpdateData must call it before copying ActiveFile into the controls.
    ''' </summary>
    Public Sub GetInitialPageSettings()
        ' Collect Default Settings Values from user.config
        ActiveFile.EAName = My.Settings.AssessorName
        ActiveFile.TradingName = My.Settings.TradingName
        ActiveFile.TradingAddress = My.Settings.TradingAddress
        ActiveFile.AccreditationSchemeName = My.Settings.AccreditingBody
        ActiveFile.CertificateNumber = My.Settings.AssessorNumber
        ActiveFile.InsuranceGiven = My.Settings.Insurance
        ActiveFile.INSInsurer = My.Settings.InsurerName
        ActiveFile.INSPolicyNo = My.Settings.InsurerNo
        Try
            ' Only a date later than the minimum Date value is copied; an unset setting leaves
            ' INSEffective unchanged.
            If My.Settings.InsuranceStart > #1/1/0001# Then ActiveFile.INSEffective = My.Settings.InsuranceStart
        Catch ex As Exception
            ActiveFile.INSEffective = CDate("00/00/0000")
        End Try
        Try
            If My.Settings.InsuranceEnd > #1/1/0001# Then ActiveFile.INSExpiry = My.Settings.InsuranceEnd
        Catch ex As Exception
            ActiveFile.INSExpiry = CDate("00/00/0000")
        End Try
        ActiveFile.INSPILimit = My.Settings.InsurancePI
        ActiveFile.ActivationCodeEnabled = My.Settings.ActivationCodeEnabled
        ActiveFile.CountryAnalysis = My.Settings.SelectedRegistryCode
        ' When no country was saved, the combo's current selection becomes the default country
        ' code.
        If My.Settings.SelectedCountry = "" Then
            ActiveFile.CountryCode = ComboBox_Country.SelectedValue
        Else
            ActiveFile.CountryCode = My.Settings.SelectedCountry
        End If
    End Sub

    Public Overrides Sub UpdateData()
        Call GetInitialPageSettings()
        ' Flags 0, 2, 3 and 4 start as satisfied, and flag 1 stays False until a certificate
        ' number is found.
        control_count(0) = True
        control_count(1) = False
        control_count(2) = True
        control_count(3) = True
        control_count(4) = True
        ' Every flag from index 5 upward is reset, so each one is True only if this load sets it
        ' again.
        For i As Integer = 5 To control_count.Length - 1
            control_count(i) = False
        Next
        ' Both lines can set the country combo; when both values exist, the one set by value is
        ' the selection that remains.
        If ActiveFile.CountryAnalysis <> "" Then ComboBox_Country.SelectedItem = ActiveFile.CountryAnalysis
        If ActiveFile.CountryCode <> "" Then ComboBox_Country.SelectedValue = ActiveFile.CountryCode
        If ActiveFile.EAName <> "" Then TextBox_EA_Name.Text = ActiveFile.EAName
        If ActiveFile.TradingName <> "" Then TextBox_EA_Trading_Name.Text = ActiveFile.TradingName
        If ActiveFile.TradingAddress <> "" Then TextBox_EA_Trading_Address.Text = ActiveFile.TradingAddress
        If ActiveFile.CertificateNumber <> "" Then
            control_count(1) = True
            ' The certificate number is split by position (Mid is 1-based): "ABCD123456" gives the
            ' prefix "ABCD" and puts "123456" in the masked box.
            MaskedTextBox_EAnumber.Text = Mid(ActiveFile.CertificateNumber, 5)
            Dim AsrNoLeading As String = Mid(ActiveFile.CertificateNumber, 1, 4)
            ' FirstOrDefault gives Nothing when no scheme has these leading characters, which
            ' sends the code to the warning branch.
            Dim defaultValue As SchemeData = (From Scheme In SV.Schemes Where Scheme.schemeLeadingNumbers = AsrNoLeading).FirstOrDefault
            ' The match is selected only if that same SchemeData object is among the combo items;
            ' otherwise the selection is cleared and the user is asked to correct the number.
            If defaultValue IsNot Nothing AndAlso ComboBox_SchemeCode.Items.Contains(defaultValue) Then
                ComboBox_SchemeCode.SelectedItem = defaultValue
                TextBox_Scheme.Text = defaultValue.schemeName
            Else
                ComboBox_SchemeCode.SelectedItem = Nothing
                TextBox_Scheme.Text = ""
                MsgBox("The current CIP file does not contain an active Accreditation Scheme with assessor numbers starting with the characters '" & AsrNoLeading & "'" & vbCr & "Please inspect and adjust the Assessor Number")
            End If
        Else
            ' With no certificate number, the first scheme in the list is shown by default, while
            ' flag 1 stays False.
            If ComboBox_SchemeCode.Items.Count > 0 Then
                Dim defaultValue As SchemeData = ComboBox_SchemeCode.Items(0)
                ComboBox_SchemeCode.SelectedItem = defaultValue
                TextBox_Scheme.Text = defaultValue.schemeName
            End If
        End If
        ' DECRPDNum 0 to 7 maps to index value minus one, so 3 selects index 2, while 0 gives -1
        ' and no selection. Both statements after Then belong to that If, so flag 5 is set only
        ' when an item is actually selected.
        If ActiveFile.DECRPDNum.HasValue AndAlso ActiveFile.DECRPDNum > -1 AndAlso ActiveFile.DECRPDNum < 8 Then ComboBox_Related_Disclosure.SelectedIndex = ActiveFile.DECRPDNum - 1 : If ComboBox_Related_Disclosure.SelectedIndex > -1 Then control_count(5) = True
        If ActiveFile.InsuranceGiven Then
            CheckBox1.Checked = True
            TextBox1.Text = ActiveFile.INSInsurer
            TextBox2.Text = ActiveFile.INSPolicyNo
            If ActiveFile.INSEffective.HasValue Then MaskedTextBox1.Text = ActiveFile.INSEffective.Value
            If ActiveFile.INSExpiry.HasValue Then MaskedTextBox2.Text = ActiveFile.INSExpiry.Value
            If ActiveFile.INSPILimit.HasValue Then TextBox_PI_Limit.Text = ActiveFile.INSPILimit.Value
            ' If any insurance detail exists, the box is enabled. Failing CheckINSDetails clears
            ' flag 5, so that flag covers the disclosure and the insurance details together.
            If ActiveFile.INSInsurer <> "" Or ActiveFile.INSPolicyNo <> "" Or ActiveFile.INSEffective.HasValue Or ActiveFile.INSExpiry.HasValue Or ActiveFile.INSPILimit.HasValue Then
                CheckBox1.Checked = True : CheckBox1.Enabled = True
                If CheckINSDetails() = False Then control_count(5) = False
            Else
                CheckBox1.Checked = False
                ' With no insurance details, the box can be ticked only when the disclosure number
                ' is 1 to 7.
                If ActiveFile.DECRPDNum.HasValue AndAlso ActiveFile.DECRPDNum > 0 AndAlso ActiveFile.DECRPDNum < 8 Then
                    CheckBox1.Enabled = True
                Else
                    CheckBox1.Enabled = False
                End If
            End If
        Else
            CheckBox1.Checked = False
        End If

        If ActiveFile.Address(0) <> "" Then control_count(6) = True
        ' The four address lines are always copied, so empty values clear the boxes; flag 6 needs
        ' any one of them to be non-empty.
        TextBox_Address_Line1.Text = ActiveFile.Address(0)
        TextBox_Address_Line2.Text = ActiveFile.Address(1)
        TextBox_Address_Line3.Text = ActiveFile.Address(2)
        TextBox_Address_Line4.Text = ActiveFile.Address(3)
        If ActiveFile.Address(0) <> "" Or ActiveFile.Address(1) <> "" Or ActiveFile.Address(2) <> "" Or ActiveFile.Address(3) <> "" Then control_count(6) = True
        If ActiveFile.Address(4) <> "" Then TextBox_Address_PostTown.Text = ActiveFile.Address(4) : control_count(7) = True
        If ActiveFile.Address(5) <> "" Then
            ' The validating handler is called directly, with Nothing for both arguments, so its
            ' logic runs on the loaded text. Flag 8 is set only when CheckPostCode returns False.
            MaskedTextBox_PostCode.Text = ActiveFile.Address(5) : MaskedTextBox_PostCode_Validating(Nothing, Nothing)
            If CheckPostCode() Then control_count(8) = False Else control_count(8) = True
        End If
        ' The UPRN is normalised and written back to ActiveFile: Nothing becomes empty, then it is
        ' uppercased and trimmed.
        If ActiveFile.UPRN Is Nothing Then ActiveFile.UPRN = ""
        ActiveFile.UPRN = ActiveFile.UPRN.ToUpper.Trim
        ' Text already containing "RRN" or "UPRN" is accepted as it stands.
        If ActiveFile.UPRN.Contains("RRN") Or ActiveFile.UPRN.Contains("UPRN") Then
            control_count(9) = True
        Else
            If ActiveFile.UPRN.Length > 0 Then
                ' Text under 13 characters gets a prefix, so "12345" becomes "UPRN-12345" and is
                ' accepted; longer text is left as is, and flag 9 is cleared.
                If ActiveFile.UPRN.Length < 13 Then ActiveFile.UPRN = "UPRN-" & ActiveFile.UPRN : control_count(9) = True Else control_count(9) = False
            Else
                control_count(9) = True
            End If
        End If
        MaskedTextBox_UPRN.Text = ActiveFile.UPRN
        If ActiveFile.Occupier <> "" Then TextBox_Occupier.Text = ActiveFile.Occupier : control_count(10) = True

        ' Transaction types 1 to 6 map to combo indexes 0 to 5, and a selection sets flags 10 and
        ' 11.
        If ActiveFile.DECTransactionTypeNum.HasValue AndAlso ActiveFile.DECTransactionTypeNum > 0 AndAlso ActiveFile.DECTransactionTypeNum < 7 Then
            ComboBox_Transaction_Type.SelectedIndex = ActiveFile.DECTransactionTypeNum - 1
            If ComboBox_Transaction_Type.SelectedIndex > -1 Then
                control_count(10) = True : control_count(11) = True
            End If
        End If

        If ActiveFile.BuildingEnvironment <> "" Then
            ComboBox_Internal_Environment.SelectedItem = ActiveFile.BuildingEnvironment
            control_count(12) = True
        End If
        If ActiveFile.HVACSystem <> "" Then
            ComboBox_HVAC_System.SelectedItem = ActiveFile.HVACSystem
            control_count(13) = True
            ' The free-text HVAC description is restored only when the chosen system is "Other".
            If ActiveFile.HVACSystem = "Other" And ActiveFile.OtherHVACSystem <> "" Then control_count(14) = True : TextBox_Other_HVAC.Text = ActiveFile.OtherHVACSystem
        End If
        If ActiveFile.DECCheck Then
            If ActiveFile.MainHeatingFuel <> "" Then ComboBox_Main_Heat_Fuel.SelectedItem = ActiveFile.MainHeatingFuel : control_count(15) = True
            If ActiveFile.MainHeatingFuel <> "" Then
                If ComboBox_Main_Heat_Fuel.SelectedIndex <> -1 Then
                    ' Fuel start and end dates are indexed by the fuel combo's index, so those
                    ' arrays follow the order of the combo items. A start date unlocks the
                    ' end-date controls.
                    If ActiveFile.FuelStartDate(ComboBox_Main_Heat_Fuel.SelectedIndex).HasValue Then
                        MaskedTextBox_Main_Heating_Start.Text = ActiveFile.FuelStartDate(ComboBox_Main_Heat_Fuel.SelectedIndex).Value
                        Button_SetMainHeating_End.Enabled = True
                        MaskedTextBox_Main_Heating_End.Enabled = True
                        control_count(16) = True
                    End If
                End If
            End If
            If ActiveFile.MainHeatingFuel <> "" Then
                If ComboBox_Main_Heat_Fuel.SelectedIndex <> -1 Then
                    ' An end date enables the period-alignment combo.
                    If ActiveFile.FuelEndDate(ComboBox_Main_Heat_Fuel.SelectedIndex).HasValue Then
                        MaskedTextBox_Main_Heating_End.Text = ActiveFile.FuelEndDate(ComboBox_Main_Heat_Fuel.SelectedIndex).Value
                        ComboBox_Assessment_Period_Alignment.Enabled = True
                        control_count(17) = True
                    End If
                End If
            End If
            If ActiveFile.AssessmentPeriodAlignment <> "" Then ComboBox_Assessment_Period_Alignment.SelectedItem = ActiveFile.AssessmentPeriodAlignment : control_count(18) = True
            ' Runs after the fuel dates and the alignment have been loaded into the controls.
            SetAssessmentDates()
            RefreshAssessmentDates()
            If ActiveFile.NominatedDate(0).HasValue Then MaskedTextBox_Nominated_Date.Text = ActiveFile.NominatedDate(0).Value : control_count(19) = True Else control_count(19) = False
            If ActiveFile.InspectionDate.HasValue Then MaskedTextBox_Inspection_Date.Text = ActiveFile.InspectionDate.Value : control_count(20) = True Else control_count(20) = False

            ' Keeps the status as loaded in prevDECStatus. Status 2 selects the AR-only option;
            ' any other status restores the 95% statement box.
            prevDECStatus = ActiveFile.DECStatus.Value
            If ActiveFile.DECStatus = 2 Then rbTypeAROnly.Checked = True Else chkNinetyFivePercent.Checked = ActiveFile.OutputEnabled_NinetyFiveStatement
            If ActiveFile.PreviousAssetRating.HasValue Then TextBox_EPC.Text = ActiveFile.PreviousAssetRating.Value
            control_count(21) = True
            ' In AR-only mode an empty EPC rating leaves flag 21 unsatisfied.
            If rbTypeAROnly.Checked And TextBox_EPC.Text = "" Then control_count(21) = False
        End If
        ' When the file is AR-only (ARCheck without DECCheck), the tab page at index 2 is removed.
        If ActiveFile.ARCheck And Not ActiveFile.DECCheck Then TabControl1.Controls.Remove(TabControl1.TabPages(2))

        ' Only when LoadNow is 1 are the flags applied to the controls. LoadNow is 0 during that
        ' call and set back to 1 afterwards.
        Dim init As Integer = GV.LoadNow
        If init = 1 Then
            GV.LoadNow = 0
            Call Enable_Controls_Pg1(control_count, False)
            GV.LoadNow = 1
        End If

    End Sub

End Class
