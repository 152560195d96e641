Imports System.Drawing
Imports System.Drawing.Drawing2D
Namespace allaNia
''' <summary>
''' A Panel whose background runs from BackColor to BackColor2 in the LinearGradientMode
''' direction, with a one-pixel line of its own colour on each edge.
''' </summary>
Public Class CyvivioPanel
    Inherits Panel

    ''' <summary>
    ''' BackColor2 starts as white, so the gradient runs from BackColor to white until it is set.
    ''' The borders start transparent, so no edge lines show until a colour is given.
    ''' </summary>
    Private mvarBackColor2 As Color = Color.White
    Private mvarBorderTop As Color = Color.Transparent
    Private mvarBorderBottom As Color = Color.Transparent
    Private mvarBorderLeft As Color = Color.Transparent
    Private mvarBorderRight As Color = Color.Transparent
    Private mvarLinearGradientMode As LinearGradientMode = LinearGradientMode.Vertical

    Public Sub New()
        ' UserPaint with AllPaintingInWmPaint paints background and content in a single paint
        ' pass. Double buffering stops the gradient from flickering. ResizeRedraw repaints the
        ' whole panel on resize, so the gradient stretches to the new size.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Property BackColor2() As Color
        Get
            Return mvarBackColor2
        End Get
        Set(ByVal Value As Color)
            mvarBackColor2 = Value
            ' Each setter invalidates the panel, so a colour or mode change shows at once,
            ' including in the designer.
            Invalidate()
        End Set
    End Property

    Public Property BorderTop() As Color
        Get
            Return mvarBorderTop
        End Get
        Set(ByVal Value As Color)
            mvarBorderTop = Value
            Invalidate()
        End Set
    End Property

    Public Property BorderBottom() As Color
        Get
            Return mvarBorderBottom
        End Get
        Set(ByVal Value As Color)
            mvarBorderBottom = Value
            Invalidate()
        End Set
    End Property

    Public Property BorderLeft() As Color
        Get
            Return mvarBorderLeft
        End Get
        Set(ByVal Value As Color)
            mvarBorderLeft = Value
            Invalidate()
        End Set
    End Property

    Public Property BorderRight() As Color
        Get
            Return mvarBorderRight
        End Get
        Set(ByVal Value As Color)
            mvarBorderRight = Value
            Invalidate()
        End Set
    End Property

    Public Property LinearGradientMode() As LinearGradientMode
        Get
            Return mvarLinearGradientMode
        End Get
        Set(ByVal Value As LinearGradientMode)
            mvarLinearGradientMode = Value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        Dim Rect As Rectangle = ClientRectangle
        ' LinearGradientBrush throws for an empty rectangle, so a collapsed panel paints nothing.
        If Rect.Width <= 0 Or Rect.Height <= 0 Then Exit Sub
        ' The gradient replaces the base background painting entirely, which is why the border
        ' lines are drawn here too.
        Using Br As New LinearGradientBrush(Rect, BackColor, mvarBackColor2, mvarLinearGradientMode)
            e.Graphics.FillRectangle(Br, Rect)
        End Using
        Using P As New Pen(mvarBorderTop)
            ' Right and Bottom are one past the last pixel, so the lines use Right - 1 and Bottom
            ' - 1. With a width of 100, the top line runs from x 0 to x 99.
            e.Graphics.DrawLine(P, Rect.Left, Rect.Top, Rect.Right - 1, Rect.Top)
        End Using
        Using P As New Pen(mvarBorderBottom)
            e.Graphics.DrawLine(P, Rect.Left, Rect.Bottom - 1, Rect.Right - 1, Rect.Bottom - 1)
        End Using
        Using P As New Pen(mvarBorderLeft)
            e.Graphics.DrawLine(P, Rect.Left, Rect.Top, Rect.Left, Rect.Bottom - 1)
        End Using
        Using P As New Pen(mvarBorderRight)
            e.Graphics.DrawLine(P, Rect.Right - 1, Rect.Top, Rect.Right - 1, Rect.Bottom - 1)
        End Using
    End Sub
End Class

''' <summary>
''' The same gradient panel under the name the other forms' designer code uses.
''' </summary>
Public Class AlteaPanel
    Inherits CyvivioPanel
End Class
End Namespace
