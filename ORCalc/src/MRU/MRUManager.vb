Namespace MRU
    ''' <summary>
    ''' Keeps the recent files, newest first, in My.Settings.MRUList (paths joined by "|") and lists
    ''' them under a menu item. A click hands the file to the client.
    ''' </summary>
    Public Class MRUManager
        Private Const MaxFiles As Integer = 4
        Private ReadOnly RecentMenu As ToolStripMenuItem
        Private ReadOnly Client As IMRUClient

        Public Sub New(ByVal RecentMenu As ToolStripMenuItem, ByVal Client As IMRUClient)
            Me.RecentMenu = RecentMenu
            Me.Client = Client
            ShowList()
        End Sub

        ''' <summary>
        ''' Moves fileName to the top of the list (names compared without case), dropping the oldest
        ''' beyond MaxFiles.
        ''' </summary>
        Public Sub Add(ByVal fileName As String)
            Dim files As List(Of String) = RecentFiles()
            files.RemoveAll(Function(f) String.Equals(f, fileName, StringComparison.OrdinalIgnoreCase))
            files.Insert(0, fileName)
            If files.Count > MaxFiles Then files.RemoveRange(MaxFiles, files.Count - MaxFiles)
            My.Settings.MRUList = String.Join("|", files)
            ShowList()
        End Sub

        Private Function RecentFiles() As List(Of String)
            Return My.Settings.MRUList.Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries).ToList()
        End Function

        Private Sub ShowList()
            RecentMenu.DropDownItems.Clear()
            For Each f As String In RecentFiles()
                Dim item As ToolStripItem = RecentMenu.DropDownItems.Add("&" & (RecentMenu.DropDownItems.Count + 1) & " " & f)
                item.Tag = f
                AddHandler item.Click, AddressOf RecentFile_Click
            Next
            RecentMenu.Enabled = RecentMenu.DropDownItems.Count > 0
        End Sub

        Private Sub RecentFile_Click(ByVal sender As Object, ByVal e As EventArgs)
            Client.OpenMRUFile(CStr(CType(sender, ToolStripItem).Tag))
        End Sub
    End Class
End Namespace
