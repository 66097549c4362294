' TEMPORARY placeholder: delete this file once the real class is written.
Public Class SumOut
    Inherits MyForm
End Class
