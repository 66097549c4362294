''' <summary>
''' Start-up dialog that lets the user open an existing data file or begin a new project, then hands
''' control back to the MDI window. Load disables the MDI menu strip, turns allowmdidrop off and
''' preselects item 1. OK, a double-click and Enter all go through OK_Button_Click to ChooseOption.
''' Items 1 to 3 create a fresh ORCFile with different DECCheck/ARCheck flags and switch to page E1,
''' while item 0 loads a chosen file through LoadORC. GV.LoadNow is raised while a choice is
''' handled, and the menus are re-enabled once DataLoaded is True.
''' </summary>
Public Class ProjectChoice

    Dim strSpecialFilePath As String
    ''' <summary>
    ''' True only until the first OK on this form instance, so the first OK skips NewDEC(False) and
    ''' every later OK calls it first.
    ''' </summary>
    Dim New_Start_Flag As Boolean = True
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If New_Start_Flag = True Then
            New_Start_Flag = False
        Else
            NewDEC(False)
        End If
        Dim selItems As ListView.SelectedListViewItemCollection = Me.ListView1.SelectedItems

        ' Nothing happens if no item is selected.
        If selItems.Count <> 0 Then
            ChooseOption()
        End If
    End Sub
    Sub ChooseOption()
        Dim selItems As ListView.SelectedListViewItemCollection = Me.ListView1.SelectedItems

        Dim ChoiceIndex As Integer = selItems(0).Index
        GV.LoadNow = 1
        ' Index 1 sets both flags, 2 sets only DECCheck, 3 sets only ARCheck, and 4 does nothing.
        If ChoiceIndex = 1 Then
            ActiveFile = New ORCFile(SV, GV)
            ' The new file's CheckMyPropertiesNow event is wired to MenuUpdate so the MDI menus
            ' follow the file's state.
            AddHandler ActiveFile.CheckMyPropertiesNow, AddressOf ORC_MDI_Pages.MenuUpdate
            ActiveFile.DECCheck = True
            ActiveFile.ARCheck = True
            Me.Close()
            ORC_MDI_Pages.MDIChangePage("E1")
            DataLoaded = True
        ElseIf ChoiceIndex = 2 Then
            ActiveFile = New ORCFile(SV, GV)
            AddHandler ActiveFile.CheckMyPropertiesNow, AddressOf ORC_MDI_Pages.MenuUpdate
            ActiveFile.DECCheck = True
            ActiveFile.ARCheck = False
            Me.Close()
            ORC_MDI_Pages.MDIChangePage("E1")
            DataLoaded = True
        ElseIf ChoiceIndex = 3 Then
            ActiveFile = New ORCFile(SV, GV)
            AddHandler ActiveFile.CheckMyPropertiesNow, AddressOf ORC_MDI_Pages.MenuUpdate
            ActiveFile.DECCheck = False
            ActiveFile.ARCheck = True
            Me.Close()
            ORC_MDI_Pages.MDIChangePage("E1")
            DataLoaded = True
        ElseIf ChoiceIndex = 4 Then

        ElseIf ChoiceIndex = 0 Then
            Dim ofd As New OpenFileDialog()
            ofd.Filter = "ORC File (*.orc)|*.orc|XML File (*.xml)|*.xml"
            ofd.Title = "Open Data Input File"
            Dim result As DialogResult = ofd.ShowDialog(MDI)
            If result = Windows.Forms.DialogResult.OK Then
                ' If LoadORC returns False the dialog stays open, so another choice can be made.
                If LoadORC(ofd.FileName, False) Then
                    Me.Close()
                End If
            End If
        End If
        ' Branches 1 to 3 set DataLoaded, but the open-file branch does not set it here.
        If DataLoaded = True Then
            GV.LoadNow = 0
            MDI.MenuStrip.Enabled = True
            MDI.EnableMenus()
        End If
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        MDI.MenuStrip.Enabled = True
        ' The menu strip comes back, but its menus stay disabled because no data was loaded.
        MDI.DisbleMenus()
        Me.Close()

    End Sub

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click

        Dim i As Integer = 0
        ' Resets items 0 to 3 to default colours, the four entries left after Load removes a
        ' fifth.
        While i <= 3
            ListView1.Items(i).ForeColor = Nothing
            ListView1.Items(i).BackColor = Nothing
            i += 1
        End While


    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        OK_Button_Click(Nothing, Nothing)
    End Sub
    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        ' ChrW(13) is the carriage return that Enter sends.
        If e.KeyChar = ChrW(13) Then
            OK_Button_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub ProjectChoice_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        allowmdidrop = True
    End Sub

    Private Sub ProjectChoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        allowmdidrop = False
        DataLoaded = False
        MDI.MenuStrip.Enabled = False
        If ListView1.Items.Count = 5 Then
            ListView1.Items(4).Remove()
        End If
        ' Preselecting item 1 raises SelectedIndexChanged, which enables OK.
        ListView1.Items(1).Selected = True
        ListView1.Refresh()

    End Sub

    Private Sub butHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHelp.Click
        MDI.DisplayUserInstructions()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count > 0 Then
            OK_Button.Enabled = True
        Else
            OK_Button.Enabled = False
        End If
    End Sub
End Class
