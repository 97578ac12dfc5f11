''' <summary>
''' When the form loads, it passes an album name and path to PhotoListView1 and then starts loading
''' a bitmap into PictureBox1 in the background; the completion handler shows either the error or a
''' success message.
''' </summary>
Public Class FrmAvvio

    Private Sub FrmAvvio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PhotoListView1.CaricaAlbum("Tabacchi", AppLocal & TouchForm.Default.PathImg)
        Dim Dimg As String = Application.StartupPath & "\Immagini\imgtmp.bmp"
        ' LoadAsync returns at once, so the image is not yet displayed here; the result arrives
        ' only through PictureBox1_LoadCompleted.
        PictureBox1.LoadAsync(Dimg)
    End Sub

    Private Sub PictureBox1_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles PictureBox1.LoadCompleted
        ' Raised when LoadAsync finishes, whether loading succeeded or not. e.Error holds any
        ' failure.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message)
        ElseIf Not e.Cancelled Then
            MsgBox("articolo cariricato!")
        End If
    End Sub
End Class
