Imports System.Windows.Forms

''' <summary>
''' Subclasses the TextBox window so pasted text can be checked before the control inserts it.
''' </summary>
Public Class NumericTextbox
    Inherits NativeWindow

    Private tb As TextBox
    Private isInt, AllowNegative As Boolean
    Const WM_PASTE As Integer = 770

    Private Sub New()
    End Sub

    Sub New(ByVal tb As TextBox, Optional ByVal isInt As Boolean = False, Optional ByVal AllowNegative As Boolean = False)
        Me.tb = tb

        ' Reading tb.Handle creates the window if needed; from here on every message for the
        ' textbox passes through WndProc below.
        AssignHandle(tb.Handle)
        AddHandler tb.KeyDown, AddressOf tb_KeyDown

        Me.isInt = isInt
        Me.AllowNegative = AllowNegative
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            ' When the clipboard holds text, this message is consumed and never reaches the
            ' base handler. Other pastes pass through unchanged.
            Case WM_PASTE
                ' The WM_PASTE message is sent by the Windows
                ' system when the current text is selected and
                ' the Ctrl+V key is pressed.
                ' This is received just before the textBox
                ' control processes the key (unless it has been
                ' handled).

                'Check if it's a text that can be converted to text
                If Clipboard.GetDataObject.GetDataPresent(DataFormats.Text) Then
                    'Verify if its a valid data
                    Dim pasteText As String = Clipboard.GetDataObject.GetData(DataFormats.Text)

                    'Check for commas
                    If pasteText.Contains(",") Then
                        pasteText = Replace(pasteText, ",", "")
                    End If

                    ' Rebuilds the text as it would look after the paste. Mid is 1-based,
                    ' hence the +1. Example: "12.5" with "." selected at 2 plus "34" gives
                    ' "12"+"34"+"5" = "12345".
                    Dim testString As String = Mid(Me.tb.Text, 1, _
                       Me.tb.SelectionStart) + pasteText + _
                       Mid(Me.tb.Text, _
                       Me.tb.SelectionStart + Me.tb.SelectionLength + 1, Len(Me.tb.Text))

                    'Check for the kind of value we are working with
                    If isInt Then
                        Dim theInt As Integer
                        ' Without AllowNegative, zero is rejected as well as negatives.
                        If Integer.TryParse(testString, theInt) AndAlso (AllowNegative Or theInt > 0) Then
                            ' Inserts the comma-free text, replacing the selection. A rejected
                            ' paste inserts nothing.
                            Me.tb.SelectedText = pasteText
                        End If
                    Else
                        Dim theDec As Decimal
                        If Decimal.TryParse(testString, theDec) AndAlso (AllowNegative Or theDec > 0) Then
                            Me.tb.SelectedText = pasteText
                        End If
                    End If

                    'Leave the Message Handler by return
                    Return
                End If

            Case Else
                'Do nothing
        End Select

        'Pass the message to the inherited method
        MyBase.WndProc(m)
    End Sub

    ' Under Mono the TextBox pastes Ctrl+V and Shift+Insert from its own key handling, with no
    ' WM_PASTE, so those keys go through the WM_PASTE check above before it sees them.
    Private Sub tb_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If (e.Control And e.KeyCode = Keys.V) Or (e.Shift And e.KeyCode = Keys.Insert) Then
            WndProc(Message.Create(tb.Handle, WM_PASTE, IntPtr.Zero, IntPtr.Zero))
            e.SuppressKeyPress = True
        End If
    End Sub
End Class
