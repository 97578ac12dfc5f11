''' <summary>
''' Dialog whose OK and Cancel both close it and save progstop as True, so either choice leaves the
''' same persisted flag; Button1 only calls Generale.CtrlAttivo.
''' </summary>
Public Class FrmAtti

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        ' These lines still run after Close, because Close does not end the handler; Save persists
        ' the flag beyond this session.
        SetApp.Default.progstop = True
        SetApp.Default.Save()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
        SetApp.Default.progstop = True
        SetApp.Default.Save()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Generale.CtrlAttivo()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
