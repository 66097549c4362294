''' <summary>
''' Shows the additional information of an imported previous DEC (assessment and measurement
''' periods), filled by decpg3_Previous_OR through txtOut.
''' </summary>
Public Class frmPastDec

End Class
