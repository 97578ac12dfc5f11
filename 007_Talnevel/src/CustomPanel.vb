Imports System.Drawing.Drawing2D

''' <summary>
''' A panel filled with a gradient from BackColor to BackColor2 (GradientMode; None fills BackColor
''' alone) inside a border of BorderColor and BorderWidth whose corners named by CurveMode are
''' rounded by Curvature pixels. BorderStyle None leaves the border out.
''' </summary>
Public Class CustomPanel
    Inherits System.Windows.Forms.Panel

    ''' <summary>
    ''' With these defaults the panel fills with BackColor alone and has square corners. No border
    ''' is drawn until BorderStyle is set, even though BorderWidth is 1.
    ''' </summary>
    Private _BackColor2 As Color = Color.White
    Private _GradientMode As LinearGradientMode2 = LinearGradientMode2.None
    Private _BorderColor As Color = Color.Black
    Private _BorderWidth As Integer = 1
    Private _Curvature As Integer = 0
    Private _CurveMode As CornerCurveMode = CornerCurveMode.All
    Private _BorderStyle As BorderStyle = BorderStyle.None

    Public Sub New()
        ' UserPaint with AllPaintingInWmPaint routes all drawing through OnPaintBackground below,
        ' and double buffering keeps the repaint from flickering. ResizeRedraw rebuilds the
        ' rounded path at each new size.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or _
                    ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Public Property BackColor2() As Color
        Get
            Return _BackColor2
        End Get
        Set(ByVal value As Color)
            _BackColor2 = value
            ' Every setter calls Invalidate, so a change shows at the next repaint without the
            ' caller asking for one.
            Invalidate()
        End Set
    End Property

    Public Property GradientMode() As LinearGradientMode2
        Get
            Return _GradientMode
        End Get
        Set(ByVal value As LinearGradientMode2)
            _GradientMode = value
            Invalidate()
        End Set
    End Property

    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            _BorderColor = value
            Invalidate()
        End Set
    End Property

    Public Property BorderWidth() As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal value As Integer)
            ' A negative width is clamped, so -3 becomes 0 and no border is drawn.
            _BorderWidth = Math.Max(0, value)
            Invalidate()
        End Set
    End Property

    Public Property Curvature() As Integer
        Get
            Return _Curvature
        End Get
        Set(ByVal value As Integer)
            _Curvature = Math.Max(0, value)
            Invalidate()
        End Set
    End Property

    Public Property CurveMode() As CornerCurveMode
        Get
            Return _CurveMode
        End Get
        Set(ByVal value As CornerCurveMode)
            _CurveMode = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The panel draws its own rounded border, so the base panel keeps no frame of its own.
    ''' </summary>
    Public Shadows Property BorderStyle() As BorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal value As BorderStyle)
            ' The style only decides whether a border is drawn. Every style other than None draws
            ' the same line of BorderWidth.
            _BorderStyle = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The path runs clockwise from the top-left corner. Each corner named in CurveMode gets a
    ''' quarter arc, and the other corners get a zero-length line at the corner point, so
    ''' CloseFigure joins them with straight edges.
    ''' </summary>
    Private Function PercorsoBordo(ByVal r As RectangleF) As GraphicsPath
        Dim p As New GraphicsPath
        ' d is the arc's diameter, twice Curvature, capped by the shorter side. Curvature 10 on a
        ' 100×15 rectangle gives d = min(20, 15) = 15.
        Dim d As Single = Math.Min(_Curvature * 2, Math.Min(r.Width, r.Height))
        If d <= 0 Or _CurveMode = CornerCurveMode.None Then
            p.AddRectangle(r)
            Return p
        End If
        ' Corners are tested with And, so CurveMode can combine several corners.
        If (_CurveMode And CornerCurveMode.TopLeft) <> 0 Then
            p.AddArc(r.X, r.Y, d, d, 180, 90)
        Else
            p.AddLine(r.X, r.Y, r.X, r.Y)
        End If
        If (_CurveMode And CornerCurveMode.TopRight) <> 0 Then
            p.AddArc(r.Right - d, r.Y, d, d, 270, 90)
        Else
            p.AddLine(r.Right, r.Y, r.Right, r.Y)
        End If
        If (_CurveMode And CornerCurveMode.BottomRight) <> 0 Then
            p.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
        Else
            p.AddLine(r.Right, r.Bottom, r.Right, r.Bottom)
        End If
        If (_CurveMode And CornerCurveMode.BottomLeft) <> 0 Then
            p.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
        Else
            p.AddLine(r.X, r.Bottom, r.X, r.Bottom)
        End If
        p.CloseFigure()
        Return p
    End Function

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' Outside the rounded corners the parent's colour shows.
        If Parent IsNot Nothing Then
            e.Graphics.Clear(Parent.BackColor)
        Else
            e.Graphics.Clear(SystemColors.Control)
        End If
        ' After the clear, a control with no size has nothing left to draw.
        If Width <= 0 Or Height <= 0 Then Exit Sub
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        ' The pen is centred on the path, so the rectangle is inset by half the pen width to keep
        ' the stroke inside. Width 100 with bw 2 gives x = 1 and width 97, so the stroke reaches
        ' column 99, the last one.
        Dim bw As Single = If(_BorderStyle = BorderStyle.None, 0, _BorderWidth)
        Dim r As New RectangleF(bw / 2, bw / 2, Width - bw - 1, Height - bw - 1)
        ' When the border is wider than the control, the fill and the border are both skipped.
        If r.Width <= 0 Or r.Height <= 0 Then Exit Sub
        Using path As GraphicsPath = PercorsoBordo(r)
            If _GradientMode = LinearGradientMode2.None Or BackColor = _BackColor2 Then
                Using b As New SolidBrush(BackColor)
                    e.Graphics.FillPath(b, path)
                End Using
            Else
                ' The gradient spans the whole control, not the inset rectangle. The cast goes by
                ' number, so each value of LinearGradientMode2 other than None is read as the
                ' LinearGradientMode with the same integer.
                Using b As New LinearGradientBrush(New RectangleF(0, 0, Width, Height), BackColor, _BackColor2, CType(CInt(_GradientMode), LinearGradientMode))
                    e.Graphics.FillPath(b, path)
                End Using
            End If
            ' The border is drawn after the fill so that it lies on top of the fill's edge.
            If bw > 0 Then
                Using pen As New Pen(_BorderColor, bw)
                    e.Graphics.DrawPath(pen, path)
                End Using
            End If
        End Using
        ' The base OnPaintBackground is never called, so the image is drawn only here. It is
        ' stretched over the client area on top of the fill and the border, whatever
        ' BackgroundImageLayout says.
        If BackgroundImage IsNot Nothing Then
            e.Graphics.DrawImage(BackgroundImage, ClientRectangle)
        End If
    End Sub
End Class
