' TEMPORARY placeholder: delete this file once the real class is written.
Public Class BuildingInfo
    Inherits MyForm
End Class
Public Class advrep1
    Inherits MyForm
End Class
