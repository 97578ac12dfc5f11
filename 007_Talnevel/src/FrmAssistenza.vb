''' <summary>
''' Dialog that, on load, opens a page built from the piva and Ditta settings in its browser; OK and
''' Cancel only set the result and close, while Button1 updates a setting before calling
''' Generale.CtrlAttivo.
''' </summary>
Public Class FrmAssistenza

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Stores yesterday's day of month, so on the 1st the stored value is 0 rather than the
        ' last day of the previous month.
        SetDesktop.Default.ctrldate = DateTime.Today.Day - 1
        Generale.CtrlAttivo()
    End Sub

    Private Sub FrmAssistenza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only Ditta is URL-encoded; piva goes into the query string unchanged.
        WebBrowser1.Navigate("http://utenti.fornitore.example/assistenza/scaduta.php?piva=" & SetUte.Default.piva & "&rag=" & System.Web.HttpUtility.UrlEncode(SetUte.Default.Ditta))
    End Sub
End Class
