Option Strict Off
Public Class FrmImpostazioniEdicola

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If TextBox6.Text <> TextBox7.Text Then
            MsgBox("Attenzione, Reinserire la password!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Only TextBox controls placed directly in GroupBox1 are checked; boxes elsewhere or
        ' nested in other containers can stay empty.
        For Each c As Control In GroupBox1.Controls
            If TypeOf c Is TextBox Then
                If c.Text = "" Then
                    MsgBox("Attenzione, hai lasciato dei campi vuoti!", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If

        Next

        With SetAgenda.Default
            .NomeVisualizzato = TextBox1.Text
            .email = TextBox2.Text
            .POP3 = TextBox3.Text
            .SMTP = TextBox4.Text
            .user = TextBox5.Text
            .password = TextBox6.Text
            .DeleteEmailAfterLoad = CheckBox1.Checked
            .formatoHTML = CheckBox2.Checked
            .Save()
        End With

        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmImpostazioniEdicola_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox1.Text = SetAgenda.Default.NomeVisualizzato
        TextBox2.Text = SetAgenda.Default.email
        TextBox3.Text = SetAgenda.Default.POP3
        TextBox4.Text = SetAgenda.Default.SMTP
        TextBox5.Text = SetAgenda.Default.user
        TextBox6.Text = SetAgenda.Default.password
        ' Both password boxes get the stored value, so an unchanged form passes OK's match check.
        TextBox7.Text = SetAgenda.Default.password
        CheckBox1.Checked = SetAgenda.Default.DeleteEmailAfterLoad
        CheckBox2.Checked = SetAgenda.Default.formatoHTML
    End Sub
End Class
