Imports System.ComponentModel
Imports System.Reflection

Public Class InitialTests
    Implements IDisposable

    ''' <summary>
    ''' Form under test, kept in a field so Dispose can release it, since xUnit makes a new class
    ''' instance for each test and disposes it afterwards.
    ''' </summary>
    Private Page As Initial

    Public Sub Dispose() Implements IDisposable.Dispose
        If Page IsNot Nothing Then Page.Dispose()
    End Sub

    ''' <summary>A complete DEC and AR file, its assessor details in the settings as the page takes them.</summary>
    Private Function CompleteFile() As ORCFile
        ' These settings are global and outlive the test, so each call resets them; the page is
        ' expected to split AssessorNumber, so EXAM000001 becomes scheme code EXAM and number
        ' 000001.
        With Global.ORCalc.My.MySettings.Default
            .AssessorName = "A Assessor" : .TradingName = "Co" : .TradingAddress = "1 Road"
            .AssessorNumber = "EXAM000001" : .SelectedCountry = "EAW" : .Insurance = False
        End With
        Dim f = NewFile(True, True)
        f.DECRPDNum = 1
        f.Address = {"1 High St", "", "", "", "London", "SW1A 1AA"}
        f.UPRN = "12345"
        f.Occupier = "Occ"
        f.DECTransactionTypeNum = 1
        f.BuildingEnvironment = "Heating and Natural Ventilation"
        f.HVACSystem = "Radiators"
        f.MainHeatingFuel = "Natural Gas"
        ' The test expects these index 1 dates to appear as the main heating end date. With the
        ' alignment below, they also become the assessment period, 1/1/2023 to 1/1/2024.
        f.FuelStartDate(1) = #1/1/2023#
        f.FuelEndDate(1) = #1/1/2024#
        f.AssessmentPeriodAlignment = "End Of Main Heating Fuel Period"
        f.SetMainNominatedDate(#2/1/2024#)
        f.InspectionDate = #1/15/2024#
        Return f
    End Function

    Private Shared Sub Validate(ByVal c As Control)
        ' OnValidating is protected, so reflection calls it to raise Validating as if focus had
        ' left; setting Text alone does not raise it, and the Cancel flag is not read.
        GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New CancelEventArgs})
    End Sub

    <Fact>
    Public Sub RoundTripThroughActiveFileWithTheCertificateNumberSplitAndRebuilt()
        Dim f = CompleteFile()
        Page = Shown(Of Initial)()
        Dim p = Page
        Assert.Equal("EXAM", p.ComboBox_SchemeCode.Text)
        Assert.Equal("000001", p.MaskedTextBox_EAnumber.Text)
        Assert.Equal("Example Scheme", p.TextBox_Scheme.Text)
        Assert.Equal("England and Wales", p.ComboBox_Country.Text)
        Assert.Equal("01/01/2024", p.MaskedTextBox_Main_Heating_End.Text)
        Assert.Equal("01/01/2023 to 01/01/2024", p.lblAssessmentDates.Text)
        Assert.True(p.Button_Next.Enabled)

        ' An emptied mandatory entry is refused with its comment.
        p.TextBox_Occupier.Text = ""
        ' No Validate call is made here, so the page is expected to recheck on the text change
        ' itself.
        Assert.False(p.Button_Next.Enabled)
        Assert.Equal("Please enter the occupier name.", p.Label_Comment.Text)
        p.TextBox_Occupier.Text = "New Occ"
        p.ComboBox_Assessment_Period_Alignment.SelectedIndex = 0
        Assert.True(p.Button_Next.Enabled)

        ' DataUpload is expected to return False here and still write the page back to the file,
        ' rejoining scheme code and number into EXAM000001 and taking the assessment dates from
        ' the fuel period.
        Assert.False(p.DataUpload())
        Assert.Equal("New Occ", f.Occupier)
        Assert.Equal("EXAM000001", f.CertificateNumber)
        Assert.Equal("Example Scheme", f.AccreditationSchemeName)
        Assert.Equal("EAW", f.CountryCode)
        Assert.Equal(#1/1/2023#, f.AssessmentStartDate.Value)
        Assert.Equal(#1/1/2024#, f.AssessmentEndDate.Value)
        ' CheckForData recomputes the file's page flags, and p_InitialInfo must then hold for the
        ' uploaded values.
        f.CheckForData(Nothing, True)
        Assert.True(f.p_InitialInfo)
    End Sub

    <Fact>
    Public Sub UPRNGainsItsPrefixWhenShortAndIsRefusedWhenLongWithoutMarker()
        Dim f = CompleteFile()
        Page = Shown(Of Initial)()
        Dim p = Page
        ' A bare 12345 is expected back with the UPRN- prefix, both on the page and in the file.
        Assert.Equal("UPRN-12345", p.MaskedTextBox_UPRN.Text)
        Assert.Equal("UPRN-12345", f.UPRN)

        ' Thirteen digits with no marker must hold Next and lock the fields after it, such as the
        ' occupier box.
        p.MaskedTextBox_UPRN.Text = "1234567890123"
        Validate(p.MaskedTextBox_UPRN)
        Assert.False(p.Button_Next.Enabled)
        Assert.False(p.TextBox_Occupier.Enabled)
        ' A lowercase rrn- marker is accepted and upper-cased on validation.
        p.MaskedTextBox_UPRN.Text = "rrn-1234567890123"
        Validate(p.MaskedTextBox_UPRN)
        Assert.Equal("RRN-1234567890123", p.MaskedTextBox_UPRN.Text)
        Assert.True(p.Button_Next.Enabled)
    End Sub

    <Fact>
    Public Sub BadPostcodeAndIncompleteInsuranceHoldThePage()
        Dim f = CompleteFile()
        f.Address(5) = "ZZ1 1ZZ"
        ' Without a DEC the trading details are checked as well, and do not make up for the postcode.
        f.DECCheck = False
        f.TradingName = "Co" : f.TradingAddress = "1 Road" : f.AccreditationSchemeName = "Scheme"
        f.CheckForData(Nothing, True)
        Assert.False(f.p_InitialInfo)
        f.DECCheck = True
        Page = Shown(Of Initial)()
        Dim p = Page
        Assert.False(p.Button_Next.Enabled)
        Assert.False(p.MaskedTextBox_UPRN.Enabled)
        ' An outward code alone is refused with the CIP message; the lowercase full code is then
        ' accepted and upper-cased.
        p.MaskedTextBox_PostCode.Text = "SW1A"
        Validate(p.MaskedTextBox_PostCode)
        Assert.Equal("Please enter a valid postcode whose area is listed in the CIP.", p.Label_Comment.Text)
        p.MaskedTextBox_PostCode.Text = "sw1a 1aa"
        Validate(p.MaskedTextBox_PostCode)
        Assert.Equal("SW1A 1AA", p.MaskedTextBox_PostCode.Text)
        Assert.True(p.Button_Next.Enabled)

        p.CheckBox1.Checked = True
        p.TextBox1.Text = "Insurer"
        Assert.False(p.Button_Next.Enabled)
        Assert.False(p.TextBox_Address_Line1.Enabled)
        p.TextBox2.Text = "P1"
        p.MaskedTextBox1.Text = "01/01/2024"
        p.MaskedTextBox2.Text = "01/01/2025"
        p.TextBox_PI_Limit.Text = "1000000"
        Assert.True(p.Button_Next.Enabled)
        p.DataUpload()
        Assert.True(f.InsuranceGiven)
        Assert.Equal(#1/1/2025#, f.INSExpiry.Value)
    End Sub
End Class
