''' <summary>
''' Form base class whose overridable data hooks do nothing here.
''' </summary>
Public Class MyForm
    Inherits Form


    Public Overridable Sub UpdateData()

    End Sub


    ''' <summary>
    ''' The empty body returns False, the Boolean default.
    ''' </summary>
    Public Overridable Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean

    End Function
End Class
