' The library's images. The original pictures are not part of the source, so each is a blank
' placeholder of the size the controls show.
Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property Calendar_scheduleHS As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
    End Module
End Namespace
