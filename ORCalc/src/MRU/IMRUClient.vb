' Declares a single callback through which an implementer is asked to open a named file.
Namespace MRU
    Public Interface IMRUClient
        Sub OpenMRUFile(ByVal fileName As String)
    End Interface
End Namespace
