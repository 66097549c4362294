''' <summary>
''' A month calendar shown over a page for one date box at a time. The page shows and hides it: it
''' calls SetCalendar and sets Visible, and hides it again from its DateSelected handler. The days
''' are plain buttons, Monday first, six weeks from the week holding the 1st.
''' </summary>
Public Class CalendarPopUP
    '-- The box that the picked date goes into.
    Private TargetMTB As MaskedTextBox
    '-- The date the calendar opened on, and the first day of the month shown.
    Private DefaultDay As Date
    Private ShownMonth As Date
    Private DayButtons(41) As Button

    ''' <summary>
    ''' Raised when a day is picked (after it is written into MTB) and when Cancel is pressed
    ''' (Cancelled True, the box untouched). One day is picked, so StartDate and EndDate are the
    ''' same day.
    ''' </summary>
    Public Event DateSelected(ByVal MTB As MaskedTextBox, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Cancelled As Boolean)

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The day names over seven columns, then the 42 day buttons under them.
        For i As Integer = 0 To 6
            Controls.Add(New Label With {.Text = WeekdayName(i + 1, True, FirstDayOfWeek.Monday), .Location = New Point(3 + i * 33, 44), .Size = New Size(33, 14), .TextAlign = ContentAlignment.MiddleCenter})
        Next
        For i As Integer = 0 To 41
            DayButtons(i) = New Button With {.Name = "Day" & i, .Location = New Point(3 + (i Mod 7) * 33, 58 + (i \ 7) * 22), .Size = New Size(33, 22), .FlatStyle = FlatStyle.Flat, .TabStop = False}
            DayButtons(i).FlatAppearance.BorderSize = 0
            AddHandler DayButtons(i).Click, AddressOf DayButton_Click
            Controls.Add(DayButtons(i))
        Next
    End Sub

    ''' <summary>
    ''' Points the calendar at MTB, opens it on DefaultDate's month with that day marked and shows
    ''' Caption above it.
    ''' </summary>
    Public Sub SetCalendar(ByVal MTB As MaskedTextBox, ByVal DefaultDate As Date, ByVal Caption As String)
        TargetMTB = MTB
        DefaultDay = DefaultDate.Date
        Label_Caption.Text = Caption
        ShowMonth(DefaultDay)
        ' Placed after the page's other controls in the designer, so it is brought over them.
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Closes the calendar from the page's code, without a pick and without an event.
    ''' </summary>
    Public Sub ForceClosed()
        Me.Visible = False
    End Sub

    Private Sub ShowMonth(ByVal AnyDay As Date)
        ShownMonth = New Date(AnyDay.Year, AnyDay.Month, 1)
        Label_Month.Text = Format(ShownMonth, "MMMM yyyy")
        Dim FirstDay As Date = ShownMonth.AddDays(1 - Weekday(ShownMonth, FirstDayOfWeek.Monday))
        For i As Integer = 0 To 41
            Dim d As Date = FirstDay.AddDays(i)
            DayButtons(i).Tag = d
            DayButtons(i).Text = d.Day
            ' Days of the months either side are greyed; the opening day is marked.
            DayButtons(i).ForeColor = If(d.Month = ShownMonth.Month, SystemColors.ControlText, SystemColors.GrayText)
            DayButtons(i).BackColor = If(d = DefaultDay, SystemColors.Highlight, SystemColors.Window)
            If d = DefaultDay Then DayButtons(i).ForeColor = SystemColors.HighlightText
        Next
    End Sub

    Private Sub DayButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim d As Date = CType(sender, Button).Tag
        ' Day/month/year, the order of the pages' "00/00/0000" masks.
        TargetMTB.Text = d.ToString("dd/MM/yyyy")
        RaiseEvent DateSelected(TargetMTB, d, d, False)
    End Sub

    Private Sub MonthButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_PrevYear.Click, Button_PrevMonth.Click, Button_NextMonth.Click, Button_NextYear.Click
        Select Case CType(sender, Button).Name
            Case "Button_PrevYear" : ShowMonth(ShownMonth.AddYears(-1))
            Case "Button_PrevMonth" : ShowMonth(ShownMonth.AddMonths(-1))
            Case "Button_NextMonth" : ShowMonth(ShownMonth.AddMonths(1))
            Case Else : ShowMonth(ShownMonth.AddYears(1))
        End Select
    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Cancel.Click
        RaiseEvent DateSelected(TargetMTB, DefaultDay, DefaultDay, True)
    End Sub
End Class
