''' <summary>
''' The advisory report pages E3i1 to E3i4, each shown as MDIChangePage shows it (Load runs
''' UpdateData), changed through its controls, then checked in ActiveFile.
''' </summary>
Public Class ARPageTests

    ''' <summary>Every question answered with its first answer, nnnn-001.</summary>
    Private Shared Function AllAnswered() As String()()
        ' Builds new arrays on each call, so a test that changes an answer, as
        ' ARSelect1ListsTheAnswersRecommendationsByPaybackBand does, leaves other tests' data
        ' alone. Each pair is {question ID, answer ID}, for questions 0001 to 0004.
        Return {New String() {"0001-000", "0001-001"}, New String() {"0002-000", "0002-001"}, New String() {"0003-000", "0003-001"}, New String() {"0004-000", "0004-001"}}
    End Function

    <Fact>
    Public Sub BuildingInfoNeedsAQuantityForANamedService()
        Dim f = NewFile(False, True)
        Using page As New BuildingInfo
            page.Show()
            page.TextBox_PropertyType.Text = "Offices"
            page.TextBox_TUFA.Text = "500"
            page.ComboBox_Service1.Text = "Electricity"
            ' A named service without a quantity leaves the page incomplete, so the flag stays
            ' False and Next stays disabled.
            Assert.False(f.p_BuildingInfo)
            Assert.False(page.Button_Next.Enabled)
            page.TextBox_Qty1.Text = "20000"
            Assert.True(f.p_BuildingInfo)
            Assert.True(page.Button_Next.Enabled)
            Assert.Equal(500D, f.TUFA)
            Assert.Equal("20000", f.ServicesQty(0))
            ' Only service 1 was filled in, so slot 1 stays Nothing rather than an empty string.
            Assert.Null(f.ServicesName(1))
        End Using
    End Sub

    <Fact>
    Public Sub Advrep1KeepsAnswersAsSelectIDPairs()
        Dim f = NewFile(False, True)
        Using page As New advrep1
            page.Show()
            Dim combos = page.TLP_Questions.Controls.OfType(Of ComboBox)().ToList()
            Assert.Equal(4, combos.Count)
            For Each cb In combos.Take(3)
                cb.SelectedIndex = 0
            Next
            ' Three of the four questions answered is not enough; the flag turns True only once
            ' every combo has a selection.
            Assert.False(f.p_ARQuestion)
            combos(3).SelectedIndex = 1
            Assert.True(f.p_ARQuestion)
            ' The saved pair holds the question's ID and then the ID of the chosen answer; index 1
            ' of the fourth combo gives "0004-002".
            Assert.Equal({"0004-000", "0004-002"}, f.SelectID(3))
        End Using
        ' A new page shows the saved answers again.
        Using page As New advrep1
            page.Show()
            ' Each combo is named by its question's ID, and its items are cValue objects whose
            ' Value is the answer ID.
            Assert.Equal("0004-002", CType(CType(page.TLP_Questions.Controls("0004-000"), ComboBox).SelectedItem, CustContLib.cValue).Value)
            Assert.True(page.Button_Next.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Short takes paybacks up to 3, medium over 3 up to 7, long over 7; roof insulation (0003-002)
    ''' is not recommended.
    ''' </summary>
    <Fact>
    Public Sub ARSelect1ListsTheAnswersRecommendationsByPaybackBand()
        Dim f = NewFile(False, True)
        f.SelectID = AllAnswered()
        ' Answer 0003-002 does not recommend roof insulation, so no roof row should appear in the
        ' lists below.
        f.SelectID(2)(1) = "0003-002"
        Using page As New ARSelect1
            page.Show()
            Dim texts = Function(lb As ListBox) lb.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Recommendation"))).ToArray()
            Assert.Equal({"Service the boiler and check its controls.", "Fit thermostatic radiator valves.", "Replace tungsten and fluorescent lamps with LED lamps."}, texts(page.lbShortAll))
            Assert.Equal({"Fit occupancy sensors to the lighting.", "Add zone controls with optimum start to the heating."}, texts(page.lbMediumAll))
            Assert.Equal({"Replace the boiler with a condensing boiler."}, texts(page.lbLongAll))

            page.lbShortAll.SelectedIndex = 1
            page.butShortAdd.PerformClick()
            ' The chosen recommendation reaches ActiveFile only through DataUpload, so the asserts
            ' below need this call.
            page.DataUpload()
            Assert.Equal("Fit thermostatic radiator valves.", f.LowRecs(0))
            Assert.Equal("R001", f.LowCode(0))
            ' Only one recommendation was added, so the next slot stays Nothing.
            Assert.Null(f.LowRecs(1))
        End Using

        ' A chosen row dragged within its list takes its carbon impact with it, the last row too.
        f.LowRecs = {"Fit thermostatic radiator valves.", "Service the boiler and check its controls."}
        f.LowCode = {"R001", "R004"}
        f.LowImpact = {"LOW", "HIGH"}
        Using page As New ARSelect1
            page.Show()
            ' The asserts expect this drop to put the second row first, with its code and impact
            ' moving along with the text.
            page.Drop(page.lbShortUser, page.lbShortUser, 1, 0)
            page.DataUpload()
            ' Only the first two codes are compared; the impacts are compared in full and must
            ' hold exactly these two values.
            Assert.Equal({"R004", "R001"}, f.LowCode.Take(2))
            Assert.Equal({"HIGH", "LOW"}, f.LowImpact)
        End Using
    End Sub

    <Fact>
    Public Sub ARCarbonNeedsAnImpactForEachRecommendation()
        Dim f = NewFile(False, True)
        f.SelectID = AllAnswered()
        f.LowRecs = {"Fit thermostatic radiator valves.", "Fit occupancy sensors to the lighting."}
        f.LowCode = {"R001", "R004"}
        Using page As New ARCarbon
            page.Show()
            ' Showing the page gives each listed recommendation an empty impact slot, which keeps
            ' the page incomplete.
            Assert.Equal({"", ""}, f.LowImpact)
            Assert.False(page.Button_Next.Enabled)
            ' Recomputes the flag from the file's data alone; with no impacts saved yet, it stays
            ' False.
            f.CheckForData(Nothing, True)
            Assert.False(f.p_ARCarbon)

            ' Searches the panel's nested controls for the impact combo of recommendation n.
            Dim rate = Sub(n As Integer) CType(page.TLP_Low.Controls.Find("Combobox_LC" & n, True)(0), ComboBox).SelectedItem = "MEDIUM"
            rate(0)
            Assert.False(f.p_ARCarbon)
            ' One impact out of two still leaves Next disabled; every recommendation needs its own
            ' impact.
            Assert.False(page.Button_Next.Enabled)
            rate(1)
            Assert.True(f.p_ARCarbon)
            page.TextBox1.Text = "Draught-proof the doors."
            page.DataUpload()
            Assert.Equal("MEDIUM", f.LowImpact(0))
            Assert.Equal("Draught-proof the doors.", f.ARRecs(0))
            ' The test picks no impact for the typed recommendation, yet the asserts expect "HIGH"
            ' for it.
            Assert.Equal("HIGH", f.ARImpact(0))
            Assert.True(page.Button_Next.Enabled)
            f.CheckForData(Nothing, True)
            ' A recheck from the uploaded data alone must give the same result as the page's live
            ' check.
            Assert.True(f.p_ARCarbon)
        End Using
    End Sub

End Class
