Partial Public Class decpg7_Separables
    Inherits MyForm

    'Required by the Windows Form Designer

    Dim m_PageValid As Boolean = False
    Dim CompleteFDataE As Integer = 0
    Dim NumberFDataE As Integer = 0
    ''' <summary>
    ''' Upper bound 60 gives 61 entries, indices 0 through 60.
    ''' </summary>
    Dim SEDE(60) As Decimal
    Dim SEDNE(60) As Decimal
    Dim SEDT(60) As Decimal
    Public TotalSEDE As Decimal = 0
    Public TotalSEDNE As Decimal = 0
    Dim skip As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds none, so it is checked before disposing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
