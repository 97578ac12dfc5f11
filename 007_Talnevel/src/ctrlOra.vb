' A user control that shows one time slot as a time label, an icon chosen from the EnuIcona
' enumeration and a subject line that is edited in place. Single clicks on the panel, either label
' or the control itself all end up in CtrlOra_MouseClick, which raises Control_Click with the
' control as sender. A left double-click on the same surfaces opens the TextBox1/Button1 editor
' and raises Modifica_Click. Pressing Button1 writes the text into Label3, closes the editor and
' raises Conferma_Click. Setting Ora or Icona updates the display at once.
Imports Talnevel.CtrlSingleDay

Public Class CtrlOra
    Dim _Ora As DateTime
    Dim _icona As EnuIcona
    Public Event Conferma_Click(ByVal sender As Object)
    Public Event Modifica_Click(ByVal sender As Object)
    Public Event Control_Click(ByVal sender As Object, ByVal e As MouseEventArgs)

    Private Sub CustomPanel2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CustomPanel2.MouseClick

        CtrlOra_MouseClick(Me, e)
    End Sub

    Public Property Ora() As Date
        Get
            Return _Ora
        End Get
        Set(ByVal Value As Date)
            _Ora = Value
            ' Hour is 0 to 23, so this shows a 24-hour time with a dot, e.g. 9:05 PM becomes
            ' "21.05".
            Label2.Text = Format(_Ora.Hour, "00") & "." & Format(_Ora.Minute, "00")
        End Set
    End Property

    Public Property Icona() As EnuIcona
        Get
            Return _icona
        End Get
        Set(ByVal Value As EnuIcona)
            _icona = Value
            ' The picture is reloaded on every assignment, even when the value has not changed.
            InsertIcona(_icona)
        End Set
    End Property

    Private Sub CustomPanel2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CustomPanel2.MouseDoubleClick
        ' Other buttons do nothing here, so a right double-click never opens the editor.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TextBox1.Visible = True
            Button1.Visible = True
            ' If Label3 is empty, TextBox1 keeps whatever it last held. Only when that is also
            ' empty does it get the "Oggetto:" placeholder. SelectAll lets the first keystroke
            ' replace it.
            If Label3.Text <> "" Then TextBox1.Text = Label3.Text
            If TextBox1.Text = "" Then TextBox1.Text = "Oggetto:"
            TextBox1.SelectAll()
            TextBox1.Focus()
            RaiseEvent Modifica_Click(Me)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The text is copied as typed, so an unchanged "Oggetto:" placeholder becomes the subject.
        Label3.Text = TextBox1.Text
        TextBox1.Visible = False
        Button1.Visible = False
        RaiseEvent Conferma_Click(Me)
    End Sub

    Private Sub CtrlOra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click

    End Sub

    Private Sub CtrlOra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This replaces the dotted text set by Ora with the culture's short time format, so a time
        ' assigned before Load is shown differently from one assigned after.
        Label2.Text = _Ora.ToShortTimeString
    End Sub

    Private Sub Label2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseClick
        ' Me is passed instead of the label, so subscribers always receive the control itself as
        ' sender.
        CtrlOra_MouseClick(Me, e)
    End Sub

    Private Sub Label2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDoubleClick
        ' Routes the label's double-click through the same editor-opening logic as the panel.
        CustomPanel2_MouseDoubleClick(Me, e)
    End Sub

    Private Sub Label3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseClick
        CtrlOra_MouseClick(Me, e)
    End Sub

    Private Sub Label3_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseDoubleClick
        CustomPanel2_MouseDoubleClick(Me, e)
    End Sub

    Private Sub InsertIcona(ByVal value As CtrlSingleDay.EnuIcona)
        ' Values without a Case leave the previous image in place. Icon resources are converted
        ' with ToBitmap, while the others are assigned directly as images.
        Select Case value
            Case EnuIcona.Agenda
                PictureBox1.BackgroundImage = My.Resources.CaleRes.calendar.ToBitmap
            Case EnuIcona.Allarme
                PictureBox1.BackgroundImage = My.Resources.CaleRes.bell.ToBitmap
            Case EnuIcona.Appuntamento
                PictureBox1.BackgroundImage = My.Resources.CaleRes.contract1
            Case EnuIcona.Bozza
                PictureBox1.BackgroundImage = My.Resources.CaleRes._0685.ToBitmap
            Case EnuIcona.Idea
                PictureBox1.BackgroundImage = My.Resources.CaleRes.lightbulb_on
            Case EnuIcona.Pubblicita
                PictureBox1.BackgroundImage = My.Resources.CaleRes.megaphone1
            Case EnuIcona.Task
                PictureBox1.BackgroundImage = My.Resources.CaleRes.StikyNot_exe_I0064_0409.ToBitmap
            Case EnuIcona.Scrivi
                PictureBox1.BackgroundImage = My.Resources.CaleRes.pen_blue
            Case EnuIcona.Mail
                PictureBox1.BackgroundImage = My.Resources.CaleRes.mail
            Case EnuIcona.Timer
                PictureBox1.BackgroundImage = My.Resources.CaleRes.alarmclock
            Case EnuIcona.stampante
                PictureBox1.BackgroundImage = My.Resources.CaleRes._0621.ToBitmap
            Case EnuIcona.Valigetta
                PictureBox1.BackgroundImage = My.Resources.CaleRes.briefcase
            Case EnuIcona.Caffe
                PictureBox1.BackgroundImage = My.Resources.CaleRes.cup
            Case EnuIcona.Vedocrediti
                PictureBox1.BackgroundImage = My.Resources.CaleRes.security_agent
            Case EnuIcona.Sms
                PictureBox1.BackgroundImage = My.Resources.CaleRes.messages
            Case EnuIcona.Telescopio
                PictureBox1.BackgroundImage = My.Resources.CaleRes.telescope
            Case EnuIcona.Soldi
                PictureBox1.BackgroundImage = My.Resources.CaleRes.money2
            Case EnuIcona.bersaglio
                PictureBox1.BackgroundImage = My.Resources.CaleRes.target
            Case EnuIcona.Telefono
                PictureBox1.BackgroundImage = My.Resources.CaleRes.telephone
            Case EnuIcona.Bollato
                PictureBox1.BackgroundImage = My.Resources.CaleRes.rubberstamp
            Case EnuIcona.Nessuna
                PictureBox1.BackgroundImage = Nothing
        End Select
    End Sub

    Private Sub CtrlOra_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        ' Every single-click route above funnels through here, so Control_Click fires once per
        ' click on any part of the control.
        RaiseEvent Control_Click(Me, e)
    End Sub

End Class
