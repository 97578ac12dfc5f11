' Runs the sale screen of a touch cash register. Keypad digits build a quantity or price in
' LabPrzLib, and article picks through FrmPlu are added with CaricaTransazione. The LV2 panel
' edits or removes lines, and ButtonScontrino closes the sale with a receipt, invoice or pre-bill
' before InizializzaVendita resets it. TransazioneInCorso, regcassa, ListView1 and ListView2 hold
' the same lines at the same index, so every edit updates all of them together. Stato is shared by
' every handler: Quantita, PrezzoLibero, TipoOperazione, Listino. TipoOperazione must be set
' before CaricaTransazione and put back to Vendita afterwards.
Imports System.Runtime.CompilerServices
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Mail
Imports System.Web.HttpUtility

Partial Public Class FrmTouch
    Inherits System.Windows.Forms.Form


    '*************


#Region " Codice generato da Progettazione Windows Form "

#End Region


#Region "Operazioni Transazione/Pagamento/Chiusura Scontrino"

    ''' <summary>
    ''' Closes the current sale. Unless it leaves early, it always closes the transaction, adds it
    ''' to NumeroTransazioni and resets the screen, even when no receipt was printed. For example,
    ''' with Conto False, ConsumoInterno True and ScontrinoPerConsInterno False, nothing is printed
    ''' but the sale is still closed and counted.
    ''' </summary>
    Private Sub ButtonScontrino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScontrino.Click

        Dim strimpostazioni As CLSRegCassa.StrImpostazioniPreconto
        Dim impVendita As SetVendita


        ' With no lines on screen the button only opens the drawer, and no totals or counters
        ' change.
        If ListView1.Items.Count = 0 Then  'Apertura cassetto fine vendita o il parcheggio è vuoto
            regcassa.ApriCassetto()
            SpostaFocus()
            Exit Sub
        End If

        If Not (TransazioneInCorso.Conto And SetVendita.Default.StampaPreContoMFDitron And Not SetVendita.Default.ChiudiTransazionedopoContoDitron) Then
            Stato.ImportoTransazioni += TransazioneInCorso.Totale
            Stato.ImportoTransazioniOperatore += TransazioneInCorso.Totale
        End If

        ' When a document is being printed and this setting is on, no receipt is issued here, but
        ' the transaction is still closed and counted below.
        If SetVendita.Default.NoScontrinoseDocumentoStampa And DocumentoInStampa Then     'se l'impostazione NoScontrinoseDocumentoStampa è su True, la chiusura scontrino
            'non è permessa. Gli scontrini verranno chiusi in fase di stampa del documento

        Else
            If Not TransazioneInCorso.Conto Then
                ' Internal consumption produces fiscal output only when ScontrinoPerConsInterno is
                ' enabled.
                If Not TransazioneInCorso.ConsumoInterno Or (TransazioneInCorso.ConsumoInterno And SetVendita.Default.ScontrinoPerConsInterno) Then


                    ' StampaFatturaDitron sends an invoice instead of the normal receipt.
                    If StampaFatturaDitron Then
                        regcassa.InviaFattura()

                    Else
                        regcassa.ChiudiScontrino()

                    End If

                End If


            Else    'Stampa preconto se conto è True
                If SetVendita.Default.StampaPreContoMFDitron Then
                    regcassa.InviaNoFiscale()
                    ' Leaving here keeps the lines, the list and Conto as they are, so the sale
                    ' can be closed on a later press.
                    If Not SetVendita.Default.ChiudiTransazionedopoContoDitron Then Exit Sub


                End If


                ' The four preconto print settings are copied into the structure passed to
                ' StampaPreconto.
                If SetVendita.Default.Preconto_AbilitaStampa Then

                    'carico impostazioni preconto nella struttura strimpostazioni
                    impVendita = SetVendita.Default
                    strimpostazioni.Stampante = impVendita.Preconto_StampanteSel
                    strimpostazioni.CharFont = impVendita.Preconto_CarattereStampa
                    strimpostazioni.CharSize = impVendita.Preconto_DimensioneCarattere
                    strimpostazioni.CharRow = impVendita.Preconto_NumCharForRow

                    impVendita = Nothing

                    ' The pizza count reaches regcassa only when positive and is zeroed at once so
                    ' it is not carried into the next sale.
                    If _ContaPizza > 0 Then
                        regcassa.ContaPizza = _ContaPizza
                        _ContaPizza = 0
                    End If

                    regcassa.StampaPreconto(strimpostazioni, TransazioneInCorso)
                    regcassa.ApriCassetto()
                End If

            End If
        End If

        If DocumentoInStampa Then DocumentoInStampa = False

        ' The total is read before ChiudiTransazione and InizializzaVendita reset the sale. For
        ' example, 12.5 is shown as "UT 12.50", with the decimal separator of the current culture.
        UltimoTotale = TransazioneInCorso.Totale

        Label2.Text = "UT " & Format(UltimoTotale, "###0.00")
        TransazioneInCorso.ChiudiTransazione()
        Stato.NumeroTransazioni = Stato.NumeroTransazioni + 1
        InizializzaVendita()
        GestioneStato()
        Button35.Enabled = False

        SpostaFocus()
    End Sub
    ''' <summary>
    ''' Resets the per-sale state: pizza flags, Conto and ConsumoInterno, the list, the entry
    ''' labels, the regcassa lines, the operation type and the current supplement. It does not empty
    ''' TransazioneInCorso, so callers close or clear it first.
    ''' </summary>
    Private Sub InizializzaVendita()
        _AttendoAltraMezza = False
        _MezzaPizza = False
        _ContaPizza = 0
        TransazioneInCorso.Conto = False
        TransazioneInCorso.ConsumoInterno = False

        ListView1.Items.Clear()
        SvuotaLabelPrz()
        regcassa.Clear()
        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Vendita

        DocumentoInStampa = False
        TRistoraSupplementocorrente = Nothing

    End Sub
#End Region

#Region "Vendita e Gestione LV1 e LV2 "


    ''' <summary>
    ''' Cancels the whole sale. With no lines it only clears and reinitialises; otherwise it first
    ''' gives each line's quantity back to its article.
    ''' </summary>
    Private Sub AnnullaTransazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        '----ROW 110099 -----
        If Not TransazioneInCorso.count > 0 Then
            TransazioneInCorso.Clear()
            InizializzaVendita()
            SpostaFocus()
            Exit Sub
        End If

        'Sblocca la pizza se si sta vendendo la seconda mezza e si cancella tutto
        _MezzaPizza = False

        Dim cont1 As Int16

        ' Each line's sold quantity is added back to Articolo.Quantita. For example, a line of 3
        ' on an article showing 7 brings it back to 10.
        For cont1 = 0 To TransazioneInCorso.count - 1    'Ripristina Quantità Disponibile o Residua
            TransazioneInCorso(cont1).Articolo.Quantita += TransazioneInCorso(cont1).Quantita

        Next

        TransazioneInCorso.Clear()
        InizializzaVendita()
        SpostaFocus()


    End Sub

    ''' <summary>
    ''' Numeric keypad. Digits append to LabPrzLib, and while PrezzoLibero is False, Stato.Quantita
    ''' follows the typed number. Button20 turns the typed number into the quantity, so the digits
    ''' that follow form a price. Button10 clears the entry.
    ''' </summary>
    Private Sub ButtTastiera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button18.Click, Button20.Click, Button12.Click, Button11.Click, Button1.Click


        ' Any typed text clears the price display when the next key is pressed.
        If Not LabPrzLib.Text = "" Then     'Se il prezzo è stato già calcolato (inserendo 4 cifre) Azzera riprendi
            LabPrezzo.Text = ""
        End If


        Dim tasto As String = ""


        ' The button is identified by its control name through a late-bound call on sender.
        Select Case sender.name
            Case "Button1" : tasto = "1"
            Case "Button2" : tasto = "2"
            Case "Button3" : tasto = "3"
            Case "Button4" : tasto = "4"
            Case "Button5" : tasto = "5"
            Case "Button6" : tasto = "6"
            Case "Button7" : tasto = "7"
            Case "Button8" : tasto = "8"
            Case "Button9" : tasto = "9"
            ' Button10 clears the entry, sets the quantity back to 1 and leaves free-price mode.
            Case "Button10"
                tasto = ""
                LabPrzLib.Text = ""
                Stato.Quantita = 1
                Stato.PrezzoLibero = False
                SpostaFocus()
                Exit Sub

            Case "Button11" : tasto = "0"
            ' This key appends two zeros at once.
            Case "Button12" : tasto = "00"
            ' For example, typing 3 and pressing this key sets Quantita to 3, shows "3 X", empties
            ' the entry and sets PrezzoLibero. The next digits then form the price.
            Case "Button20"
                If LabPrzLib.Text = "" Then
                    SpostaFocus()
                    Exit Sub
                Else
                    Stato.Quantita = CType(LabPrzLib.Text, Double)
                    LabPrzLib.Text = ""
                    LabDescrizione.Text = CStr(Stato.Quantita) & " X"
                    Stato.PrezzoLibero = True
                    SpostaFocus()

                    Exit Sub
                End If
            ' Decimal comma: an empty entry becomes "0,", and a second comma is ignored. tasto
            ' stays empty, so only the comma is added.
            Case "Button18"
                If LabPrzLib.Text = "" Then
                    LabPrzLib.Text = "0,"
                ElseIf InStr(LabPrzLib.Text, ",") > 0 Then
                    Exit Sub
                Else
                    LabPrzLib.Text = LabPrzLib.Text & ","

                End If

        End Select


        LabPrzLib.Text = LabPrzLib.Text & tasto

        If Stato.PrezzoLibero = False Then   'Se c'è il prezzo libero non calcolo Quantita (chiaro no?) la converto solo in double
            ' For example, typing 1 and then 2 makes Quantita 12.
            Stato.Quantita = CType(LabPrzLib.Text, Double)
        End If


        SpostaFocus()
    End Sub
    ''' <summary>
    ''' Adds a category article picked in FrmPlu. An IDCatego of 0 means the dialog was dismissed.
    ''' The price is taken either from digits typed beforehand, read as cents, or from the price
    ''' keyed inside FrmPlu.
    ''' </summary>
    Private Sub PLU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        ' When nothing was typed, FrmPlu is asked to show its own keypad. Its value after the
        ' dialog decides where the price comes from.
        If LabPrzLib.Text = "" Then                 'Definisce chiamata da tastiera numerica FrmPlu da click articolo
            FrmPlu.VisualizzaNumeri = True
        End If

        If Stato.PrezzoLibero = False Then

            Stato.Quantita = 1
        End If

        With FrmPlu
            .Owner = Me
            .Top = Top
            .Left = ListView1.Left + Left
            .ShowDialog()

        End With

        Dim IDCatego As Int32 = FrmPlu.LabIDCatego.Text      'Se in codBar


        If IDCatego = 0 Then 'Se ci clicca il taso X chiudi e non inserisce
            SvuotaLabelPrz()
            SpostaFocus()
            Exit Sub
        End If


        If Not FrmPlu.VisualizzaNumeri Then 'Se è stato selezionato un articolo con prezzi fissi
            ' With no typed digits, it returns without adding an item.
            If LabPrzLib.Text = "" Then Exit Sub
            ' Typed digits are cents. For example, "250" becomes 2.50.
            LabPrezzo.Text = CtrlNUEuro(CType(LabPrzLib.Text, Double) / 100)
        Else
            ' A PrezzoInserito of 0 leaves the price display unchanged.
            If Not FrmPlu.PrezzoInserito = 0 Then       'sto inserendo Prezzo a tastiera numerica FrmPlu
                LabPrzLib.Text = FrmPlu.PrezzoInserito
                LabPrezzo.Text = CtrlNUEuro(LabPrzLib.Text)

            End If

        End If

        FrmPlu.Close()

        LabDescrizione.Text = ListCatego.CategoField(IDCatego, CategoSys.campo.Categoria)

        ' The article is built with quantity 1 and pack size 1. An empty price triggers a warning
        ' and is replaced by zero.
        Dim oArticolo As New ClsArticolo


        With oArticolo
            .IDCatego = IDCatego
            .Confezione = 1
            .Descrizione = LabDescrizione.Text
            If LabPrezzo.Text = "" Then
                MsgBox("Attenzione, Hai formulato una sequenza errata!", MsgBoxStyle.Exclamation)
                LabPrezzo.Text = "0"
            End If

            .PrezzoVendita = LabPrezzo.Text
            .Quantita = 1

        End With

        CaricaTransazione(oArticolo, 1)
        LabPrzLib.Text = ""
        SpostaFocus()


    End Sub

    ''' <summary>
    ''' Resets the display and the entry state back to a plain sale. The description is kept when it
    ''' contains "Resto".
    ''' </summary>
    Private Sub SvuotaLabelPrz()
        LabPrezzo.Text = ("0,00")
        If InStr(LabDescrizione.Text, "Resto") = 0 Then LabDescrizione.Text = ""
        LabQu.Text = "Qu.0"
        Stato.Quantita = 1
        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Vendita
        LabPrzLib.Text = ""
        Stato.PrezzoLibero = False

    End Sub

    ''' <summary>
    ''' Opens the edit panel. ListView2 is rebuilt from TransazioneInCorso in the same order as
    ''' ListView1, so a selected index points to the same line in both lists, the transaction and
    ''' regcassa.
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click

        If ListView1.Items.Count = 0 Then Exit Sub

        PanelListV.Left = 0       'Panel è più grande di view 2 in modo tale che ListView1 non si veda se scroll LV2
        'poi in fase di chiusura di perde la conferma de prezzo cambiato   'Se c'è già dato modificato

        ListView2.Items.Clear()

        ' Columns: article ID, description, quantity, unit price and line total.
        Dim ElencoArt(4) As String   'LV2 visibile solo in variazione prezzo,quantita,cancellazione

        For cont As Short = 0 To TransazioneInCorso.count - 1
            Dim Transaz As Transazione = TransazioneInCorso.GetTransazione(cont)
            ElencoArt(0) = Transaz.Articolo.ID
            ElencoArt(1) = Transaz.Descrizione
            ElencoArt(2) = Transaz.Quantita
            ElencoArt(3) = Transaz.prezzo
            ElencoArt(4) = Transaz.prezzo * Transaz.Quantita
            Dim itm As New ListViewItem(ElencoArt)
            ListView2.Items.Add(itm)
        Next
        PanelListV.Visible = True
    End Sub


#End Region
#Region "GESTIONE LV2"


    ''' <summary>
    ''' Applies a price keyed in FrmTastNum to the selected line. It updates the transaction,
    ''' regcassa and both lists, then confirms the panel.
    ''' </summary>
    Private Sub Cambia_Prezzo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        If ListView2.SelectedIndices.Count = 0 Then Exit Sub

        FrmTastNum.ShowDialog()

        Dim NuovoPrezzo As String = FrmTastNum.Label1.Text
        FrmTastNum.Close()

        Dim indice As Short = ListView2.SelectedIndices(0)  'Indice della riga selezionata
        Dim Transazione As Transazione = TransazioneInCorso.GetTransazione(indice)

        NuovoPrezzo = CType(NuovoPrezzo, Double)


        Transazione.prezzo = CType(NuovoPrezzo, Decimal)
        regcassa.PrezzoCambia(Transazione)

        ListView1.Items(indice).SubItems(3).Text = NuovoPrezzo
        ' Column 4 is price times quantity. For example, 2.5 × 3 gives 7.5.
        ListView1.Items(indice).SubItems(4).Text = CType(NuovoPrezzo, Double) * Transazione.Quantita
        ListView2.Items(indice).SubItems(3).Text = NuovoPrezzo
        ListView2.Items(indice).SubItems(4).Text = CType(NuovoPrezzo, Double) * Transazione.Quantita
        ConfermaLV_Click(sender, e)
        SpostaFocus()

    End Sub

    ''' <summary>
    ''' Hides the edit panel and recomputes LabTot from the transaction total.
    ''' </summary>
    Private Sub ConfermaLV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        PanelListV.Visible = False
        LabTot.Text = CStr(CtrlNUEuro(TransazioneInCorso.Totale))
        SpostaFocus()

    End Sub
    ''' <summary>
    ''' Deletes the selected line from the transaction, regcassa and both lists at the same index.
    ''' </summary>
    Private Sub EliminaLV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If ListView2.SelectedIndices.Count = 0 Then      'Invio messaggio se non stato selezionato un art
            MsgBox("Selezionare un articolo!", MsgBoxStyle.Information)
        Else

            Dim indice As Short = ListView2.SelectedIndices(0) 'Indice delle righe selezionate alla riga selezionata

            Dim Transazione As Transazione = TransazioneInCorso.GetTransazione(indice)

            TransazioneInCorso.Remove(Transazione)


            regcassa.Del(Transazione)
            ListView1.Items.RemoveAt(indice)
            ListView2.Items.RemoveAt(indice)

            If ListView2.Items.Count = 0 Then         ' Se viene cancellato l'ultimo articolo annulla transazione

                ' Once no lines are left, AnnullaTransazione_Click finds zero lines and only
                ' resets the sale.
                AnnullaTransazione_Click(Button21, Nothing)
            End If

            ConfermaLV_Click(sender, e)

            SpostaFocus()


        End If
    End Sub

    ''' <summary>
    ''' Adds one to the selected line's quantity and to its matching regcassa row.
    ''' </summary>
    Private Sub AddQuLV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click

        If ListView2.SelectedIndices.Count = 0 Then Exit Sub

        Dim indice As Short = ListView2.SelectedIndices(0)

        Dim Transazione As Transazione = TransazioneInCorso.GetTransazione(indice)
        Transazione.Quantita = Transazione.Quantita + 1


        'aggiorno la quantità della transazione nella struttura regcassa
        Dim riga As CLSRegCassa.StrOperazione
        For cont As Short = 0 To regcassa.Count - 1
            ' The regcassa row is matched on article ID, trimmed description, price and whether
            ' both sides are a supplement. Only the first match is changed.
            If regcassa.Item(cont).IDArt = Transazione.Articolo.ID And regcassa(cont).Descrizione.Trim = Transazione.Articolo.Descrizione.Trim And regcassa(cont).Prezzo = Transazione.prezzo _
                AndAlso ((Not Transazione.IfRistora Is Nothing And regcassa(cont).RistoSupple) Or (Transazione.IfRistora Is Nothing And Not regcassa(cont).RistoSupple)) Then
                ' The row is copied, changed and written back through regcassa(cont) = riga. If
                ' the item is a value type, the change would be lost without the write-back.
                riga = regcassa.Item(cont)
                riga.Quantita += 1

                regcassa(cont) = riga
                Exit For
            End If

        Next

        ListView1.Items(indice).SubItems(2).Text = Transazione.Quantita

        ListView1.Items(indice).SubItems(4).Text = Transazione.Quantita * CType(Transazione.prezzo, Double)
        ListView2.Items(indice).SubItems(2).Text = Transazione.Quantita

        ListView2.Items(indice).SubItems(4).Text = Transazione.Quantita * CType(Transazione.prezzo, Double)

        SpostaFocus()

    End Sub

    ''' <summary>
    ''' Takes one from the selected line's quantity. At zero the line is removed everywhere;
    ''' otherwise the first matching regcassa row is decremented. LabTot is refreshed when the panel
    ''' is confirmed.
    ''' </summary>
    Private Sub DelQULV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click

        If ListView2.SelectedIndices.Count = 0 Then Exit Sub

        Dim indice As Short = ListView2.SelectedIndices(0)
        Dim Transazione As Transazione = TransazioneInCorso.GetTransazione(indice)
        Transazione.Quantita = Transazione.Quantita - 1
        If Transazione.Quantita = 0 Then      'Se la quantità arriva a 0 cancella transazione
            TransazioneInCorso.Remove(Transazione)
            ListView1.Items.RemoveAt(indice)
            ListView2.Items.RemoveAt(indice)
            regcassa.Del(Transazione)

        Else

            'aggiorno la quantità della transazione nella struttura regcassa
            Dim riga As CLSRegCassa.StrOperazione
            For cont As Short = 0 To regcassa.Count - 1
                If regcassa.Item(cont).IDArt = Transazione.Articolo.ID And regcassa(cont).Descrizione.Trim = Transazione.Articolo.Descrizione.Trim And regcassa(cont).Prezzo = Transazione.prezzo _
                    AndAlso ((Not Transazione.IfRistora Is Nothing And regcassa(cont).RistoSupple) Or (Transazione.IfRistora Is Nothing And Not regcassa(cont).RistoSupple)) Then
                    riga = regcassa.Item(cont)
                    riga.Quantita -= 1
                    regcassa(cont) = riga
                    Exit For
                End If

            Next

            ListView1.Items(indice).SubItems(2).Text = Transazione.Quantita
            ListView1.Items(indice).SubItems(4).Text = Transazione.Quantita * CType(Transazione.prezzo, Double)
            ListView2.Items(indice).SubItems(2).Text = Transazione.Quantita
            ListView2.Items(indice).SubItems(4).Text = Transazione.Quantita * CType(Transazione.prezzo, Double)
            SpostaFocus()
        End If

    End Sub

#End Region

#Region "GESTIONE LISTINI "

    ''' <summary>
    ''' Puts up to 8 price-list names on the panel buttons, in control order, and hides the unused
    ''' buttons. The panel is then resized to fit.
    ''' </summary>
    Private Sub LISTINI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        With PanelListini
            .Left = Button19.Left
            Dim cont As Short = 0

            For Each s As Control In PanelListini.Controls
                s.Text = Listini.Item(cont).Listino

                cont += 1
                If cont = 8 Then Exit For
                If cont = Listini.count Then Exit For
            Next

            ' The decrement turns the count of filled buttons into the index of the last one. For
            ' example, with 3 price lists: cont is 2, buttons 3 to 7 are hidden, and the height is
            ' 57*3+8 = 179. With 8 lists nothing is hidden and the height is 464.
            cont -= 1
            If cont <= 7 Then
                For Cnt As Short = cont + 1 To 7
                    PanelListini.Controls(Cnt).Visible = False
                Next
                .Height = 57 * (cont + 1) + 8     'Ridimensiona il panel in base alla quantità
                ' The panel is placed so that its bottom edge rests on Panel6.
                .Top = Panel6.Top - .Height
            End If
            .Visible = True
        End With
        SpostaFocus()
    End Sub
    ''' <summary>
    ''' Finds the pressed button's text among the price lists. It takes the first match, stores its
    ''' name and ID in Stato and refreshes the state display.
    ''' </summary>
    Private Sub ButtList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtList4.Click, ButtList3.Click, ButtList2.Click, ButtList8.Click, ButtList7.Click, ButtList6.Click, ButtList5.Click, ButtList1.Click

        For contatore As Short = 0 To Listini.count - 1
            If sender.text = Listini.Item(contatore).Listino Then
                Stato.Listino = sender.text
                Stato.IDListino = Listini.Item(contatore).IDListino
                PanelListini.Visible = False
                GestioneStato()
                Exit For
            End If
        Next
        SpostaFocus()

    End Sub
#End Region
    '***************  SEGNALE ORARIO *************
    Private Sub TickOrario_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickOrario.Tick

        SegnaleOrario()

    End Sub
    Private Sub SegnaleOrario()

        ' "f" gives the full date with a short time.
        Label8.Text = Format(Now, "f")
    End Sub



#Region "COLORI DISPLAY  "

    ''' <summary>
    ''' Applies the colours from the TouchForm settings: one background for every display field, one
    ''' foreground for the totals, price and last-total labels, and the description colour for the
    ''' rest.
    ''' </summary>
    Private Sub cambiacoloriDisplay()

        LabTot.BackColor = TouchForm.Default.ColorDisplaySfondo
        LabPrezzo.BackColor = TouchForm.Default.ColorDisplaySfondo
        LabPrzLib.BackColor = TouchForm.Default.ColorDisplaySfondo
        TxtEnter.BackColor = TouchForm.Default.ColorDisplaySfondo
        LabDescrizione.BackColor = TouchForm.Default.ColorDisplaySfondo
        LabQu.BackColor = TouchForm.Default.ColorDisplaySfondo
        Label2.BackColor = TouchForm.Default.ColorDisplaySfondo
        LabTot.ForeColor = TouchForm.Default.ColorDisplayFore
        LabPrezzo.ForeColor = TouchForm.Default.ColorDisplayFore
        Label2.ForeColor = TouchForm.Default.ColorDisplayFore
        LabPrzLib.ForeColor = TouchForm.Default.ColorDesc
        LabDescrizione.ForeColor = TouchForm.Default.ColorDesc
        LabQu.ForeColor = TouchForm.Default.ColorDesc

    End Sub

    ''' <summary>
    ''' The colours are reapplied on every repaint, so changed settings show without reopening the
    ''' form.
    ''' </summary>
    Private Sub FrmTouch_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        cambiacoloriDisplay()

    End Sub


    Private Sub FrmTouch_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub FrmTouch_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

#End Region

#Region "Sconto/Abbuono"


    ''' <summary>
    ''' Applies a percentage discount as a negative-priced article. The percentage comes from
    ''' LabPrzLib.
    ''' </summary>
    Private Sub Sconto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        'ROWCod110161
        If Not _Operatore(SetUten.Enabled.Sconto) Then
            MsgBox("Operatore non abilitato!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' With a zero total there is nothing to discount.
        If TransazioneInCorso.Totale = 0 Then Exit Sub

        If Not IsNumeric(LabPrzLib.Text) Then
            MsgBox("Inserire un numero dalla tastiera prima di continuare...", MsgBoxStyle.Information)
            Exit Sub
        End If


        Dim pPercentuale As Double = LabPrzLib.Text
        Dim pNum_Decimali As Short = 2
        If SetVendita.Default.ArrotondaSconti = True Then pNum_Decimali = 1
        Dim pTotdaScontare As Double = 0


        ' With NoscontoForAggio set, only lines whose category has NoFiscale False make up the
        ' discount base.
        If SetVendita.Default.NoscontoForAggio = True Then   'ROWCod110145
            For i As Short = 0 To TransazioneInCorso.count - 1
                With TransazioneInCorso.GetTransazione(i)
                    If ListCatego.CategoField(.Articolo.IDCatego, RoutForm.CategoSys.campo.NoFiscale) = False Then

                        pTotdaScontare += .prezzo * .Quantita
                    End If
                End With
            Next
        Else
            pTotdaScontare = TransazioneInCorso.Totale
        End If


        ' For example, a base of 40 at 10 percent gives 4.00. When ArrotondaSconti is set,
        ' CtrlNDec receives 1 decimal instead of 2.
        Dim pAbbuono As Double = CtrlNDec(pTotdaScontare / 100 * pPercentuale, pNum_Decimali)


        Dim oArticolo As Object              'row110145
        oArticolo = New ClsArticolo

        oArticolo.Descrizione = "SCONTO"
        oArticolo.IDCatego = 9
        ' The discount is stored as a negative price, so it lowers the transaction total.
        oArticolo.PrezzoVendita = pAbbuono * -1
        oArticolo.PrezzoAcquisto = pAbbuono * -1

        ' The article's quantity holds the percentage, for example 10, while CaricaTransazione is
        ' still called with 1.
        oArticolo.quantita = pPercentuale


        Stato.Quantita = 1
        LabPrzLib.Text = ""

        ' The operation type tells CaricaTransazione to record a percentage discount or a rounded
        ' allowance. It is set back to Vendita right after the call.
        If SetVendita.Default.ArrotondaSconti = False Then
            Stato.TipoOperazione = CLSRegCassa.EnuOperazione.ScontoPercentuale
        Else
            Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Abbuono
        End If

        CaricaTransazione(oArticolo, 1)

        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Vendita
        SpostaFocus()

    End Sub
#End Region

End Class
