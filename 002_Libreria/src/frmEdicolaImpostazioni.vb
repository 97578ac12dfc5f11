''' <summary>
''' The delivery-note settings (SetEdicola): every setting in a grid, saved when the form closes.
''' </summary>
Public Class frmEdicolaImpostazioni
    Inherits System.Windows.Forms.Form

    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents Button1 As System.Windows.Forms.Button

    Public Sub New()
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        ' The grid edits the shared SetEdicola.Default instance directly, so every change applies
        ' in memory at once, before any save.
        Me.PropertyGrid1.SelectedObject = SetEdicola.Default
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button1.Text = "Salva"
        Me.ClientSize = New System.Drawing.Size(450, 500)
        Me.Controls.Add(Me.PropertyGrid1)
        Me.Controls.Add(Me.Button1)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impostazioni Edicola"
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only this button writes the settings to storage. Closing the window any other way leaves
        ' the edits in memory only.
        SetEdicola.Default.Save()
        Me.Close()
    End Sub
End Class
