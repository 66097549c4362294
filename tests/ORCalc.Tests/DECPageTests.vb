''' <summary>
''' The four DEC pages through their Load (UpdateData from the file), edits (DataUpload and the
''' file's check), and the Missingbenchmark swap.
''' </summary>
Public Class DECPageTests
    <Fact>
    Public Sub BenchmarksPageShowsAndStoresCategoriesTypesAndMain()
        Dim f = NewFile(True, False)
        ' These values are set before the page is created, so its Load shows them from the file.
        f.Benchmarks(0) = "HOTEL" : f.BenchmarksNames(0) = "Guest houses" : f.MainBenchmark = "HOTEL"
        Using pg As New decpg1_Benchmarks
            pg.Show()
            Assert.Equal("HOTEL", pg.ComboBox_B1.SelectedItem)
            Assert.Equal({"Guest houses"}, pg.CheckedListBox_B1.CheckedItems.Cast(Of String))
            Assert.True(pg.Button_Next.Enabled)

            ' Row 3 is filled while row 2 stays blank, and each control change is stored at once
            ' without a DataUpload.
            pg.ComboBox_B3.SelectedItem = "GENERAL OFFICE"
            pg.CheckedListBox_B3.SetItemChecked(0, True)
            pg.CheckedListBox_B3.SetItemChecked(1, True)
            pg.ComboBox_Main.SelectedItem = "GENERAL OFFICE"
            ' The blank second row leaves no gap: the office is the second benchmark.
            Assert.Equal({"HOTEL", "GENERAL OFFICE", Nothing}, f.Benchmarks.Take(3))
            ' The two checked types are joined with "::" into one BenchmarksNames entry.
            Assert.Equal("Offices::Town halls", f.BenchmarksNames(1))
            Assert.Equal(2, f.Benchmark_count)
            Assert.True(f.p_Benchmarks)

            ' Index 0 clears row 3, leaving a row with no type. This makes the benchmarks invalid,
            ' disables Next and puts a message in Label11.
            pg.ComboBox_B3.SelectedIndex = 0
            Assert.False(f.p_Benchmarks)
            Assert.False(pg.Button_Next.Enabled)
            Assert.NotEqual("", pg.Label11.Text)
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub MissingbenchmarkSwapsTheCategoryAndTypeTheCIPLacks()
        Dim f = NewFile(True, False)
        ' This category is not in the CIP, so the check has to ask for a replacement.
        f.Benchmarks(0) = "OLD CATEGORY" : f.BenchmarksNames(0) = "Old type" : f.MainBenchmark = "OLD CATEGORY"
        Dim answer As New Windows.Forms.Timer With {.Interval = 100}
        ' Missingbenchmark is shown modally inside CheckCIPForBenchmarksOK(True). This WinForms
        ' timer keeps ticking inside that dialog's message loop until the form appears, then stops
        ' and answers it.
        AddHandler answer.Tick, Sub()
                                    Dim mb = Application.OpenForms.OfType(Of Missingbenchmark).FirstOrDefault
                                    If mb Is Nothing Then Exit Sub
                                    answer.Stop()
                                    Assert.Contains("OLD CATEGORY", mb.Label1.Text)
                                    mb.ComboBox_Name.SelectedItem = "HOTEL"
                                    mb.ComboBox_Option.SelectedItem = "Guest houses"
                                    mb.OK_Button.PerformClick()
                                End Sub
        answer.Start()
        ' The call still returns False after the swap. A second check without the prompt confirms
        ' the new category and type are found.
        Assert.False(f.CheckCIPForBenchmarksOK(True))
        Assert.Equal({"HOTEL", "Guest houses"}, {f.Benchmarks(0), f.BenchmarksNames(0)})
        Assert.True(f.CheckCIPForBenchmarksOK(False))
    End Sub

    <Fact>
    Public Sub OccupancyPageTakesExtendedHoursWithinTheCIPRange()
        Dim f = NewFile(True, False)
        f.Benchmarks(0) = "HOTEL" : f.Benchmarks(1) = "GENERAL OFFICE"
        ' Only the extended row carries equivalent hours.
        f.OccupancyLevel(0) = "Standard Occupancy" : f.OccupancyLevel(1) = "Extended Occupancy" : f.TotalEquivalent(1) = 3000
        Using pg As New decpg4b_Occupancy
            pg.Show()
            Assert.Equal("Standard Occupancy", pg.ComboBox_Occ1.SelectedItem)
            Assert.Equal("3000", pg.TextBox_Hours2.Text)
            ' The range shown for the General Office row is read from the CIP.
            Assert.Equal("2040 to 8760", pg.Label_Range2.Text)
            ' With two benchmarks, the third row's controls stay hidden.
            Assert.False(pg.ComboBox_Occ3.Visible)
            Assert.True(f.p_OccCorrect)

            ' 9000 is above the range's 8760 limit. It is stored, but it makes the occupancy
            ' invalid and holds Next.
            pg.TextBox_Hours2.Text = "9000"
            Assert.Equal(9000D, f.TotalEquivalent(1))
            Assert.False(f.p_OccCorrect)
            Assert.False(pg.Button_Next.Enabled)

            ' Switching back to standard occupancy clears the stored hours.
            pg.ComboBox_Occ2.SelectedItem = "Standard Occupancy"
            Assert.Null(f.TotalEquivalent(1))
            Assert.True(f.p_OccCorrect)

            ' Blank extended hours are refused on any row, also before a standard one.
            pg.ComboBox_Occ1.SelectedItem = "Extended Occupancy"
            Assert.Null(f.TotalEquivalent(0))
            Assert.False(f.p_OccCorrect)
            Assert.False(pg.Button_Next.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FuelPageNeedsTheMainHeatingFuelAndKeepsItThroughSaveAndReopen()
        Dim f = NewFile(True, False)
        f.MainHeatingFuel = "Natural Gas"
        f.AssessmentStartDate = #1/1/2023# : f.AssessmentEndDate = #12/31/2023#
        Using pg As New decpg6_Fuel_Consumption
            pg.Show()
            ' With no readings yet the page is incomplete, and its label names the main heating
            ' fuel that must be entered.
            Assert.False(f.p_FuelConsumptionExists)
            Assert.Contains("Natural Gas", pg.Label11.Text)

            ' FuelDataEntry2 writes to fuel index 1, the index ReadXML uses for gas.
            pg.FuelDataEntry2.TextBoxText = "110000"
            pg.FuelDataEntry2.MaskedTextBox1Text = "01/01/2023"
            pg.FuelDataEntry2.MaskedTextBox2Text = "31/12/2023"
            pg.TextBox_OtherName.Text = "Wood chips"
            Assert.Equal({110000D, #1/1/2023#, #12/31/2023#}, {f.FuelConsumption(1), f.FuelStartDate(1), f.FuelEndDate(1)})
            Assert.True(f.p_FuelConsumptionExists And f.p_FuelConsumptionValidData)
            Assert.True(pg.Button_Next.Enabled)
        End Using

        ' The file is saved and reopened as a DEC before the page is created again.
        Reopened(Outputs.ORCType.Dec)
        Using pg As New decpg6_Fuel_Consumption
            pg.Show()
            Assert.Equal({"110000", "01/01/2023", "31/12/2023"}, {pg.FuelDataEntry2.TextBoxText, pg.FuelDataEntry2.MaskedTextBox1Text, pg.FuelDataEntry2.MaskedTextBox2Text})
            Assert.Equal("Wood chips", pg.TextBox_OtherName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ACSurveyPageNeedsTheInspectionAnswerWhenThereIsAirConditioning()
        Dim f = NewFile(True, False)
        ' Slot 0 says whether air conditioning is present, slot 1 holds the kW and slot 3 the
        ' inspection answer. A stored 2 shows as No.
        f.ACSurvey(0) = "Yes" : f.ACSurvey(1) = "25" : f.ACSurvey(3) = "2"
        Using pg As New dec_AC_Survey
            pg.Show()
            Assert.Equal({"25", "No"}, {pg.TextBox_kW.Text, pg.ComboBox_Inspection.SelectedItem})
            Assert.True(f.p_ACSurvey)

            pg.ComboBox_Inspection.SelectedIndex = -1
            Assert.False(f.p_ACSurvey)
            Assert.False(pg.Button_Next.Enabled)

            ' With the output unknown, slot 1 becomes "True" and slot 2 takes the estimate as
            ' index + 1, so index 1 gives "2". The inspection answer is likewise index + 1, so
            ' index 0 gives "1".
            pg.CheckBox_Unknown.Checked = True
            pg.ComboBox_Estimated.SelectedIndex = 1
            pg.ComboBox_Inspection.SelectedIndex = 0
            Assert.Equal({"Yes", "True", "2", "1"}, f.ACSurvey)
            Assert.True(f.p_ACSurvey)

            pg.ComboBox_ACPresent.SelectedItem = "No"
            ' Answering No clears the other three slots to Nothing, and the survey still counts as
            ' complete.
            Assert.Equal({"No", Nothing, Nothing, Nothing}, f.ACSurvey)
            Assert.True(f.p_ACSurvey)
        End Using
    End Sub
End Class
