''' <summary>
''' Browser settings dialog. OK and Cancel close it with the matching DialogResult. Button1 saves
''' TextBox1's text as the home page setting, ignores an empty box, and leaves the dialog open.
''' </summary>
Public Class frmImpostazioniBrowser

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then Exit Sub
        SetBrowser.Default.HomePage = TextBox1.Text
        SetBrowser.Default.Save()

    End Sub
End Class
