''' <summary>
''' Builds and validates a page where each low-, medium- and high-tier recommendation held by
''' ActiveFile gets a HIGH/MEDIUM/LOW impact choice, plus ten fixed rows of free-text additional
''' recommendations with their own impact boxes. UpdateData, called from Load, first rebuilds the
''' per-tier rows from ActiveFile through CreateControls and then runs CheckControls. CheckControls
''' enables Next and, unless GV.LoadNow is non-zero, raises PageNowValid to ActiveFile.CheckForData.
''' Tier impact choices go back to ActiveFile as soon as a combo changes, using the combo's Tag as
''' the array index, while the ten additional rows are copied only when DataUpload is called. The
''' reference-report textbox writes straight into ActiveFile on every edit.
''' </summary>
Public Class ARCarbon
    Inherits MyForm

    ''' <summary>
    ''' Event to tell MDI form that this page is now complete
    ''' </summary>
    ''' <param name="prop">MUST be the name of the page posting the event (E1a, E1b, etc..)</param>
    Public Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)
    ''' <summary>
    ''' Raises PageNowValid under this page's own name and then records the same flag in
    ''' m_PageValid, so the field matches the last state reported to listeners.
    ''' </summary>
    Private Sub REvent(ByVal complete As Boolean)
        RaiseEvent PageNowValid("ARCarbon", complete)
        m_PageValid = complete
    End Sub

    ''' <summary>
    ''' Last validity reported through REvent; it keeps its old value while GV.LoadNow is non-zero,
    ''' because CheckControls then skips REvent.
    ''' </summary>
    Dim m_PageValid As Boolean = False

    Private Sub ARCarbon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The handler is attached before UpdateData so the validity raised by the first
        ' CheckControls pass already reaches ActiveFile.CheckForData.
        AddHandler Me.PageNowValid, AddressOf ActiveFile.CheckForData
        UpdateData()
    End Sub

    ''' <summary>
    ''' Rebuilds the three tier panels from ActiveFile and fills the ten additional-recommendation
    ''' rows. Each tier loop also compacts ActiveFile's record and impact arrays in place. LRA and
    ''' LIA keep the original arrays, so the loop runs over the full old length while ReDim Preserve
    ''' swaps a resized array into ActiveFile. Trailing empty entries are dropped and inner gaps
    ''' keep their index, so each combo's Tag stays a valid index. Example: LowRecs {"A", Nothing,
    ''' "B", Nothing} becomes {"A", Nothing, "B"}, and LowImpact is resized to three entries.
    ''' </summary>
    Sub CreateControls()
        'Created Controls for Low Records-----------------------------------------------------------------------
        TLP_Low.Controls.Clear()
        ' ActiveFile.LowRecs must hold an array here, since LRA.Length is read without a check.
        Dim LRA As String() = ActiveFile.LowRecs
        Dim LIA As String() = ActiveFile.LowImpact
        For s As Integer = 0 To LRA.Length - 1
            ' Comparing a String with Nothing in VB treats Nothing as an empty string, so both
            ' Nothing and empty entries are skipped and get no row.
            If Not LRA(s) = Nothing Then
                ' Resizes to upper bound s, the last non-empty index seen so far; a later
                ' non-empty index grows it again, with any gap filled by Nothing.
                ReDim Preserve ActiveFile.LowRecs(s)
                ActiveFile.LowRecs(s) = LRA(s)

                ReDim Preserve ActiveFile.LowImpact(s)
                ' The impact array is resized in step with the records. The Try covers an impact
                ' array that is Nothing or shorter than the records, in which case the entry
                ' becomes an empty string instead of throwing.
                Try
                    If LIA(s) = Nothing Then
                        ActiveFile.LowImpact(s) = ""
                    Else
                        ActiveFile.LowImpact(s) = LIA(s)
                    End If
                Catch ex As Exception
                    ActiveFile.LowImpact(s) = ""
                End Try


                ' One two-column row per record: the label takes the remaining width and the combo
                ' sits in a fixed 166-pixel column. Equal minimum and maximum widths pin the row
                ' at 666 pixels, while its height may grow between 27 and 550.
                Dim TableLayoutPanel As New TableLayoutPanel
                With TableLayoutPanel
                    .Name = "TLP_LC" & CStr(s)
                    .Margin = New Padding(3, 3, 3, 3)
                    .Padding = New Padding(0, 0, 0, 0)
                    .AutoSize = True
                    .AutoSizeMode = Windows.Forms.AutoSizeMode.GrowOnly
                    .MaximumSize = New Size(666, 550)
                    .MinimumSize = New Size(666, 27)
                    .Size = New Size(666, 29)
                    .ColumnCount = 2
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0))
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 166))
                    .RowCount = 1
                    .CellBorderStyle = TableLayoutPanelCellBorderStyle.None
                End With

                Dim labelmeasure As New Label
                With labelmeasure
                    .Text = LRA(s).ToString
                    .AutoSize = True
                    .Margin = New Padding(3, 3, 3, 3)
                End With

                Dim ComboBoxImpact As New ComboBox
                With ComboBoxImpact
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Name = "Combobox_LC" & CStr(s)
                    ' Tag carries the record index s that LowValueChange uses to write the choice
                    ' back into ActiveFile.LowImpact.
                    .Tag = s
                    .Margin = New Padding(3, 3, 3, 3)
                    .Size = New Size(160, 21)
                    .Items.Add("HIGH")
                    .Items.Add("MEDIUM")
                    .Items.Add("LOW")
                    ' Only a stored value matching one of the three items is selected. An empty
                    ' one leaves the new combo unselected, which CheckControls counts as
                    ' incomplete.
                    If ActiveFile.LowImpact(s) <> "" Then .SelectedItem = ActiveFile.LowImpact(s)
                End With
                ' The handler is attached after the initial selection, so restoring a saved value
                ' does not fire LowValueChange or write back to ActiveFile.
                AddHandler ComboBoxImpact.SelectedIndexChanged, AddressOf LowValueChange

                TableLayoutPanel.Controls.Add(labelmeasure, 0, 0)
                TableLayoutPanel.Controls.Add(ComboBoxImpact, 1, 0)
                TLP_Low.Controls.Add(TableLayoutPanel)
            End If
        Next
        '----------------------------------------------------------------------------------------
        'Created Controls For Medium Records-----------------------------------------------------
        TLP_Med.Controls.Clear()
        Dim MRA As String() = ActiveFile.MedRecs
        Dim MIA As String() = ActiveFile.MedImpact
        For s As Integer = 0 To MRA.Length - 1
            ' Same compaction and row building as the low tier, but against MedRecs and MedImpact.
            ' The impact test is inverted but still maps both Nothing and empty to an empty
            ' string.
            If Not MRA(s) = Nothing Then
                ReDim Preserve ActiveFile.MedRecs(s)
                ActiveFile.MedRecs(s) = MRA(s)

                ReDim Preserve ActiveFile.MedImpact(s)
                Try
                    If MIA(s) <> Nothing Then
                        ActiveFile.MedImpact(s) = MIA(s)
                    Else
                        ActiveFile.MedImpact(s) = ""
                    End If
                Catch ex As Exception
                    ActiveFile.MedImpact(s) = ""
                End Try


                Dim TableLayoutPanel As New TableLayoutPanel
                With TableLayoutPanel
                    .Name = "TLP_MC" & CStr(s)
                    .Margin = New Padding(3, 3, 3, 3)
                    .Padding = New Padding(0, 0, 0, 0)
                    .AutoSize = True
                    .AutoSizeMode = Windows.Forms.AutoSizeMode.GrowOnly
                    .MaximumSize = New Size(666, 550)
                    .MinimumSize = New Size(666, 27)
                    .Size = New Size(666, 29)
                    .ColumnCount = 2
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0))
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 166))
                    .RowCount = 1
                    .CellBorderStyle = TableLayoutPanelCellBorderStyle.None
                End With

                Dim labelmeasure As New Label
                With labelmeasure
                    .Text = MRA(s).ToString
                    .AutoSize = True
                    .Margin = New Padding(3, 3, 3, 3)
                End With

                Dim ComboBoxImpact As New ComboBox
                With ComboBoxImpact
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Name = "Combobox_MC" & CStr(s)
                    .Tag = s
                    .Margin = New Padding(3, 3, 3, 3)
                    .Size = New Size(160, 21)
                    .Items.Add("HIGH")
                    .Items.Add("MEDIUM")
                    .Items.Add("LOW")
                    ' Unlike the low tier, the selection is assigned even when the stored impact
                    ' is empty.
                    .SelectedItem = ActiveFile.MedImpact(s)
                End With
                ' Medium combos report to MedValueChange, which uses the same Tag index into
                ' ActiveFile.MedImpact.
                AddHandler ComboBoxImpact.SelectedIndexChanged, AddressOf MedValueChange

                TableLayoutPanel.Controls.Add(labelmeasure, 0, 0)
                TableLayoutPanel.Controls.Add(ComboBoxImpact, 1, 0)
                TLP_Med.Controls.Add(TableLayoutPanel)
            End If
        Next
        '-----------------------------------------------------------------------------------------------
        'Created Controls For High Records-------------------------------------------------------
        TLP_High.Controls.Clear()
        Dim HRA As String() = ActiveFile.HighRecs
        Dim HIA As String() = ActiveFile.HighImpact
        For s As Integer = 0 To HRA.Length - 1
            ' The high tier repeats the medium-tier logic against HighRecs and HighImpact, with
            ' row names prefixed TLP_HC and Combobox_HC.
            If Not HRA(s) = Nothing Then
                ReDim Preserve ActiveFile.HighRecs(s)
                ActiveFile.HighRecs(s) = HRA(s)

                ReDim Preserve ActiveFile.HighImpact(s)
                Try
                    If HIA(s) <> Nothing Then
                        ActiveFile.HighImpact(s) = HIA(s)
                    Else
                        ActiveFile.HighImpact(s) = ""
                    End If
                Catch ex As Exception
                    ActiveFile.HighImpact(s) = ""
                End Try


                Dim TableLayoutPanel As New TableLayoutPanel
                With TableLayoutPanel
                    .Name = "TLP_HC" & CStr(s)
                    .Margin = New Padding(3, 3, 3, 3)
                    .Padding = New Padding(0, 0, 0, 0)
                    .AutoSize = True
                    .AutoSizeMode = Windows.Forms.AutoSizeMode.GrowOnly
                    .MaximumSize = New Size(666, 550)
                    .MinimumSize = New Size(666, 27)
                    .Size = New Size(666, 29)
                    .ColumnCount = 2
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0))
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 166))
                    .RowCount = 1
                    .CellBorderStyle = TableLayoutPanelCellBorderStyle.None
                End With

                Dim labelmeasure As New Label
                With labelmeasure
                    .Text = HRA(s).ToString
                    .AutoSize = True
                    .Margin = New Padding(3, 3, 3, 3)
                End With

                Dim ComboBoxImpact As New ComboBox
                With ComboBoxImpact
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Name = "Combobox_HC" & CStr(s)
                    .Tag = s
                    .Margin = New Padding(3, 3, 3, 3)
                    .Size = New Size(160, 21)
                    .Items.Add("HIGH")
                    .Items.Add("MEDIUM")
                    .Items.Add("LOW")
                    .SelectedItem = ActiveFile.HighImpact(s)
                End With
                ' High combos report to HighValueChange, indexing ActiveFile.HighImpact by Tag.
                AddHandler ComboBoxImpact.SelectedIndexChanged, AddressOf HighValueChange

                TableLayoutPanel.Controls.Add(labelmeasure, 0, 0)
                TableLayoutPanel.Controls.Add(ComboBoxImpact, 1, 0)
                TLP_High.Controls.Add(TableLayoutPanel)
            End If
        Next
        'Additional Recommendations tab fill in------------------------------------------
        'Then We Do The Additional Recommendations tab
        Try
            ' All ten reads share one Try. If ARRecs is Nothing or has fewer than ten entries, the
            ' first missing index ends the fill and later textboxes keep their current text. Each
            ' assignment fires that textbox's TextChanged handler, which may reset its impact
            ' combo.
            If ActiveFile.ARRecs(0) = Nothing Then
                TextBox1.Text = ""
            Else
                TextBox1.Text = ActiveFile.ARRecs(0)
            End If

            If ActiveFile.ARRecs(1) = Nothing Then
                TextBox2.Text = ""
            Else
                TextBox2.Text = ActiveFile.ARRecs(1)
            End If

            If ActiveFile.ARRecs(2) = Nothing Then
                TextBox3.Text = ""
            Else
                TextBox3.Text = ActiveFile.ARRecs(2)
            End If

            If ActiveFile.ARRecs(3) = Nothing Then
                TextBox4.Text = ""
            Else
                TextBox4.Text = ActiveFile.ARRecs(3)
            End If

            If ActiveFile.ARRecs(4) = Nothing Then
                TextBox5.Text = ""
            Else
                TextBox5.Text = ActiveFile.ARRecs(4)
            End If

            If ActiveFile.ARRecs(5) = Nothing Then
                TextBox6.Text = ""
            Else
                TextBox6.Text = ActiveFile.ARRecs(5)
            End If

            If ActiveFile.ARRecs(6) = Nothing Then
                TextBox7.Text = ""
            Else
                TextBox7.Text = ActiveFile.ARRecs(6)
            End If

            If ActiveFile.ARRecs(7) = Nothing Then
                TextBox8.Text = ""
            Else
                TextBox8.Text = ActiveFile.ARRecs(7)
            End If

            If ActiveFile.ARRecs(8) = Nothing Then
                TextBox9.Text = ""
            Else
                TextBox9.Text = ActiveFile.ARRecs(8)
            End If

            If ActiveFile.ARRecs(9) = Nothing Then
                TextBox10.Text = ""
            Else
                TextBox10.Text = ActiveFile.ARRecs(9)
            End If
        Catch ex As Exception

        End Try

        Try
            ' Impacts load after the texts because assigning an empty text clears the matching
            ' combo in its TextChanged handler; loading them first could let a later text
            ' assignment undo them. As above, a short or missing ARImpact silently stops the
            ' remaining rows.
            If ActiveFile.ARImpact(0) = Nothing Then
                ComboBox_ARec1.SelectedIndex = -1
            Else
                ComboBox_ARec1.SelectedItem = CStr(ActiveFile.ARImpact(0))
            End If
            If ActiveFile.ARImpact(1) = Nothing Then
                ComboBox_ARec2.SelectedIndex = -1
            Else
                ComboBox_ARec2.SelectedItem = CStr(ActiveFile.ARImpact(1))
            End If
            If ActiveFile.ARImpact(2) = Nothing Then
                ComboBox_ARec3.SelectedIndex = -1
            Else
                ComboBox_ARec3.SelectedItem = CStr(ActiveFile.ARImpact(2))
            End If
            If ActiveFile.ARImpact(3) = Nothing Then
                ComboBox_ARec4.SelectedIndex = -1
            Else
                ComboBox_ARec4.SelectedItem = CStr(ActiveFile.ARImpact(3))
            End If
            If ActiveFile.ARImpact(4) = Nothing Then
                ComboBox_ARec5.SelectedIndex = -1
            Else
                ComboBox_ARec5.SelectedItem = CStr(ActiveFile.ARImpact(4))
            End If
            If ActiveFile.ARImpact(5) = Nothing Then
                ComboBox_ARec6.SelectedIndex = -1
            Else
                ComboBox_ARec6.SelectedItem = CStr(ActiveFile.ARImpact(5))
            End If
            If ActiveFile.ARImpact(6) = Nothing Then
                ComboBox_ARec7.SelectedIndex = -1
            Else
                ComboBox_ARec7.SelectedItem = CStr(ActiveFile.ARImpact(6))
            End If
            If ActiveFile.ARImpact(7) = Nothing Then
                ComboBox_ARec8.SelectedIndex = -1
            Else
                ComboBox_ARec8.SelectedItem = CStr(ActiveFile.ARImpact(7))
            End If
            If ActiveFile.ARImpact(8) = Nothing Then
                ComboBox_ARec9.SelectedIndex = -1
            Else
                ComboBox_ARec9.SelectedItem = CStr(ActiveFile.ARImpact(8))
            End If
            If ActiveFile.ARImpact(9) = Nothing Then
                ComboBox_ARec10.SelectedIndex = -1
            Else
                ComboBox_ARec10.SelectedItem = CStr(ActiveFile.ARImpact(9))
            End If
        Catch ex As Exception

        End Try
        '-------------------------------------------------------------------------------
    End Sub

    'The following region is for changes in ComboBox impact to the given measure.
#Region "Value Change"
    ''' <summary>
    ''' Writes the new choice into ActiveFile.LowImpact at the index stored in the combo's Tag by
    ''' CreateControls, then revalidates the page. DirectCast holds because in this code the handler
    ''' is attached only to the combos built there.
    ''' </summary>
    Public Sub LowValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cbo As ComboBox = DirectCast(sender, ComboBox)

        ActiveFile.LowImpact(CInt(cbo.Tag)) = CStr(cbo.SelectedItem)

        CheckControls()
    End Sub

    ''' <summary>
    ''' Medium counterpart of LowValueChange, writing into ActiveFile.MedImpact at the Tag index
    ''' before revalidating.
    ''' </summary>
    Public Sub MedValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cbo As ComboBox = DirectCast(sender, ComboBox)

        ActiveFile.MedImpact(CInt(cbo.Tag)) = CStr(cbo.SelectedItem)

        CheckControls()
    End Sub

    ''' <summary>
    ''' High counterpart of LowValueChange, writing into ActiveFile.HighImpact at the Tag index
    ''' before revalidating.
    ''' </summary>
    Public Sub HighValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cbo As ComboBox = DirectCast(sender, ComboBox)

        ActiveFile.HighImpact(CInt(cbo.Tag)) = CStr(cbo.SelectedItem)

        CheckControls()
    End Sub
#End Region

    'We Go To Next Page
    Private Sub Button_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        ' Moves the MDI parent to page E4; the button's enabled state follows the last
        ' CheckControls result.
        ORC_MDI_Pages.MDIChangePage("E4")
    End Sub

    'Combo Box Weirdness
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Keeps each additional row's impact consistent with its text. Typing into a row with no
        ' impact picks index 0, and clearing the text clears the impact.
        If Not TextBox1.Text = "" And ComboBox_ARec1.SelectedIndex = -1 Then ComboBox_ARec1.SelectedIndex = 0
        If TextBox1.Text = "" Then ComboBox_ARec1.SelectedIndex = -1
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Rows 2 through 10 repeat the row-1 rule with their own textbox and combo pair.
        If Not TextBox2.Text = "" And ComboBox_ARec2.SelectedIndex = -1 Then ComboBox_ARec2.SelectedIndex = 0
        If TextBox2.Text = "" Then ComboBox_ARec2.SelectedIndex = -1
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If Not TextBox3.Text = "" And ComboBox_ARec3.SelectedIndex = -1 Then ComboBox_ARec3.SelectedIndex = 0
        If TextBox3.Text = "" Then ComboBox_ARec3.SelectedIndex = -1
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Not TextBox4.Text = "" And ComboBox_ARec4.SelectedIndex = -1 Then ComboBox_ARec4.SelectedIndex = 0
        If TextBox4.Text = "" Then ComboBox_ARec4.SelectedIndex = -1
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If Not TextBox5.Text = "" And ComboBox_ARec5.SelectedIndex = -1 Then ComboBox_ARec5.SelectedIndex = 0
        If TextBox5.Text = "" Then ComboBox_ARec5.SelectedIndex = -1
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If Not TextBox6.Text = "" And ComboBox_ARec6.SelectedIndex = -1 Then ComboBox_ARec6.SelectedIndex = 0
        If TextBox6.Text = "" Then ComboBox_ARec6.SelectedIndex = -1
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If Not TextBox7.Text = "" And ComboBox_ARec7.SelectedIndex = -1 Then ComboBox_ARec7.SelectedIndex = 0
        If TextBox7.Text = "" Then ComboBox_ARec7.SelectedIndex = -1
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        If Not TextBox8.Text = "" And ComboBox_ARec8.SelectedIndex = -1 Then ComboBox_ARec8.SelectedIndex = 0
        If TextBox8.Text = "" Then ComboBox_ARec8.SelectedIndex = -1
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        If Not TextBox9.Text = "" And ComboBox_ARec9.SelectedIndex = -1 Then ComboBox_ARec9.SelectedIndex = 0
        If TextBox9.Text = "" Then ComboBox_ARec9.SelectedIndex = -1
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        If Not TextBox10.Text = "" And ComboBox_ARec10.SelectedIndex = -1 Then ComboBox_ARec10.SelectedIndex = 0
        If TextBox10.Text = "" Then ComboBox_ARec10.SelectedIndex = -1
    End Sub

    'Existing Energy Report Reference Textbox
    Private Sub TextBox_Existing_Energy_Report_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Existing_Energy_Report.TextChanged
        ' Written to ActiveFile on every text change rather than in DataUpload.
        ActiveFile.ARRefReport = TextBox_Existing_Energy_Report.Text
    End Sub

    ''' <summary>
    ''' The page is valid when every combo inside the three tier panels has a selection. The ten
    ''' additional-row combos are not inspected, and a page with no tier records counts as valid.
    ''' Example: two low rows with one left unset gives False. The Next button follows the result
    ''' even when GV.LoadNow is non-zero, but PageNowValid is raised only when it is zero.
    ''' </summary>
    Private Sub CheckControls()
        Dim EverythingChosen As Boolean = True

        'Low Recommendations
        For Each TableLayoutPanel As Control In TLP_Low.Controls
            ' Only the row panels built in CreateControls are walked, and within each only its
            ' ComboBox, so the label is ignored.
            If TypeOf (TableLayoutPanel) Is TableLayoutPanel Then
                For Each ComboBox As Control In TableLayoutPanel.Controls
                    If TypeOf (ComboBox) Is ComboBox Then
                        Dim CBO As ComboBox = DirectCast(ComboBox, ComboBox)
                        If CBO.SelectedIndex = -1 Then EverythingChosen = False
                    End If
                Next
            End If
        Next
        'Medium Recommendations
        For Each TableLayoutPanel As Control In TLP_Med.Controls
            If TypeOf (TableLayoutPanel) Is TableLayoutPanel Then
                For Each ComboBox As Control In TableLayoutPanel.Controls
                    If TypeOf (ComboBox) Is ComboBox Then
                        Dim CBO As ComboBox = DirectCast(ComboBox, ComboBox)
                        If CBO.SelectedIndex = -1 Then EverythingChosen = False
                    End If
                Next
            End If
        Next
        'High Recommendations
        For Each TableLayoutPanel As Control In TLP_High.Controls
            If TypeOf (TableLayoutPanel) Is TableLayoutPanel Then
                For Each ComboBox As Control In TableLayoutPanel.Controls
                    If TypeOf (ComboBox) Is ComboBox Then
                        Dim CBO As ComboBox = DirectCast(ComboBox, ComboBox)
                        If CBO.SelectedIndex = -1 Then EverythingChosen = False
                    End If
                Next
            End If
        Next

        If EverythingChosen = True Then
            ' When GV.LoadNow is non-zero no event is raised, and m_PageValid keeps its previous
            ' value.
            If GV.LoadNow = 0 Then REvent(True)
            Button_Next.Enabled = True
        Else
            If GV.LoadNow = 0 Then REvent(False)
            Button_Next.Enabled = False
        End If
    End Sub

    Public Overrides Sub UpdateData()
        ' Rows are rebuilt before validating because CheckControls reads the combos that
        ' CreateControls creates.
        CreateControls()
        CheckControls()
    End Sub

    ''' <summary>
    ''' Copies the ten additional rows into ActiveFile. ReDim without Preserve replaces both arrays
    ''' with fresh ten-entry ones, so earlier contents are discarded and the arrays end with exactly
    ''' ten entries. Tier impacts are not copied here because the ValueChange handlers already wrote
    ''' them. Returns False on every call, whether or not IsSave is set.
    ''' </summary>
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        ReDim ActiveFile.ARRecs(9)
        ReDim ActiveFile.ARImpact(9)
        ActiveFile.ARRecs(0) = TextBox1.Text
        ActiveFile.ARRecs(1) = TextBox2.Text
        ActiveFile.ARRecs(2) = TextBox3.Text
        ActiveFile.ARRecs(3) = TextBox4.Text
        ActiveFile.ARRecs(4) = TextBox5.Text
        ActiveFile.ARRecs(5) = TextBox6.Text
        ActiveFile.ARRecs(6) = TextBox7.Text
        ActiveFile.ARRecs(7) = TextBox8.Text
        ActiveFile.ARRecs(8) = TextBox9.Text
        ActiveFile.ARRecs(9) = TextBox10.Text

        ' An unselected combo has a SelectedItem of Nothing. CreateControls' Nothing comparison
        ' treats the stored result as empty, so the row reloads unselected.
        ActiveFile.ARImpact(0) = CStr(ComboBox_ARec1.SelectedItem)
        ActiveFile.ARImpact(1) = CStr(ComboBox_ARec2.SelectedItem)
        ActiveFile.ARImpact(2) = CStr(ComboBox_ARec3.SelectedItem)
        ActiveFile.ARImpact(3) = CStr(ComboBox_ARec4.SelectedItem)
        ActiveFile.ARImpact(4) = CStr(ComboBox_ARec5.SelectedItem)
        ActiveFile.ARImpact(5) = CStr(ComboBox_ARec6.SelectedItem)
        ActiveFile.ARImpact(6) = CStr(ComboBox_ARec7.SelectedItem)
        ActiveFile.ARImpact(7) = CStr(ComboBox_ARec8.SelectedItem)
        ActiveFile.ARImpact(8) = CStr(ComboBox_ARec9.SelectedItem)
        ActiveFile.ARImpact(9) = CStr(ComboBox_ARec10.SelectedItem)

        Return False
    End Function

End Class
