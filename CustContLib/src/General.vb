Public Module General
    ''' <summary>
    ''' Returns -1 when parseable and 0 otherwise, so callers can use the result as a VB Boolean,
    ''' where -1 is True.
    ''' </summary>
    Public Function IsNumericDecimal(strIn As String) As Decimal
        Dim Value As Decimal
        If Decimal.TryParse(strIn, Value) Then
            Return -1
        Else
            Return 0
        End If
    End Function

    Public Function IsNumericInt(strIn As String) As Integer
        Dim Value As Integer
        If Integer.TryParse(strIn, Value) Then

            Return -1
        Else
            Return 0
        End If
    End Function
    Public Sub GeneralNumericTextboxKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs, Optional ByVal isInt As Boolean = False, Optional ByVal AllowNegative As Boolean = False)
        'e.handled, handles the key press
        Dim tb As TextBox = CType(sender, TextBox)
        Dim cb As Char = e.KeyChar
        ' This is the text as it would be after the key replaces the selection. For example,
        ' "12.5" with the caret at 2 and key "3" gives "123.5".
        Dim strprev As String = Left(tb.Text, tb.SelectionStart) & cb & Right(tb.Text, tb.Text.Length - tb.SelectionStart - tb.SelectionLength)
        If IsNumeric(cb) And Not (CStr(cb) = "-" Or CStr(cb) = ".") Then            ' validate it to only accept numbers and a few more keys                
            If isInt Then
                e.Handled = Not IsNumericInt(strprev)
            Else
                e.Handled = Not CLng(IsNumericDecimal(strprev))
            End If
        ElseIf CStr(cb) = "." And Not isInt Then        'decimal point
            ' A point at the very start is always refused. Otherwise the point is kept if the new
            ' text still parses or the point replaces a selected point.
            If (Not (tb.SelectedText = "." Or CLng(IsNumericDecimal(strprev))) Or tb.SelectionStart = 0) Then
                e.Handled = True
            End If
        ElseIf CStr(cb) = "-" And AllowNegative Then
            ' A minus is accepted only at the start and only once.
            If tb.SelectionStart <> 0 Or Left(tb.Text, 1) = "-" Then e.Handled = True 'test to allow a negative for just the minus sign, doesnt allow a middle minus sign
        ElseIf Not Char.IsControl(cb) Then
            ' Control characters such as Backspace fall through and are not blocked.
            e.Handled = True                     'this allows weird stuff like alt and ctrl without crashing
        End If
    End Sub


    'Takes in a string or object and returns a string and "0,000.00"
    Public Function Format2D(input As Object)

        ' Example: 1234.5 becomes "1,234.50".
        Return Format(input, "#,##0.00")

    End Function
    'Takes in a string and returns a string and "0,000.00", mainly used for text boxes
    Public Function Format2D(input As String)
        Try
            If IsNumeric(input) = True Then
                Format2D = Format(CDec(input), "#,##0.00")
            Else
                Format2D = ""
            End If
        Catch ex As Exception
            ' Returns "" for non-numeric input, but "err" if the conversion throws.
            Format2D = "err"
        End Try

    End Function

End Module
