Namespace ScreenShot
    ''' <summary>
    ''' Copies a part of the screen into a bitmap (the post-it notes take the desktop under them as
    ''' their background).
    ''' </summary>
    Public Class ScreenCapture
        ''' <summary>
        ''' The screen area at Rettangolo's position, Larghezza by Altezza pixels.
        ''' </summary>
        Public Function CaptureDeskTopRectangle(ByVal Rettangolo As Rectangle, ByVal Larghezza As Integer, ByVal Altezza As Integer) As Bitmap
            Dim bmp As New Bitmap(Math.Max(Larghezza, 1), Math.Max(Altezza, 1))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(Rettangolo.Location, Point.Empty, bmp.Size)
            End Using
            Return bmp
        End Function
    End Class
End Namespace
