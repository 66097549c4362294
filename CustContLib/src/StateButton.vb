Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Button whose Image follows Enabled.
''' </summary>
Public Class StateButton
    Inherits Button

    Private DisabledImg As Image
    Private DefaultImg As Image

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Property DisabledImage() As Image
        Get
            Return DisabledImg
        End Get
        Set(ByVal value As Image)
            DisabledImg = value
        End Set
    End Property

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Property DefaultImgage() As Image
        Get
            Return DefaultImg
        End Get
        Set(ByVal value As Image)
            ' Setting an image does not refresh Image. It only shows after the next Enabled
            ' change.
            DefaultImg = value
        End Set
    End Property

    'This class creation will set the correct state of the button.
    Public Sub New()
        ' The images are still Nothing here, so Image starts as Nothing.
        SetImage()
    End Sub

    'This method will check when the Enabled Property is changed,
    'then call SetImage to change between true / false images.
    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        ' The image swaps before the base call, so EnabledChanged handlers already see the new
        ' image.
        SetImage()
        MyBase.OnEnabledChanged(e)
    End Sub

    'Calling this method will check for the button's state and will
    'set the correct image, if possible.
    Private Sub SetImage()
        If Enabled Then
            Image = DefaultImgage
        Else
            Image = DisabledImage
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub
End Class
