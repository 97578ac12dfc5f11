''' <summary>
''' A keypad for a new price: the digits typed show in Label1, which the caller reads after OK.
''' </summary>
Public Class FrmTastNum

    Private Sub FrmTastNum_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The form is used through its default instance, so each opening starts again from 0.
        Label1.Text = "0"
    End Sub

    Private Sub Cifra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button0.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        If Label1.Text = "0" Then Label1.Text = ""
        Label1.Text &= CType(sender, Button).Text
    End Sub

    Private Sub ButtonVirgola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVirgola.Click
        Dim sep As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        If Not Label1.Text.Contains(sep) Then Label1.Text &= sep
    End Sub

    Private Sub ButtonC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonC.Click
        Label1.Text = "0"
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
