''' <summary>
''' The desktop: MDIGo's first MDI child, under every screen. It opens the screens (CreazioneForms,
''' which makes itself their owner) and the suite's other programs (ApriProgrammiExe), one entry
''' each; PictureBox1 shows that an update is ready and opens the update screen. Once a day it has
''' the licence checked (CtrlAttivo).
''' </summary>
Public Class FrmTraspare

    Private Structure StrVoce
        Dim Titolo As String
        Dim Apri As Action
    End Structure

    ''' <summary>
    ''' The desktop picture: the first image in the HomeImages folder, Nothing when there is none.
    ''' </summary>
    Public Function CaricaSfondo() As Image
        Dim cartella As String = AppPath & "HomeImages"
        If Not IO.Directory.Exists(cartella) Then Return Nothing
        For Each f As String In IO.Directory.GetFiles(cartella)
            Select Case IO.Path.GetExtension(f).ToLower
                Case ".jpg", ".jpeg", ".png", ".bmp"
                    Try
                        Using img As Image = Image.FromFile(f)
                            Return New Bitmap(img)
                        End Using
                    Catch ex As Exception
                    End Try
            End Select
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Shows a screen owned by the desktop, titled Titolo: Modale waits until it closes.
    ''' </summary>
    Public Sub CreazioneForms(ByVal Form As Form, ByVal Titolo As String, ByVal Modale As Boolean)
        Form.Text = Titolo
        If Form.StartPosition = FormStartPosition.WindowsDefaultLocation Then Form.StartPosition = FormStartPosition.CenterScreen
        If Modale Then
            Form.ShowDialog(Me)
        Else
            Form.Owner = Me
            Form.Show()
            Form.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Starts one of the suite's programs, without waiting for it.
    ''' </summary>
    Public Sub ApriProgrammiExe(ByVal Percorso As String)
        If Not IO.File.Exists(Percorso) Then
            MsgBox("Programma non trovato: " & Percorso, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' with the system's separator (AppLocal's are backslashes): Mono finds a program's libraries in the folder that its path names
        ShellExe(Percorso.Replace("\"c, IO.Path.DirectorySeparatorChar), False)
    End Sub

    ''' <summary>
    ''' A window holding one of the desktop's controls (agenda, post-it, clock, calendar).
    ''' </summary>
    Private Function Contenitore(ByVal Ctrl As Control) As Form
        Dim f As New Form
        f.ClientSize = Ctrl.Size
        Ctrl.Dock = DockStyle.Fill
        f.Controls.Add(Ctrl)
        Return f
    End Function

    Private Function Voci() As StrVoce()
        Dim cartella As String = My.Application.Info.DirectoryPath & IO.Path.DirectorySeparatorChar
        Dim l As New List(Of StrVoce)
        Dim v As Action(Of String, Action) = Sub(t, a) l.Add(New StrVoce With {.Titolo = t, .Apri = a})
        v("Punto vendita", Sub() CreazioneForms(New FrmTouch, "Punto vendita", False))
        v("Clienti", Sub() CreazioneForms(New FrmClientiFornitori With {.ImpostaAgente = FrmClientiFornitori.EnumIntestatario.Cliente}, "Clienti", False))
        v("Fornitori", Sub() CreazioneForms(New FrmClientiFornitori With {.ImpostaAgente = FrmClientiFornitori.EnumIntestatario.Fornitore}, "Fornitori", False))
        v("Prima nota: conti", Sub() CreazioneForms(New FrmContoPM With {.primanota = New ClsPrimaNota}, "Conti della prima nota", False))
        v("Prima nota: beneficiari", Sub() CreazioneForms(New FrmBeneficiari(FrmBeneficiari.EnuTipoForm.Beneficiari, New ClsPrimaNota), "Beneficiari", False))
        v("Prima nota: categorie", Sub() CreazioneForms(New FrmBeneficiari(FrmBeneficiari.EnuTipoForm.Categorie, New ClsPrimaNota), "Categorie della prima nota", False))
        v("Prima nota: movimenti", Sub() CreazioneForms(New FrmPrimaNota With {.primanota = New ClsPrimaNota}, "Prima nota", False))
        ' a supplier's order, whose lines come from the order sheet of its category (the tobacco one, 1, or one chosen)
        v("Ordine tabacchi", Sub() CreazioneForms(New FrmSchedaDocumento With {.TipoDoc = ClsDocumenti.TypeDocumento.Ordine, .Modalita = ClsDocumenti.TypeDocModalita.Acquisto, .IDCategoriaOrdine = 1}, "Ordine tabacchi", False))
        v("Ordine articoli vari", Sub() CreazioneForms(New FrmSchedaDocumento With {.TipoDoc = ClsDocumenti.TypeDocumento.Ordine, .Modalita = ClsDocumenti.TypeDocModalita.Acquisto}, "Ordine articoli vari", False))
        v("Patentino", Sub() CreazioneForms(New FrmPatentino, "Patentino", False))
        v("Distributore automatico", Sub() CreazioneForms(New FrmDistributoreAuto, "Distributore automatico", False))
        v("Categorie", Sub() CreazioneForms(New FrmCatego, "Categorie", False))
        v("Reparti", Sub() CreazioneForms(New FrmReparti, "Reparti", False))
        v("Listini", Sub() CreazioneForms(New FrmListini, "Listini", False))
        v("Operatori", Sub() CreazioneForms(New FrmOperatori, "Operatori", False))
        v("Comuni", Sub() CreazioneForms(New FrmNewComune, "Comuni", False))
        v("Impostazioni di rete", Sub() CreazioneForms(New FrmImpostaRete, "Impostazioni di rete", False))
        v("Impostazioni edicola", Sub() CreazioneForms(New FrmImpostazioniEdicola, "Impostazioni edicola", False))
        v("Impostazioni movimenti", Sub() CreazioneForms(New FrmMovimentiImpostazioni, "Impostazioni movimenti", False))
        v("Impostazioni browser", Sub() CreazioneForms(New frmImpostazioniBrowser, "Impostazioni browser", False))
        v("Nuova e-mail", Sub() CreazioneForms(New FrmNewEmail, "Nuova e-mail", False))
        v("Aggiornamenti", Sub() CreazioneForms(New FrmUpdate, "Aggiornamenti", False))
        v("Agenda", Sub() CreazioneForms(Contenitore(New CalendarioCustom With {.Visualizzazione = CalendarioCustom.EnuTipoVisione.Settimanale}), "Agenda", False))
        v("Post-it", Sub() CreazioneForms(Contenitore(New PostIt), "Post-it", False))
        v("Orologio", Sub() CreazioneForms(Contenitore(New Orologio), "Orologio", False))
        v("Calendario", Sub() CreazioneForms(Contenitore(New Calenda), "Calendario", False))
        ' the calculator hides on "=" with the result in Label1, which its caller reads
        v("Calcolatrice", Sub()
                              Dim calcolatrice As New FrmCalcolatrice
                              AddHandler calcolatrice.VisibleChanged, Sub()
                                                                          If calcolatrice.Visible OrElse calcolatrice.Disposing Then Exit Sub
                                                                          MsgBox(calcolatrice.Label1.Text, MsgBoxStyle.Information, "Calcolatrice")
                                                                          calcolatrice.Close()
                                                                      End Sub
                              CreazioneForms(calcolatrice, "Calcolatrice", False)
                          End Sub)
        v("Edicola", Sub() CreazioneForms(New Libreria.FrmEdicola, "Edicola", False))
        v("Gestione crediti", Sub() ApriProgrammiExe(cartella & "VedoCrediti.exe"))
        v("Backup del database", Sub() ApriProgrammiExe(cartella & "BackupDB.exe"))
        v("Etichette codici a barre", Sub() ApriProgrammiExe(cartella & "CodBar.exe"))
        v("Registratore di cassa", Sub() ApriProgrammiExe(AppLocal & "Cassa\ConfigReg.exe"))
        Return l.ToArray
    End Function

    Private Sub FrmTraspare_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FlowLayoutPanel1.Controls.Clear()
        For Each voce As StrVoce In Voci()
            Dim b As New Button
            b.Text = voce.Titolo
            b.Size = New Size(190, 36)
            b.BackColor = Color.PaleGoldenrod
            b.FlatStyle = FlatStyle.Flat
            b.Font = New Font("Arial", 9.0!, FontStyle.Bold)
            Dim apri As Action = voce.Apri
            AddHandler b.Click, Sub(s, a)
                                    Try
                                        apri()
                                    Catch ex As Exception
                                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                                    End Try
                                End Sub
            FlowLayoutPanel1.Controls.Add(b)
        Next
        ' the day's check with the software house (ctrldate: the day of the last one; FrmAssistenza's retry sets it a
        ' day back): an unlicensed program shows FrmAtti, a licensed one whose assistance has lapsed FrmAssistenza
        If SetDesktop.Default.ctrldate <> Today.Day Then
            SetDesktop.Default.ctrldate = Today.Day
            SetDesktop.Default.Save()
            CtrlAttivo()
            If Not SetUte.Default.legal Then
                CreazioneForms(New FrmAtti, "Periodo di valutazione", False)
            ElseIf Not SetUte.Default.ass Then
                CreazioneForms(New FrmAssistenza, "Assistenza", False)
            End If
        End If
        ToolTip1.SetToolTip(PictureBox1, "Aggiornamenti")
        If SetUpdate.Default.DaAvviareSetupUpdateCambioPicture AndAlso IO.File.Exists(AppPath & "HomeImages\Accessori\VLC.png") Then
            PictureBox1.Image = Image.FromFile(AppPath & "HomeImages\Accessori\VLC.png")
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        CreazioneForms(New FrmUpdate, "Aggiornamenti", False)
    End Sub
End Class
