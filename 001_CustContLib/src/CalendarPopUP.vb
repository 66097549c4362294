''' <summary>
''' A calendar shown over a page for one date box at a time. The page shows and hides it: it
''' calls SetCalendar and sets Visible, and hides it again from its DateSelected handler.
''' </summary>
Public Class CalendarPopUP
    '-- The box that the picked date goes into.
    Private TargetMTB As MaskedTextBox

    ''' <summary>
    ''' Raised when a date is picked (after it is written into MTB) and when Cancel is pressed
    ''' (Cancelled True, the box untouched). With one day selectable, StartDate and EndDate are
    ''' the same day.
    ''' </summary>
    Public Event DateSelected(ByVal MTB As MaskedTextBox, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Cancelled As Boolean)

    ''' <summary>
    ''' Points the calendar at MTB, opens it on DefaultDate and shows Caption above it.
    ''' </summary>
    Public Sub SetCalendar(ByVal MTB As MaskedTextBox, ByVal DefaultDate As Date, ByVal Caption As String)
        TargetMTB = MTB
        Label_Caption.Text = Caption
        MonthCalendar1.SetDate(DefaultDate)
        ' Placed after the page's other controls in the designer, so it is brought over them.
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Closes the calendar from the page's code, without a pick and without an event.
    ''' </summary>
    Public Sub ForceClosed()
        Me.Visible = False
    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        ' Day/month/year, the order of the pages' "00/00/0000" masks.
        TargetMTB.Text = e.Start.ToString("dd/MM/yyyy")
        RaiseEvent DateSelected(TargetMTB, e.Start, e.End, False)
    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Cancel.Click
        RaiseEvent DateSelected(TargetMTB, MonthCalendar1.SelectionStart, MonthCalendar1.SelectionEnd, True)
    End Sub
End Class
