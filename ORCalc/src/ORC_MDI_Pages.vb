' Drives page navigation in the MDI window. MDIChangePage saves the page being left through
' SV.meForm.DataUpload and runs one-time prompts when certain pages are left. It then replaces the
' MDI child with a new form for the requested key and marks that key's menu item with an arrow
' image. MenuUpdate decides which page items are enabled by walking the workflow in order and
' stopping at the first unfinished step, and PageItem finds an item by key across the three menus.
' CurrentForm is the reference point for each navigation, while CheckingCIP stops all navigation
' once an exit has been requested.
Imports System.Runtime.InteropServices

Module ORC_MDI_Pages
    <DllImport("user32", EntryPoint:="SendMessageA", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Function SendMessage(ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    End Function
    Public Const WM_MDINEXT As Integer = &H224
    ''' <summary>
    ''' Key of the page now shown, such as "E2i3", or Nothing when no page is open; MDIChangePage
    ''' compares it with the target to tell a page change from a save on the same page.
    ''' </summary>
    Public CurrentForm As String = Nothing
    ''' <summary>
    ''' Set True just before the application exits after LoadModule.CheckForCIP fails; from then on
    ''' MDIChangePage does nothing, not even the info bar refresh.
    ''' </summary>
    Public CheckingCIP As Boolean = False

    ''' <summary>
    ''' Clears the arrow image from E1 to E4 and from the items under E2 and E3, then puts it on the
    ''' item keyed GoFormName; for a page under E2 or E3 the group item gets the arrow too, so the
    ''' closed menu still shows the current page.
    ''' </summary>
    Private Sub MoveArrow(ByVal GoFormName As String)
        With MDI
            Dim TSMI As ToolStripItem
            .E1.Image = Nothing
            .E2.Image = Nothing
            For Each TSMI In .E2.DropDownItems
                ' Only menu items are cleared; other entries such as separators are skipped.
                If TypeOf TSMI Is ToolStripMenuItem Then
                    TSMI.Image = Nothing
                End If
            Next
            .E3.Image = Nothing
            For Each TSMI In .E3.DropDownItems
                If TypeOf TSMI Is ToolStripMenuItem Then
                    TSMI.Image = Nothing
                End If
            Next
            .E4.Image = Nothing

            If .Eitem.DropDownItems.ContainsKey(GoFormName) Then
                TSMI = .Eitem.DropDownItems(GoFormName)
                TSMI.Image = My.Resources.GoLtrHS
            End If
            If .E2.DropDownItems.ContainsKey(GoFormName) Then
                TSMI = .E2.DropDownItems(GoFormName)
                TSMI.Image = My.Resources.GoLtrHS
                .E2.Image = My.Resources.GoLtrHS
            End If
            If .E3.DropDownItems.ContainsKey(GoFormName) Then
                TSMI = .E3.DropDownItems(GoFormName)
                TSMI.Image = My.Resources.GoLtrHS
                .E3.Image = My.Resources.GoLtrHS
            End If
        End With
    End Sub

    ''' <summary>
    ''' Asks only while the 95% flag is False. Yes sets it True, so the question is not repeated; No
    ''' leaves it False, so it is asked again on each later exit from E1.
    ''' </summary>
    Private Sub CheckNinetyFivePercentDeclaration()
        If Not ActiveFile.OutputEnabled_NinetyFiveStatement Then
            Dim x As MsgBoxResult = MessageBox.Show("Do you have: " & vbCrLf & "metered, estimated or apportioned measurements of energy" & vbCrLf & "consumption to cover more than 95% of all the energy used by the building?" & vbCrLf & "(Answering 'No' to this question will prohibit the output of:" & vbCrLf & "Display Energy Certificate, Technical Table and XML for Lodgement)", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If x = MsgBoxResult.No Then
                ActiveFile.OutputEnabled_NinetyFiveStatement = False
            Else
                ActiveFile.OutputEnabled_NinetyFiveStatement = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Offers to set the DEC inspection date to today, skipped while InspectionDECResponse is True.
    ''' The flag is set before the prompt, so even a No answer is not asked again. Returns False
    ''' only when the user accepted the change.
    ''' </summary>
    Private Function CheckDECInspection() As Boolean
        Dim Checkinspection As Boolean = True
        If Not ActiveFile.InspectionDECResponse Then
            ActiveFile.InspectionDECResponse = True
            If ActiveFile.DECLoaded Then

                Dim inspectiondate As Boolean = False
                If Not ActiveFile.InspectionDate.HasValue Then
                    inspectiondate = True
                ElseIf ActiveFile.InspectionDate <> Now.Date Then
                    inspectiondate = True
                End If
                If inspectiondate Then


                    If MessageBox.Show("The Display Energy Certificate Inspection Date is not today's date, would you like to change it to be so?", "DEC Inspection Date Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        ActiveFile.InspectionDate = Now.Date
                        Checkinspection = False
                    End If
                End If

            End If
        End If
        Return Checkinspection

    End Function

    ''' <summary>
    ''' Mirrors CheckDECInspection for the Advisory Report date, guarded by InspectionARResponse and
    ''' ARLoaded.
    ''' </summary>
    Private Function CheckARInspection() As Boolean
        Dim Checkinspection As Boolean = True
        If Not ActiveFile.InspectionARResponse Then
            ActiveFile.InspectionARResponse = True
            If ActiveFile.ARLoaded Then

                Dim inspectiondate As Boolean = False
                If Not ActiveFile.ARInspectionDate.HasValue Then
                    inspectiondate = True
                ElseIf ActiveFile.ARInspectionDate <> Now.Date Then
                    inspectiondate = True
                End If
                If inspectiondate Then
                    If MessageBox.Show("The Adivsory Report Inspection Date is not today's date, would you like to change it to be so?", "AR Inspection Date Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        ActiveFile.ARInspectionDate = Now.Date
                        Checkinspection = False
                    End If
                End If
            End If
        End If
        Return Checkinspection

    End Function

    ''' <summary>
    ''' Returns False, which cancels navigation, only when UPRN is Nothing or blank and the user
    ''' answers No. PropertyRefResponse is set before asking, so a later exit from E1 passes even if
    ''' UPRN is still empty.
    ''' </summary>
    Private Function CheckPropertyRef() As Boolean
        Dim Checkref As Boolean = True
        If ActiveFile.UPRN Is Nothing OrElse ActiveFile.UPRN.Trim.Length = 0 Then
            If Not ActiveFile.PropertyRefResponse Then
                ActiveFile.PropertyRefResponse = True
                Dim y As MsgBoxResult = MessageBox.Show("The property reference is empty. Please confirm the register address search did not return a property reference number?" & vbCrLf & vbCrLf & _
                                                        "Click 'Yes' to confirm a search has been conducted and continue or 'No' to cancel navigation and enter a property reference.", "DEC Property Reference Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If y = MsgBoxResult.No Then
                    Checkref = False
                End If

            End If
        End If
        Return Checkref

    End Function

    ''' <summary>
    ''' Navigates to the page keyed GoFormName; with Nothing it asks the current page to upload with
    ''' True and stays on it. A True return from DataUpload means stay: control jumps to PageDone
    ''' with no new form and no arrow move.
    ''' </summary>
    Public Sub MDIChangePage(ByVal GoFormName As String)

        If ActiveFile Is Nothing Then Exit Sub

        ' Application.Exit only starts the shutdown and returns, so CheckingCIP is set and
        ' rechecked to keep the rest of this call and later calls from running.
        If Not ORC_MDI_Pages.CheckingCIP Then
            If LoadModule.CheckForCIP() = False Then
                ORC_MDI_Pages.CheckingCIP = True
                System.Windows.Forms.Application.Exit()
            End If
            If Not ORC_MDI_Pages.CheckingCIP Then
                ' With no child open there is nothing to save, so the target is forced to E1 and
                ' the current key cleared.
                If MDI.MdiChildren.Length = 0 Then
                    ORC_MDI_Pages.CurrentForm = Nothing
                    GoFormName = "E1"
                End If
                If GoFormName <> ORC_MDI_Pages.CurrentForm Then
                    ' A Nothing string compares equal to "" in VB, so CurrentForm <> Nothing is
                    ' False both when no page is open and when the key is empty.
                    If ORC_MDI_Pages.CurrentForm <> Nothing And GoFormName IsNot Nothing Then
                        ' Saves the page being left; True keeps the user there, and clearing
                        ' GoFormName leaves the arrow where it is.
                        If SV.meForm.DataUpload(False) Then
                            GoFormName = Nothing
                            GV.LoadNow = 0
                            GoTo PageDone
                        End If
                    ElseIf ORC_MDI_Pages.CurrentForm <> Nothing And GoFormName Is Nothing Then
                        If SV.meForm.DataUpload(True) Then
                            GV.LoadNow = 0
                            GoTo PageDone
                        End If
                    End If
                    If GoFormName IsNot Nothing Then
                        ' Leaving E1: a cancelled property reference prompt stops navigation,
                        ' otherwise a DEC file also gets the inspection date and 95% prompts,
                        ' whose answers are stored on ActiveFile and do not stop navigation.
                        If ORC_MDI_Pages.CurrentForm = "E1" Then
                            If Not ORC_MDI_Pages.CheckPropertyRef() Then
                                GoFormName = Nothing
                                GV.LoadNow = 0
                                GoTo PageDone
                            End If

                            If ActiveFile.DECCheck Then
                                ORC_MDI_Pages.CheckDECInspection()

                                ORC_MDI_Pages.CheckNinetyFivePercentDeclaration()

                            End If

                        ElseIf ORC_MDI_Pages.CurrentForm = "E3i1" And ActiveFile.ARCheck Then
                            ORC_MDI_Pages.CheckARInspection()
                        End If

                    End If


                    ' GV.PrevCtrl is the hash taken after the previous page loaded, so a different
                    ' hash means controls were edited; the Or keeps HasChanged True once set.
                    Dim CurrCtrlHash As String = MDI.ChkCtrlHash()
                    ActiveFile.HasChanged = ActiveFile.HasChanged Or (CurrCtrlHash <> GV.PrevCtrl)

                    ' GV.LoadNow is 1 while the new form is built and shown, and 0 again
                    ' afterwards.
                    GV.LoadNow = 1
                    If GoFormName IsNot Nothing Then ORC_MDI_Pages.CurrentForm = GoFormName
                    Cursor.Current = Cursors.WaitCursor
                    ' A key with no case leaves SV.meForm unchanged.
                    Select Case GoFormName
                        Case "E1"
                            SV.meForm = New Initial
                        Case "E2i1"
                            SV.meForm = New decpg1_Benchmarks
                        Case "E2i2"
                            SV.meForm = New decpg2_Floor_Area
                        Case "E2i3"
                            SV.meForm = New decpg3_Previous_OR
                        Case "E2i4a"
                            SV.meForm = New decpg4a_DegreeDay
                        Case "E2i4b"
                            SV.meForm = New decpg4b_Occupancy
                        Case "E2i5"
                            SV.meForm = New decpg5_Electric_Heating
                        Case "E2i6"
                            SV.meForm = New decpg6_Fuel_Consumption
                        Case "E2i7"
                            SV.meForm = New decpg7_Separables
                        Case "E2i8"
                            SV.meForm = New decpg8_OnSite_Renewables
                        Case "E2i9"
                            SV.meForm = New decpg9_CO2
                        Case "E2i10"
                            SV.meForm = New dec_AC_Survey
                        Case "E3i1"
                            SV.meForm = New BuildingInfo
                        Case "E3i2"
                            SV.meForm = New advrep1
                        Case "E3i3"
                            SV.meForm = New ARSelect1
                        Case "E3i4"
                            SV.meForm = New ARCarbon
                        Case "E4"
                            SV.meForm = New SumOut
                    End Select
                    If GoFormName IsNot Nothing Then
                        ' The new form is not an MDI child yet, so only the old pages are closed
                        ' and disposed.
                        For Each Frm As Form In MDI.MdiChildren
                            Frm.Close()
                            Frm.Dispose()
                        Next
                        If SV.meForm IsNot Nothing Then
                            SV.meForm.MdiParent = MDI
                            SV.meForm.WindowState = FormWindowState.Maximized
                            SV.meForm.Location = New Point(0, 0)
                            SV.meForm.Size = MDI.ClientSize
                            SV.meForm.Show()
                        End If
                    End If

                    GV.LoadNow = 0
                    ' Snapshot for the next change check, taken after loading so the new page's
                    ' initial values do not count as edits.
                    GV.PrevCtrl = MDI.ChkCtrlHash()
                    Cursor.Current = Cursors.Default
                Else
                    ' Same page requested: its data is uploaded without navigating.
                    Cursor.Current = Cursors.WaitCursor
                    If ORC_MDI_Pages.CurrentForm <> Nothing Then SV.meForm.DataUpload(False)
                    Cursor.Current = Cursors.Default
                End If
                ' Runs after a completed change or same-page save; the GoTo paths skip it.
                ActiveFile.CheckForData(Nothing, True)

PageDone:
                ' Cancelled paths set GoFormName to Nothing, so the arrow stays on the page still
                ' shown.
                If GoFormName IsNot Nothing Then
                    ORC_MDI_Pages.MoveArrow(GoFormName)
                End If

            End If
            ' Runs on every call not stopped by CheckingCIP, whether navigation happened or not.
            MDI.UpdateInfoBar()

        End If

    End Sub

    ''' <summary>
    ''' The page item with this key in Eitem, E2 or E3. Mono's DropDownItems.Find(key, True) looks
    ''' below an item only when that item has the key itself, so it misses the pages in E2 and E3.
    ''' </summary>
    Friend Function PageItem(ByVal key As String) As ToolStripItem
        If MDI.Eitem.DropDownItems.ContainsKey(key) Then Return MDI.Eitem.DropDownItems(key)
        If MDI.E2.DropDownItems.ContainsKey(key) Then Return MDI.E2.DropDownItems(key)
        Return MDI.E3.DropDownItems(key)
    End Function

    ''' <summary>
    ''' Handler for ActiveFile.CheckMyPropertiesNow. Disables every page but E1, then enables pages
    ''' in workflow order, each only when the p_ flag of the step before it is True. The first False
    ''' flag exits, so the enabled pages always form a leading run of the workflow.
    ''' </summary>
    Public Sub MenuUpdate()
        ' Every key here must exist in the menu, or PageItem gives Nothing and the line throws.
        PageItem("E1").Enabled = True
        PageItem("E2i1").Enabled = False
        PageItem("E2i2").Enabled = False
        PageItem("E2i3").Enabled = False
        PageItem("E2i4a").Enabled = False
        PageItem("E2i4b").Enabled = False
        PageItem("E2i5").Enabled = False
        PageItem("E2i6").Enabled = False
        PageItem("E2i7").Enabled = False
        PageItem("E2i8").Enabled = False
        PageItem("E2i9").Enabled = False
        PageItem("E2i10").Enabled = False
        PageItem("E3i1").Enabled = False
        PageItem("E3i2").Enabled = False
        PageItem("E3i3").Enabled = False
        PageItem("E3i4").Enabled = False
        PageItem("E4").Enabled = False
        ' The E2 and E3 group items follow DECCheck and ARCheck alone; the pages under them are
        ' gated below.
        If ActiveFile.DECCheck Then
            PageItem("E2").Enabled = True
        Else
            PageItem("E2").Enabled = False
        End If
        If ActiveFile.ARCheck Then
            PageItem("E3").Enabled = True
        Else
            PageItem("E3").Enabled = False
        End If
        ' With both parts selected, neither can be imported and both can be exported. With DEC
        ' only, just AR import is enabled; with AR only or neither, just DEC import is enabled.
        If ActiveFile.DECCheck And ActiveFile.ARCheck Then
            MDI.ImportDECToolStripMenuItem.Enabled = False
            MDI.ImportARToolStripMenuItem.Enabled = False
            MDI.ExportDECToolStripMenuItem1.Enabled = True
            MDI.ExportARToolStripMenuItem1.Enabled = True

        Else
            MDI.ExportDECToolStripMenuItem1.Enabled = False
            MDI.ExportARToolStripMenuItem1.Enabled = False
            If ActiveFile.DECCheck Then
                MDI.ImportDECToolStripMenuItem.Enabled = False
                MDI.ImportARToolStripMenuItem.Enabled = True
            Else
                MDI.ImportDECToolStripMenuItem.Enabled = True
                MDI.ImportARToolStripMenuItem.Enabled = False
            End If
        End If
        If ActiveFile.DECCheck Then
            ' Example: DEC only, DECStatus 0, gas heating, flags True up to p_OccCorrect but
            ' p_FuelConsumptionExists False. E1, E2i1 to E2i4b and E2i6 end enabled, E2i5 stays
            ' off, and the sub exits before E2i7.
            If ActiveFile.p_InitialInfo Then PageItem("E2i1").Enabled = True Else Exit Sub
            If ActiveFile.p_Benchmarks Then PageItem("E2i2").Enabled = True Else Exit Sub
            ' With DECStatus 2, p_PastData unlocks E2i10 straight after E2i2. Any status but 0 and
            ' 2 runs through E2i4b, then p_OccCorrect unlocks E2i10. Only status 0 reaches the
            ' consumption pages E2i5 to E2i9.
            If ActiveFile.DECStatus <> 2 Then
                If ActiveFile.p_FloorAreas Then PageItem("E2i3").Enabled = True Else Exit Sub
                If ActiveFile.p_PastData Then PageItem("E2i4a").Enabled = True Else Exit Sub
                If ActiveFile.p_DDCorrect Then PageItem("E2i4b").Enabled = True Else Exit Sub
                If ActiveFile.DECStatus = 0 Then
                    ' E2i5 is offered only when MainHeatingFuel is "Electricity"; otherwise
                    ' p_OccCorrect unlocks E2i6 directly.
                    If ActiveFile.MainHeatingFuel = "Electricity" Then
                        If ActiveFile.p_OccCorrect Then PageItem("E2i5").Enabled = True Else Exit Sub
                        If ActiveFile.p_ElecHeat Then PageItem("E2i6").Enabled = True Else Exit Sub
                    Else
                        PageItem("E2i5").Enabled = False
                        If ActiveFile.p_OccCorrect Then PageItem("E2i6").Enabled = True Else Exit Sub
                    End If
                    If ActiveFile.p_FuelConsumptionExists Then PageItem("E2i7").Enabled = True Else Exit Sub
                    PageItem("E2i7").Enabled = True
                    If ActiveFile.p_SepConsumption Then PageItem("E2i8").Enabled = True Else Exit Sub
                    If ActiveFile.p_OSRGeneration Then PageItem("E2i9").Enabled = True Else Exit Sub
                    If ActiveFile.p_CO2Factors Then PageItem("E2i10").Enabled = True Else Exit Sub
                Else
                    If ActiveFile.p_OccCorrect Then PageItem("E2i10").Enabled = True Else Exit Sub
                End If
            Else
                If ActiveFile.p_PastData Then PageItem("E2i10").Enabled = True Else Exit Sub
            End If

            ' With AR also selected, p_ACSurvey starts the AR pages after the DEC ones; without
            ' AR, p_ACSurvey unlocks E4 directly.
            If ActiveFile.ARCheck Then
                If ActiveFile.p_ACSurvey Then PageItem("E3i1").Enabled = True Else Exit Sub
                If ActiveFile.p_BuildingInfo Then PageItem("E3i2").Enabled = True Else Exit Sub
                If ActiveFile.p_ARQuestion Then PageItem("E3i3").Enabled = True Else Exit Sub
                If ActiveFile.p_ARSelect Then PageItem("E3i4").Enabled = True Else Exit Sub
                If ActiveFile.p_ARCarbon Then PageItem("E4").Enabled = True Else Exit Sub
            Else
                If ActiveFile.p_ACSurvey Then PageItem("E4").Enabled = True Else Exit Sub
            End If
        ElseIf Not ActiveFile.DECCheck And ActiveFile.ARCheck Then
            If ActiveFile.p_InitialInfo Then PageItem("E3i1").Enabled = True Else Exit Sub
            If ActiveFile.p_BuildingInfo Then PageItem("E3i2").Enabled = True Else Exit Sub
            If ActiveFile.p_ARQuestion Then PageItem("E3i3").Enabled = True Else Exit Sub
            If ActiveFile.p_ARSelect Then PageItem("E3i4").Enabled = True Else Exit Sub
            If ActiveFile.p_ARCarbon Then PageItem("E4").Enabled = True Else Exit Sub
        End If

    End Sub

End Module
