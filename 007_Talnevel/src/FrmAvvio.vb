Public Class FrmAvvio

    Private Sub FrmAvvio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PhotoListView1.CaricaAlbum("Tabacchi", AppLocal & TouchForm.Default.PathImg)
        Dim Dimg As String = "C:\Labor\Talnevel\Talnevel\Talnevel\bin\Debug\Immagini\imgtmp.bmp"
        PictureBox1.LoadAsync(Dimg)
    End Sub

    Private Sub PictureBox1_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles PictureBox1.LoadCompleted
        ' Raised when LoadAsync finishes, whether loading succeeded or not. e.Error holds any
        ' failure.
        MsgBox("articolo cariricato!")
    End Sub
End Class
