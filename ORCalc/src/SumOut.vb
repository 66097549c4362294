''' <summary>
''' Last page: runs the final calculations, shows the rating with a preview of the DEC, and makes the
''' outputs that the file's type and the 95% declaration allow.
''' </summary>
Public Class SumOut
    Inherits MyForm

    Private Sub SumOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateData()
    End Sub

    Public Overrides Sub UpdateData()
        If ActiveFile.DECCheck Then
            ' The totals FinalCalcs needs are worked out here as page E2i9 works them out, so the
            ' outputs hold them whichever pages were visited.
            ActiveFile.Add_Energy()
            ActiveFile.Calc_OSR_365(ActiveFile.ConversionFactors)
            ActiveFile.Calc_Relevant_365CO2(ActiveFile.ConversionFactors)
            If ActiveFile.DECStatus = 2 Then
                ActiveFile.SetEPCOnly()
                Label_Rating.Text = "Asset Rating only DEC: asset rating " & ActiveFile.PreviousAssetRating
            Else
                ' FinalCalcs moves the progress bar on three times.
                MDI.SetupProgreessBar(0, 3, 1)
                ActiveFile.FinalCalcs()
                MDI.FinishProgressBar()
                Label_Rating.Text = "Operational Rating: " & ActiveFile.OpRating
            End If
            ' GetDECvalues also sets the annual energy figures that the DEC's XML carries.
            PictureBox_DEC.Image = OutputClass.GenerateDraftBitmap(ActiveFile.GetDECvalues(), ActiveFile.LanguageCode)
        Else
            Label_Rating.Text = "Advisory Report only: no rating"
        End If

        ' The 95% declaration (with valid fuel data) gates every output that holds the DEC; the
        ' technical table needs the operational rating's figures too.
        Dim DECAllowed As Boolean = ActiveFile.DECCheck AndAlso ActiveFile.OutputEnabled
        Button_DEC.Enabled = DECAllowed
        Button_Both.Enabled = DECAllowed AndAlso ActiveFile.ARCheck
        Button_TechTable.Enabled = DECAllowed AndAlso ActiveFile.DECStatus = 0
        Button_AR.Enabled = ActiveFile.ARCheck
        If ActiveFile.DECCheck AndAlso Not DECAllowed Then
            Label_Comment.Text = "Without the declaration that measurements cover more than 95% of the energy used by the building, and valid fuel data, the Display Energy Certificate and Technical Table cannot be output."
        End If
    End Sub

    Private Sub Button_Output_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DEC.Click, Button_AR.Click, Button_Both.Click, Button_TechTable.Click
        Dim OutType As OuputRequired
        If sender Is Button_DEC Then
            OutType = OuputRequired.Dec
        ElseIf sender Is Button_AR Then
            OutType = OuputRequired.AR
        ElseIf sender Is Button_Both Then
            OutType = OuputRequired.BothTogether
        Else
            OutType = OuputRequired.TechTable
        End If
        OutputClass.CreateOutputs(ActiveFile, RadioButton_Draft.Checked, OutType)
    End Sub
End Class
