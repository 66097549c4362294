' The program's images. The original pictures are not part of the source, so each is a blank
' placeholder: 16 by 16 for the buttons' icons, a larger one for the pages' background.
Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property Calendar_scheduleHS As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property DataContainer_MoveNextHS As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property DataContainer_MovePreviousHS As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property GoLtrHS As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property GoRtlHS As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property WarningHS As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property _077_AddFile_16x16_72 As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property _077_RemoveFile_16x16_72 As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property _109_AllAnnotations_Error_16x16_72 As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property background As Bitmap = New Bitmap(64, 64)
    End Module
End Namespace
