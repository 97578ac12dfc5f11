''' <summary>
''' Shows an article's cover picture full size (FrmEdicola sets PictureBox1.ImageLocation).
''' </summary>
Public Class FrmImage
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    Public Sub New()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        ' Zoom scales the cover to fit the window and keeps its proportions, so a picture larger
        ' than 600 by 700 is shrunk rather than cropped.
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClientSize = New System.Drawing.Size(600, 700)
        Me.Controls.Add(Me.PictureBox1)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Immagine"
    End Sub
End Class
