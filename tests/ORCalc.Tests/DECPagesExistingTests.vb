Imports System.IO

''' <summary>
''' The DEC pages E2i2 to E2i9 that the first commit had: each is shown (Load runs UpdateData from
''' ActiveFile), changed through its controls, uploaded, saved and reopened, and shown again.
''' </summary>
Public Class DECPagesExistingTests
    Implements IDisposable

    ''' <summary>
    ''' The main window is closed after each test, so none of its controls is left for the
    ''' finalizer when the test domain unloads (Mono's X11 driver fails there); Start makes a new one.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        MDI.Dispose()
    End Sub

    ''' <summary>
    ''' A DEC file filled as pages E1 and E2i1 leave it: one office benchmark in London, gas heated,
    ''' assessed over the year from 1 April 2023, with a year of electricity and gas.
    ''' </summary>
    Private Shared Function DecFile(Optional ByVal mhf As String = "Natural Gas") As ORCFile
        Dim f = NewFile(True, False)
        With f
            .Address(5) = "SW1A 1AA" : .MainHeatingFuel = mhf
            .MainBenchmark = "GENERAL OFFICE" : .Benchmarks(0) = "GENERAL OFFICE" : .BenchmarksNames(0) = "Offices"
            .AssessmentStartDate = #4/1/2023# : .AssessmentEndDate = #3/31/2024# : .NominatedDate(0) = #4/1/2024#
            For Each i In {0, 1}
                .FuelConsumption(i) = 50000 : .FuelStartDate(i) = #4/1/2023# : .FuelEndDate(i) = #3/31/2024#
            Next
        End With
        Return f
    End Function

    <Fact>
    Public Sub FloorAreaPageShowsAreasAndSavesTheTUFA()
        Dim f = DecFile()
        f.AreaMetric(0) = "Gross internal floor area" : f.BenchmarksFloorArea(0) = 500 : f.BenchmarksTUFA(0) = 500
        Using page = Shown(Of decpg2_Floor_Area)()
            Assert.Equal("500", page.TextBox_Area1.Text)
            Assert.Equal(1, page.TabControl1.TabPages.IndexOf(page.TabPage6))
            page.TextBox_Area1.Text = "1200"
            page.TextBox_AreaType1.Text = "Plant room"
            page.TextBox_UnConditionedArea_1.Text = "30"
            Assert.Equal("1,200.00", page.TextBox_OveralTUFA.Text)
            page.DataUpload()
        End Using
        Assert.Equal(1200D, f.TUFA)
        ' Over 1000 m² a DEC is valid for a year, to the day before.
        Assert.Equal(#3/31/2025#, f.ValidUntil.Value)
        f = Reopened(Outputs.ORCType.Dec)
        f.CheckForData(Nothing, True)
        Assert.True(f.p_FloorAreas)
        Using page = Shown(Of decpg2_Floor_Area)()
            Assert.Equal("1200", page.TextBox_Area1.Text)
            Assert.Equal("30", page.TextBox_UnConditionedArea_1.Text)
            Assert.Equal("30.00", page.TextBox_TotalUnconditioned.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Answers the next message box the code shows with the button of that text (Mono's message
    ''' boxes are forms), so a prompt inside a handler does not wait for a user.
    ''' </summary>
    Private Shared Sub AnswerNextMessageBox(ByVal button As String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each frm As Form In Application.OpenForms
                                   Dim b = frm.Controls.OfType(Of Button)().FirstOrDefault(Function(c) c.Text.Replace("&", "") = button)
                                   If b IsNot Nothing Then
                                       t.Dispose()
                                       b.PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub PreviousRatingImportIsCheckedAndKept()
        Dim f = DecFile()
        f.UPRN = "UPRN-000000000001" : f.TUFA = 1000
        Dim xml = Path.GetTempFileName()
        IO.File.WriteAllText(xml, "<CEPC:Reports xmlns:CEPC=""urn:x""><CEPC:Report><Report-Header><Report-Type>1</Report-Type>" &
            "<Property-Details><UPRN>000000000001</UPRN></Property-Details></Report-Header><Display-Certificate><DEC-Status>0</DEC-Status>" &
            "<Technical-Information><Main-Heating-Fuel>Natural Gas</Main-Heating-Fuel></Technical-Information><This-Assessment>" &
            "<Nominated-Date>2023-04-01</Nominated-Date><Energy-Rating>85</Energy-Rating><Electricity-CO2>40.5</Electricity-CO2>" &
            "<Heating-CO2>20</Heating-CO2><Renewables-CO2>1</Renewables-CO2></This-Assessment></Display-Certificate><OR-Operational-Rating>" &
            "<OR-Benchmark-Data><Benchmarks><Benchmark><TUFA>1040</TUFA></Benchmark></Benchmarks></OR-Benchmark-Data></OR-Operational-Rating></CEPC:Report></CEPC:Reports>")
        Using page = Shown(Of decpg3_Previous_OR)()
            Dim import = GetType(decpg3_Previous_OR).GetMethod("ImpXMLData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Same building, fuel and area within 5 %, valid to the current nominated date: no question.
            Dim args As Object() = {xml, New String(5) {}, True}
            import.Invoke(page, args)
            Assert.Equal({"2023-04-01", "85", "40.5", "20", "1"}, CType(args(1), String()).Take(5))
            ' An area 6 % off is questioned, and No drops the import.
            f.TUFA = 1106
            args = {xml, New String(5) {}, True}
            AnswerNextMessageBox("No")
            import.Invoke(page, args)
            Assert.Null(args(1))
        End Using
        IO.File.Delete(xml)

        f.HavePrev1 = True : f.NominatedDate(1) = #4/1/2023# : f.PreviousOR(0) = 85 : f.PreviousORMM(0) = 4 : f.PreviousORYYYY(0) = 2023
        f.EnergyRating(1) = 85 : f.ElectricityCO2(1) = 40.5D : f.HeatingCO2(1) = 20 : f.RenewablesCO2(1) = 1
        f = Reopened(Outputs.ORCType.Dec)
        Using page = Shown(Of decpg3_Previous_OR)()
            Assert.Equal({"85", "4", "2023", "40.50"}, {page.TextBox_Previous_OR1.Text, page.TextBox_Previous_OR1_Month.Text, page.TextBox_Previous_OR1_Year.Text, page.TextBox_Previous_OR1_ElecCO2.Text})
            Assert.True(page.PY1Clear.Enabled And page.PY2Import.Enabled)
            page.DataUpload()
        End Using
        Assert.Equal(#4/1/2023#, f.NominatedDate(1).Value)
        f.CheckForData(Nothing, True)
        Assert.True(f.p_PastData)
        Using page = Shown(Of decpg3_Previous_OR)()
            page.PY1Clear.PerformClick()
            page.DataUpload()
        End Using
        Assert.False(f.HavePrev1)
    End Sub

    ''' <summary>
    ''' The office benchmark's carbon figures, with the gas part (55 % degree-day dependent) scaled by
    ''' the London degree days of the assessment year against the 2021 base: 120 kWh/m² gives
    ''' (54 + 66 × 2079 / 2021) × 0.19 = 23.16 kgCO2/m²; electricity (0 %) stays 95 × 0.55 = 52.25.
    ''' </summary>
    <Fact>
    Public Sub DegreeDayPageShowsCorrectedBenchmarks()
        Dim f = DecFile()
        f.AssessmentEndDate = #4/1/2024#
        Using page = Shown(Of decpg4a_DegreeDay)()
            Assert.Equal(1, page.TabControl1.TabPages.Count)
            Assert.Equal("GENERAL OFFICE", page.TabPage1.Text)
            Assert.Equal("2,079.00", page.TextBox_LDD.Text)
            Assert.Equal("1", page.TextBox_DD_Region.Text)
            Assert.Equal({"52.25 (kgCO2/m²)", "23.16 (kgCO2/m²)", "75.41 (kgCO2/m²)"}, {page.TextBox12.Text, page.TextBox13.Text, page.TextBox14.Text})
            Assert.False(page.DataUpload())
        End Using
    End Sub

    ''' <summary>
    ''' Without a heating meter the heating electricity is the office benchmark's degree-day
    ''' dependent share of the total, 0.55 × 23/75, as Calc365EnergyData takes it: 50000 kWh gives
    ''' 8433.33 kWh. With a meter the reading is kept as entered.
    ''' </summary>
    <Fact>
    Public Sub ElectricHeatingPageSplitsOrKeepsTheHeatingElectricity()
        Dim f = DecFile("Electricity")
        Using page = Shown(Of decpg5_Electric_Heating)()
            Assert.Equal(1, page.ComboBox_Electric_Heating_Metered.SelectedIndex)
            Assert.Equal("50000", page.FuelDataEntry1.TextBoxText)
            Assert.True(page.Button_Next.Enabled)
            page.DataUpload()
        End Using
        Assert.Equal(8433.33D, f.ThermalConsumption.Value)
        Assert.Equal(f.FuelEndDate(0), f.ThermalEndDate)
        Using page = Shown(Of decpg5_Electric_Heating)()
            page.ComboBox_Electric_Heating_Metered.SelectedIndex = 0
            page.FuelDataEntry2.TextBoxText = "60000"
            Assert.False(page.Button_Next.Enabled)
            page.FuelDataEntry2.TextBoxText = "20000"
            Assert.True(page.Button_Next.Enabled)
            page.DataUpload()
        End Using
        f = Reopened(Outputs.ORCType.Dec)
        f.CheckForData(Nothing, True)
        Assert.True(f.p_ElecHeat)
        Using page = Shown(Of decpg5_Electric_Heating)()
            Assert.Equal(0, page.ComboBox_Electric_Heating_Metered.SelectedIndex)
            Assert.Equal("20000", page.FuelDataEntry2.TextBoxText)
            Assert.True(page.Button_Next.Enabled)
        End Using
        ' A special use metering more electricity than the building's total holds the page.
        f.Sp1Consumption(0) = 60000 : f.Sp1StartDate(0) = #4/1/2023# : f.Sp1EndDate(0) = #3/31/2024#
        Using page = Shown(Of decpg5_Electric_Heating)()
            Assert.False(page.Button_Next.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SeparablesPageShowsSavedUsesWithAnnualTotals()
        Dim f = DecFile()
        f.TUFA = 1000 : f.BenchmarksTUFA(0) = 1000 : f.SpecialsFloorArea(0) = 50
        f.Sp1Consumption(0) = 1825 : f.Sp1StartDate(0) = #4/1/2023# : f.Sp1EndDate(0) = #3/24/2024#
        ' Left over in area 2, which this file has no benchmark for.
        f.Sp2Consumption(3) = 5 : f.Sp2StartDate(3) = #4/1/2023# : f.Sp2EndDate(3) = #3/31/2024#
        f.CheckForData(Nothing, True)
        Using page = Shown(Of decpg7_Separables)()
            Assert.Equal("GENERAL OFFICE", Assert.Single(page.TabControl1.TabPages.Cast(Of TabPage)).Text)
            Assert.Equal({"Yes", "50"}, {page.ComboBox1.SelectedItem, page.TextBox_B1_SeparableArea.Text})
            Assert.True(page.FuelDataEntry1.CheckBox1.Checked)
            ' 1825 kWh over 358 days is 1860.68 kWh a year.
            Assert.Equal("1,860.68", page.TextBox_Separable_1.Text)
            Assert.True(page.FuelDataEntry2.Enabled)
            Assert.False(page.FuelDataEntry3.Enabled)
            page.FuelDataEntry2.CheckBox1.Checked = True
            page.FuelDataEntry2.TextBoxText = "7300"
            page.FuelDataEntry2.MaskedTextBox1Text = CStr(#4/1/2023#)
            Assert.False(page.Button_Next.Enabled)
            page.FuelDataEntry2.MaskedTextBox2Text = CStr(#3/31/2024#)
            Assert.Equal("7,300.00", page.TextBox_Separable_2.Text)
            Assert.True(page.Button_Next.Enabled)
            page.DataUpload()
        End Using
        Assert.Equal(7300D, f.Sp1Consumption(1).Value)
        Assert.Null(f.Sp2Consumption(3))
        f = Reopened(Outputs.ORCType.Dec)
        f.CheckForData(Nothing, True)
        Assert.True(f.p_SepConsumption)
        Using page = Shown(Of decpg7_Separables)()
            Assert.Equal({"1,860.68", "7,300.00"}, {page.TextBox_Separable_1.Text, page.TextBox_Separable_2.Text})
        End Using
        ' With no readings left, No for the area that was Yes frees Next.
        f.Sp1Consumption(0) = Nothing : f.Sp1Consumption(1) = Nothing
        Using page = Shown(Of decpg7_Separables)()
            page.ComboBox1.SelectedItem = "No"
            Assert.True(page.Button_Next.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RenewablesPageTotalsByTypeAndACreatedEntryFollowsItsType()
        Dim f = DecFile()
        f.OSRName = {"Solar PV"} : f.OSRType = New Integer?() {0} : f.OSRGeneration = New Decimal?() {3650}
        f.OSRStartDate = New Date?() {#4/1/2023#} : f.OSREndDate = New Date?() {#3/31/2024#}
        Using page = Shown(Of decpg8_OnSite_Renewables)()
            Assert.Equal("3,650.00", page.tbElec.Text)
            page.ComboBox_OSR_Type.SelectedIndex = 1
            page.TextBox_OSR_Name.Text = "Solar thermal"
            page.Button_Create_New_OSR.PerformClick()
            Assert.False(page.Button_Next.Enabled)
            Dim made = page.NewFDataE(0)
            made.GenerationText = "1000"
            made.MaskedTextBox1Text = CStr(#4/1/2023#)
            made.MaskedTextBox2Text = CStr(#3/31/2024#)
            Assert.Equal({"3,650.00", "1,000.00"}, {page.tbElec.Text, page.tbHeat.Text})
            Assert.True(page.Button_Next.Enabled)
            CType(made.Controls.Find("ComboBox_OSR_Type", True)(0), ComboBox).SelectedIndex = 0
            Assert.Equal({"4,650.00", "0.00"}, {page.tbElec.Text, page.tbHeat.Text})
            page.DataUpload()
        End Using
        Assert.Equal({"Solar PV", "Solar thermal"}, f.OSRName)
        Assert.Equal(New Integer?() {0, 0}, f.OSRType)
        f = Reopened(Outputs.ORCType.Dec)
        f.CheckForData(Nothing, True)
        Assert.True(f.p_OSRGeneration)
        Using page = Shown(Of decpg8_OnSite_Renewables)()
            Assert.Equal("4,650.00", page.tbElec.Text)
        End Using
    End Sub

    ''' <summary>
    ''' District heating needs its factor before Next; 5000 kWh at 0.2 kgCO2/kWh is 1 tCO2. A heating
    ''' OSR displaces the main heating fuel at 80 % efficiency: 800 kWh of smokeless fuel's 0.35 is
    ''' 0.35 tCO2.
    ''' </summary>
    <Fact>
    Public Sub CO2PageTakesMissingFactorsAndShowsTheCO2()
        Dim f = DecFile("Smokeless Fuel")
        f.FuelConsumption(10) = 5000 : f.FuelStartDate(10) = #4/1/2023# : f.FuelEndDate(10) = #3/31/2024#
        f.FuelConsumption(11) = 1000 : f.FuelStartDate(11) = #4/1/2023# : f.FuelEndDate(11) = #3/31/2024#
        f.OSRName = {"Solar thermal"} : f.OSRType = New Integer?() {1} : f.OSRGeneration = New Decimal?() {800}
        f.OSRStartDate = New Date?() {#4/1/2023#} : f.OSREndDate = New Date?() {#3/31/2024#}
        Using page = Shown(Of decpg9_CO2)()
            Assert.False(page.Button_Next.Enabled)
            Assert.False(page.TextBox_CO2factor_Other.Enabled)
            page.TextBox_CO2factor_DistrictCooling.Text = "0.1"
            Assert.False(page.Button_Next.Enabled)
            page.TextBox_CO2factor_DistrictHeating.Text = "0.2"
            Assert.True(page.Button_Next.Enabled)
            Assert.Equal({"1.00", "0.35"}, {page.TextBox_DistrictHeating_CO2.Text, page.TextBox_SmokelessFuel_CO2_D.Text})
            page.DataUpload()
        End Using
        f = Reopened(Outputs.ORCType.Dec)
        f.CheckForData(Nothing, True)
        Assert.True(f.p_CO2Factors)
        Using page = Shown(Of decpg9_CO2)()
            Assert.Equal("0.2", page.TextBox_CO2factor_DistrictHeating.Text)
            Assert.True(page.Button_Next.Enabled)
        End Using
        ' A heat pump (type 3) counts as the main heating fuel here, and keeps its type for a later
        ' change to electric heating.
        f.OSRType(0) = 3
        Shown(Of decpg9_CO2)().Dispose()
        Assert.Equal(New Integer?() {3}, f.OSRType)
    End Sub
End Class
