' Finds the named control anywhere under the tab page and, if exactly one matches, selects the
' combo-box item whose Value equals the string, or sets CHECKED on the matching checked-list row.
Imports CustContLib
Module Module2
    Public Sub SelectOrCheck(ByVal TP As TabPage, ByVal ControlName As String, ByVal sValue As String)
        Dim MyMatch() As Control
        MyMatch = TP.Controls.Find(ControlName, True)

        If MyMatch.Length = 1 Then
            If TypeOf MyMatch(0) Is ComboBox Then
                Dim cbox As ComboBox = MyMatch(0)
                For Each cv As cValue In cbox.Items
                    ' Compares each item's Value, not its text; the first match wins, and no match
                    ' leaves the selection unchanged.
                    If cv.Value = sValue Then
                        cbox.SelectedItem = cv
                        Exit For
                    End If
                Next

            ElseIf TypeOf MyMatch(0) Is CustomCheckedListBox Then

                Dim CKBox As CustomCheckedListBox = MyMatch(0)
                CKBox.SelectedValue = sValue
                ' The row is checked only when the list has a selected item after its value is
                ' set.
                If CKBox.SelectedItem IsNot Nothing Then
                    Dim dr As DataRowView = CKBox.SelectedItem
                    dr.Row("CHECKED") = True


                End If

            End If

        End If


    End Sub

End Module
