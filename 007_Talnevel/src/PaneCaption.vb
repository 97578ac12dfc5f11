Imports System.Drawing.Drawing2D

''' <summary>
''' A caption bar: its Text in its Font on a vertical gradient from InactiveGradientHighColor (top)
''' to InactiveGradientLowColor (bottom).
''' </summary>
Public Class PaneCaption
    Inherits System.Windows.Forms.Control

    Private _High As Color = SystemColors.GradientInactiveCaption
    Private _Low As Color = SystemColors.InactiveCaption

    Public Sub New()
        ' UserPaint with AllPaintingInWmPaint sends all drawing through OnPaint, double buffering
        ' stops flicker, and ResizeRedraw repaints the whole bar on every resize so the gradient
        ' stretches to fit.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or _
                    ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        Me.ForeColor = SystemColors.ControlText
    End Sub

    Public Property InactiveGradientHighColor() As Color
        Get
            Return _High
        End Get
        Set(ByVal value As Color)
            _High = value
            Invalidate()
        End Set
    End Property

    Public Property InactiveGradientLowColor() As Color
        Get
            Return _Low
        End Get
        Set(ByVal value As Color)
            _Low = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        ' The caption text is drawn only in OnPaint, so a new Text needs this explicit repaint.
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' Skipped at zero size, where LinearGradientBrush would throw.
        If Width <= 0 Or Height <= 0 Then Exit Sub
        Using b As New LinearGradientBrush(ClientRectangle, _High, _Low, LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(b, ClientRectangle)
        End Using
        ' The text starts 4 pixels in, is centred vertically on a single line and ends in an
        ' ellipsis when it is wider than the bar.
        TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(4, 0, Width - 4, Height), ForeColor, _
                              TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine)
        ' The base call raises the Paint event, so its handlers draw over the finished caption.
        MyBase.OnPaint(e)
    End Sub
End Class
