Imports ORGen.BusinessData
Partial Public Class Initial
    Inherits MyForm

    ''' <summary>
    ''' Holds a country's long name and short code. The constructor takes the long name first.
    ''' </summary>
    Private Class CBXdata
        Private myregCode As String
        Private myCountries As String

        Public Sub New(strLongName As String, strShortName As String)
            Me.myregCode = strShortName
            Me.myCountries = strLongName
        End Sub

        Public ReadOnly Property regCode As String
            Get
                Return Me.myregCode
            End Get
        End Property
        Public ReadOnly Property Countries As String
            Get
                Return myCountries
            End Get
        End Property
    End Class

    Public Delegate Sub PageNowValidEventHandler(prop As String, complete As Boolean)

    Public Overrides Function DataUpload(Optional IsSave As Boolean = False) As Boolean

        'Load all data from screen to file. 
        ActiveFile.CountryCode = CType(ComboBox_Country.SelectedValue, String)
        ActiveFile.EAName = TextBox_EA_Name.Text
        ActiveFile.TradingName = TextBox_EA_Trading_Name.Text
        ActiveFile.TradingAddress = TextBox_EA_Trading_Address.Text
        ActiveFile.AccreditationSchemeName = TextBox_Scheme.Text
        ' A blank number or no scheme clears both fields, so a number is never kept without its
        ' scheme.
        If MaskedTextBox_EAnumber.Text = "" Or ComboBox_SchemeCode.SelectedItem Is Nothing Then
            ActiveFile.CertificateNumber = Nothing
            ActiveFile.AccreditationSchemeName = Nothing
        Else
            With CType(ComboBox_SchemeCode.SelectedItem, SchemeData)
                ' The certificate number is the scheme code prefix plus the typed digits, so "ABC"
                ' and "1234" give "ABC1234".
                ActiveFile.CertificateNumber = .schemeCode & MaskedTextBox_EAnumber.Text
                ActiveFile.AccreditationSchemeName = .schemeName
            End With
        End If


        ' The combo index is 0-based and the stored number is 1-based. With no selection, the
        ' earlier value is kept.
        If ComboBox_Related_Disclosure.SelectedIndex > -1 Then ActiveFile.DECRPDNum = ComboBox_Related_Disclosure.SelectedIndex + 1
        If ActiveFile.InsuranceGiven Then
            If TextBox1.Text <> Nothing Then ActiveFile.INSInsurer = TextBox1.Text Else ActiveFile.INSInsurer = ""
            If TextBox2.Text <> Nothing Then ActiveFile.INSPolicyNo = TextBox2.Text Else ActiveFile.INSPolicyNo = ""
            ' A mask with no digits typed reads as "00/00/0000". That value and blank are skipped,
            ' so the earlier date stays.
            If MaskedTextBox1.Text <> "" And MaskedTextBox1.Text <> "00/00/0000" Then ActiveFile.INSEffective = CDate(MaskedTextBox1.Text)
            If MaskedTextBox2.Text <> "" And MaskedTextBox2.Text <> "00/00/0000" Then ActiveFile.INSExpiry = CDate(MaskedTextBox2.Text)
            ' Blank or non-numeric text means a limit of 0.
            If TextBox_PI_Limit.Text <> "" AndAlso IsNumeric(TextBox_PI_Limit.Text) Then ActiveFile.INSPILimit = CDec(TextBox_PI_Limit.Text) Else ActiveFile.INSPILimit = 0
        End If
        ActiveFile.Address(0) = TextBox_Address_Line1.Text
        ActiveFile.Address(1) = TextBox_Address_Line2.Text
        ActiveFile.Address(2) = TextBox_Address_Line3.Text
        ActiveFile.Address(3) = TextBox_Address_Line4.Text
        ActiveFile.Address(4) = TextBox_Address_PostTown.Text
        ActiveFile.Address(5) = MaskedTextBox_PostCode.Text
        ActiveFile.UPRN = MaskedTextBox_UPRN.Text
        ActiveFile.Occupier = TextBox_Occupier.Text
        ' Same 0-based to 1-based mapping as the related disclosure number.
        If ComboBox_Transaction_Type.SelectedIndex > -1 Then ActiveFile.DECTransactionTypeNum = ComboBox_Transaction_Type.SelectedIndex + 1
        ActiveFile.BuildingEnvironment = ComboBox_Internal_Environment.SelectedItem
        ActiveFile.HVACSystem = ComboBox_HVAC_System.SelectedItem
        ' The placeholder prompt is not saved as a real description.
        If TextBox_Other_HVAC.Text <> "Enter details of 'Other' here" Then ActiveFile.OtherHVACSystem = TextBox_Other_HVAC.Text
        'determine whether the main heating fuel has been changed from file

        If ComboBox_Main_Heat_Fuel.SelectedItem <> ActiveFile.MainHeatingFuel Then

            If ActiveFile.MainHeatingFuel = "Electricity" Then 'reset thermal dates
                ActiveFile.ElectricHeatingMetered = False
                ActiveFile.ThermalConsumption = Nothing
                ActiveFile.ThermalStartDate = Nothing
                ActiveFile.ThermalEndDate = Nothing
                ActiveFile.ThermalEstimate = 0
            ElseIf ComboBox_Main_Heat_Fuel.SelectedItem = "Electricity" Then
            End If
        End If
        ActiveFile.MainHeatingFuel = ComboBox_Main_Heat_Fuel.SelectedItem
        ' Only a complete 10-character entry that parses as a date is stored. Partial entries
        ' leave the saved date unchanged. Dates are kept per fuel, by the combo index.
        If MaskedTextBox_Main_Heating_Start.Text.Length = 10 AndAlso IsDate(MaskedTextBox_Main_Heating_Start.Text) Then
            ActiveFile.FuelStartDate(ComboBox_Main_Heat_Fuel.SelectedIndex) = CDate(MaskedTextBox_Main_Heating_Start.Text)
            ' For unmetered electric heating, the thermal dates follow the main fuel dates.
            If ActiveFile.MainHeatingFuel = "Electricity" AndAlso Not ActiveFile.ElectricHeatingMetered Then ActiveFile.ThermalStartDate = CDate(MaskedTextBox_Main_Heating_Start.Text)
        End If
        If MaskedTextBox_Main_Heating_End.Text.Length = 10 AndAlso IsDate(MaskedTextBox_Main_Heating_End.Text) Then
            ActiveFile.FuelEndDate(ComboBox_Main_Heat_Fuel.SelectedIndex) = CDate(MaskedTextBox_Main_Heating_End.Text)
            If ActiveFile.MainHeatingFuel = "Electricity" AndAlso Not ActiveFile.ElectricHeatingMetered Then ActiveFile.ThermalEndDate = CDate(MaskedTextBox_Main_Heating_End.Text)
        End If
        If MaskedTextBox_Nominated_Date.Text.Length = 10 AndAlso IsDate(MaskedTextBox_Nominated_Date.Text) Then ActiveFile.SetMainNominatedDate(CDate(MaskedTextBox_Nominated_Date.Text))
        If MaskedTextBox_Inspection_Date.Text.Length = 10 AndAlso IsDate(MaskedTextBox_Inspection_Date.Text) Then ActiveFile.InspectionDate = CDate(MaskedTextBox_Inspection_Date.Text)
        ' Both report dates are reset to now on every upload, not kept from the file.
        ActiveFile.ARNominatedDate = Date.Now()
        ActiveFile.ARIssueDate = Date.Now()
        ' A postcode starting "BT" gets a 7-year term; any other postcode, or none, gets 10 years.
        If ActiveFile.Address(5) IsNot Nothing AndAlso Strings.Left(ActiveFile.Address(5), 2) = "BT" Then
            ActiveFile.ARValidUntil = DateAddWithNullCheck(DateInterval.Year, 7, ActiveFile.ARIssueDate)
        Else
            ActiveFile.ARValidUntil = DateAddWithNullCheck(DateInterval.Year, 10, ActiveFile.ARIssueDate)
        End If
        ' Expiry is the day before the anniversary: issued today with a 10-year term, it runs to
        ' today plus 10 years minus one day.
        ActiveFile.ARValidUntil = DateAddWithNullCheck(DateInterval.Day, -1, ActiveFile.ARValidUntil)

        SetAssessmentDates()

        ActiveFile.AssessmentPeriodAlignment = ComboBox_Assessment_Period_Alignment.SelectedItem
        ActiveFile.IssueDate = DateTime.Now()
        ActiveFile.Status = "entered"
        ActiveFile.EAStatus = "Registered"
        If ComboBox_Country.SelectedIndex > -1 Then ActiveFile.CountryAnalysis = ComboBox_Country.SelectedItem.countries
        ActiveFile.CountryCode = ComboBox_Country.SelectedValue
        ' Asset-rating-only sets status 2 and always enables the 95% statement. A blank, "-" or
        ' non-numeric rating leaves the stored rating as it was.
        If rbTypeAROnly.Checked Then
            ActiveFile.DECStatus = 2 ' we can be sure that this is the status at this point but ensuring it is set will ensure changes in the logic where it is set and then careless modification of this class do not cause a bug [kb159]
            ActiveFile.OutputEnabled_NinetyFiveStatement = True
            If TextBox_EPC.Text <> "" And TextBox_EPC.Text <> "-" AndAlso IsNumeric(TextBox_EPC.Text) Then ActiveFile.PreviousAssetRating = CInt(TextBox_EPC.Text)
        Else
            'should set the status to the previous value prior to setting advice only in case this process is reversed or the status was "saved in db" as going to this page
            'would has set the status to advice, even if already in is in the database.
            If prevDECStatus <> 2 Then
                ActiveFile.DECStatus = prevDECStatus
            Else
                ActiveFile.DECStatus = 0
            End If
            ActiveFile.OutputEnabled_NinetyFiveStatement = chkNinetyFivePercent.Checked
            ' In a full certificate, a blank, "-" or non-numeric rating clears any stored rating.
            If TextBox_EPC.Text = "-" Or TextBox_EPC.Text = "" OrElse Not IsNumeric(TextBox_EPC.Text) Then ActiveFile.PreviousAssetRating = Nothing Else ActiveFile.PreviousAssetRating = CInt(TextBox_EPC.Text)
        End If


        UploadInitialPageSettings()
        ' This always returns False, whatever was saved.
        Return False
    End Function

    Private Sub StateButton2_Click(sender As Object, e As EventArgs)
        Button_Next.Enabled = Not Button_Next.Enabled
    End Sub


    Private Sub rbFullDec_CheckedChanged(sender As Object, e As EventArgs) Handles rbFullDec.CheckedChanged
        ' The 95% checkbox can only be set for a full certificate.
        chkNinetyFivePercent.Enabled = rbFullDec.Checked
    End Sub

    Private Sub rbTypeAROnly_CheckedChanged(sender As Object, e As EventArgs) Handles rbTypeAROnly.CheckedChanged
        ' This reruns rating validation, because blank is valid only for a full certificate and
        ' the rule changes with the radio buttons.
        TextBox_EPC_TextChanged(Nothing, Nothing)
        Enable_Controls_Pg1(control_count, True)
        'there was a problem of updating when toggling radio buttons on page 1
        'a general issue when the layout was accessed at any time.
        'check is the hard way to fix but any fix is this layout hurts.
        If rbTypeAROnly.Checked And TextBox_EPC.Text = "" Then
            Label_Comment.Text = "Please enter a valid EPC rating."
            Label_Comment.ForeColor = Color.Red
        ElseIf control_count(21) Then
            Label_Comment.Text = ""
            Label_Comment.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' This keeps control_count(21) in step with the rating text. Blank is valid only when
    ''' asset-rating-only is not chosen, and "-" always shows the warning.
    ''' </summary>
    Private Sub TextBox_EPC_TextChanged(sender As Object, e As EventArgs) Handles TextBox_EPC.TextChanged
        If (rbTypeAROnly.Checked And TextBox_EPC.Text = "") Or
        (TextBox_EPC.Text = "-") Then
            Label_Comment.Text = "Please enter a valid EPC rating."
            Label_Comment.ForeColor = Color.Red
        Else
            Label_Comment.Text = ""
            Label_Comment.ForeColor = Color.Black
        End If

        If TextBox_EPC.Text = "" Then 'allowed for advice only 
            If rbTypeAROnly.Checked Then
                control_count(21) = False
            Else
                control_count(21) = True
            End If
        Else
            Dim result As Integer
            ' TryParse rejects decimals such as "12.5", which get the whole-number message.
            If Integer.TryParse(TextBox_EPC.Text, result) Then
                ' Values from -999 to 999 inclusive pass this check.
                If result > 999 Or result < -999 Then 'add this condition to show validation is doing stuff on this field
                    Label_Comment.ForeColor = Color.Red
                    Label_Comment.Text = "Asset Rating must be > -999 and < 999"
                    control_count(21) = False
                Else
                    control_count(21) = True
                End If
            Else
                Label_Comment.ForeColor = Color.Red
                Label_Comment.Text = "Asset Rating must be a whole number"
                control_count(21) = False
            End If
        End If

        ' Controls are re-enabled from the updated flags after every edit.
        Enable_Controls_Pg1(control_count, False)
    End Sub
End Class
