''' <summary>
''' Page state shared between the navigation (ORC_MDI_Pages) and the pages.
''' </summary>
Friend Class GUIVar
    ''' <summary>
    ''' 1 while a page is being created and filled, 0 otherwise; pages raise no PageNowValid
    ''' while it is 1.
    ''' </summary>
    Public LoadNow As Integer
    ''' <summary>
    ''' MDI.ChkCtrlHash() taken just after the current page was shown; a different hash on leaving
    ''' the page marks the file as changed.
    ''' </summary>
    Public PrevCtrl As String
End Class
