''' <summary>
''' A ComboBox item: the combo shows Text, and Value is the code behind it (the one that
''' Module2.SelectOrCheck matches).
''' </summary>
Public Class cValue
    Public Property Text As String
    Public Property Value As String

    Public Sub New(ByVal Text As String, ByVal Value As String)
        Me.Text = Text
        Me.Value = Value
    End Sub

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
