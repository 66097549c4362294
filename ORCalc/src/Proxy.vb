' Edits the proxy connection settings held in SV.WebCS and saves them to My.Settings. Proxy_Load
' copies SV.WebCS into the controls, and OK copies the controls back, saves them with the username
' and password passed through EncryptString, and closes. The radio buttons choose mode 0, 1 or 2,
' which enables either the manual fields or the setup button. The bLoading flag keeps the caution
' message from showing while Load checks a radio button from the stored mode.
Imports System.IO
Public Class Proxy
    ''' <summary>
    ''' True only during Proxy_Load, so that checking the no-connection button from code shows no
    ''' caution message.
    ''' </summary>
    Dim bLoading As Boolean


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Mode numbers are 0 automatic, 1 manual and 2 no connection, and Proxy_Load maps them
        ' back the same way; if no button is checked the mode keeps its old value.
        If rbAuto.Checked Then SV.WebCS.iProxyMode = 0
        If rbManual.Checked Then SV.WebCS.iProxyMode = 1
        If rbNoConnection.Checked Then SV.WebCS.iProxyMode = 2
        SV.WebCS.BypassLocalProxy = cbByPassLocal.Checked
        SV.WebCS.host = tbHost.Text
        ' A port of -1 marks a blank, non-numeric or out-of-range entry, and Proxy_Load shows it
        ' again as an empty box.
        If IsNumeric(tbPort.Text) Then
            ' IsNumeric also accepts text such as 99999999999, which passes the check but
            ' overflows CInt, so that case also ends as -1.
            Try
                SV.WebCS.port = CInt(tbPort.Text)
            Catch ex As OverflowException
                SV.WebCS.port = -1
            End Try
        Else
            SV.WebCS.port = -1
        End If
        SV.WebCS.username = tbUserName.Text
        SV.WebCS.password = tbPassword.Text
        ' Runs after every SV.WebCS field is set, so the saved values match what the dialog closes
        ' with.
        UploadWebCSSettings()
        Me.Close()

    End Sub

    Private Sub UploadWebCSSettings()
        My.Settings.ProxyChoice = SV.WebCS.iProxyMode
        My.Settings.ProxyBypass = SV.WebCS.BypassLocalProxy
        My.Settings.ProxyAddress = SV.WebCS.host
        My.Settings.ProxyPort = SV.WebCS.port
        My.Settings.ProxyUsername = EncryptString(SV.WebCS.username)
        My.Settings.ProxyPassword = EncryptString(SV.WebCS.password)
    End Sub

    Private Sub rbCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbManual.CheckedChanged, rbAuto.CheckedChanged, rbNoConnection.CheckedChanged
        ' A change fires for both the button turning off and the one turning on, so only the newly
        ' checked button updates the controls, once per selection.
        If DirectCast(sender, RadioButton).Checked Then
            gbManualSettings.Enabled = rbManual.Checked
            butSetup.Enabled = rbNoConnection.Checked
            lblSetup.Visible = rbNoConnection.Checked
            If rbNoConnection.Checked Then
                If bLoading = False Then
                    MessageBox.Show("This should be used as a last resort only if automatic and then manual connection fails." & vbCrLf & "This option will require you to visit a web page and copy a password into ORCalc each time you produce an output.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Sub

    Private Sub Proxy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bLoading = True
        Dim i As Integer = SV.WebCS.iProxyMode
        ' A stored mode outside 0 to 2 leaves every radio button unchecked.
        Select Case i
            Case 0
                rbAuto.Checked = True
            Case 1
                rbManual.Checked = True
            Case 2
                rbNoConnection.Checked = True
        End Select
        cbByPassLocal.Checked = SV.WebCS.BypassLocalProxy
        tbHost.Text = SV.WebCS.host
        If SV.WebCS.port = -1 Then
            tbPort.Text = ""
        Else
            tbPort.Text = CStr(SV.WebCS.port)
        End If
        tbUserName.Text = SV.WebCS.username
        tbPassword.Text = SV.WebCS.password
        UpdateReaDate()
        bLoading = False
    End Sub

    Private Sub butSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSetup.Click
        ORC_MDI_Pages.MDIChangePage(Nothing)
        ' An open file with a non-empty certificate number is required; otherwise only the warning
        ' is shown.
        If ActiveFile IsNot Nothing AndAlso String.IsNullOrEmpty(ActiveFile.CertificateNumber) = False Then
            If MsgBox("Do you want to continue with the following Assessor Number: " & ActiveFile.CertificateNumber, MsgBoxStyle.YesNo, "OR Calculation Software") = MsgBoxResult.Yes Then
                Dim frm As New frmNoConnection
                frm.ShowDialog()
                frm.Dispose()
                frm = Nothing
                ' Refreshes the label after the dialog closes, so it reflects any change to the
                ' file at NoConnReaFilePath.
                UpdateReaDate()
            End If
        Else
            MsgBox("Please ensure you have an ORC file open and the Assessor Number has been entered in the Initial Information page.", MsgBoxStyle.Exclamation, "OR Calculation Software")
        End If
    End Sub


    Private Sub UpdateReaDate()
        Dim sDataFilePath As String = My.Settings.NoConnReaFilePath
        ' File.Exists returns False for a missing file or an empty path, and both show "Setup
        ' required".
        If File.Exists(sDataFilePath) = True Then
            Try
                Dim fileDateTime As DateTime
                ' The file's last write time is shown as the last update. If reading it fails, the
                ' label keeps its previous text.
                fileDateTime = File.GetLastWriteTime(sDataFilePath)
                lblSetup.Text = "Last updated: " & fileDateTime.ToString
            Catch ex As Exception
            End Try
        Else
            lblSetup.Text = "Setup required"
        End If
    End Sub
End Class
