' TEMPORARY
Public Class CalendarPopUP
    Inherits UserControl
    Public Event DateSelected(ByVal MTB As MaskedTextBox, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Cancelled As Boolean)
    Public Sub SetCalendar(ByVal MTB As MaskedTextBox, ByVal DefaultDate As Date, ByVal Caption As String)
    End Sub
    Public Sub ForceClosed()
    End Sub
End Class
Public Class cValue
    Public Value As String
End Class
