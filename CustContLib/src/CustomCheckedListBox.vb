Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles


Public Class CustomCheckedListBox

    <Category("Appearance"), Description("The background color of checked items.")> _
    Public Property CheckedBackColor() As System.Drawing.Color
        Get
            Return Me._CheckedBackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me._CheckedBackColor = value
        End Set
    End Property

    <Category("Appearance"), Description("The background color of checked items in the disabled state.")> _
            Public Property CheckedDisabledBackColor() As System.Drawing.Color
        Get
            Return Me._CheckedDisabledBackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me._CheckedDisabledBackColor = value
        End Set
    End Property

    <Category("Appearance"), Description("The color of checked items text.")> _
        Public Property CheckedTextColor() As System.Drawing.Color
        Get
            Return Me._CheckedTextColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me._CheckedTextColor = value
        End Set
    End Property

    <Category("Appearance"), Description("The color of checked items text in the disabled state.")> _
            Public Property CheckedDisabledTextColor() As System.Drawing.Color
        Get
            Return Me._CheckedDisabledTextColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me._CheckedDisabledTextColor = value
        End Set
    End Property

    ''' <summary>
    ''' The defaults are system colors, so checked rows look like the standard selection highlight
    ''' until other colors are assigned. OnDrawItem reads these fields directly.
    ''' </summary>
    Dim _CheckedBackColor As System.Drawing.Color = SystemColors.Highlight

    Dim _CheckedDisabledBackColor As System.Drawing.Color = SystemColors.MenuHighlight

    Dim _CheckedTextColor As System.Drawing.Color = SystemColors.HighlightText

    Dim _CheckedDisabledTextColor As System.Drawing.Color = SystemColors.GrayText

    ''' <summary>
    ''' The value is kept in a private field that starts at 15. OnDrawItem draws every row with its
    ''' own 15 px constant and does not read this property.
    ''' </summary>
    Public Overrides Property ItemHeight() As Integer
        Get
            Return Me._ItemHeight
        End Get
        Set(ByVal value As Integer)
            Me._ItemHeight = value
        End Set
    End Property
    Dim _ItemHeight As Integer = 15


    ''' <summary>
    ''' Holds the drawn height of each row by index and grows as higher indexes are painted.
    ''' OnDrawItem sums these entries to place each row vertically.
    ''' </summary>
    Public _heights As Integer()

    Dim _count As Integer = 0

    ''' <summary>
    ''' Owner-drawn variable mode sends all painting through OnDrawItem. The height array starts
    ''' with one zero entry, so it is never empty.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        Me.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        ReDim _heights(0)
        _heights(0) = 0

    End Sub


    Protected Overrides Sub OnDrawItem(e As System.Windows.Forms.DrawItemEventArgs)
        Const CheckBoxSize As Integer = 15
        If e.Index < 0 Then Return
        ' Each item must be a DataRowView with a CHECKED column, as when the list is bound to a
        ' DataTable; any other item type fails this conversion.
        Dim _Item As DataRowView = Me.Items.Item(e.Index)

        ' A row counts as checked unless CHECKED is DBNull or equals "False", so "True" or any
        ' other value draws as checked.
        Dim Value As Boolean = Not (IsDBNull(_Item.Item("CHECKED")) OrElse _Item.Item("CHECKED") = "False")
        Dim Font As Font = Me.Font


        Dim rect As Rectangle = e.Bounds

        rect.Height = CheckBoxSize

        Dim foreBrush As SolidBrush


        ' An index past the end of the array extends it with ReDim Preserve before the height is
        ' stored, which keeps the heights already recorded.
        If e.Index > UBound(_heights) Then
            ReDim Preserve _heights(e.Index)
            _heights(e.Index) = 0
        End If
        _heights(e.Index) = rect.Height

        rect.X = rect.X + CheckBoxSize

        ' Y is rebuilt from the recorded heights of earlier visible rows rather than taken from e.Bounds.
        ' For example, index 3 with three 15 px rows between it and the top visible row gets Y = 45.
        rect.Y = 0
        For i As Integer = Me.TopIndex To e.Index - 1

            rect.Y += _heights(i)
        Next

        ' Checked rows use the custom colors for both the enabled and disabled states. Unchecked
        ' rows keep the control BackColor and use ForeColor, or GrayText when disabled.
        If Value Then

            If Me.Enabled Then

                Using b As New SolidBrush(Me._CheckedBackColor)
                    e.Graphics.FillRectangle(b, rect)
                End Using
                foreBrush = New SolidBrush(Me._CheckedTextColor)
            Else
                Using b As New SolidBrush(Me._CheckedDisabledBackColor)
                    e.Graphics.FillRectangle(b, rect)
                End Using
                foreBrush = New SolidBrush(Me._CheckedDisabledTextColor)
            End If

        Else

            If Me.Enabled Then
                Using b As New SolidBrush(Me.BackColor)
                    e.Graphics.FillRectangle(b, rect)
                End Using
                foreBrush = New SolidBrush(Me.ForeColor)
            Else
                Using b As New SolidBrush(Me.BackColor)
                    e.Graphics.FillRectangle(b, rect)
                End Using
                foreBrush = New SolidBrush(System.Drawing.SystemColors.GrayText)
            End If
        End If

        ' For a 15 px row the vertical offset is 15/2 - 7 = 0.5, which Visual Basic rounds to 0
        ' when converting to Integer. The box therefore sits at the row top, one pixel in from the
        ' left edge.
        Dim cLoc As Point = New Point(e.Bounds.Location.X, rect.Y)
        cLoc.Offset(1, _heights(e.Index) / 2 - 7)


        Dim sy As CheckBoxState = CheckBoxState.UncheckedNormal

        If Value Then
            sy = CheckBoxState.CheckedNormal
        End If

        CheckBoxRenderer.DrawCheckBox(e.Graphics, cLoc, sy)


        ' The brush chosen in the branches above is disposed here once the text is drawn.
        Using foreBrush
            Dim text As String = Me.Name
            If Me.Items.Count > 0 Then
                text = Me.GetItemText(Me.Items(e.Index))
            End If

            Using sf As New StringFormat
                sf.LineAlignment = StringAlignment.Center
                ' The text rectangle starts 15 px right of the bounds. Shrinking it by 3 px on
                ' each side gives X + 18 and the bounds width minus 6, with the text centered
                ' vertically.
                rect.Inflate(-3, 0)
                e.Graphics.DrawString(text, Me.Font, foreBrush, rect, sf)
            End Using
        End Using

        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            Using p As New Pen(Color.Black)
                p.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
                ' After the earlier shrink, this widens the rectangle by 2 px on each side and
                ' trims 1 px top and bottom. The dotted focus box then spans from bounds X + 16,
                ' with the bounds width minus 2 and a height of 13.
                rect.Inflate(2, -1)
                e.Graphics.DrawRectangle(p, rect)
            End Using

        End If


    End Sub

    ''' <summary>
    ''' Clicking anywhere on a row toggles its state by writing "True" or "False" into the
    ''' underlying DataRow, which are the same strings OnDrawItem tests.
    ''' </summary>
    Private Sub CustomCheckedListBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        ' Gets the index of the item clicked.
        Dim index As Integer = Me.IndexFromPoint(e.Location)
        If index < 0 Then
            Exit Sub
        End If

        Dim _Item As DataRowView = Me.Items.Item(index)
        Dim val As Boolean = Not (IsDBNull(_Item.Item("CHECKED")) OrElse _Item.Item("CHECKED") = "False")
        _Item.Row.Item("CHECKED") = (Not val).ToString


    End Sub
End Class
