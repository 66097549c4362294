' TEMPORARY placeholder: delete this file once the real class is written.
Public Class frmPastDec
    Inherits Form
    Public txtOut As New TextBox
End Class
