' Runs the touch sales screen's startup, layout and toolbar commands. On load, FrmTouch_Load
' applies stored settings and operator rights through CaricaImpostazioniSistema, lays out the
' button panels, fills the category buttons and links a separate VScrollBar to the article list
' view, which VScrollBar1_Scroll and PosizionaScroll then drive with scroll deltas.
' ToolBar3_ButtonClick opens management forms inside the first MDI child of MDIGo, shows dialogs
' and reapplies settings after they change. State shared across these methods lives in Stato,
' TransazioneInCorso, PosPrec and the MCtrl/MSTCtrl button arrays.
#Region " Imports "
Imports System.Drawing.Printing
Imports System.Drawing

Imports Microsoft.VisualBasic.Strings
Imports System.Runtime.InteropServices
#End Region

Partial Public Class FrmTouch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks the list view how many items fit in its visible area, via a window message sent to its
    ''' handle.
    ''' </summary>
    Function ListViewVisibleItems(ByVal lvw As ListView) As Integer
        Dim Risultato As Integer
        Risultato = Win32.SendMessage(lvw.Handle, LVM_GETCOUNTPERPAGE, 0, 0)
        Return Risultato
    End Function

    ''' <summary>
    ''' Scrolls the list view by the change since the last scroll, not to an absolute position. With
    ''' PosPrec 0 and Value 200 the delta is 200; moving back to 150 then sends -50.
    ''' </summary>
    Private Sub PosizionaScroll()
        Dim valore As Integer = VScrollBar1.Value
        Dim Risultato As Integer

        ' Near the end, the value snaps to Maximum so the last page can be reached. A WinForms
        ' scroll bar only reaches Maximum - LargeChange + 1 by dragging.
        If (VScrollBar1.Maximum - valore < VScrollBar1.LargeChange) Then
            valore = VScrollBar1.Maximum
        End If
        Risultato = Win32.SendMessage(PhotoListView1.Handle, &H1014, 0, -PosPrec + valore)
        ' PosPrec must track what was sent, or the next delta scrolls too far or not far enough.
        PosPrec = valore
    End Sub
    ''' <summary>
    ''' Sizes the external scroll bar to the list view's own vertical range. It is called once,
    ''' after the categories are set up, so the range matches what the list view holds at that
    ''' moment.
    ''' </summary>
    Private Sub AbilitaScrollBarExt(ByVal Lview As PhotoListView, ByVal VScroll As VScrollBar)
        ' The list view's scroll range is read through user32, which other systems (Mono) lack.
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Exit Sub
        Dim m_SCI As SCROLLINFO
        m_SCI.cbSize = Marshal.SizeOf(m_SCI)
        m_SCI.fMask = SIF_RANGE Or SIF_PAGE Or SIF_POS
        Dim Risultato As Integer

        Dim Ris As Integer = GetScrollInfo(Lview.Handle, SB_VERT, m_SCI)
        VScroll.LargeChange = 200
        ' With nMax 1000 and nPage 300 this gives 900, so the bar's reachable top value is 701.
        ' That is the list view's last scroll offset plus one step.
        VScroll.Maximum = m_SCI.nMax - m_SCI.nPage + VScroll.LargeChange
        ' Also sets the icon spacing from cx and cy in the same pass.
        Risultato = Win32.SendMessage(Lview.Handle, LVM_SETICONSPACING, 0, cy + cx)
    End Sub

    Private Sub VScrollBar1_Scroll_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        Dim PosStaleEx As Integer = sender.value
        ' Only a real change of value triggers a scroll message.
        If Math.Abs(PosStaleEx - PosPrec) > 0 Then
            PosizionaScroll()
        End If
    End Sub

    Private Sub Panel3_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel3.Resize
    End Sub

    ''' <summary>
    ''' Divides the panel into three columns and places every child whose name contains "BSottoCat",
    ''' in collection order. The first and tenth get half a column, with the tenth placed right
    ''' after the first. Children 2-3 go in column 0, 4-6 in column 1, and 7 onward in column 2. The
    ''' VB "/" is floating division rounded to Integer, so a width of 301 gives columns of 100.
    ''' </summary>
    Private Sub Panel4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel4.Resize
        Dim Larghezza As Integer = Panel4.Width / 3
        Dim Cont As Short
        Dim ControlX As Control

        Cont = 0
        Dim PosLeft As Integer
        Dim PosLeftSu As Integer
        For Each ControlX In Panel4.Controls
            If InStr(ControlX.Name, "BSottoCat") > 0 Then
                Cont += 1
                ControlX.Width = Larghezza
                If Cont = 1 Then
                    ControlX.Width = Larghezza / 2
                    ControlX.Location = New Point(PosLeft, ControlX.Location.Y)
                    PosLeftSu = PosLeft + ControlX.Width
                End If
                If Cont <= 3 And Cont <> 1 Then PosLeft = 0
                If Cont > 3 Then PosLeft = Larghezza
                If Cont > 6 Then PosLeft = Larghezza * 2
                ControlX.Location = New Point(PosLeft, ControlX.Location.Y)
                If Cont = 10 Then
                    ControlX.Width = Larghezza / 2
                    ControlX.Location = New Point(PosLeftSu, ControlX.Location.Y)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Places every child of the panel side by side in collection order, each one sixth of the
    ''' panel wide. With a width of 600 the children sit at x = 0, 100, 200 and so on.
    ''' </summary>
    Private Sub Panel6_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel6.Resize
        Dim Larghezza As Integer = Panel6.Width / 6
        Dim Cont As Short
        Dim ControlX As Control

        Cont = 0
        Dim PosLeft As Integer
        For Each ControlX In Panel6.Controls
            Cont += 1
            ControlX.Width = Larghezza
            If Cont = 1 Then
                PosLeft = 0
            Else
                PosLeft += Larghezza
            End If

            ControlX.Location = New Point(PosLeft, ControlX.Location.Y)
        Next
    End Sub

    Private Sub ToolBar3_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar3.ButtonClick
        ' The first MDI child of MDIGo hosts the management forms through CreazioneForms. The cast
        ' fails if it is not a FrmTraspare.
        Dim Trasp As FrmTraspare = MDIGo.MdiChildren(0)
        Select Case ToolBar3.Buttons.IndexOf(e.Button)
            Case 0 '' Esci dal Punto Vendita
                Me.Close()
            Case 2   '' Cambio Operatore
                Dim _SelOper As New FrmSelOperatore()
                _SelOper.ShowDialog()
                ' The status bar is refreshed from _Operatore after the dialog, so a change made
                ' there shows at once.
                Stato.Operatore = _Operatore.Nome
                GestioneStato()
            Case 4   ''Gestione Crediti
                Dim FrmCrediti As New VedoCrediti.FrmVedoCrediti
                FrmCrediti.Text = "Gestione dei Crediti"
                Trasp.CreazioneForms(FrmCrediti, FrmCrediti.Text, False)
            Case 6
                Dim FrmMag As New FrmMagazzino
                FrmMag.Text = "Gestione Magazzino"
                ' the articles changed on its card are sold as they are now: reloaded as after a sale
                AddHandler FrmMag.FormClosed, Sub() Timer1.Enabled = True
                Trasp.CreazioneForms(FrmMag, FrmMag.Text, False)
            Case 7
                ' The button does nothing when _Operatore(15) is false.
                If Not _Operatore(15) Then Exit Sub
                Dim FrmCorr As New FrmCorrispettivi
                FrmCorr.Text = "Gestione Corrispettivi"
                Trasp.CreazioneForms(FrmCorr, FrmCorr.Text, False)
            Case 8
                Dim FrmDoc As New FrmDocumenti
                FrmDoc.Text = "Gestione Documenti"
                Trasp.CreazioneForms(FrmDoc, FrmDoc.Text, False)
            Case 10 '' Collezioni
                ' With no lines in the current transaction a new collection is created. Otherwise
                ' the collection dialog is seeded with the article and issue of the last line
                ' entered.
                If TransazioneInCorso.count = 0 Then
                    '' Nuova Collezione
                    Dim FrmCollez As New GalvaLin.FrmCollezione
                    FrmCollez.ShowDialog()
                Else
                    Dim FrmCollez As New GalvaLin.FrmEdicola_VenditaCollezioni
                    With FrmCollez
                        .IDArticolo = TransazioneInCorso(TransazioneInCorso.count - 1).Articolo.ID
                        .Uscita = TransazioneInCorso(TransazioneInCorso.count - 1).IFEdicola.Uscita
                        .ShowDialog()
                    End With
                End If
            Case 11 ''Gestione Storno
                GestioneStorno()
            Case 13 '' Impostazioni Pulsantiera
                Dim FrmImpDisplay As New FrmImpostaDisplay
                FrmImpDisplay.ShowDialog()
                ' Reapplies the display-dependent settings that CaricaImpostazioniSistema set at
                ' load, since the dialog may have changed them.
                cambiacoloriDisplay()
                caricaStatoMagazzino()
                If SetVendita.Default.AbilitaGestioneCrediti Then
                    ToolBar3.Buttons(4).Enabled = True
                Else
                    ToolBar3.Buttons(4).Enabled = False
                End If
                If TouchForm.Default.MDIGoMinimize Then
                    ToolBar3.Buttons(19).Visible = True
                Else
                    ToolBar3.Buttons(19).Visible = False
                End If
                LabTot.Font = New Font("Arial Black", TouchForm.Default.sizePrezzo)
            Case 14 '' Guida
                ' Opens the help form centered at 1024x768 on a fixed page of the online guide.
                Dim NewFormQ = New FrmHelp
                With NewFormQ
                    .StartPosition = FormStartPosition.CenterScreen
                    .Width = 1024
                    .Height = 768
                    .Url = "http://guida.example/?page_id=9"
                    .Show()
                End With
            Case 16 '' Chiusura Fiscale
                ChiusuraFiscale()
            Case 18  '' Permetti Drop
                ' The button's pushed state is the inverse of PermettiDrop. It is saved at once,
                ' so the choice survives a restart and is read back in CaricaImpostazioniSistema.
                If ToolBar3.Buttons(18).Pushed Then
                    TouchForm.Default.PermettiDrop = False
                    PhotoListView1.AllowDropDisabilita = True
                Else
                    TouchForm.Default.PermettiDrop = True
                    PhotoListView1.AllowDropDisabilita = False
                End If
                TouchForm.Default.Save()
            Case 19 '' Minimizza MDIGlobale
                Me.WindowState = FormWindowState.Minimized
                MDIGo.WindowState = FormWindowState.Minimized
            Case 21 '' Tastiera Virtuale
                ' Only the first three characters of the OS version are compared. Version "6.0"
                ' runs the on-screen keyboard from the application folder; every other version
                ' runs it from the system folder.
                Dim SistemOperativo As String = My.Computer.Info.OSVersion.ToString.Substring(0, 3)
                If SistemOperativo = "6.1" Then
                    Dim windowsPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.System)
                    Dim Comando As String = windowsPath & "\osk.exe"
                    ShellExe(Comando, False)

                ElseIf SistemOperativo = "6.0" Then
                    Dim Comando As String = My.Application.Info.DirectoryPath & "\osk.exe"
                    ShellExe(Comando, False)
                Else
                    Dim windowsPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.System)
                    Dim Comando As String = windowsPath & "\osk.exe"
                    ShellExe(Comando, False)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Stato must exist before caricaStatoMagazzino, which writes Stato.Magazzino. It is created
    ''' only when absent, so a reload keeps its counters. The current transaction is reset to an
    ''' empty list. Settings turn buttons on first, and operator flags _Operatore(30), (2), (3) and
    ''' (4) can then only disable them. _Operatore(32) can only enable Buttons(11), whose visibility
    ''' comes from ResoButton.
    ''' </summary>
    Private Sub CaricaImpostazioniSistema()
        If Stato Is Nothing Then Stato = New VarVendita
        Stato.Operatore = _Operatore.Nome
        '' Carica Stato Magazzino
        caricaStatoMagazzino()

        StatoTransazioniGeneraliRecupera()
        GestioneStato()
        TransazioneInCorso = New Transazioni

        If SetVendita.Default.ButtonConto Then
            Button31.Enabled = True
        Else
            Button31.Enabled = False
        End If
        If Not SetVendita.Default.MisuratoreFiscale Then
            ToolBar3.Buttons(16).Visible = False  '' Chiusura Fiscale 
            ToolBar3.Buttons(17).Visible = False  '' Operazioni Fiscali

        End If
        '' Carica Catalogo Collezioni
        If SetConfig.Default.Edicola Then
            Dim ricerca As New QueryGest("Edicola_VenditaCollezioni")
            DTEdicolaCollect = ricerca.Dtable
            ' Loads the collections catalogue only in newsstand mode; otherwise both related
            ' toolbar buttons are hidden.
            ToolBar3.Buttons(10).Enabled = True
        Else
            ToolBar3.Buttons(10).Visible = False
            ToolBar3.Buttons(12).Visible = False  ''ToolBar6
        End If
        If SetVendita.Default.ResoButton Then
            ToolBar3.Buttons(11).Visible = True
        Else
            ToolBar3.Buttons(11).Visible = False
        End If
        If Not _Operatore(30) Then
            Button31.Enabled = False
        End If
        If Not _Operatore(2) Then
            Button41.Enabled = False
        End If
        If Not _Operatore(3) Then
            Button40.Enabled = False
        End If
        If Not _Operatore(4) Then
            Button14.Enabled = False
        End If
        If _Operatore(32) Then
            ToolBar3.Buttons(11).Enabled = True
        End If
        Button37.Enabled = True
        If SetConfig.Default.Lotterie Then
            Button38.Enabled = True
        Else
            Button38.Enabled = False
        End If

        ' With the comma key shown, Button39 shrinks to half width and moves right to make room
        ' for it.
        If TouchForm.Default.PulsanteVirgola Then
            Button18.Visible = True
            Button39.Size = New Size(66, 60)
            Button39.Left = 135
        Else

            Button18.Visible = False
            Button39.Size = New Size(130, 60)
            Button39.Left = 70
        End If
        
        If SetConfig.Default.Ristorante Or SetConfig.Default.Pizzeria Then
            Button38.Text = "Invia Comanda"
            Button38.Image = My.Resources.dude1.ToBitmap
            Button38.Enabled = True
            ' Changing Panel4's width raises Panel4_Resize, which lays out its buttons again for
            ' the narrower or wider panel.
            Panel4.Width = 362
            PanRistora.Visible = True
        Else
            PanRistora.Visible = False
            Panel4.Width = 430
        End If

        If TouchForm.Default.Maximize Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If

        ' Buttons(4) is only enabled here. Disabling it when crediting is turned off happens in
        ' the toolbar's settings case.
        If SetVendita.Default.AbilitaGestioneCrediti Then
            ToolBar3.Buttons(4).Enabled = True
        End If
        '' Abilita Consumo Interno
        If Not SetVendita.Default.ButtonConsumoInterno Then
            Button33.Enabled = False
        End If
        If Not TouchForm.Default.PermettiDrop Then
            ToolBar3.Buttons(18).Pushed = True
            PhotoListView1.AllowDropDisabilita = True
        Else
            ToolBar3.Buttons(18).Pushed = False
            PhotoListView1.AllowDropDisabilita = False
        End If
        If TouchForm.Default.MDIGoMinimize Then
            ToolBar3.Buttons(19).Visible = True
        Else
            ToolBar3.Buttons(19).Visible = False
        End If
        LabTot.Font = New Font("Arial Black", TouchForm.Default.sizePrezzo)
        VerificaMisuratoreFiscale()
        ButtonScontrino.Text = "Totale"
    End Sub

    ''' <summary>
    ''' Reads a bracket-delimited cash register file and looks for a line whose first field is one
    ''' of two recognised printer tags and whose second field is 1. If none matches, the three
    ''' printer-specific print and close options are switched off and saved. Once a tag is found the
    ''' options are left as stored.
    ''' </summary>
    Private Sub VerificaMisuratoreFiscale()
        Dim FileRT As New FileText(AppLocal + "Cassa\ECR\cassa.txt")
        Dim MFDitron As Boolean
        With FileRT
            .CharOpen = "["
            .CharClose = "]"
            .Open()
            MFDitron = False
            For i As Short = 0 To .numeroRighe - 1
                If .Riga(i, 0) = "RCH" And .Riga(i, 1) = 1 Then
                    MFDitron = True
                    Exit For
                End If
                If .Riga(i, 0) = "DITRON" And .Riga(i, 1) = 1 Then
                    MFDitron = True
                    Exit For
                End If
            Next
            If Not MFDitron Then
                With SetVendita.Default
                    .StampaFatturaMFDitron = False
                    .StampaPreContoMFDitron = False
                    .ChiudiTransazionedopoContoDitron = False
                    .Save()
                End With

            End If
        End With
    End Sub

    ''' <summary>
    ''' Linear search for the warehouse whose ID matches the configured one. When none matches,
    ''' Stato.Magazzino keeps its previous value.
    ''' </summary>
    Private Sub caricaStatoMagazzino()
        ' Carica Stato Magazzino
        ' '' GESTIONE MAGAZZINO
        Dim Magazzini As New ClsDocumenti.Magazzini
        For i As Short = 0 To Magazzini.count - 1
            If Magazzini(i).ID = SetVendita.Default.IDMagazzino Then
                Stato.Magazzino = Magazzini(i)
                Exit For
            End If
        Next
    End Sub

#Region " Gestione Stato "
    ''' <summary>
    ''' Builds the status line. The amount shown is either the current operator's total or the
    ''' overall total, depending on TotImpOperatori.
    ''' </summary>
    Private Sub GestioneStato()
        Dim Importo As String = "0,00"
        If TouchForm.Default.TotImpOperatori Then
            Importo = Stato.ImportoTransazioniOperatore
        Else
            Importo = Stato.ImportoTransazioni
        End If
        LabStato.Text = "Operatore: " & Stato.Operatore & " - Listino: " & Stato.Listino & " - N.Trans." & Stato.NumeroTransazioni & " - Imp. €." & Importo
        ' When totals are hidden, the full text is replaced by operator and price list only.
        If TouchForm.Default.NascondiTotTransazioni Then
            LabStato.Text = "Operatore: " & Stato.Operatore & " - Listino: " & Stato.Listino
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Counterpart of StatoTransazioniGeneraliRecupera in CaricaImpostazioniSistema, so the general
    ''' register is saved on every close.
    ''' </summary>
    Private Sub FrmTouch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '' Registro Generale del Punto Vendita
        StatoTransazioniGeneraliSalva()
    End Sub

    Private Sub FrmTouch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '' Carica e legge il segnale orario
        Call SegnaleOrario()

        ' Settings come first because the category buttons, panel widths and toolbar states depend
        ' on them.
        CaricaImpostazioniSistema()

        ColorStyle(sender)

        ' Called directly because the panels' sizes may be set before the handlers would run, so
        ' the first layout is applied explicitly.
        Call Panel4_Resize(sender, e)
        Call Panel6_Resize(sender, e)

        '' Attiva i Gruppi Categorie 
        ImpostaCategorie()

        AbilitaScrollBarExt(PhotoListView1, VScrollBar1)

    End Sub

    ''' <summary>
    ''' Routine Carica Articoli sull'apertura 
    ''' e gestione dei gruppi delle categorie d'articolo.
    ''' </summary>
    Private Sub ImpostaCategorie()
        ' MCtrl holds six category buttons and MSTCtrl eight subcategory buttons. Both arrays must
        ' be filled before OpenCatego writes through them.
        MCtrl(0) = CsButt01
        MCtrl(1) = CsButt02
        MCtrl(2) = CsButt03
        MCtrl(3) = CsButt04
        MCtrl(4) = CsButt05
        MCtrl(5) = CsButt06

        ' The tooltip is set only when SetUte.Default.legal is false.
        If Not SetUte.Default.legal Then
            For i As Short = 0 To 5
                ToolTip1.SetToolTip(MCtrl(i), "Tasto destro per spostare la categoria")
            Next
        End If

        MSTCtrl(0) = BSottoCat1
        MSTCtrl(1) = BSottoCat2
        MSTCtrl(2) = BSottoCat3
        MSTCtrl(3) = BSottoCat4
        MSTCtrl(4) = BSottoCat5
        MSTCtrl(5) = BSottoCat6
        MSTCtrl(6) = BSottoCat7
        MSTCtrl(7) = BSottoCat8
        Catego = New PanelCat
        '' Istanzio Istanza di Articoli Touch
        MyArts = New ArtVendita

        ' Opens from PanelCat's starting row and then selects the first category button.
        OpenCatego(Catego.row)
        ButtClicK(MCtrl(0), 0)
    End Sub
    '' Legge e carica le categorie di Touch Screen
    '' Aggiornarre questa funzione se si vogliono più colonne
    Sub OpenCatego(ByVal IndexCat As Short)
        ' Fills up to six buttons with visible categories, starting at IndexCat and skipping
        ' invisible rows. MIndexCatego records which row each button shows. For example, rows 0-9
        ' with row 2 invisible give rows 0, 1, 3, 4, 5 and 6. The loop stops on row 6 before
        ' incrementing, so IndiceCatego becomes 6. When the rows run out, IndiceCatego becomes
        ' Catego.Count.
        ResetButt()
        Dim Cont As Short = 0
        Dim Term As Short = 0
        For i As Short = IndexCat To Catego.Count - 1
            '' Carica i valori delle Categrie
            Catego.row = i
            If Not Catego.Invisibile Then
                MCtrl(Cont).ImageIndex = Catego.ImgIndex
                MCtrl(Cont).Text = Catego.Etichetta.Trim
                MCtrl(Cont).TextAlign = ContentAlignment.BottomCenter
                MCtrl(Cont).ImageAlign = ContentAlignment.TopCenter
                MIndexCatego(Cont) = i
                If Cont = 5 Then Exit For
                Cont += 1
            End If
            Catego.row += 1
        Next
        ' When fewer than five buttons were filled, the remaining slots through index 5 are
        ' blanked and their text centered.
        If Cont < 5 Then
            For i As Short = Cont To 5
                MCtrl(Cont).ImageIndex = -1
                MCtrl(Cont).Text = ""
                MCtrl(Cont).TextAlign = ContentAlignment.MiddleCenter
                MCtrl(Cont).ImageAlign = ContentAlignment.TopCenter
                Cont += 1
            Next
        End If
        IndiceCatego = Catego.row
    End Sub

#Region " Gestione Menu Contestuale "
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Overlays the text box on the current subcategory button to edit its label in place. For
        ' a button with Top 100 and Height 60, a 20-high box gets Top 100 + 30 - 10 = 120.
        With TxtEtichettaSottoCatego
            .Text = ButtonSottoCategoCurrent.Text
            .TextAlign = HorizontalAlignment.Center
            .Left = ButtonSottoCategoCurrent.Left
            .Width = ButtonSottoCategoCurrent.Width
            .Top = ButtonSottoCategoCurrent.Top + ((ButtonSottoCategoCurrent.Height / 2) - (.Height / 2))
            .Visible = True
            .SelectAll()
            .Focus()
        End With
    End Sub

    Private Sub TxtEtichettaSottoCatego_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEtichettaSottoCatego.KeyPress
        ' Each typed character is forced to upper case.
        e.KeyChar = e.KeyChar.ToString.ToUpper
        If e.KeyChar = ChrW(13) Then
            ButtonSottoCategoCurrent.Text = TxtEtichettaSottoCatego.Text
            TxtEtichettaSottoCatego.Visible = False
            ' The button's index comes from the last character of its name, so BSottoCat3 maps to
            ' slot 2. This relies on single-digit suffixes.
            Dim IndexSotto As Short = CInt(ButtonSottoCategoCurrent.Name.Substring(ButtonSottoCategoCurrent.Name.Length - 1, 1)) - 1
            Dim IDSottoCategoria As Integer = Catego.STID(MSTIndexCatego(IndexSotto))

            ' Writes the new label to the Sottocatego row of that ID. ListCatego is then rebuilt
            ' so it reads the updated name.
            Dbase.SQLField("Sottocategoria") = TxtEtichettaSottoCatego.Text
            Dbase.SQLUpdateRecord("Sottocatego", "ID = " & IDSottoCategoria)

            ListCatego = New CategoSys
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        RiorganizzaSottoCategorie()
    End Sub
    '' Gestione Bottoni SottoCategorie
    Private Sub BSottoCatLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSottoCatLeft.Click
        ' Steps back 16 positions, clamped at zero, before reloading the subcategories from
        ' IndexSt.
        IndexSt = IndexSt - 16
        If IndexSt < 0 Then IndexSt = 0
        CaricaSottoCatego()
        TxtEnter.Focus()
    End Sub

    Private Sub BSottoCatRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSottoCatRight.Click
        ' Reloads from the current IndexSt without changing it here.
        CaricaSottoCatego()
        TxtEnter.Focus()
    End Sub

#End Region
End Class
