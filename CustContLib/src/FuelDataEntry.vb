' A user control that combines a label, a numeric text box, two masked date boxes, a combo box, a
' check box and two buttons into one data-entry row. String properties read and write the child
' controls directly. Child events are raised again as control-level events with the control itself
' as sender, so a host form subscribes to one object. DataIsValid checks all fields at once.
Imports System.ComponentModel
Public Class FuelDataEntry
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim nt1 As New NumericTextbox(TextBox1, False, False)
    End Sub
    ''' <summary>
    ''' Each of these events passes on the child control's original event arguments, but the sender
    ''' is always this control rather than the child.
    ''' </summary>
    Public Event Checkedchanged As EventHandler
    Public Event MTB1Click As EventHandler
    Public Event MTB2Click As EventHandler
    Public Event TBClick As EventHandler
    Public Event TBTC As EventHandler
    Public Event MTBTC As EventHandler
    Public Event CBChange As EventHandler
    Public Event TBV As EventHandler
    <EditorBrowsable(EditorBrowsableState.Always)> Public Property LabelText() As String
        Get
            LabelText = Label1.Text
        End Get
        Set(value As String)
            Label1.Text = value
        End Set
    End Property

    <EditorBrowsable(EditorBrowsableState.Always)> Public Property TextBoxText As String
        Get
            TextBoxText = TextBox1.Text
        End Get
        Set(value As String)
            TextBox1.Text = value
        End Set
    End Property

    <EditorBrowsable(EditorBrowsableState.Always)> Public Property MaskedTextBox1Text As String
        Get
            MaskedTextBox1Text = MaskedTextBox1.Text
        End Get
        Set(value As String)
            MaskedTextBox1.Text = value
        End Set
    End Property

    <EditorBrowsable(EditorBrowsableState.Always)> Public Property MaskedTextBox2Text As String
        Get
            MaskedTextBox2Text = MaskedTextBox2.Text
        End Get
        Set(value As String)
            MaskedTextBox2.Text = value
        End Set
    End Property

    <EditorBrowsable(EditorBrowsableState.Always)> Public Property DDBox1SelectedItem As String
        Get
            ' SelectedItem is an Object and is converted to String here, so this returns Nothing
            ' when no item is selected.
            DDbox1SelectedItem = ComboBox1.SelectedItem
        End Get
        Set(value As String)
            ComboBox1.SelectedItem = value
        End Set
    End Property

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        RaiseEvent Checkedchanged(Me, e)
    End Sub
    Public ReadOnly Property DataIsValid As Boolean
        Get
            Try
                ' Both date texts must be exactly 10 characters and parse as dates, the second
                ' date must not be later than now, the text box must be non-blank and numeric, and
                ' an item must be selected. AndAlso stops at the first failure, and if a
                ' 10-character text is not a date, CDate throws and the Catch returns False.
                Return (MaskedTextBox1Text.Length = "10" AndAlso
                IsDate(CDate(MaskedTextBox1Text)) AndAlso
                MaskedTextBox2Text.Length = "10" AndAlso
                IsDate(CDate(MaskedTextBox2Text)) AndAlso
                TextBoxText.Trim <> "" AndAlso
                IsNumeric(TextBoxText) AndAlso
                CDate(MaskedTextBox2Text) <= Date.Now AndAlso
                ComboBox1.SelectedIndex >= 0)
            Catch ex As Exception
                Return False
            End Try

        End Get
    End Property

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' With the default arguments, decimal digits and one point are accepted, a minus sign is
        ' rejected, and control keys such as Backspace pass through.
        General.GeneralNumericTextboxKeyPress(sender, e)

    End Sub
    Private Sub TB_TBTC(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        RaiseEvent TBTC(Me, e)
    End Sub
    ''' <summary>
    ''' The Validating arguments object is passed on unchanged, so a TBV handler that casts it to
    ''' CancelEventArgs can cancel validation.
    ''' </summary>
    Private Sub TB_TBV(sender As Object, e As EventArgs) Handles TextBox1.Validating
        RaiseEvent TBV(Me, e)
    End Sub
    ''' <summary>
    ''' Both masked boxes raise the same event, so a handler cannot tell from the sender which one
    ''' changed.
    ''' </summary>
    Private Sub MTB_TBTC(sender As Object, e As EventArgs) Handles MaskedTextBox1.TextChanged,
                                                                   MaskedTextBox2.TextChanged
        RaiseEvent MTBTC(Me, e)
    End Sub
    Private Sub Combobox1_CBChange(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        RaiseEvent CBChange(Me, e)
    End Sub
    Private Sub Button_StartDate_Click(sender As Object, e As EventArgs) Handles Button_StartDate.Click
        RaiseEvent MTB1Click(Me, e)
    End Sub

    ''' <summary>
    ''' The end-date button raises MTB2Click, even though the handler is named Button1_Click.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button_EndDate.Click
        RaiseEvent MTB2Click(Me, e)
    End Sub
End Class
