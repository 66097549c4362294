Imports CustContLib

''' <summary>
''' Advisory report questions. Each question of the recommendation data file gets a combo named
''' by its question code, whose items are cValue answers; the answers given are kept in
''' ActiveFile.SelectID as (question code, answer code) pairs.
''' </summary>
Public Class advrep1
    Inherits MyForm

    Public Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)

    ''' <summary>
    ''' True until UpdateData has selected the saved answers, so SelectID is not rewritten from
    ''' half-filled combos.
    ''' </summary>
    Dim Filling As Boolean = True

    Private Sub advrep1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler Me.PageNowValid, AddressOf ActiveFile.CheckForData
        CreateControls()
        UpdateData()
    End Sub

    Private Sub CreateControls()
        For Each Question As Xml.XmlNode In SV.RecommendationXMLDoc.SelectNodes("/Recommendations/Questions/Question")
            Dim labelQuestion As New Label
            With labelQuestion
                .Text = Question.SelectSingleNode("Text").InnerText
                .AutoSize = True
                .Margin = New Padding(3, 6, 3, 3)
            End With

            Dim ComboBoxAnswer As New ComboBox
            With ComboBoxAnswer
                .DropDownStyle = ComboBoxStyle.DropDownList
                .Name = Question.SelectSingleNode("ID").InnerText
                .Size = New Size(290, 21)
                For Each Answer As Xml.XmlNode In Question.SelectNodes("Answer")
                    .Items.Add(New cValue(Answer.SelectSingleNode("Text").InnerText, Answer.SelectSingleNode("ID").InnerText))
                Next
            End With
            AddHandler ComboBoxAnswer.SelectedIndexChanged, AddressOf Answer_Changed

            TLP_Questions.Controls.Add(labelQuestion)
            TLP_Questions.Controls.Add(ComboBoxAnswer)
        Next
    End Sub

    Private Sub Answer_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Filling Then CheckControls()
    End Sub

    ''' <summary>
    ''' The answers are uploaded and the file checked in full, so Check_ARQuestion decides whether
    ''' Next is enabled.
    ''' </summary>
    Private Sub CheckControls()
        DataUpload()
        RaiseEvent PageNowValid("ARQuestion", True)
        Button_Next.Enabled = ActiveFile.p_ARQuestion
    End Sub

    Private Sub Button_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        ORC_MDI_Pages.MDIChangePage("E3i3")
    End Sub

    Public Overrides Sub UpdateData()
        Filling = True
        For Each Pair As String() In ActiveFile.SelectID
            SelectOrCheck(TabPage1, Pair(0), Pair(1))
        Next
        Filling = False
        CheckControls()
    End Sub

    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        Dim Pairs As New List(Of String())
        For Each ComboBoxAnswer As ComboBox In TLP_Questions.Controls.OfType(Of ComboBox)()
            If ComboBoxAnswer.SelectedItem IsNot Nothing Then Pairs.Add(New String() {ComboBoxAnswer.Name, CType(ComboBoxAnswer.SelectedItem, cValue).Value})
        Next
        ActiveFile.SelectID = Pairs.ToArray

        Return False
    End Function

End Class
