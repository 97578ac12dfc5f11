Imports System.Drawing.Drawing2D

''' <summary>
''' A label whose background is a horizontal gradient from ColorLeft to ColorRight.
''' </summary>
Public Class GLabel
    Inherits System.Windows.Forms.Label

    Private _ColorLeft As Color = SystemColors.Control
    Private _ColorRight As Color = SystemColors.Control

    Public Property ColorLeft() As Color
        Get
            Return _ColorLeft
        End Get
        Set(ByVal value As Color)
            _ColorLeft = value
            ' Invalidate makes the label repaint with the new colour right away; without it, the
            ' old gradient stays until something else repaints the label.
            Invalidate()
        End Set
    End Property

    Public Property ColorRight() As Color
        Get
            Return _ColorRight
        End Get
        Set(ByVal value As Color)
            _ColorRight = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' A zero-size label is skipped because LinearGradientBrush throws on an empty rectangle;
        ' the base background, BackColor, is never painted, and Label's own OnPaint still draws
        ' the text over this gradient.
        If Width <= 0 Or Height <= 0 Then Exit Sub
        Using b As New LinearGradientBrush(ClientRectangle, _ColorLeft, _ColorRight, LinearGradientMode.Horizontal)
            e.Graphics.FillRectangle(b, ClientRectangle)
        End Using
    End Sub
End Class
