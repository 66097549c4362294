' Shows the stored and degree-day-adjusted figures for up to five benchmarks held by ActiveFile,
' one tab per benchmark, along with a period value and a region name. When the form loads, it
' calls LoadTabPages only while the first tab is still captioned "Benchmark 1". LoadTabPages runs
' UpdateData and then sets the explanatory label. UpdateData reads everything from ActiveFile and
' trims surplus tabs to the benchmark count. For each remaining index it looks the benchmark up
' with Find_Benchmarks, passes four of its values to Find_DD, and writes both results into that
' tab's boxes. DataUpload stores nothing, and Button_Next hands control to another page.
Imports CustContLib.General

Partial Public Class decpg4a_DegreeDay
    Inherits ORCalc.MyForm

    ''' <summary>
    ''' The first benchmark block of UpdateData fills these: GroupBox1's caption, TextBox1 to
    ''' TextBox10, and TextBox12 to TextBox14.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TabControl1 holds TabPage1 to TabPage5, one per benchmark index 0 to 4. UpdateData removes
    ''' pages from the end until the count matches ActiveFile.Benchmark_count, and nothing in this
    ''' class adds removed pages back.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The second benchmark block fills GroupBox4's caption and TextBox15 to TextBox27.
    ''' </summary>
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The third benchmark block fills GroupBox6's caption and TextBox29 to TextBox41.
    ''' </summary>
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The fourth benchmark block fills GroupBox8's caption and TextBox43 to TextBox55.
    ''' </summary>
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The fifth benchmark block fills GroupBox10's caption and TextBox57 to TextBox69.
    ''' </summary>
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    ''' <summary>
    ''' UpdateData fills this on each call with the PostCodeDefinition of element 5 of
    ''' ActiveFile.Address.
    ''' </summary>
    Friend WithEvents TextBox_DD_Region As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' UpdateData fills this on each call with Find_LDD for the assessment start and end dates,
    ''' passed through Format2D.
    ''' </summary>
    Friend WithEvents TextBox_LDD As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button_Next As CustContLib.StateButton

    Private Sub decpg4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' UpdateData renames the first tab to the benchmark's name, so after that this check only
        ' matches when that name happens to be "Benchmark 1".
        If TabControl1.TabPages.Item(0).Text = "Benchmark 1" Then
            ' LoadTabPages is Public, so code outside this form can refresh the page without going
            ' through this caption check.
            Call LoadTabPages()
        End If
    End Sub

    ''' <summary>
    ''' UpdateData runs first, and then Label11 gets fixed text that does not depend on anything
    ''' UpdateData read.
    ''' </summary>
    Public Sub LoadTabPages()
        Call UpdateData()
        Label11.Text = "Benchmarks given for specified building type." & vbNewLine & "Degree Day adjustments based on geographical location derived from specified building postcode."
    End Sub

    ''' <summary>
    ''' This only navigates to the page keyed "E2i4b"; nothing on this form is stored before the
    ''' switch.
    ''' </summary>
    Private Sub Button_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        Call MDIChangePage("E2i4b")
    End Sub

    Public Overrides Sub UpdateData()
        ' Each block replaces this array with the result of Find_Benchmarks. Indices 1 to 10 of
        ' that result are read, so it needs at least eleven elements or indexing throws. Index 0
        ' is never read here.
        Dim BenchMarkValues(10) As String
        ' Each block replaces this array with the result of Find_DD. Only indices 1 to 3 are
        ' displayed.
        Dim DDValues(3) As Decimal
        ' This call comes before anything below reads Benchmark_count, so whatever it sets on
        ' ActiveFile is in place for the trimming loop and all five blocks.
        ActiveFile.Bmark_Count()

        ' The extra parentheses around each date make Visual Basic pass a copy, so a ByRef
        ' parameter in Find_LDD could not write back through these arguments.
        TextBox_LDD.Text = Format2D(ActiveFile.Find_LDD((ActiveFile.AssessmentStartDate.Value), (ActiveFile.AssessmentEndDate.Value)))
        TextBox_DD_Region.Text = PostCodeDefinition(ActiveFile.Address(5))

        ' Pages are removed from the end, so the ones kept are always the first Benchmark_count
        ' pages and stay aligned with benchmark indices 0 onward. For example, a count of 2
        ' removes TabPage5, TabPage4 and TabPage3 in that order. A count of 0 empties the control
        ' and skips every block below.
        While TabControl1.TabPages.Count > ActiveFile.Benchmark_count
            TabControl1.TabPages.RemoveAt(TabControl1.TabPages.Count - 1)
        End While

        ' All five blocks use the same mapping. Values 1 and 2 are shown in kWh/m², values 3 to 5
        ' in kgCO2/m², and values 9, 10 and 8 through Format2D without a unit. Find_DD gets values
        ' 1, 9, 2 and 10, and its results 1 to 3 are shown in kgCO2/m². Any change to this mapping
        ' has to be repeated in every block.
        If ActiveFile.Benchmark_count >= 1 Then
            ' The benchmark name appears in single quotes in the group caption and bare as the tab
            ' caption.
            GroupBox1.Text = "'" & ActiveFile.Benchmarks(0) & "' Benchmark Information"
            TabPage1.Text = ActiveFile.Benchmarks(0)
            BenchMarkValues = Find_Benchmarks(ActiveFile.Benchmarks(0))
            ' Find_DD is called once per benchmark, so each tab's adjusted figures come from that
            ' benchmark's own values 1, 9, 2 and 10.
            DDValues = ActiveFile.Find_DD(BenchMarkValues(1), BenchMarkValues(9), BenchMarkValues(2), BenchMarkValues(10))
            TextBox1.Text = Format2D(BenchMarkValues(1)) & " (kWh/m²)"
            TextBox2.Text = Format2D(BenchMarkValues(2)) & " (kWh/m²)"
            TextBox3.Text = Format2D(BenchMarkValues(3)) & " (kgCO2/m²)"
            TextBox4.Text = Format2D(BenchMarkValues(4)) & " (kgCO2/m²)"
            TextBox5.Text = Format2D(BenchMarkValues(5)) & " (kgCO2/m²)"
            TextBox6.Text = Format2D(BenchMarkValues(9))
            TextBox7.Text = Format2D(BenchMarkValues(10))
            ' Values 6 and 7 are shown exactly as Find_Benchmarks returned them, without Format2D,
            ' unlike the other fields.
            TextBox8.Text = BenchMarkValues(6)
            TextBox9.Text = BenchMarkValues(7)
            TextBox10.Text = Format2D(BenchMarkValues(8))
            TextBox12.Text = Format2D(DDValues(1)) & " (kgCO2/m²)"
            TextBox13.Text = Format2D(DDValues(2)) & " (kgCO2/m²)"
            TextBox14.Text = Format2D(DDValues(3)) & " (kgCO2/m²)"
        End If

        If ActiveFile.Benchmark_count >= 2 Then
            GroupBox4.Text = "'" & ActiveFile.Benchmarks(1) & "' Benchmark Information"
            TabPage2.Text = ActiveFile.Benchmarks(1)
            BenchMarkValues = Find_Benchmarks(ActiveFile.Benchmarks(1))
            DDValues = ActiveFile.Find_DD(BenchMarkValues(1), BenchMarkValues(9), BenchMarkValues(2), BenchMarkValues(10))
            TextBox15.Text = Format2D(BenchMarkValues(1)) & " (kWh/m²)"
            TextBox16.Text = Format2D(BenchMarkValues(2)) & " (kWh/m²)"
            TextBox17.Text = Format2D(BenchMarkValues(3)) & " (kgCO2/m²)"
            TextBox18.Text = Format2D(BenchMarkValues(4)) & " (kgCO2/m²)"
            TextBox19.Text = Format2D(BenchMarkValues(5)) & " (kgCO2/m²)"
            TextBox20.Text = Format2D(BenchMarkValues(9))
            TextBox21.Text = Format2D(BenchMarkValues(10))
            TextBox22.Text = BenchMarkValues(6)
            TextBox23.Text = BenchMarkValues(7)
            TextBox24.Text = Format2D(BenchMarkValues(8))
            TextBox25.Text = Format2D(DDValues(1)) & " (kgCO2/m²)"
            TextBox26.Text = Format2D(DDValues(2)) & " (kgCO2/m²)"
            TextBox27.Text = Format2D(DDValues(3)) & " (kgCO2/m²)"
        End If

        If ActiveFile.Benchmark_count >= 3 Then
            GroupBox6.Text = "'" & ActiveFile.Benchmarks(2) & "' Benchmark Information"
            TabPage3.Text = ActiveFile.Benchmarks(2)
            BenchMarkValues = Find_Benchmarks(ActiveFile.Benchmarks(2))
            DDValues = ActiveFile.Find_DD(BenchMarkValues(1), BenchMarkValues(9), BenchMarkValues(2), BenchMarkValues(10))
            TextBox29.Text = Format2D(BenchMarkValues(1)) & " (kWh/m²)"
            TextBox30.Text = Format2D(BenchMarkValues(2)) & " (kWh/m²)"
            TextBox31.Text = Format2D(BenchMarkValues(3)) & " (kgCO2/m²)"
            TextBox32.Text = Format2D(BenchMarkValues(4)) & " (kgCO2/m²)"
            TextBox33.Text = Format2D(BenchMarkValues(5)) & " (kgCO2/m²)"
            TextBox34.Text = Format2D(BenchMarkValues(9))
            TextBox35.Text = Format2D(BenchMarkValues(10))
            TextBox36.Text = BenchMarkValues(6)
            TextBox37.Text = BenchMarkValues(7)
            TextBox38.Text = Format2D(BenchMarkValues(8))
            TextBox39.Text = Format2D(DDValues(1)) & " (kgCO2/m²)"
            TextBox40.Text = Format2D(DDValues(2)) & " (kgCO2/m²)"
            TextBox41.Text = Format2D(DDValues(3)) & " (kgCO2/m²)"
        End If

        If ActiveFile.Benchmark_count >= 4 Then
            GroupBox8.Text = "'" & ActiveFile.Benchmarks(3) & "' Benchmark Information"
            TabPage4.Text = ActiveFile.Benchmarks(3)
            BenchMarkValues = Find_Benchmarks(ActiveFile.Benchmarks(3))
            DDValues = ActiveFile.Find_DD(BenchMarkValues(1), BenchMarkValues(9), BenchMarkValues(2), BenchMarkValues(10))
            TextBox43.Text = Format2D(BenchMarkValues(1)) & " (kWh/m²)"
            TextBox44.Text = Format2D(BenchMarkValues(2)) & " (kWh/m²)"
            TextBox45.Text = Format2D(BenchMarkValues(3)) & " (kgCO2/m²)"
            TextBox46.Text = Format2D(BenchMarkValues(4)) & " (kgCO2/m²)"
            TextBox47.Text = Format2D(BenchMarkValues(5)) & " (kgCO2/m²)"
            TextBox48.Text = Format2D(BenchMarkValues(9))
            TextBox49.Text = Format2D(BenchMarkValues(10))
            TextBox50.Text = BenchMarkValues(6)
            TextBox51.Text = BenchMarkValues(7)
            TextBox52.Text = Format2D(BenchMarkValues(8))
            TextBox53.Text = Format2D(DDValues(1)) & " (kgCO2/m²)"
            TextBox54.Text = Format2D(DDValues(2)) & " (kgCO2/m²)"
            TextBox55.Text = Format2D(DDValues(3)) & " (kgCO2/m²)"
        End If

        ' No block exists past index 4, so with a Benchmark_count above 5 the trimming loop
        ' removes nothing and only the first five benchmarks are shown.
        If ActiveFile.Benchmark_count >= 5 Then
            GroupBox10.Text = "'" & ActiveFile.Benchmarks(4) & "' Benchmark Information"
            TabPage5.Text = ActiveFile.Benchmarks(4)
            BenchMarkValues = Find_Benchmarks(ActiveFile.Benchmarks(4))
            DDValues = ActiveFile.Find_DD(BenchMarkValues(1), BenchMarkValues(9), BenchMarkValues(2), BenchMarkValues(10))
            TextBox57.Text = Format2D(BenchMarkValues(1)) & " (kWh/m²)"
            TextBox58.Text = Format2D(BenchMarkValues(2)) & " (kWh/m²)"
            TextBox59.Text = Format2D(BenchMarkValues(3)) & " (kgCO2/m²)"
            TextBox60.Text = Format2D(BenchMarkValues(4)) & " (kgCO2/m²)"
            TextBox61.Text = Format2D(BenchMarkValues(5)) & " (kgCO2/m²)"
            TextBox62.Text = Format2D(BenchMarkValues(9))
            TextBox63.Text = Format2D(BenchMarkValues(10))
            TextBox64.Text = BenchMarkValues(6)
            TextBox65.Text = BenchMarkValues(7)
            TextBox66.Text = Format2D(BenchMarkValues(8))
            TextBox67.Text = Format2D(DDValues(1)) & " (kgCO2/m²)"
            TextBox68.Text = Format2D(DDValues(2)) & " (kgCO2/m²)"
            TextBox69.Text = Format2D(DDValues(3)) & " (kgCO2/m²)"
        End If

    End Sub

    ''' <summary>
    ''' This returns False whatever IsSave is and reads no control, so nothing entered on this page
    ''' is written back to ActiveFile through this method.
    ''' </summary>
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        Return False
    End Function

End Class
