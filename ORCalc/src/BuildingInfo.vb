Imports CustContLib.General

''' <summary>
''' Advisory report page for the building data and the AR inspection. For a DEC and AR file the
''' building data come from the DEC through BuildingInfoImport and are shown read-only, since
''' FinalCalcs imports them again; an AR-only file has them typed in here, TUFA included, as it
''' has no floor-area page.
''' </summary>
Public Class BuildingInfo
    Inherits MyForm

    Public Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)

    ''' <summary>
    ''' True until UpdateData has filled the controls, so their change events write nothing back
    ''' half-filled.
    ''' </summary>
    Dim Filling As Boolean = True

    Private Sub BuildingInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler Me.PageNowValid, AddressOf ActiveFile.CheckForData

        For Each cb As ComboBox In New ComboBox() {ComboBox_Service1, ComboBox_Service2, ComboBox_Service3}
            cb.Items.Add("Not used")
            For i As Integer = 0 To ActiveFile.ConversionFactors.Count - 1
                cb.Items.Add(ActiveFile.ConversionFactors.Item(i).name)
            Next
        Next

        UpdateData()
    End Sub

    Private Sub numericTextboxKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_TUFA.KeyPress, TextBox_Qty1.KeyPress, TextBox_Qty2.KeyPress, TextBox_Qty3.KeyPress
        GeneralNumericTextboxKeyPress(sender, e, False, False)
    End Sub

    Private Sub Data_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_PropertyType.TextChanged, TextBox_TUFA.TextChanged, ComboBox_Service1.TextChanged, TextBox_Qty1.TextChanged, ComboBox_Service2.TextChanged, TextBox_Qty2.TextChanged, ComboBox_Service3.TextChanged, TextBox_Qty3.TextChanged, TextBox_OSRUsed.TextChanged, TextBox_ARSpecialsArea.TextChanged, ComboBox_Heritage.SelectedIndexChanged, ComboBox_Inspection.SelectedIndexChanged, DateTimePicker_ARInspection.ValueChanged
        If Not Filling Then CheckControls()
    End Sub

    ''' <summary>
    ''' The page is uploaded and the file checked in full, so Check_BuildingInfo decides whether
    ''' Next is enabled.
    ''' </summary>
    Private Sub CheckControls()
        DataUpload()
        RaiseEvent PageNowValid("BuildingInfo", True)
        Button_Next.Enabled = ActiveFile.p_BuildingInfo
    End Sub

    Private Sub Button_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        ORC_MDI_Pages.MDIChangePage("E3i2")
    End Sub

    Public Overrides Sub UpdateData()
        Filling = True
        If ActiveFile.DECCheck Then ActiveFile.BuildingInfoImport()
        GroupBox1.Enabled = Not ActiveFile.DECCheck

        TextBox_PropertyType.Text = ActiveFile.PropertyType
        If ActiveFile.TUFA.HasValue Then TextBox_TUFA.Text = ActiveFile.TUFA.Value
        Dim Names() As ComboBox = {ComboBox_Service1, ComboBox_Service2, ComboBox_Service3}
        Dim Qtys() As TextBox = {TextBox_Qty1, TextBox_Qty2, TextBox_Qty3}
        For i As Integer = 0 To 2
            Names(i).Text = ActiveFile.ServicesName(i)
            Qtys(i).Text = ActiveFile.ServicesQty(i)
        Next
        TextBox_OSRUsed.Text = ActiveFile.OSRUsed
        TextBox_ARSpecialsArea.Text = ActiveFile.ARSpecialsArea

        ComboBox_Heritage.SelectedItem = ActiveFile.Heritage
        ComboBox_Inspection.SelectedItem = ActiveFile.Inspection
        If ActiveFile.ARInspectionDate.HasValue Then DateTimePicker_ARInspection.Value = ActiveFile.ARInspectionDate.Value
        Filling = False
        CheckControls()
    End Sub

    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        ' The building data of a DEC and AR file stay as BuildingInfoImport set them.
        If Not ActiveFile.DECCheck Then
            ActiveFile.PropertyType = TextBox_PropertyType.Text
            If IsNumeric(TextBox_TUFA.Text) Then ActiveFile.TUFA = CDec(TextBox_TUFA.Text) Else ActiveFile.TUFA = Nothing
            Dim Names() As ComboBox = {ComboBox_Service1, ComboBox_Service2, ComboBox_Service3}
            Dim Qtys() As TextBox = {TextBox_Qty1, TextBox_Qty2, TextBox_Qty3}
            For i As Integer = 0 To 2
                ' A blank name is a service not used, and a blank quantity is none given.
                ActiveFile.ServicesName(i) = If(Names(i).Text = "", Nothing, Names(i).Text)
                ActiveFile.ServicesQty(i) = If(IsNumeric(Qtys(i).Text), Qtys(i).Text, Nothing)
            Next
            ActiveFile.OSRUsed = TextBox_OSRUsed.Text
            ActiveFile.ARSpecialsArea = TextBox_ARSpecialsArea.Text
        End If

        ActiveFile.Heritage = ComboBox_Heritage.Text
        ActiveFile.Inspection = ComboBox_Inspection.Text
        ActiveFile.ARInspectionDate = DateTimePicker_ARInspection.Value.Date

        Return False
    End Function

End Class
