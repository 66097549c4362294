''' <summary>
''' Asks for a benchmark category and building type of the CIP to stand for one the CIP lacks. The
''' caller sets strMissingName and strMissingOption; on OK, strFoundName and strFoundOption hold
''' the replacement.
''' </summary>
Public Class Missingbenchmark
    Public strMissingName, strMissingOption As String
    Public strFoundName, strFoundOption As String

    Private Sub Missingbenchmark_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "The CIP has no benchmark category """ & strMissingName & """ with the building type """ & strMissingOption & """." & vbCrLf & "Please choose the category and building type to use instead."
        ' Cleared first, since the caller shows the dialog again when the choice is already in use.
        ComboBox_Name.Items.Clear()
        ComboBox_Name.Items.AddRange(Find_BenchmarkNames())
    End Sub

    Private Sub ComboBox_Name_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Name.SelectedIndexChanged
        ComboBox_Option.Items.Clear()
        ComboBox_Option.Items.AddRange(Find_Options(ComboBox_Name.SelectedItem))
    End Sub

    Private Sub ComboBox_Option_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Option.SelectedIndexChanged
        OK_Button.Enabled = ComboBox_Option.SelectedIndex >= 0
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        strFoundName = ComboBox_Name.SelectedItem
        strFoundOption = ComboBox_Option.SelectedItem
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
