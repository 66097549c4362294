Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Sets up the program's globals as LoadModule.Main does, with the CIP that ships beside the exe.
''' </summary>
Module TestEnv
    Public ReadOnly ExeDir As String = Path.GetDirectoryName(GetType(ORCFile).Assembly.Location)

    Public Sub Start()
        Global.ORCalc.My.MySettings.Default.storedCIPstr = Path.Combine(ExeDir, "Databases", "DUMMY CIP.xml")
        SV = New SharedVar
        GV = New GUIVar
        If MDI Is Nothing OrElse MDI.IsDisposed Then
            MDI = New frmMDI
            MDI.Show()
        End If
    End Sub

    ''' <summary>A new file of the given kind, made as ProjectChoice makes it.</summary>
    Public Function NewFile(ByVal dec As Boolean, ByVal ar As Boolean) As ORCFile
        Start()
        ActiveFile = New ORCFile(SV, GV)
        AddHandler ActiveFile.CheckMyPropertiesNow, AddressOf MenuUpdate
        ActiveFile.DECCheck = dec
        ActiveFile.ARCheck = ar
        Return ActiveFile
    End Function

    ''' <summary>The page made and shown as MDIChangePage shows it.</summary>
    Public Function Shown(Of T As {MyForm, New})() As T
        GV.LoadNow = 1
        Dim page As New T
        page.Show()
        GV.LoadNow = 0
        Return page
    End Function

    ''' <summary>ActiveFile saved as the program saves it and read back as LoadORC reads it.</summary>
    Public Function Reopened(ByVal ReportType As Outputs.ORCType) As ORCFile
        Dim file = Path.GetTempFileName()
        Dim w As New XmlTextWriter(file, Text.Encoding.UTF8)
        ActiveFile.WriteXML(w, ReportType, False)
        w.Close()
        ActiveFile = New ORCFile(SV, GV)
        AddHandler ActiveFile.CheckMyPropertiesNow, AddressOf MenuUpdate
        Assert.True(ActiveFile.ReadXML(file))
        IO.File.Delete(file)
        Return ActiveFile
    End Function
End Module
