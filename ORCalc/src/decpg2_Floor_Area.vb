''' <summary>
''' Drives a form page where the user picks an area metric and enters a floor area for each of up to
''' five benchmarks, and also lists up to ten unconditioned areas, each with a description and a
''' size. UpdateData copies the active file's values into the controls and removes the unused tabs.
''' After that, every edit flows through AreaChanged or the shared TextChanged handler into
''' CheckBoxes, which recomputes both totals and decides whether Next is enabled. Each benchmark's
''' computed TUFA is cached in _BenchmarksTUFA between edits, and DataUpload writes that cache and
''' the raw texts back to the active file. Changes in page validity reach the active file's
''' CheckForData through PageNowValid, which the Load handler subscribes before calling UpdateData.
''' </summary>
Public Class decpg2_Floor_Area
    ''' <summary>
    ''' Raised by REvent with the key "FloorAreas" and the new validity, and only when that validity
    ''' differs from the last one reported.
    ''' </summary>
    Public Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)
    ''' <summary>
    ''' Last validity reported through PageNowValid. Because it starts at False, a first check that
    ''' finds the page incomplete raises nothing.
    ''' </summary>
    Dim m_PageValid As Boolean = False
    Public CompositeBenchmarkE, CompositeBenchmarkNE, CompositeBenchmark As Integer
    ''' <summary>
    ''' One cached TUFA per benchmark tab, indices 0 to 4 matching TabPage1 to TabPage5. A slot with
    ''' no value means that tab's area text did not parse, and CheckBoxes leaves it out of the
    ''' overall total.
    ''' </summary>
    Private _BenchmarksTUFA(4) As Nullable(Of Decimal)

    ''' <summary>
    ''' Acts as an edge detector: repeated calls with the same state are swallowed, so listeners
    ''' only hear transitions, for example False to True when the last missing area is entered.
    ''' </summary>
    Private Sub REvent(ByVal complete As Boolean)
        If complete <> m_PageValid Then
            RaiseEvent PageNowValid("FloorAreas", complete)
            m_PageValid = complete
        End If
    End Sub
    ''' <summary>
    ''' Order matters here: the handler is subscribed first, then UpdateData fills the controls
    ''' (firing their change handlers), and a final CheckBoxes sets Next from the fully loaded
    ''' state.
    ''' </summary>
    Sub LoadTabPages() Handles MyBase.Load        'Sets the number of Tab Pages (benchmarks) to the number of benchmarks entered.
        ' Subscribed before UpdateData, so any validity transition raised while the loaded values
        ' are being pushed into the controls already reaches CheckForData.
        AddHandler Me.PageNowValid, AddressOf LoadModule.ActiveFile.CheckForData
        UpdateData()
        Label_Comment.Text = "For each benchmark type select the appropriate area metric and enter the correct floor area."

        ' Each area and unconditioned-size box gets a NumericTextbox wrapper with the same two
        ' False flags that numericTextboxKeyPress passes for the same boxes.
        Dim t1 As New CustContLib.NumericTextbox(TextBox_Area1, False, False)
        Dim t2 As New CustContLib.NumericTextbox(TextBox_Area2, False, False)
        Dim t3 As New CustContLib.NumericTextbox(TextBox_Area3, False, False)
        Dim t4 As New CustContLib.NumericTextbox(TextBox_Area4, False, False)
        Dim t5 As New CustContLib.NumericTextbox(TextBox_Area5, False, False)
        Dim ut1 As New CustContLib.NumericTextbox(TextBox_UnConditionedArea_1, False, False)
        Dim ut2 As New CustContLib.NumericTextbox(TextBox_UnConditionedArea_2, False, False)
        Dim ut3 As New CustContLib.NumericTextbox(TextBox_UnConditionedArea_3, False, False)
        Dim ut4 As New CustContLib.NumericTextbox(TextBox_UnConditionedArea_4, False, False)
        Dim ut5 As New CustContLib.NumericTextbox(TextBox_UnConditionedArea_5, False, False)
        Dim ut6 As New CustContLib.NumericTextbox(TextBox_UnConditionedArea_6, False, False)
        Dim ut7 As New CustContLib.NumericTextbox(TextBox_UnConditionedArea_7, False, False)
        Dim ut8 As New CustContLib.NumericTextbox(TextBox_UnConditionedArea_8, False, False)
        Dim ut9 As New CustContLib.NumericTextbox(TextBox_UnConditionedArea_9, False, False)
        Dim ut10 As New CustContLib.NumericTextbox(TextBox_UnConditionedArea_10, False, False)

        CheckBoxes()
    End Sub
    ''' <summary>
    ''' Every numeric box shares this one key filter, so a change to the flags here should be
    ''' matched by the NumericTextbox constructions in LoadTabPages.
    ''' </summary>
    Private Sub numericTextboxKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Area1.KeyPress, TextBox_Area2.KeyPress, TextBox_Area3.KeyPress, TextBox_Area4.KeyPress, TextBox_Area5.KeyPress, TextBox_UnConditionedArea_1.KeyPress, TextBox_UnConditionedArea_2.KeyPress, TextBox_UnConditionedArea_3.KeyPress, TextBox_UnConditionedArea_4.KeyPress, TextBox_UnConditionedArea_5.KeyPress, TextBox_UnConditionedArea_6.KeyPress, TextBox_UnConditionedArea_7.KeyPress, TextBox_UnConditionedArea_8.KeyPress, TextBox_UnConditionedArea_9.KeyPress, TextBox_UnConditionedArea_10.KeyPress
        CustContLib.General.GeneralNumericTextboxKeyPress(sender, e, False, False)
    End Sub
    ''' <summary>
    ''' Choosing a metric unlocks the area box and reruns the area calculation, because AreaChanged
    ''' applies the multiplier only when index 1 is selected, so switching metric can change the
    ''' cached TUFA without any new typing.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextBox_Area1.Enabled = True
        TextBox1_TextChanged(Me, Nothing)
    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        TextBox_Area2.Enabled = True
        TextBox2_TextChanged(Me, Nothing)
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        TextBox_Area3.Enabled = True
        TextBox3_TextChanged(Me, Nothing)
    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        TextBox_Area4.Enabled = True
        TextBox4_TextChanged(Me, Nothing)
    End Sub
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        TextBox_Area5.Enabled = True
        TextBox5_TextChanged(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Validates the page and recomputes both displayed totals on every call, so it is safe to call
    ''' after any single edit. Only the tabs that remain (the first Benchmark_count) are checked,
    ''' while all ten unconditioned rows are always checked.
    ''' </summary>
    Sub CheckBoxes()
        ' determines if the checkboxes should be checked for each tab.
        Dim blnCheckBox_Next As Boolean = True 'checkbox, keeping track of whether user can progress from the page. Initialised as true, but toggled to false if a problem is found.
        'runs through all the tabs. If they contain incomplete data then the checkbox_next is set to false.
        For i As Integer = 0 To (LoadModule.ActiveFile.Benchmark_count - 1)
            ' Matching on Name rather than position ties each remaining tab to its own area box
            ' and combo box. Val returns 0 for empty text and reads leading digits, so "" fails
            ' this check and "12a" passes as 12.
            If TabControl1.TabPages.Item(i).Name = "TabPage1" Then
                If (Val(TextBox_Area1.Text) <= 0 Or ComboBox1.SelectedIndex = -1) Then blnCheckBox_Next = False
            End If
            If TabControl1.TabPages.Item(i).Name = "TabPage2" Then
                If (Val(TextBox_Area2.Text) <= 0 Or ComboBox2.SelectedIndex = -1) Then blnCheckBox_Next = False
            End If
            If TabControl1.TabPages.Item(i).Name = "TabPage3" Then
                If (Val(TextBox_Area3.Text) <= 0 Or ComboBox3.SelectedIndex = -1) Then blnCheckBox_Next = False
            End If
            If TabControl1.TabPages.Item(i).Name = "TabPage4" Then
                If (Val(TextBox_Area4.Text) <= 0 Or ComboBox4.SelectedIndex = -1) Then blnCheckBox_Next = False
            End If
            If TabControl1.TabPages.Item(i).Name = "TabPage5" Then
                If (Val(TextBox_Area5.Text) <= 0 Or ComboBox5.SelectedIndex = -1) Then blnCheckBox_Next = False
            End If
        Next

        ' And binds tighter than Or, so a row fails when exactly one of description and size is
        ' filled. A row with both filled passes, and so does a fully empty row.
        If TextBox_AreaType1.Text <> "" And TextBox_UnConditionedArea_1.Text = "" Or
           TextBox_AreaType1.Text = "" And TextBox_UnConditionedArea_1.Text <> "" Then blnCheckBox_Next = False
        If TextBox_AreaType2.Text <> "" And TextBox_UnConditionedArea_2.Text = "" Or
           TextBox_AreaType2.Text = "" And TextBox_UnConditionedArea_2.Text <> "" Then blnCheckBox_Next = False
        If TextBox_AreaType3.Text <> "" And TextBox_UnConditionedArea_3.Text = "" Or
           TextBox_AreaType3.Text = "" And TextBox_UnConditionedArea_3.Text <> "" Then blnCheckBox_Next = False
        If TextBox_AreaType4.Text <> "" And TextBox_UnConditionedArea_4.Text = "" Or
           TextBox_AreaType4.Text = "" And TextBox_UnConditionedArea_4.Text <> "" Then blnCheckBox_Next = False
        If TextBox_AreaType5.Text <> "" And TextBox_UnConditionedArea_5.Text = "" Or
           TextBox_AreaType5.Text = "" And TextBox_UnConditionedArea_5.Text <> "" Then blnCheckBox_Next = False
        If TextBox_AreaType6.Text <> "" And TextBox_UnConditionedArea_6.Text = "" Or
           TextBox_AreaType6.Text = "" And TextBox_UnConditionedArea_6.Text <> "" Then blnCheckBox_Next = False
        If TextBox_AreaType7.Text <> "" And TextBox_UnConditionedArea_7.Text = "" Or
           TextBox_AreaType7.Text = "" And TextBox_UnConditionedArea_7.Text <> "" Then blnCheckBox_Next = False
        If TextBox_AreaType8.Text <> "" And TextBox_UnConditionedArea_8.Text = "" Or
           TextBox_AreaType8.Text = "" And TextBox_UnConditionedArea_8.Text <> "" Then blnCheckBox_Next = False
        If TextBox_AreaType9.Text <> "" And TextBox_UnConditionedArea_9.Text = "" Or
           TextBox_AreaType9.Text = "" And TextBox_UnConditionedArea_9.Text <> "" Then blnCheckBox_Next = False
        If TextBox_AreaType10.Text <> "" And TextBox_UnConditionedArea_10.Text = "" Or
           TextBox_AreaType10.Text = "" And TextBox_UnConditionedArea_10.Text <> "" Then blnCheckBox_Next = False

        'Calculating the overall TUFA
        Dim overallTUFA As Decimal = 0
        ' Sums whatever is cached, including tabs later removed by UpdateData, and skips empty
        ' slots. For example, cached values 300 and 150 with the rest empty display 300.00 via
        ' Format2D.
        AddIfNumeric(overallTUFA, _BenchmarksTUFA(0))
        AddIfNumeric(overallTUFA, _BenchmarksTUFA(1))
        AddIfNumeric(overallTUFA, _BenchmarksTUFA(2))
        AddIfNumeric(overallTUFA, _BenchmarksTUFA(3))
        AddIfNumeric(overallTUFA, _BenchmarksTUFA(4))
        TextBox_OveralTUFA.Text = CustContLib.General.Format2D(overallTUFA)
        'Calculating the total unconditioned floor area
        Dim totalUnconditionedFloorArea As Decimal = 0
        ' Sizes count only when their row has a description. A size typed without a description is
        ' excluded here and has already failed the row check above.
        AddIfInUseAndNumeric(totalUnconditionedFloorArea, TextBox_AreaType1.Text, TextBox_UnConditionedArea_1.Text)
        AddIfInUseAndNumeric(totalUnconditionedFloorArea, TextBox_AreaType2.Text, TextBox_UnConditionedArea_2.Text)
        AddIfInUseAndNumeric(totalUnconditionedFloorArea, TextBox_AreaType3.Text, TextBox_UnConditionedArea_3.Text)
        AddIfInUseAndNumeric(totalUnconditionedFloorArea, TextBox_AreaType4.Text, TextBox_UnConditionedArea_4.Text)
        AddIfInUseAndNumeric(totalUnconditionedFloorArea, TextBox_AreaType5.Text, TextBox_UnConditionedArea_5.Text)
        AddIfInUseAndNumeric(totalUnconditionedFloorArea, TextBox_AreaType6.Text, TextBox_UnConditionedArea_6.Text)
        AddIfInUseAndNumeric(totalUnconditionedFloorArea, TextBox_AreaType7.Text, TextBox_UnConditionedArea_7.Text)
        AddIfInUseAndNumeric(totalUnconditionedFloorArea, TextBox_AreaType8.Text, TextBox_UnConditionedArea_8.Text)
        AddIfInUseAndNumeric(totalUnconditionedFloorArea, TextBox_AreaType9.Text, TextBox_UnConditionedArea_9.Text)
        AddIfInUseAndNumeric(totalUnconditionedFloorArea, TextBox_AreaType10.Text, TextBox_UnConditionedArea_10.Text)
        TextBox_TotalUnconditioned.Text = CustContLib.General.Format2D(totalUnconditionedFloorArea)

        'Next checkbox stuff
        If blnCheckBox_Next Then      'if strings are not empty checkedbox_next Is enabled else it is disabled.
            ' PageNowValid is raised only when GV.LoadNow is 0, but Next is enabled or disabled
            ' either way so the button always mirrors the checks.
            If LoadModule.GV.LoadNow = 0 Then REvent(True)
            Button_Next.Enabled = True
        Else
            If LoadModule.GV.LoadNow = 0 Then REvent(False)
            Button_Next.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Adds a parsable string value to Total. Text that does not parse leaves Total unchanged. A
    ''' negative value, or one not below Decimal.MaxValue minus Total, sets Total to
    ''' Decimal.MaxValue instead. Example: Total 100 and "25.5" give 125.5, while Total 100 and "x"
    ''' stay at 100.
    ''' </summary>
    Private Sub AddIfNumeric(ByRef Total As Decimal, ByVal str As String)
        Dim n As Decimal = 0

        If Decimal.TryParse(str, n) Then
            If n < (Decimal.MaxValue - Total) And n >= 0 Then
                Total = Total + n
            Else
                Total = Decimal.MaxValue
            End If
        End If
    End Sub
    ''' <summary>
    ''' Overload for the cached TUFAs: an empty slot adds nothing, and a present value is added
    ''' through DecimalSafeAdd.
    ''' </summary>
    Private Sub AddIfNumeric(ByRef Total As Decimal, ByVal dec As Nullable(Of Decimal))
        If dec.HasValue Then
            DecimalSafeAdd(Total, dec.Value)
        End If
    End Sub
    ''' <summary>
    ''' Gate for the unconditioned rows. An empty description means the paired size is ignored even
    ''' if numeric.
    ''' </summary>
    Private Sub AddIfInUseAndNumeric(ByRef Total As Decimal, ByVal strUse As String, ByVal str As String)
        If strUse <> "" Then
            AddIfNumeric(Total, str)
        End If
    End Sub
    ''' <summary>
    ''' Only the five benchmark area boxes show this hint in black; AreaChanged shows the same text
    ''' in red when the entry does not parse.
    ''' </summary>
    Public Sub TextBoxFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Area1.GotFocus, TextBox_Area2.GotFocus, TextBox_Area3.GotFocus, TextBox_Area4.GotFocus, TextBox_Area5.GotFocus
        Label_Comment.ForeColor = Color.Black
        Label_Comment.Text = "Enter the floor area as a number, measured in m²"
    End Sub
    ''' <summary>
    ''' Recomputes one benchmark's TUFA from its area text and metric choice, stores it in
    ''' _BenchmarksTUFA at BenchmarkIndex, shows it in tbTUFA, then revalidates the page. Both
    ''' IsNumeric and Decimal.TryParse must accept the text before the value is used.
    ''' </summary>
    Private Sub AreaChanged(ByVal tbArea As TextBox, ByVal tbTUFA As TextBox, ByVal cb As ComboBox, ByVal BenchmarkIndex As Integer)
        Dim dec As Decimal
        If IsNumeric(tbArea.Text) And Decimal.TryParse(tbArea.Text, dec) Then
            Label_Comment.ForeColor = Color.Black
            Label_Comment.Text = ""
            ' Only metric index 1 looks up a multiplier through Find_RepMult using the benchmark's
            ' name. Every other selection, including none, stores the area unchanged.
            If cb.SelectedIndex = 1 Then
                Dim strRepMult As String = Find_RepMult(LoadModule.ActiveFile.Benchmarks(BenchmarkIndex))
                Dim decRepMult As Decimal
                ' If the multiplier text does not parse, the raw area is stored as though no
                ' multiplier applied. Example: area 200 with multiplier "1.5" stores 300, and with
                ' an unparsable multiplier stores 200.
                If Decimal.TryParse(strRepMult, decRepMult) Then
                    'Applies the multiplier, capping the result at the largest decimal value
                    If Math.Abs(decRepMult) > 1 AndAlso dec > Decimal.MaxValue / decRepMult Then
                        _BenchmarksTUFA(BenchmarkIndex) = Decimal.MaxValue
                    Else
                        _BenchmarksTUFA(BenchmarkIndex) = dec * decRepMult
                    End If
                Else
                    _BenchmarksTUFA(BenchmarkIndex) = dec
                End If
            Else
                _BenchmarksTUFA(BenchmarkIndex) = dec
            End If
            tbTUFA.Text = CustContLib.General.Format2D(_BenchmarksTUFA(BenchmarkIndex))
        Else
            ' Clearing the slot removes this benchmark from the overall TUFA sum that CheckBoxes
            ' performs next.
            _BenchmarksTUFA(BenchmarkIndex) = Nothing
            tbTUFA.Text = ""
            Label_Comment.ForeColor = Color.Red
            Label_Comment.Text = "Enter the floor area as a number, measured in m²"
        End If
        ' Runs on both branches, so the Next button and both totals always reflect this edit.
        CheckBoxes()
    End Sub
    ''' <summary>
    ''' Each of the five area boxes maps to its TUFA box, combo box and zero-based benchmark index;
    ''' keep the four values aligned when adding tabs.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Area1.TextChanged
        AreaChanged(TextBox_Area1, TextBox_Tufa1, ComboBox1, 0)
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Area2.TextChanged
        AreaChanged(TextBox_Area2, TextBox_Tufa2, ComboBox2, 1)
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Area3.TextChanged
        AreaChanged(TextBox_Area3, TextBox_Tufa3, ComboBox3, 2)
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Area4.TextChanged
        AreaChanged(TextBox_Area4, TextBox_Tufa4, ComboBox4, 3)
    End Sub
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Area5.TextChanged
        AreaChanged(TextBox_Area5, TextBox_Tufa5, ComboBox5, 4)
    End Sub
    Private Sub TextBox_AreaType_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_AreaType1.GotFocus, _
            TextBox_AreaType2.GotFocus, TextBox_AreaType3.GotFocus, TextBox_AreaType4.GotFocus, TextBox_AreaType5.GotFocus, _
            TextBox_AreaType6.GotFocus, TextBox_AreaType7.GotFocus, TextBox_AreaType8.GotFocus, TextBox_AreaType9.GotFocus, TextBox_AreaType10.GotFocus, _
            TextBox_UnConditionedArea_1.GotFocus, TextBox_UnConditionedArea_2.GotFocus, TextBox_UnConditionedArea_3.GotFocus, _
            TextBox_UnConditionedArea_4.GotFocus, TextBox_UnConditionedArea_5.GotFocus, TextBox_UnConditionedArea_6.GotFocus, _
            TextBox_UnConditionedArea_7.GotFocus, TextBox_UnConditionedArea_8.GotFocus, TextBox_UnConditionedArea_9.GotFocus, _
            TextBox_UnConditionedArea_10.GotFocus
        ' All unconditioned description and size boxes share this hint, and the LostFocus handler
        ' below clears it.
        Label_Comment.Text = "Enter a brief description of the unconditioned floor area(s) and their respective Gross Internal Areas (GIA)."
    End Sub
    Private Sub TextBox_AreaType_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_AreaType1.LostFocus, _
            TextBox_AreaType2.LostFocus, TextBox_AreaType3.LostFocus, TextBox_AreaType4.LostFocus, TextBox_AreaType5.LostFocus, _
            TextBox_AreaType6.LostFocus, TextBox_AreaType7.LostFocus, TextBox_AreaType8.LostFocus, TextBox_AreaType8.LostFocus, _
            TextBox_AreaType9.LostFocus, TextBox_AreaType10.LostFocus, _
            TextBox_UnConditionedArea_1.LostFocus, TextBox_UnConditionedArea_2.LostFocus, TextBox_UnConditionedArea_3.LostFocus, _
            TextBox_UnConditionedArea_4.LostFocus, TextBox_UnConditionedArea_5.LostFocus, TextBox_UnConditionedArea_6.LostFocus, _
            TextBox_UnConditionedArea_7.LostFocus, TextBox_UnConditionedArea_8.LostFocus, TextBox_UnConditionedArea_9.LostFocus, _
            TextBox_UnConditionedArea_10.LostFocus
        Label_Comment.Text = ""
    End Sub
    ''' <summary>
    ''' DECStatus 2 sends the user to page "E2i10". Any other status goes to "E2i3".
    ''' </summary>
    Private Sub Button_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        If LoadModule.ActiveFile.DECStatus = 2 Then
            ORC_MDI_Pages.MDIChangePage("E2i10")
        Else
            ORC_MDI_Pages.MDIChangePage("E2i3")
        End If

    End Sub
    Private Sub TextBox_AreaType1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_AreaType10.TextChanged, _
            TextBox_AreaType9.TextChanged, TextBox_AreaType1.TextChanged, TextBox_AreaType2.TextChanged, TextBox_AreaType3.TextChanged, TextBox_AreaType4.TextChanged, TextBox_AreaType5.TextChanged, TextBox_AreaType6.TextChanged, _
            TextBox_AreaType7.TextChanged, TextBox_AreaType8.TextChanged, TextBox_AreaType8.TextChanged, TextBox_UnConditionedArea_1.TextChanged, _
            TextBox_UnConditionedArea_2.TextChanged, TextBox_UnConditionedArea_3.TextChanged, TextBox_UnConditionedArea_4.TextChanged, _
            TextBox_UnConditionedArea_5.TextChanged, TextBox_UnConditionedArea_6.TextChanged, TextBox_UnConditionedArea_7.TextChanged, _
            TextBox_UnConditionedArea_8.TextChanged, TextBox_UnConditionedArea_9.TextChanged, TextBox_UnConditionedArea_10.TextChanged      'Checks the checkboxes every time the user enters something.
        ' Any edit to a description or size reruns the pairing checks and the unconditioned total.
        CheckBoxes()
    End Sub
    ''' <summary>
    ''' Loads the active file into the page: tab captions and metric lists first, then selections,
    ''' areas and stored TUFAs, then tab removal and the unconditioned rows. Setting each control
    ''' fires its change handler, so validation runs repeatedly during the load.
    ''' </summary>
    Public Overrides Sub UpdateData()
        ' Called before Benchmarks and Benchmark_count are read below.
        LoadModule.ActiveFile.Bmark_Count()
        ' Placeholder names such as "Benchmark 1" leave the tab's designer caption and metric list
        ' untouched. Only a real benchmark name replaces the items with that benchmark's metrics
        ' from Find_Metrics.
        If LoadModule.ActiveFile.Benchmarks(0) <> Nothing And LoadModule.ActiveFile.Benchmarks(0) <> "Benchmark 1" Then
            TabPage1.Text = LoadModule.ActiveFile.Benchmarks(0)
            ComboBox1.Items.Clear()
            ComboBox1.Items.AddRange(Find_Metrics(LoadModule.ActiveFile.Benchmarks(0)))
        End If
        If LoadModule.ActiveFile.Benchmarks(1) <> Nothing And LoadModule.ActiveFile.Benchmarks(1) <> "Benchmark 2" Then
            TabPage2.Text = LoadModule.ActiveFile.Benchmarks(1)
            ComboBox2.Items.Clear()
            ComboBox2.Items.AddRange(Find_Metrics(LoadModule.ActiveFile.Benchmarks(1)))
        End If
        If LoadModule.ActiveFile.Benchmarks(2) <> Nothing And LoadModule.ActiveFile.Benchmarks(2) <> "Benchmark 3" Then
            TabPage3.Text = LoadModule.ActiveFile.Benchmarks(2)
            ComboBox3.Items.Clear()
            ComboBox3.Items.AddRange(Find_Metrics(LoadModule.ActiveFile.Benchmarks(2)))
        End If
        If LoadModule.ActiveFile.Benchmarks(3) <> Nothing And LoadModule.ActiveFile.Benchmarks(3) <> "Benchmark 4" Then
            TabPage4.Text = LoadModule.ActiveFile.Benchmarks(3)
            ComboBox4.Items.Clear()
            ComboBox4.Items.AddRange(Find_Metrics(LoadModule.ActiveFile.Benchmarks(3)))
        End If
        If LoadModule.ActiveFile.Benchmarks(4) <> Nothing And LoadModule.ActiveFile.Benchmarks(4) <> "Benchmark 5" Then
            TabPage5.Text = LoadModule.ActiveFile.Benchmarks(4)
            ComboBox5.Items.Clear()
            ComboBox5.Items.AddRange(Find_Metrics(LoadModule.ActiveFile.Benchmarks(4)))
        End If
        ' The metric is selected before the area text is set, so the area's TextChanged recompute
        ' already sees the right metric. The stored TUFA is applied after both, and it overwrites
        ' whatever that recompute cached.
        ComboBox1.SelectedItem = LoadModule.ActiveFile.AreaMetric(0)
        If LoadModule.ActiveFile.BenchmarksFloorArea(0) IsNot Nothing Then TextBox_Area1.Text = LoadModule.ActiveFile.BenchmarksFloorArea(0)
        If LoadModule.ActiveFile.BenchmarksTUFA(0) IsNot Nothing Then
            _BenchmarksTUFA(0) = LoadModule.ActiveFile.BenchmarksTUFA(0)
            TextBox_Tufa1.Text = CustContLib.General.Format2D(_BenchmarksTUFA(0))
        End If
        ComboBox2.SelectedItem = LoadModule.ActiveFile.AreaMetric(1)
        If LoadModule.ActiveFile.BenchmarksFloorArea(1) IsNot Nothing Then TextBox_Area2.Text = LoadModule.ActiveFile.BenchmarksFloorArea(1)
        If LoadModule.ActiveFile.BenchmarksTUFA(1) IsNot Nothing Then
            _BenchmarksTUFA(1) = LoadModule.ActiveFile.BenchmarksTUFA(1)
            TextBox_Tufa2.Text = CustContLib.General.Format2D(_BenchmarksTUFA(1))
        End If
        ComboBox3.SelectedItem = LoadModule.ActiveFile.AreaMetric(2)
        If LoadModule.ActiveFile.BenchmarksFloorArea(2) IsNot Nothing Then TextBox_Area3.Text = LoadModule.ActiveFile.BenchmarksFloorArea(2)
        If LoadModule.ActiveFile.BenchmarksTUFA(2) IsNot Nothing Then
            _BenchmarksTUFA(2) = LoadModule.ActiveFile.BenchmarksTUFA(2)
            TextBox_Tufa3.Text = CustContLib.General.Format2D(_BenchmarksTUFA(2))
        End If
        ComboBox4.SelectedItem = LoadModule.ActiveFile.AreaMetric(3)
        If LoadModule.ActiveFile.BenchmarksFloorArea(3) IsNot Nothing Then TextBox_Area4.Text = LoadModule.ActiveFile.BenchmarksFloorArea(3)
        If LoadModule.ActiveFile.BenchmarksTUFA(3) IsNot Nothing Then
            _BenchmarksTUFA(3) = LoadModule.ActiveFile.BenchmarksTUFA(3)
            TextBox_Tufa4.Text = CustContLib.General.Format2D(_BenchmarksTUFA(3))
        End If
        ComboBox5.SelectedItem = LoadModule.ActiveFile.AreaMetric(4)
        If LoadModule.ActiveFile.BenchmarksFloorArea(4) IsNot Nothing Then TextBox_Area5.Text = LoadModule.ActiveFile.BenchmarksFloorArea(4)
        If LoadModule.ActiveFile.BenchmarksTUFA(4) IsNot Nothing Then
            _BenchmarksTUFA(4) = LoadModule.ActiveFile.BenchmarksTUFA(4)
            TextBox_Tufa5.Text = CustContLib.General.Format2D(_BenchmarksTUFA(4))
        End If
        ' Repeatedly removes the tab at index Benchmark_count, which leaves the first
        ' Benchmark_count tabs. Example: a count of 2 removes index 2 three times, keeping
        ' TabPage1 and TabPage2.
        For i = 1 To 5 - LoadModule.ActiveFile.Benchmark_count
            TabControl1.TabPages.RemoveAt(LoadModule.ActiveFile.Benchmark_count)
        Next

        ' Resets the hint, which AreaChanged may have turned red while loaded areas were pushed
        ' in.
        Label_Comment.ForeColor = Color.Black
        Label_Comment.Text = ""

        ' Descriptions are always assigned, while sizes are assigned only when stored, so a row
        ' without a stored size keeps its box text as it was.
        TextBox_AreaType1.Text = LoadModule.ActiveFile.UFAName(0)
        If LoadModule.ActiveFile.UFAFloorArea(0) IsNot Nothing Then TextBox_UnConditionedArea_1.Text = LoadModule.ActiveFile.UFAFloorArea(0)
        TextBox_AreaType2.Text = LoadModule.ActiveFile.UFAName(1)
        If LoadModule.ActiveFile.UFAFloorArea(1) IsNot Nothing Then TextBox_UnConditionedArea_2.Text = LoadModule.ActiveFile.UFAFloorArea(1)
        TextBox_AreaType3.Text = LoadModule.ActiveFile.UFAName(2)
        If LoadModule.ActiveFile.UFAFloorArea(2) IsNot Nothing Then TextBox_UnConditionedArea_3.Text = LoadModule.ActiveFile.UFAFloorArea(2)
        TextBox_AreaType4.Text = LoadModule.ActiveFile.UFAName(3)
        If LoadModule.ActiveFile.UFAFloorArea(3) IsNot Nothing Then TextBox_UnConditionedArea_4.Text = LoadModule.ActiveFile.UFAFloorArea(3)
        TextBox_AreaType5.Text = LoadModule.ActiveFile.UFAName(4)
        If LoadModule.ActiveFile.UFAFloorArea(4) IsNot Nothing Then TextBox_UnConditionedArea_5.Text = LoadModule.ActiveFile.UFAFloorArea(4)
        TextBox_AreaType6.Text = LoadModule.ActiveFile.UFAName(5)
        If LoadModule.ActiveFile.UFAFloorArea(5) IsNot Nothing Then TextBox_UnConditionedArea_6.Text = LoadModule.ActiveFile.UFAFloorArea(5)
        TextBox_AreaType7.Text = LoadModule.ActiveFile.UFAName(6)
        If LoadModule.ActiveFile.UFAFloorArea(6) IsNot Nothing Then TextBox_UnConditionedArea_7.Text = LoadModule.ActiveFile.UFAFloorArea(6)
        TextBox_AreaType8.Text = LoadModule.ActiveFile.UFAName(7)
        If LoadModule.ActiveFile.UFAFloorArea(7) IsNot Nothing Then TextBox_UnConditionedArea_8.Text = LoadModule.ActiveFile.UFAFloorArea(7)
        TextBox_AreaType9.Text = LoadModule.ActiveFile.UFAName(8)
        If LoadModule.ActiveFile.UFAFloorArea(8) IsNot Nothing Then TextBox_UnConditionedArea_9.Text = LoadModule.ActiveFile.UFAFloorArea(8)
        TextBox_AreaType10.Text = LoadModule.ActiveFile.UFAName(9)
        If LoadModule.ActiveFile.UFAFloorArea(9) IsNot Nothing Then TextBox_UnConditionedArea_10.Text = LoadModule.ActiveFile.UFAFloorArea(9)
    End Sub
    ''' <summary>
    ''' Writes the page back to the active file: benchmark data for captioned tabs, then Calc_TUFA,
    ''' then all ten unconditioned rows and their total. The function's result is False on every
    ''' path.
    ''' </summary>
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        ' The first five floor-area and TUFA slots are emptied first, so a tab skipped below
        ' leaves its slot empty rather than holding an older value.
        Array.Clear(LoadModule.ActiveFile.BenchmarksFloorArea, 0, 5)
        Array.Clear(LoadModule.ActiveFile.BenchmarksTUFA, 0, 5)
        ' A tab still showing its placeholder caption is not saved. Empty area text is stored as
        ' Nothing, and any other text is stored as typed, unparsed.
        If TabPage1.Text <> "Benchmark 1" Then
            LoadModule.ActiveFile.AreaMetric(0) = ComboBox1.SelectedItem
            If TextBox_Area1.Text = "" Then
                LoadModule.ActiveFile.BenchmarksFloorArea(0) = Nothing
            Else
                LoadModule.ActiveFile.BenchmarksFloorArea(0) = TextBox_Area1.Text
            End If
            ' Saves the cached TUFA computed by AreaChanged, or loaded by UpdateData, rather than
            ' recomputing it from the saved text.
            LoadModule.ActiveFile.BenchmarksTUFA(0) = _BenchmarksTUFA(0)
        End If
        If TabPage2.Text <> "Benchmark 2" Then
            LoadModule.ActiveFile.AreaMetric(1) = ComboBox2.SelectedItem
            If TextBox_Area2.Text = "" Then
                LoadModule.ActiveFile.BenchmarksFloorArea(1) = Nothing
            Else
                LoadModule.ActiveFile.BenchmarksFloorArea(1) = TextBox_Area2.Text
            End If
            LoadModule.ActiveFile.BenchmarksTUFA(1) = _BenchmarksTUFA(1)
        End If
        If TabPage3.Text <> "Benchmark 3" Then
            LoadModule.ActiveFile.AreaMetric(2) = ComboBox3.SelectedItem
            If TextBox_Area3.Text = "" Then
                LoadModule.ActiveFile.BenchmarksFloorArea(2) = Nothing
            Else
                LoadModule.ActiveFile.BenchmarksFloorArea(2) = TextBox_Area3.Text
            End If
            LoadModule.ActiveFile.BenchmarksTUFA(2) = _BenchmarksTUFA(2)
        End If
        If TabPage4.Text <> "Benchmark 4" Then
            LoadModule.ActiveFile.AreaMetric(3) = ComboBox4.SelectedItem
            If TextBox_Area4.Text = "" Then
                LoadModule.ActiveFile.BenchmarksFloorArea(3) = Nothing
            Else
                LoadModule.ActiveFile.BenchmarksFloorArea(3) = TextBox_Area4.Text
            End If
            LoadModule.ActiveFile.BenchmarksTUFA(3) = _BenchmarksTUFA(3)
        End If
        If TabPage5.Text <> "Benchmark 5" Then
            LoadModule.ActiveFile.AreaMetric(4) = ComboBox5.SelectedItem
            If TextBox_Area5.Text = "" Then
                LoadModule.ActiveFile.BenchmarksFloorArea(4) = Nothing
            Else
                LoadModule.ActiveFile.BenchmarksFloorArea(4) = TextBox_Area5.Text
            End If
            LoadModule.ActiveFile.BenchmarksTUFA(4) = _BenchmarksTUFA(4)
        End If
        LoadModule.ActiveFile.Calc_TUFA()   'calculates the TUFA from the data in the masterfile.


        LoadModule.ActiveFile.UFAName(0) = TextBox_AreaType1.Text
        ' Val reads leading digits and gives 0 for empty text, so "" is saved as 0 and "45m" as
        ' 45.
        LoadModule.ActiveFile.UFAFloorArea(0) = CDec(Val(TextBox_UnConditionedArea_1.Text))
        LoadModule.ActiveFile.UFAName(1) = TextBox_AreaType2.Text
        LoadModule.ActiveFile.UFAFloorArea(1) = CDec(Val(TextBox_UnConditionedArea_2.Text))
        LoadModule.ActiveFile.UFAName(2) = TextBox_AreaType3.Text
        LoadModule.ActiveFile.UFAFloorArea(2) = CDec(Val(TextBox_UnConditionedArea_3.Text))
        LoadModule.ActiveFile.UFAName(3) = TextBox_AreaType4.Text
        LoadModule.ActiveFile.UFAFloorArea(3) = CDec(Val(TextBox_UnConditionedArea_4.Text))
        LoadModule.ActiveFile.UFAName(4) = TextBox_AreaType5.Text
        LoadModule.ActiveFile.UFAFloorArea(4) = CDec(Val(TextBox_UnConditionedArea_5.Text))
        LoadModule.ActiveFile.UFAName(5) = TextBox_AreaType6.Text
        LoadModule.ActiveFile.UFAFloorArea(5) = CDec(Val(TextBox_UnConditionedArea_6.Text))
        LoadModule.ActiveFile.UFAName(6) = TextBox_AreaType7.Text
        LoadModule.ActiveFile.UFAFloorArea(6) = CDec(Val(TextBox_UnConditionedArea_7.Text))
        LoadModule.ActiveFile.UFAName(7) = TextBox_AreaType8.Text
        LoadModule.ActiveFile.UFAFloorArea(7) = CDec(Val(TextBox_UnConditionedArea_8.Text))
        LoadModule.ActiveFile.UFAName(8) = TextBox_AreaType9.Text
        LoadModule.ActiveFile.UFAFloorArea(8) = CDec(Val(TextBox_UnConditionedArea_9.Text))
        LoadModule.ActiveFile.UFAName(9) = TextBox_AreaType10.Text
        LoadModule.ActiveFile.UFAFloorArea(9) = CDec(Val(TextBox_UnConditionedArea_10.Text))
        ' The total is rebuilt from zero on each upload, so repeated saves do not accumulate.
        LoadModule.ActiveFile.TotalUFA = 0
        For i As Integer = 0 To 9
            ' Adds the ten sizes through DecimalSafeAdd and stops at the first call that returns
            ' False, leaving TotalUFA as that call left it.
            If (Not DecimalSafeAdd(LoadModule.ActiveFile.TotalUFA, LoadModule.ActiveFile.UFAFloorArea(i))) Then Exit For
        Next
        Return False
    End Function
End Class
