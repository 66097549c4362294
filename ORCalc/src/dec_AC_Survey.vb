Imports CustContLib

''' <summary>
''' The air-conditioning questions: ACSurvey(0) "Yes" or "No" for air conditioning present, (1)
''' the kW rating or "True" when it is unknown, (2) the estimated output code (1 to 3) for an
''' unknown rating, and (3) the inspection-commissioned code (1 to 4). Codes are the list
''' positions plus one.
''' </summary>
Public Class dec_AC_Survey
    Inherits MyForm

    ' =========================
    '  Raise events to master
    ' =========================
    Public Event PageNowValid(ByVal prop As String, ByVal complete As Boolean)

    ''' <summary>
    ''' Set while UpdateData fills the boxes, so their change events do not write half-filled
    ''' answers back to the file.
    ''' </summary>
    Dim Loading As Boolean = False

    Private Sub decAC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler PageNowValid, AddressOf ActiveFile.CheckForData
        UpdateData()
        Dim nt As New NumericTextbox(TextBox_kW, False, False)
        CheckControls()
    End Sub

    Private Sub numericTextboxKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_kW.KeyPress
        General.GeneralNumericTextboxKeyPress(sender, e, False, False)
    End Sub

    ''' <summary>
    ''' The rating questions apply only with air conditioning; the estimate stands in for an
    ''' unknown rating.
    ''' </summary>
    Private Sub Answer_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_ACPresent.SelectedIndexChanged, CheckBox_Unknown.CheckedChanged, TextBox_kW.TextChanged, ComboBox_Estimated.SelectedIndexChanged, ComboBox_Inspection.SelectedIndexChanged
        Dim Present As Boolean = ComboBox_ACPresent.SelectedItem = "Yes"
        CheckBox_Unknown.Enabled = Present
        TextBox_kW.Enabled = Present And Not CheckBox_Unknown.Checked
        ComboBox_Estimated.Enabled = Present And CheckBox_Unknown.Checked
        ComboBox_Inspection.Enabled = Present
        CheckControls()
    End Sub

    '******************************************************
    '*** Writes the page to the file, which then checks it
    '******************************************************
    Sub CheckControls()
        If Loading Then Exit Sub
        DataUpload()
        ' A full check, so p_ACSurvey below is the file's own verdict on what was just written.
        RaiseEvent PageNowValid("ACSurvey", True)
        If ActiveFile.p_ACSurvey Then
            ShowCheck(Label11, Button_Next, "", True)
        Else
            ShowCheck(Label11, Button_Next, "Say whether the building has air conditioning and, if it has, whether an inspection has been commissioned.", False)
        End If
    End Sub

    Private Sub Button_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Next.Click
        If ActiveFile.ARCheck Then
            ORC_MDI_Pages.MDIChangePage("E3i1")
        Else
            ORC_MDI_Pages.MDIChangePage("E4")
        End If
    End Sub

    '=================================
    'Load the data from the active file into the form
    '=================================
    Public Overrides Sub UpdateData()
        Loading = True
        ComboBox_ACPresent.SelectedItem = ActiveFile.ACSurvey(0)
        If ActiveFile.ACSurvey(0) = "Yes" Then
            ' A saved file keeps no flag for an unknown rating, only the missing kW value.
            CheckBox_Unknown.Checked = ActiveFile.ACSurvey(1) Is Nothing OrElse ActiveFile.ACSurvey(1) = "True"
            If Not CheckBox_Unknown.Checked Then TextBox_kW.Text = ActiveFile.ACSurvey(1)
            ComboBox_Estimated.SelectedIndex = CInt(Val(ActiveFile.ACSurvey(2))) - 1
            ComboBox_Inspection.SelectedIndex = CInt(Val(ActiveFile.ACSurvey(3))) - 1
        End If
        Loading = False
    End Sub

    '=================================
    'Save the dataentry from the form to the active file
    '=================================
    Public Overrides Function DataUpload(Optional ByVal IsSave As Boolean = False) As Boolean
        ActiveFile.ACSurvey(0) = ComboBox_ACPresent.SelectedItem
        ActiveFile.ACSurvey(1) = Nothing
        ActiveFile.ACSurvey(2) = Nothing
        ActiveFile.ACSurvey(3) = Nothing
        ' Without air conditioning the other answers stay Nothing, which the XML writes as an
        ' unknown rating and inspection code 4.
        If ComboBox_ACPresent.SelectedItem = "Yes" Then
            If CheckBox_Unknown.Checked Then
                ActiveFile.ACSurvey(1) = "True"
                If ComboBox_Estimated.SelectedIndex >= 0 Then ActiveFile.ACSurvey(2) = CStr(ComboBox_Estimated.SelectedIndex + 1)
            ElseIf TextBox_kW.Text <> "" Then
                ActiveFile.ACSurvey(1) = TextBox_kW.Text
            End If
            If ComboBox_Inspection.SelectedIndex >= 0 Then ActiveFile.ACSurvey(3) = CStr(ComboBox_Inspection.SelectedIndex + 1)
        End If

        ' This always returns False.
        Return False
    End Function

End Class
