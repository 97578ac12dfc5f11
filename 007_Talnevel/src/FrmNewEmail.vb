' Builds and sends an email from a dialog. A rich-text editor control, created when the form
' loads, holds the body; a combo box and a list hold the recipients; a single file can be
' attached, optionally zipped, after it is placed in the Planner\Email\OutBox folder. Callers set
' TipoEmail and BodyMsgStr before showing the form so that Load can prefill the editor for replies
' and forwards. Every address that passes the simple check is remembered in cacheMail.csb, which
' Load reads back into the combo box. Sending goes through SmtpClient twice: once over the network
' and once into the OutBox pickup folder.
Imports System.Drawing.Font
Imports System.Drawing.Drawing2D
Imports System.Text
Imports System.IO
Imports Ionic.Zip
Imports ZedGraph
Imports HChtmlEditor

Public Class FrmNewEmail

    Private Structure StrTipoTesto
        Dim Bold As Boolean
        Dim Corsivo As Boolean
        Dim Sottolineato As Boolean
        Dim Color As Color
        Dim size As Integer
        Dim allineamento As EnuAllineamento
        Dim FontCarattere As EnuFont
    End Structure

    Private Stilefont As StrTipoTesto
    Private Const SizeInizialeFont As Integer = 9
    ''' <summary>
    ''' Created again on each call to InviaEmail, pointed at the host in the SMTP setting.
    ''' </summary>
    Private oSmtp As System.Net.Mail.SmtpClient
    Private _HtmBody As mshtml.IHTMLElement
    Private _HtmBodyStr As String
    Private Enum EnuAllineamento As Integer
        left
        center
        right
    End Enum
    Private Enum EnuFont As Integer
        MicrosoftSansSerif
        Arial
        Tahoma
        Times_New_Roman
    End Enum
    ''' <summary>
    ''' Load handles Rispondi and Inoltra the same way, by copying the stored body string into the
    ''' editor. Nuova leaves the editor empty.
    ''' </summary>
    Public Enum EnuTypeMail As Integer
        Nuova
        Rispondi
        Inoltra
    End Enum
    Private _TipoEmail As EnuTypeMail = EnuTypeMail.Nuova
    Public Property TipoEmail() As EnuTypeMail
        Get
            Return _TipoEmail
        End Get
        Set(ByVal value As EnuTypeMail)
            _TipoEmail = value
        End Set
    End Property
    ''' <summary>
    ''' The getter reads the live editor found by the name "editor1", so it only works after Load
    ''' has added that control.
    ''' </summary>
    Public Property BodyMsg() As mshtml.IHTMLElement
        Get
            Dim ctrlO As editor = Me.tabPage1.Controls("editor1")
            Return ctrlO.getHtml
        End Get
        Set(ByVal value As mshtml.IHTMLElement)
            _HtmBody = value
        End Set
    End Property
    ''' <summary>
    ''' The setter only stores a string for Load to use. The getter returns the editor's current
    ''' innerHTML, so after editing it can differ from what was set.
    ''' </summary>
    Public Property BodyMsgStr() As String
        Get
            Dim ctrlO As editor = Me.tabPage1.Controls("editor1")
            Return ctrlO.getHtml.innerHTML
        End Get
        Set(ByVal value As String)
            _HtmBodyStr = value
        End Set
    End Property


    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' An empty subject stops the send before DialogResult is touched, and the form stays open.
        If TextBox1.Text = "" Then
            MsgBox("Inserire l'oggetto dell'Email prima di continuare!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' InviaEmail reports its own errors in a message box and returns, so Close is reached in
        ' either case.
        InviaEmail()
        Me.Close()
    End Sub

    Private Sub TastoDestroEditor(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then

        End If

    End Sub


    Private Sub FrmNewEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The zip choice persists between sessions. It is read from the GeneraAllegatozip setting
        ' here and written back by CheckBox3_Click.
        Dim aaa As Boolean = SetAgenda.Default.GeneraAllegatozip
        If aaa = True Then
            Me.CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        ' The editor is created at runtime rather than in the designer. Every other method finds
        ' it through tabPage1.Controls("editor1"), so the Name given here must stay in step with
        ' those lookups.
        Dim edit As New editor
        With edit
            .Name = "editor1"
            ' The editor takes the size of the HtmlSource box so that both tabs show the body in
            ' the same area.
            .Size = Me.HtmlSource.Size
            .Location = New Point(2, 2)
        End With
        AddHandler edit.MouseClick, AddressOf TastoDestroEditor
        Me.tabPage1.Controls.Add(edit)

        ' _HtmBodyStr must be set through BodyMsgStr before the form loads. Setting it afterwards
        ' has no effect on the editor.
        Select Case _TipoEmail
            Case EnuTypeMail.Rispondi
                edit.setHtml(_HtmBodyStr)
            Case EnuTypeMail.Inoltra
                edit.setHtml(_HtmBodyStr)
        End Select

        Me.ComboBox7.Items.Clear()
        'Carica rubrica
        If IO.File.Exists(Generale.DatiLocal & "cacheMail.csb") Then
            Dim datilocal() As String = IO.File.ReadAllLines(Generale.DatiLocal & "cacheMail.csb")
            ' The address cache holds one address per line. The Int16 counter caps the loop at
            ' index 32767.
            For k As Int16 = 0 To datilocal.Length - 1
                Me.ComboBox7.Items.Add(datilocal(k))
            Next
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.OpenFileDialog2.Title = "Seleziona un file da allegare"
        Me.OpenFileDialog2.FileName = "*.*"
        Me.OpenFileDialog2.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' ShowDialog's result is narrowed to Int16 and compared with the Cancel value.
        Dim Ris As Int16 = Me.OpenFileDialog2.ShowDialog
        If Ris = DialogResult.Cancel Then
            Exit Sub
        End If
        Dim nomefile As String = Me.OpenFileDialog2.FileName
        If nomefile = "" Then Exit Sub
        Dim Frag As String = ""
        ' The fragment is at most nine characters. A base name of 16 characters such as
        ' "relazioneannuale" becomes "relazione", while an 8-character name is kept whole.
        If System.IO.Path.GetFileNameWithoutExtension(nomefile).Length > 8 Then
            Frag = System.IO.Path.GetFileNameWithoutExtension(nomefile).Substring(0, 9)
        Else
            Frag = System.IO.Path.GetFileNameWithoutExtension(nomefile).Substring(0, System.IO.Path.GetFileNameWithoutExtension(nomefile).Length)
        End If
        Dim Data As Object = FNomeFile()


        If Me.CheckBox3.Checked = True Then
            ' The zip is named from the six-digit date stamp and the fragment, giving
            ' yyMMdd_fragment.zip in OutBox.
            Dim Dest As String = Generale.AppLocal & "Planner\Email\OutBox\" & Data & "_" & Frag & ".zip"
            Try
                Using zip As ZipFile = New ZipFile()
                    ' An empty directory path puts the file at the root of the archive.
                    zip.AddFile(nomefile, "")
                    zip.Save(Dest)
                End Using
            Catch ex1 As Exception
                MsgBox("exception: {0}" & ex1.ToString, MsgBoxStyle.Information)
                Exit Sub
            End Try
            ' Label3 records the name of the file in OutBox that InviaEmail attaches. Only the
            ' most recently chosen file is kept.
            Me.Label3.Text = Data & "_" & Frag & ".zip"

        Else

            ' File.Copy throws when the source and destination are the same file. The comparison
            ' below uses full paths and ignores case so that this case is skipped.
            Dim Dest As String = Generale.AppLocal & "Planner\Email\OutBox\" & System.IO.Path.GetFileName(nomefile)
            Me.Label3.Text = System.IO.Path.GetFileName(nomefile)
            ' If a file with the same name is already in OutBox, the new file is copied over it,
            ' unless the chosen file is that same file.
            If String.Compare(System.IO.Path.GetFullPath(nomefile), System.IO.Path.GetFullPath(Dest.Replace("\"c, System.IO.Path.DirectorySeparatorChar)), True) <> 0 Then
                System.IO.File.Copy(nomefile, Dest, True)
            End If


        End If

    End Sub
    ''' <summary>
    ''' Returns six digits: the last two of the year, then the month and day, each zero-padded
    ''' (month 3 becomes "03").
    ''' </summary>
    Private Function FNomeFile() As String
        Dim oggi As Date = Date.Today
        Dim miaData As String = oggi.Year.ToString.Substring(2, 2) & Format(oggi.Month, "00") & Format(oggi.Day, "00")
        Return miaData
    End Function
    Private Sub InviaEmail()
        Try
            ' The address only has to contain both an "@" and a "." somewhere. Or evaluates both
            ' InStr calls.
            If InStr(Me.ComboBox7.Text, "@") = 0 Or InStr(Me.ComboBox7.Text, ".") = 0 Then
                MsgBox("Inserire un indirizzo di email valido!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' New addresses are appended to the cache only when no line matches exactly, and the
            ' match is case-sensitive. Button3_Click repeats this same logic.
            If IO.File.Exists(Generale.DatiLocal & "cacheMail.csb") = False Then
                IO.File.Create(Generale.DatiLocal & "cacheMail.csb").Close()
                Dim elencoArray(0) As String
                elencoArray(0) = Me.ComboBox7.Text
                IO.File.WriteAllLines(Generale.DatiLocal & "cacheMail.csb", elencoArray)
            Else
                Dim elencoArray() As String = IO.File.ReadAllLines(Generale.DatiLocal & "cacheMail.csb")
                Dim Trovato As Boolean = False
                For D As Int16 = 0 To elencoArray.Length - 1
                    If elencoArray(D) = Me.ComboBox7.Text Then
                        Trovato = True
                        Exit For
                    End If
                Next
                If Trovato = False Then

                    ' ReDim Preserve grows the array by one slot. With 3 lines, indices become 0
                    ' to 3 and the new address goes into index 3.
                    ReDim Preserve elencoArray(elencoArray.Length)
                    elencoArray(elencoArray.Length - 1) = Me.ComboBox7.Text
                    IO.File.WriteAllLines(Generale.DatiLocal & "cacheMail.csb", elencoArray)
                End If

            End If

            Using Msg As New System.Net.Mail.MailMessage
            ' When the list is empty, the combo box text is the only recipient. Otherwise only the
            ' list entries are used, and the combo box text counts only if Button3 added it.
            If Me.ListBox1.Items.Count = 0 Then
                Msg.To.Add(New System.Net.Mail.MailAddress(Me.ComboBox7.Text))
            Else
                For k As Int16 = 0 To Me.ListBox1.Items.Count - 1
                    Msg.To.Add(New System.Net.Mail.MailAddress(CStr(Me.ListBox1.Items(k))))
                Next
            End If
            If SetAgenda.Default.formatoHTML = True Then
                Msg.IsBodyHtml = True
            Else
                Msg.IsBodyHtml = False
            End If

            Msg.Subject = Me.TextBox1.Text.Normalize
            Dim edit As editor = Me.tabPage1.Controls("editor1")
            Dim comp As mshtml.IHTMLElement = edit.getHtml
            ' The subject is placed unescaped into the HTML title.
            Dim a1 As String = "<html><head><title>" & Msg.Subject & "</title>"
            Dim head As String = a1 & "</head><body>"

            Dim pubblic As String = "<br><a href=http:\\software.example>Talnevel Software</a><br><hr></body></html> Messaggio Inviato da Talnevel Software il " & Now
            If SetAgenda.Default.formatoHTML = True Then
                ' In HTML mode, the sent body is a full document: head, editor content, then a
                ' footer with a link and the send time. In text mode it is only the editor's
                ' innerText.
                HtmlSource.Text = head & comp.innerHTML & pubblic
            Else
                HtmlSource.Text = comp.innerText
            End If


            Dim altContentTextOnly As System.Net.Mail.AlternateView = System.Net.Mail.AlternateView.CreateAlternateViewFromString(comp.innerText, _
            System.Text.Encoding.Unicode, "text/plain")

            Dim altContent As System.Net.Mail.AlternateView = System.Net.Mail.AlternateView.CreateAlternateViewFromString(Me.HtmlSource.Text, _
                System.Text.Encoding.Unicode, "text/html")

            ' Encoding.Default is the system's ANSI code page.
            Msg.BodyEncoding = System.Text.Encoding.Default
            Msg.Body = Me.HtmlSource.Text


            Msg.Sender = New System.Net.Mail.MailAddress(SetAgenda.Default.email)


            If Me.CheckBox2.Checked = True Then
                Msg.Priority = System.Net.Mail.MailPriority.High
            End If
            If Me.CheckBox1.Checked = True Then
                ' This only requests a delivery status notice from the server on success.
                Msg.DeliveryNotificationOptions = Net.Mail.DeliveryNotificationOptions.OnSuccess
            End If
            Msg.From = New System.Net.Mail.MailAddress(SetAgenda.Default.email, SetAgenda.Default.NomeVisualizzato)
            ' "Allegati:" is the label's text while nothing has been attached.
            If Me.Label3.Text <> "Allegati:" Then
                Msg.Attachments.Add(New System.Net.Mail.Attachment(Generale.AppLocal & "Planner\Email\OutBox\" & Me.Label3.Text))
            End If

            oSmtp = New System.Net.Mail.SmtpClient(SetAgenda.Default.SMTP)
            oSmtp.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            ' The same message is sent over the network first. If that send throws, the catch runs
            ' and no copy is written to the pickup folder.
            oSmtp.Send(Msg)
            oSmtp.PickupDirectoryLocation = Generale.AppLocal & "Planner\Email\OutBox\"
            ' With a pickup directory, the client writes the message as a file into OutBox instead
            ' of connecting to the server.
            oSmtp.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory
            oSmtp.Send(Msg)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Validates and caches the address in the same way as InviaEmail, then adds it to the
    ''' recipient list. Nothing is checked against ListBox1, so the same address can appear twice.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If InStr(Me.ComboBox7.Text, "@") = 0 Or InStr(Me.ComboBox7.Text, ".") = 0 Then
            MsgBox("Inserire un indirizzo di email valido!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If IO.File.Exists(Generale.DatiLocal & "cacheMail.csb") = False Then
            IO.File.Create(Generale.DatiLocal & "cacheMail.csb").Close()
            Dim elencoArray(0) As String
            elencoArray(0) = Me.ComboBox7.Text
            IO.File.WriteAllLines(Generale.DatiLocal & "cacheMail.csb", elencoArray)
        Else
            Dim elencoArray() As String = IO.File.ReadAllLines(Generale.DatiLocal & "cacheMail.csb")
            Dim Trovato As Boolean = False
            For D As Int16 = 0 To elencoArray.Length - 1
                If elencoArray(D) = Me.ComboBox7.Text Then
                    Trovato = True
                    Exit For
                End If
            Next
            If Trovato = False Then

                ReDim Preserve elencoArray(elencoArray.Length)
                elencoArray(elencoArray.Length - 1) = Me.ComboBox7.Text
                IO.File.WriteAllLines(Generale.DatiLocal & "cacheMail.csb", elencoArray)
            End If

        End If


        Me.ListBox1.Items.Add(Me.ComboBox7.Text)
    End Sub

    ''' <summary>
    ''' Shows the editor content wrapped in a bare html/body shell. InviaEmail later overwrites this
    ''' text with its own head and footer.
    ''' </summary>
    Private Sub tabPage2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPage2.Enter
        Dim edit As editor = Me.tabPage1.Controls("editor1")
        Dim comp As mshtml.IHTMLElement = edit.getHtml
        Dim mina As String = "<html><body>"
        Dim coda As String = "</body></html>"
        Me.HtmlSource.Text = mina & comp.innerHTML & coda


    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged

    End Sub

    ''' <summary>
    ''' Handled on Click rather than CheckedChanged, because setting Checked in code, as Load does,
    ''' does not raise Click. The setting is therefore saved only when the user toggles the box.
    ''' </summary>
    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click

        ' sender is an Object, so checked is resolved late-bound at run time.
        If sender.checked = True Then
            SetAgenda.Default.GeneraAllegatozip = True
        Else
            SetAgenda.Default.GeneraAllegatozip = False
        End If
        SetAgenda.Default.Save()
    End Sub
End Class
