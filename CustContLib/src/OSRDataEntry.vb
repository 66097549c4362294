' Wraps one data-entry row: name, generation amount, start and end dates, an energy-type list and
' a delete button. Changes and clicks on the child controls are passed on as this control's own
' events with Me as the sender, so a parent handling many rows can tell which row fired. Callers
' read and set the fields through the Text properties, while AnnualDayEnergy keeps its own Decimal
' and only pushes a formatted copy to the screen.
Imports System.Windows.Forms

Public Class OSRDataEntry
    Private dAnnualDayEnergy As Decimal
    Private iEnergyType As Integer

    Event StartDateButtonClickedEvent As System.EventHandler
    Event EndDateButtonClickedEvent As System.EventHandler
    Event GenerationTextChangedEvent As System.EventHandler
    Event DateTextChangedEvent As System.EventHandler
    Event NameTextChangedEvent As System.EventHandler
    Event DeletedEvent As System.EventHandler
    Event EnergyTypeChangedEvent As System.EventHandler

    Public Sub New(ByVal strMainheatFuel As String, ByVal TheEnergyType As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Stored before the list is trimmed so the removal check below can test it.
        iEnergyType = TheEnergyType

        'Remove the temperature measure properties if not Electric
        If strMainheatFuel <> "Electricity" AndAlso iEnergyType <> 3 Then
            ' With a fuel of "Gas" and type 1, item 3 is removed and index 1 is selected; with
            ' "Electricity", or with type 3, the list stays whole.
            ComboBox_OSR_Type.Items.RemoveAt(3)
        End If
        ' This fires SelectedIndexChanged inside the constructor, which copies the index back into
        ' iEnergyType and raises EnergyTypeChangedEvent before the creator can have attached a
        ' handler.
        ComboBox_OSR_Type.SelectedIndex = iEnergyType

    End Sub

    Private Sub OSRDataEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs in decimal mode with negatives off, so a paste is kept only if the box text with it
        ' inserted, commas removed, parses to a value above zero. The local variable is dropped,
        ' and the paste check stays tied to the TextBox through its handle.
        Dim tbGenHandler As New NumericTextbox(Me.tbGeneration)
    End Sub

    ' Exposes the text property of the TextBox control for user.
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Property NameText() As String
        Get
            Return tbName.Text
        End Get
        Set(ByVal value As String)
            tbName.Text = value
        End Set
    End Property


    ' Exposes the text property of the TextBox control for user.
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Property GenerationText() As String
        Get
            Return tbGeneration.Text
        End Get
        Set(ByVal value As String)
            tbGeneration.Text = value
        End Set
    End Property

    ' Exposes the text property of the TextBox control for user.
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
 Public Property MaskedTextBox1Text() As String
        Get
            Return mtbStartDate.Text
        End Get
        Set(ByVal Value As String)
            mtbStartDate.Text = Value
        End Set
    End Property

    ' Exposes the text property of the TextBox control for user.
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
  Public Property MaskedTextBox2Text() As String
        Get
            Return mtbEndDate.Text
        End Get
        Set(ByVal Value As String)
            mtbEndDate.Text = Value
        End Set
    End Property


    ' Exposes public variable for user.
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Property AnnualDayEnergy() As Decimal
        Get
            Return dAnnualDayEnergy
        End Get
        Set(ByVal value As Decimal)
            dAnnualDayEnergy = value
            ' The getter returns the stored Decimal, not a value parsed back from this text box.
            Me.tb365DayEnergy.Text = Format2D(dAnnualDayEnergy)
        End Set
    End Property

    ' Exposes public variable for user.
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public ReadOnly Property EnergyType() As Integer
        Get
            ' There is no setter; the value changes only when the list selection changes.
            Return iEnergyType
        End Get
    End Property

    Private Sub StartDateButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartDate.Click
        RaiseEvent StartDateButtonClickedEvent(Me, e)
    End Sub

    Private Sub EndDateButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndDate.Click
        RaiseEvent EndDateButtonClickedEvent(Me, e)
    End Sub

    Private Sub GenerationTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbGeneration.TextChanged
        RaiseEvent GenerationTextChangedEvent(Me, e)
    End Sub

    ''' <summary>
    ''' Both date boxes raise the same event and pass Me, so a listener cannot tell which date
    ''' changed.
    ''' </summary>
    Private Sub DateTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtbStartDate.TextChanged, mtbEndDate.TextChanged
        RaiseEvent DateTextChangedEvent(Me, e)
    End Sub

    Private Sub DeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        RaiseEvent DeletedEvent(Me, e)
    End Sub

    ''' <summary>
    ''' Typed keys go through this handler, while pasted text goes through the NumericTextbox
    ''' attached on load.
    ''' </summary>
    Private Sub numericTextboxKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbGeneration.KeyPress
        'Call the General Module instance
        GeneralNumericTextboxKeyPress(sender, e, False, False)

    End Sub

    Private Sub ComboBox_OSR_Type_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_OSR_Type.SelectedIndexChanged
        ' This is the raw list position, so once item 3 has been removed, any entries past it
        ' shift down by one.
        iEnergyType = ComboBox_OSR_Type.SelectedIndex
        RaiseEvent EnergyTypeChangedEvent(Me, e)
    End Sub

    Private Sub tbName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbName.TextChanged
        RaiseEvent NameTextChangedEvent(Me, e)
    End Sub
End Class
