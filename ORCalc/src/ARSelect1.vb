' Lets the user choose, for short, medium and long payback bands, which recommendations go into a
' capped chosen list (15, 10 and 5 entries) and which stay in a list of the rest. UpdateData
' gathers recommendation refs from the saved answers and the recommendation XML. Sort_Locals
' filters them into a payback band, and SetupPayBack splits each band between the chosen (upper)
' and available (lower) list boxes, keeping the saved order. Buttons (TransferRow) and drag and
' drop (Drop) move rows between paired boxes, and each move also edits the band's ActiveFile
' impact array through Change_Carbon so it stays aligned by position with the chosen list.
' DataUpload copies the chosen lists back into ActiveFile.
Imports ORCalc.LoadModule
Imports System
Imports System.IO
Imports System.Data


Public Class ARSelect1


#Region "Form Load"

    ''' <summary>
    ''' Fills the lists first, then links each chosen box with its available box through Tag. The
    ''' drag-drop handlers use this link both to find the partner box and to reject drops coming
    ''' from another band.
    ''' </summary>
    Private Sub ARSelect1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call UpdateData()
        lbShortUser.Tag = lbShortAll
        lbShortAll.Tag = lbShortUser
        lbMediumUser.Tag = lbMediumAll
        lbMediumAll.Tag = lbMediumUser
        lbLongUser.Tag = lbLongAll
        lbLongAll.Tag = lbLongUser
    End Sub

    ''' <summary>
    ''' Moves the selected row of one box into its partner: LowToUp takes it from lbLower into
    ''' lbUpper, otherwise the reverse. strName picks the impact array for Change_Carbon. Nothing
    ''' happens unless the source box has a selection.
    ''' </summary>
    Private Sub TransferRow(ByVal lbUpper As ListBox, ByVal lbLower As ListBox, ByVal strName As String, ByVal LowToUp As Boolean, ByVal time As Integer)
        Dim boolpass As Boolean = False
        If LowToUp = True Then
            boolpass = If(lbLower.SelectedIndex = -1, False, True)
        Else
            boolpass = If(lbUpper.SelectedIndex = -1, False, True)
        End If

        If boolpass Then
            If LowToUp Then

            Else
                ' The impact entry is removed before the row leaves, while SelectedIndex still
                ' points at its position. The upper table is unsorted, so that index matches the
                ' array position.
                Change_Carbon(lbUpper.SelectedIndex, strName, True)
            End If

            Dim dtUpper As DataTable, dtLower As DataTable
            ' A box with no binding yet gets an empty table of the same shape. The lower one is
            ' sorted by payback then name, like the tables built in SetupPayBack.
            If lbUpper.DataSource Is Nothing Then
                dtUpper = NewRecTable(Nothing)
            Else
                dtUpper = CType(lbUpper.DataSource, DataTable)
            End If
            If lbLower.DataSource Is Nothing Then
                dtLower = NewRecTable(Nothing, True)
            Else
                dtLower = CType(lbLower.DataSource, DataTable)
            End If
            If LowToUp Then
                'move from lower to upper
                For Each dr As DataRow In dtLower.Rows
                    ' Rows are matched by displayed Recommendation text, which Sort_Locals keeps
                    ' unique within a band. SelectedItem is a DataRowView because the box is bound
                    ' to the table's default view.
                    If dr.Item("Recommendation").ToString = CType(lbLower.SelectedItem, DataRowView).Item("Recommendation").ToString Then
                        dtUpper.ImportRow(dr)
                        ' Delete removes a row in Added state from Rows at once, so the Exit For
                        ' below is what keeps the For Each enumerator valid.
                        dr.Delete()
                        Exit For
                    End If
                Next
            Else
                ' Move from upper to lower
                For Each dr As DataRow In dtUpper.Rows
                    If dr.Item("Recommendation").ToString = CType(lbUpper.SelectedItem, DataRowView).Item("Recommendation").ToString Then
                        dtLower.ImportRow(dr)
                        dr.Delete()
                        Exit For
                    End If
                Next
            End If

            ' AcceptChanges drops rows marked Deleted from both tables and marks the rest
            ' Unchanged, so a moved row does not linger in its old box.
            dtUpper.AcceptChanges()
            dtLower.AcceptChanges()

            lbUpper.DataSource = dtUpper
            lbUpper.DisplayMember = "Recommendation"
            lbLower.DataSource = dtLower
            lbLower.DisplayMember = "Recommendation"
            Call SetAddRemoveButtonStatus()

            If LowToUp Then
                ' ImportRow appended the row to the upper table, so its position is the last
                ' index. An empty impact entry is inserted there so the array grows in step with
                ' the list.
                Change_Carbon(lbUpper.Items.Count - 1, strName, False)
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables each Add button only while its chosen list is under its cap: 15 short, 10 medium, 5
    ''' long, the same sizes DataUpload allocates. For example, 10 medium entries disable
    ''' butMediumAdd.
    ''' </summary>
    Private Sub SetAddRemoveButtonStatus()

        If lbShortUser.Items.Count >= 15 Then ' Limit of short term recommendations
            butShortAdd.Enabled = False
        Else
            butShortAdd.Enabled = True
        End If
        If lbMediumUser.Items.Count >= 10 Then ' Limit of med term recommendations
            butMediumAdd.Enabled = False
        Else
            butMediumAdd.Enabled = True
        End If
        If lbLongUser.Items.Count >= 5 Then ' Limit of long term recommendations
            butLongAdd.Enabled = False
        Else
            butLongAdd.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Replaces ImpactArr, through the ByRef parameter, with a copy one element shorter (Remove) or
    ''' one longer. Removing index 1 from [a,b,c] gives [a,c] and returns b; inserting x at 1 into
    ''' [a,b] gives [a,x,b] and returns Nothing. A Nothing or empty array is left as is, so an
    ''' insert never starts a new array.
    ''' </summary>
    Private Function Change_Carbon_Helper(ByRef ImpactArr As String(), ByVal index As Integer, ByVal Remove As Boolean, ByVal InsertVal As String) As String
        Dim Path As String = Nothing
        If ImpactArr IsNot Nothing AndAlso Not ImpactArr.Length = 0 Then
            Dim TempArr() As String
            If Remove Then
                ReDim TempArr(ImpactArr.Length - 2)
            Else
                ReDim TempArr(ImpactArr.Length)
            End If

            Dim ArrCount As Integer = 0
            If Remove Then
                ' After the index is passed, ArrCount runs one ahead of i, which skips the removed
                ' element. For index 1 on [a,b,c]: i=0 copies a; i=1 saves b, then copies c.
                For i As Integer = 0 To TempArr.Length - 1
                    If i = index Then
                        Path = ImpactArr(ArrCount)
                        ArrCount += 1
                    End If
                    TempArr(i) = ImpactArr(ArrCount)
                    ArrCount += 1
                Next i
                ' When the last element is removed the loop never reaches i = index, so it is
                ' picked up here; removing index 2 from [a,b,c] returns c. A one-element array
                ' ends up empty and its element is returned.
                If index = TempArr.Length Then Path = ImpactArr(index)
            Else
                ' Slot index receives InsertVal and the later elements shift one place right;
                ' index may equal the old length, which appends.
                For i As Integer = 0 To TempArr.Length - 1
                    If i = index Then
                        TempArr(i) = InsertVal
                    Else
                        TempArr(i) = ImpactArr(ArrCount)
                        ArrCount += 1
                    End If
                Next i
            End If
            ' Because the parameter is ByRef, VB writes the new array back to the ActiveFile
            ' member passed in, even when that member is a property.
            ImpactArr = TempArr
        End If
        Return Path
    End Function

    ''' <summary>
    ''' Picks which ActiveFile impact array to edit from list. That is either a band word from the
    ''' buttons ("Low", "Med", "High") or a list-box name from drag and drop, matched on "short",
    ''' "medium" or "long". Returns the removed entry for a removal, otherwise Nothing. An unmatched
    ''' list changes nothing and returns Nothing.
    ''' </summary>
    Private Function Change_Carbon(ByVal index As Integer, ByVal list As String, ByVal Remove As Boolean, Optional ByVal InsertVal As String = Nothing) As String
        Select Case True
            'Flips the carbon array, this may not be defined, or exist, fail gracefully
            Case True = (list.ToLower() = "low" Or list.ToLower().Contains("short"))
                Return Change_Carbon_Helper(ActiveFile.LowImpact, index, Remove, InsertVal)
            Case True = (list.ToLower() = "med" Or list.ToLower().Contains("medium"))
                Return Change_Carbon_Helper(ActiveFile.MedImpact, index, Remove, InsertVal)
            Case True = (list.ToLower() = "high" Or list.ToLower().Contains("long"))
                Return Change_Carbon_Helper(ActiveFile.HighImpact, index, Remove, InsertVal)
        End Select
        Return Nothing
    End Function
#End Region

#Region "Add/Remove And Page change event"

    ''' <summary>
    ''' Each Add handler moves the selected available row into its band's chosen list, and each
    ''' Remove handler moves the selected chosen row back.
    ''' </summary>
    Private Sub butShortAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShortAdd.Click
        Call TransferRow(lbShortUser, lbShortAll, "Low", True, 0)
    End Sub

    Private Sub butShortRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShortRemove.Click
        Call TransferRow(lbShortUser, lbShortAll, "Low", False, 0)
    End Sub

    Private Sub butMediumAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMediumAdd.Click
        Call TransferRow(lbMediumUser, lbMediumAll, "Med", True, 1)
    End Sub

    Private Sub butMediumRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMediumRemove.Click
        Call TransferRow(lbMediumUser, lbMediumAll, "Med", False, 1)
    End Sub

    Private Sub butLongAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLongAdd.Click
        Call TransferRow(lbLongUser, lbLongAll, "High", True, 2)
    End Sub

    Private Sub butLongRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLongRemove.Click
        Call TransferRow(lbLongUser, lbLongAll, "High", False, 2)
    End Sub

    Private Sub Button_Next_Click(sender As Object, e As EventArgs) Handles Button_Next.Click
        ORC_MDI_Pages.MDIChangePage("E3i4")
    End Sub

#End Region

#Region "UpdateData"
    ''' <summary>
    ''' Rebuilds all three band pairs from saved data. Each saved answer ID is looked up as a
    ''' QuestList ID in the recommendation XML and its Ref is collected; the refs then feed
    ''' SetupPayBack for each band. Any exception is swallowed, leaving the lists as they stood at
    ''' that point.
    ''' </summary>
    Public Overrides Sub UpdateData()
        Try
            Dim RecDoc As Xml.XmlDocument = SV.RecommendationXMLDoc
            Dim Node As Xml.XmlNode = RecDoc.SelectSingleNode("/Recommendations/QuestLists")
            ' Without a QuestLists node nothing is rebuilt and the lists keep their previous
            ' contents.
            If Node Is Nothing Then Return

            Dim recommendationIDs As New Collection
            If Not IsNothing(ActiveFile.SelectID) Then
                If ActiveFile.SelectID.Length > 0 Then
                    Dim recRef As String
                    For i As Integer = 0 To ActiveFile.SelectID.Length - 1
                        For j As Integer = 1 To ActiveFile.SelectID(i).Length - 1 'First id can be ignored since all the _8 is equivalent to the non _8
                            If Not (ActiveFile.SelectID(i)(j) Is Nothing) Then
                                Dim RecID As String = ActiveFile.SelectID(i)(j)
                                If RecID <> "" Then
                                    ' Only the first matching QuestList's Ref is used. Refs may
                                    ' repeat in the collection; Sort_Locals later keeps one row
                                    ' per recommendation text.
                                    Dim QuestListNode As Xml.XmlNode = Node.SelectSingleNode(String.Format("QuestList[ID = '{0}']/Ref", RecID))
                                    If Not QuestListNode Is Nothing Then
                                        recRef = QuestListNode.InnerText
                                        If recRef <> "" Then recommendationIDs.Add(recRef)
                                    End If
                                End If
                            End If
                        Next j
                    Next i
                End If
            End If

            ' Bands are half-open ranges (Lower, Upper]: short is above -1 up to 3, medium above 3
            ' up to 7, long above 7 up to 1000. A payback of 3 lands in short and 4 in medium. The
            ' last argument selects which cap SetupPayBack applies.
            Call SetupPayBack(ActiveFile.LowCode, 3, -1, recommendationIDs, lbShortUser, lbShortAll, 0)
            Call SetupPayBack(ActiveFile.MedCode, 7, 3, recommendationIDs, lbMediumUser, lbMediumAll, 1)
            Call SetupPayBack(ActiveFile.HighCode, 1000, 7, recommendationIDs, lbLongUser, lbLongAll, 2)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Splits one band's recommendations. Rows whose Ref is in code go to the upper (chosen) box in
    ''' code's order; the rest go to the lower box, sorted by payback then name. Since code is the
    ''' saved chosen list, reopening the form restores the user's order.
    ''' </summary>
    Private Sub SetupPayBack(ByVal code() As String, ByVal Upper As Integer, ByVal Lower As Integer, ByVal RecRefs As Collection, ByVal lbUpper As ListBox, ByVal lbLower As ListBox, ByVal time As Integer)
        Dim dtCurrent As DataTable = Nothing
        dtCurrent = Sort_Locals(Upper, Lower, RecRefs)
        Dim dtUpper As DataTable = NewRecTable("Upper")
        Dim dtLower As DataTable = NewRecTable("Lower", True)
        Dim blnFound As Boolean = False
        Dim dr As DataRow = Nothing
        Try 'need try because on change/update on load sometimes index error in this

            ' For each saved code the inner loop leaves dr on the matching row. If there is none,
            ' blnFound stays False and dr, left on the last row, is not imported. Codes with no
            ' current recommendation, for example after an answer changed, are dropped.
            For i As Integer = 0 To code.Length - 1 'This loop organizes the list by the existing codes, which the LTR requires.
                For Each dr In dtCurrent.Rows
                    If dr.Item("Ref").ToString = code(i) Then
                        blnFound = True
                        Exit For
                    End If
                Next dr
                If blnFound Then
                    dtUpper.ImportRow(dr)
                End If
                blnFound = False
            Next

            'This check fixes the problem where an answer deeper in the decision tree (populating lists) is changed (and thusly changes recommendations needed),
            'and some old answers are still saved in lists. This check evaluates the potentially extra recommendations to get rid of recommendations no longer needed.
            For Each dr In dtCurrent.Rows
                For j As Integer = 0 To code.Length - 1
                    If dr.Item("Ref").ToString = code(j) Then
                        blnFound = True
                        Exit For
                    End If
                Next
                If Not blnFound Then
                    dtLower.ImportRow(dr)
                End If
                blnFound = False
            Next

            lbUpper.DataSource = Nothing 'set to null becuase I was having some caching issues
            lbLower.DataSource = Nothing

            ' Items.Clear is allowed only while DataSource is Nothing, so it must come after the
            ' lines above.
            lbUpper.Items.Clear()
            lbLower.Items.Clear()

            lbUpper.DataSource = dtUpper
            lbUpper.DisplayMember = "Recommendation"
            lbLower.DataSource = dtLower
            lbLower.DisplayMember = "Recommendation"

            Dim intCount As Integer = 0

            ' time selects the band cap: 0 is short (15), 1 is medium (10), anything else is long
            ' (5). At or above the cap, the band's Add button is disabled here.
            If time = 0 Then
                If lbUpper.Items.Count >= 15 Then ' Limit of short term recommendations
                    butShortAdd.Enabled = False
                    Do Until lbUpper.Items.Count <= 15
                        lbLower.Items.RemoveAt(lbUpper.Items.Count - 1)
                    Loop
                End If
            ElseIf time = 1 Then
                If lbUpper.Items.Count >= 10 Then ' Limit of med term recommendations
                    butMediumAdd.Enabled = False
                    Do Until lbUpper.Items.Count <= 10
                        lbLower.Items.RemoveAt(lbUpper.Items.Count - 1)
                    Loop
                End If
            Else
                If lbUpper.Items.Count >= 5 Then ' Limit of long term recommendations
                    butLongAdd.Enabled = False
                    Do Until lbUpper.Items.Count <= 5
                        lbLower.Items.RemoveAt(lbUpper.Items.Count - 1)
                    Loop
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns a table of the recommendations among RecRefs whose GPGPayback lies in (LowerBound,
    ''' UpperBound], holding the Ref, text and payback of each. Rows are keyed by recommendation
    ''' text, so when two refs share a text only the first gives a row.
    ''' </summary>
    Public Function Sort_Locals(ByVal UpperBound As Integer, ByVal LowerBound As Integer, ByVal RecRefs As Collection) As DataTable
        Dim RecDoc As Xml.XmlDocument = SV.RecommendationXMLDoc

        Dim DS As New DataSet
        Dim DT As DataTable = NewRecTable(Nothing)

        Dim dic As New Dictionary(Of String, DataRow) 'Used to store rows that must be deleted later. Can't delete them in the foreach loop or the enumerator gets messed up.
        For Each RecRef As String In RecRefs 'Checks to see if the rec qualifys as short, med, long and if the rec is in the recrefs list
            ' The XPath comparison is numeric, so a payback of 7 passes "> 3 and <= 7" for the
            ' medium band but fails "> 7" for long.
            Dim RecListNode As Xml.XmlNode = RecDoc.SelectSingleNode(String.Format("/Recommendations/RecLists/RecList[Ref = '{0}' and GPGPayback > {1} and GPGPayback <= {2}]", RecRef, LowerBound, UpperBound))

            If Not RecListNode Is Nothing Then
                Dim dr As DataRow = DT.NewRow()
                dr.Item("Ref") = RecRef
                Dim tmpNode As Xml.XmlNode = RecListNode.SelectSingleNode("Recommendation")
                If Not tmpNode Is Nothing Then dr.Item("Recommendation") = tmpNode.InnerText
                tmpNode = RecListNode.SelectSingleNode("GPGPayback")
                ' GPG Payback is an Integer column, so the text is converted on assignment.
                If Not tmpNode Is Nothing Then dr.Item("GPG Payback") = tmpNode.InnerText
                If Not dic.ContainsKey(CStr(dr.Item("Recommendation"))) Then dic.Add(CStr(dr.Item("Recommendation")), dr)
            End If
        Next

        ' A row from NewRow stays detached until added here, so skipped duplicates never enter DT.
        For Each row As DataRow In dic.Values 'Add the filtered rows to the returing array!!!
            DT.Rows.Add(row)
        Next

        Return DT
    End Function

    ''' <summary>
    ''' Builds the shared three-column shape; DataUpload reads columns by position (0
    ''' Recommendation, 2 Ref), so the order matters. SortPayBack sorts the default view, which
    ''' bound list boxes display, so such a table shows by payback then name whatever its row order.
    ''' </summary>
    Private Function NewRecTable(ByVal strName As String, Optional ByVal SortPayBack As Boolean = False) As DataTable
        Dim dt As DataTable
        If strName Is Nothing Then
            dt = New DataTable
        Else
            dt = New DataTable(strName)
        End If
        With dt
            .Columns.Add("Recommendation", GetType(String))
            .Columns.Add("GPG Payback", GetType(Integer))
            .Columns.Add("Ref", GetType(String))
            If SortPayBack Then .DefaultView.Sort = "GPG Payback, Recommendation"
        End With
        Return dt
    End Function
#End Region

#Region "Data Upload Method"
    '========================================
    ' Data Upload Methods for saving the data store in this form - for this Questionaire
    '========================================


    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        ' Uploads data from the form into the SafeFile for this Questionaire.
        DataUpload = False

        Dim itmList As DataRowView = Nothing

        ' Arrays are reallocated on each upload with the band caps (15, 10, 5 slots); slots past
        ' the chosen count stay Nothing.
        ActiveFile.LowRecs = New String(14) {}  ' Set the Length of the Array
        ActiveFile.MedRecs = New String(9) {}  ' Set the Length of the Array
        ActiveFile.HighRecs = New String(4) {}  ' Set the Length of the Array

        ActiveFile.LowCode = New String(14) {}  ' Set the Length of the Array
        ActiveFile.MedCode = New String(9) {}  ' Set the Length of the Array
        ActiveFile.HighCode = New String(4) {}  ' Set the Length of the Array

        Try
            ' Reading past the last item throws, and the Catch ends the loop; this is how a
            ' shorter list stops. For example, 4 short entries fill LowRecs(0) to LowRecs(3).
            ' Column 0 is the recommendation text and column 2 its Ref.
            For i As Integer = 0 To 14
                itmList = DirectCast(lbShortUser.Items(i), DataRowView)
                ActiveFile.LowRecs(i) = itmList.Item(0).ToString
                ActiveFile.LowCode(i) = itmList.Item(2).ToString
            Next
        Catch ex As Exception

        End Try

        Try
            For i As Integer = 0 To 9
                itmList = DirectCast(lbMediumUser.Items(i), DataRowView)
                ActiveFile.MedRecs(i) = itmList.Item(0).ToString
                ActiveFile.MedCode(i) = itmList.Item(2).ToString
            Next
        Catch ex As Exception

        End Try

        Try
            For i As Integer = 0 To 4
                itmList = DirectCast(lbLongUser.Items(i), DataRowView)
                ActiveFile.HighRecs(i) = itmList.Item(0).ToString
                ActiveFile.HighCode(i) = itmList.Item(2).ToString
            Next
        Catch ex As Exception

        End Try


        ' Returns False in every case, including a complete copy.
        Return False
    End Function

#End Region

#Region "Drag and Drop"

    ''' <summary>
    ''' Shared drag state: DragStarted marks a drag begun in this form, DragSource is the box it
    ''' started in, FromLower says it started in an available box, and ToLower is set by the drop
    ''' handler before Drop reads it.
    ''' </summary>
    Private DragStarted As Boolean = False
    Private DragSource As ListBox
    Private FromLower As Boolean
    Private ToLower As Boolean

    ''' <summary>
    ''' Starts a drag that carries the item's index as text. DoDragDrop blocks until the drop ends,
    ''' so the state fields are set first.
    ''' </summary>
    Private Sub UpperListBoxes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbShortUser.MouseDown, lbMediumUser.MouseDown, lbLongUser.MouseDown
        Dim lb As ListBox = CType(sender, ListBox)
        Dim ix As Integer = lb.IndexFromPoint(e.Location)
        If ix <> -1 Then
            FromLower = False
            DragStarted = True
            DragSource = lb

            lb.DoDragDrop(ix.ToString(), DragDropEffects.Move)
        End If
    End Sub

    Private Sub LowerListBoxes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbShortAll.MouseDown, lbMediumAll.MouseDown, lbLongAll.MouseDown
        Dim lb As ListBox = CType(sender, ListBox)
        Dim ix As Integer = lb.IndexFromPoint(e.Location)
        If ix <> -1 Then
            FromLower = True
            DragStarted = True
            DragSource = lb
            lb.DoDragDrop(ix.ToString(), DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' Only drags begun in this form and carrying text may move; other drags are refused.
    ''' </summary>
    Private Sub UpperListBoxes_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbShortUser.DragOver, lbMediumUser.DragOver, lbLongUser.DragOver
        If DragStarted Then
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Move
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Available boxes accept only rows dragged from a chosen box, so the available list cannot be
    ''' reordered.
    ''' </summary>
    Private Sub LowerListBoxes_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbShortAll.DragOver, lbMediumAll.DragOver, lbLongAll.DragOver
        If DragStarted Then
            If e.Data.GetDataPresent(DataFormats.Text) Then
                If FromLower Then
                    e.Effect = DragDropEffects.None
                Else
                    e.Effect = DragDropEffects.Move
                End If
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Handles a drop on a chosen box: either an add from the partner available box, subject to the
    ''' band cap, or a reorder within the box. The Tag check ignores drops from another band's
    ''' boxes.
    ''' </summary>
    Private Sub UpperListBoxes_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbShortUser.DragDrop, lbMediumUser.DragDrop, lbLongUser.DragDrop
        If Not DragStarted Then Return
        DragStarted = False

        Dim lbDrop As ListBox = CType(sender, ListBox)
        If DragSource IsNot lbDrop AndAlso DragSource IsNot lbDrop.Tag Then Return
        If FromLower Then
            ' Limit comes from the box name; lbMediumUser, for example, gives 10.
            Dim Limit As Integer = 0
            Select Case True
                Case True = (lbDrop.Name.ToLower.Contains("short"))
                    Limit = 15
                Case True = (lbDrop.Name.ToLower.Contains("medium"))
                    Limit = 10
                Case True = (lbDrop.Name.ToLower.Contains("long"))
                    Limit = 5
            End Select

            If lbDrop.Items.Count >= Limit Then ' Limit of recommendations in this list
                MessageBox.Show(String.Format("This list may contain {0} items.  It is already full.", Limit), "List Full", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If
        End If

        ToLower = False
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim lbPick As ListBox
            If FromLower Then
                ' For an add, the dragged index refers to the partner available box, found through
                ' Tag.
                lbPick = CType(lbDrop.Tag, ListBox)
            Else
                lbPick = lbDrop
            End If
            Dim AddToEnd As Boolean = False
            Dim pt As Point = lbDrop.PointToClient(New Point(e.X, e.Y))
            Dim ix As Integer = lbDrop.IndexFromPoint(pt)
            ' IndexFromPoint gives -1 outside any item. An empty box uses 0, a point below the
            ' last item appends, and a point above the first inserts at 0; any other miss leaves
            ' -1, which Drop ignores.
            If ix = -1 Then
                If lbDrop.Items.Count = 0 Then
                    ix = 0
                Else
                    Dim rc As Rectangle = lbDrop.GetItemRectangle(lbDrop.Items.Count - 1)
                    If pt.Y >= rc.Bottom Then
                        ix = lbDrop.Items.Count - 1
                        AddToEnd = True
                    Else
                        rc = lbDrop.GetItemRectangle(0)
                        If pt.Y <= rc.Top Then
                            ix = 0
                        End If
                    End If
                End If
            End If
            ' e.Data holds the dragged item's index as text, and CInt turns it back into a number.
            Drop(lbPick, lbDrop, CInt(e.Data.GetData(System.Windows.Forms.DataFormats.Text)), ix, AddToEnd)
        End If
    End Sub

    ''' <summary>
    ''' Handles a drop on an available box. Only rows from the partner chosen box are moved; they
    ''' are appended, because the sorted view decides the display order.
    ''' </summary>
    Private Sub LowerListBoxes_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbShortAll.DragDrop, lbMediumAll.DragDrop, lbLongAll.DragDrop
        If Not DragStarted Then Return
        DragStarted = False
        Dim lbDrop As ListBox = CType(sender, ListBox)
        If DragSource IsNot lbDrop AndAlso DragSource IsNot lbDrop.Tag Then Return
        ToLower = True
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If Not FromLower Then
                Dim lbPick As ListBox = CType(lbDrop.Tag, ListBox)
                Drop(lbPick, lbDrop, CInt(e.Data.GetData(System.Windows.Forms.DataFormats.Text)), lbDrop.IndexFromPoint(lbDrop.PointToClient(New Point(e.X, e.Y))), False)
            Else
                'NOOP
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the row at dix of pickListBox into dropListBox at ix by copying its three fields into
    ''' a new row of the drop table. It also keeps the band's impact array aligned with the chosen
    ''' list. FromLower and ToLower, set by the drag handlers, choose one of the cases below.
    ''' </summary>
    Public Sub Drop(ByVal pickListBox As ListBox, ByVal dropListBox As ListBox, ByVal dix As Integer, ByVal ix As Integer, Optional ByVal bAtEnd As Boolean = False)

        Dim dtPick As DataTable = CType(pickListBox.DataSource, DataTable)
        ' Items(dix) is the row as displayed, and in a sorted available box that is not its table
        ' position, so the underlying row is taken from the DataRowView.
        Dim drv As Object = pickListBox.Items(dix)
        Dim drPick As DataRow = (CType(drv, DataRowView)).Row

        Dim dtDrop As DataTable = CType(dropListBox.DataSource, DataTable)
        Dim newDR As DataRow = dtDrop.NewRow()
        newDR("Ref") = drPick("Ref")
        newDR("Recommendation") = drPick("Recommendation")
        newDR("GPG Payback") = drPick("GPG Payback")

        If FromLower Then
            If ToLower Then

            Else
                ' An add inserts an empty impact entry at the new position, so array index i still
                ' matches chosen item i.
                If ix <> -1 Then
                    dtPick.Rows.Remove(drPick)
                    If bAtEnd Then
                        dtDrop.Rows.Add(newDR)
                        dropListBox.SelectedIndex = dropListBox.Items.Count - 1
                    Else
                        dtDrop.Rows.InsertAt(newDR, ix)
                        dropListBox.SelectedIndex = ix
                    End If
                    Change_Carbon(dropListBox.SelectedIndex, dropListBox.Name, False)
                End If
            End If
        Else
            If ToLower Then
                ' The impact entry is removed before the row, while dix still gives its position
                ' in the unsorted chosen table.
                Change_Carbon(dix, pickListBox.Name, True)
                dtPick.Rows.Remove(drPick)
                dtDrop.Rows.Add(newDR)
            Else
                ' A reorder removes the impact entry and reinserts the same value at the new
                ' index. Moving item 0 of [a,b,c] to ix 2: the row leaves, giving [b,c], then
                ' InsertAt 2 gives [b,c,a], and the array changes the same way.
                If ix <> -1 Then
                    Dim path As String = Change_Carbon(dix, pickListBox.Name, True)
                    dtPick.Rows.Remove(drPick)
                    dtDrop.Rows.InsertAt(newDR, ix)
                    dropListBox.SelectedIndex = ix
                    Change_Carbon(dropListBox.SelectedIndex, dropListBox.Name, False, path)
                End If
            End If
        End If

        ' The move may have reached or freed a band's cap.
        Call Me.SetAddRemoveButtonStatus()
    End Sub

#End Region

End Class
