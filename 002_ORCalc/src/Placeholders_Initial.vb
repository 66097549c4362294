' TEMPORARY placeholder: delete this file once the real class is written.
Partial Class Initial
    Sub Enable_Controls_Pg1(ByVal flags As Boolean(), ByVal b As Boolean)
    End Sub
    Sub SetAssessmentDates()
    End Sub
    Sub RefreshAssessmentDates()
    End Sub
    Sub MaskedTextBox_PostCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    End Sub
    Function CheckPostCode() As Boolean
    End Function
    Function CheckINSDetails() As Boolean
    End Function
End Class
