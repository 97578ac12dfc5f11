' Handles the touch register's side buttons: percentage surcharges, discounts, service charge,
' change, lottery payouts, the receipt, bill and invoice closings, article search and reordering
' of category buttons by drag and drop. The value typed on the keypad is read from LabPrzLib,
' turned into a ClsArticolo and passed to CaricaTransazione, with Stato.TipoOperazione set to the
' operation kind only around that call and then put back to Vendita. The closing buttons set flags
' on TransazioneInCorso or on form fields, call ButtonScontrino_Click and then enable Timer1. Most
' handlers end with SpostaFocus so that TxtEnter is ready for the next code.
Partial Public Class FrmTouch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a surcharge line worth a percentage of the sale, with the keypad value as the
    ''' percentage. For example, a base of 40.00 and a keypad value of 10 give 40 / 100 * 10 = 4.00.
    ''' That amount goes through Funzioni.CtrlNDec with 2 digits, or 1 digit when ArrotondaSconti is
    ''' set.
    ''' </summary>
    Private Sub Maggiorazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' With a zero total there is nothing to apply a surcharge to. Checking for a non-numeric
        ' entry first stops CDbl below from throwing on text.
        If TransazioneInCorso.Totale = 0 Then
            Exit Sub
        ElseIf Not IsNumeric(LabPrzLib.Text) Then
            MsgBox("Inserire un numero dalla tastiera prima di continuare...", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Ricarico As Double = CDbl(LabPrzLib.Text)
        Dim ArrotondamentoCifre As Short = 2
        If SetVendita.Default.ArrotondaSconti = True Then
            ArrotondamentoCifre = 1
        End If

        Dim Importo As Double = 0
        ' With NoscontoForAggio the base is built only from rows whose category is not flagged
        ' NoFiscale, as price times quantity. For example, a 10.00 x 2 row plus a NoFiscale 5.00
        ' row gives a base of 20.00 rather than the 25.00 total.
        If SetVendita.Default.NoscontoForAggio Then
            Dim Trans As Transazione
            For i As Short = 0 To TransazioneInCorso.count - 1
                Trans = TransazioneInCorso.GetTransazione(i)
                If ListCatego.CategoField(Trans.Articolo.IDCatego, RoutForm.CategoSys.campo.NoFiscale) = False Then _
                    Importo += CDbl(Trans.prezzo) * Trans.Quantita
            Next
            Trans = Nothing
        Else
            Importo = TransazioneInCorso.Totale
        End If
        Dim Maggiorazione As Double = Funzioni.CtrlNDec(Importo / 100 * Ricarico, ArrotondamentoCifre)

        Dim Arti As New ClsArticolo
        With Arti
            .Descrizione = SetVendita.Default.TestoMaggiorazione
            .IDCatego = 9
            .PrezzoVendita = Maggiorazione
            .PrezzoAcquisto = Maggiorazione
        End With
        ' Quantity is forced to 1 so the surcharge is loaded once at its computed price. The
        ' operation kind is switched only for the CaricaTransazione call, and then reset so that
        ' later scans are ordinary sales.
        Stato.Quantita = 1
        LabPrzLib.Text = ""
        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.MaggiorazioneValore
        CaricaTransazione(Arti, 1)
        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Vendita
    End Sub

    ''' <summary>
    ''' Adds a fixed discount. The keypad value is read as cents and negated, so 250 becomes -2.50
    ''' after Funzioni.CtrlNUEuro. Its category is chosen in up to three passes over the current
    ''' rows.
    ''' </summary>
    Private Sub Abbuono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If TransazioneInCorso.Totale = 0 Then
            Exit Sub
        ElseIf Not IsNumeric(LabPrzLib.Text) Then
            MsgBox("Inserire un numero dalla tastiera prima di continuare...", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Arti As New ClsArticolo
        With Arti
            .Descrizione = SetVendita.Default.TestoAbbuono
            .PrezzoVendita = Funzioni.CtrlNUEuro(CDbl(LabPrzLib.Text) / 100) * -1
        End With

        Dim Trovato As Boolean = False
        Dim i As Integer
        Dim tr As Transazione
        ' First pass: the category is taken from the first row that has IDIva other than 4 and a
        ' line amount (price times quantity) greater than the discount.
        For i = 0 To TransazioneInCorso.count - 1
            tr = TransazioneInCorso(i)
            If CDbl(tr.prezzo) * tr.Quantita > Math.Abs(Arti.PrezzoVendita) And _
                tr.Articolo.IDIva <> 4 Then
                Arti.IDCatego = tr.Articolo.IDCatego
                Trovato = True
                Exit For
            End If
        Next

        ' Second pass: sums the line amounts of rows whose IDIva is not 4, and keeps in PosCatego
        ' the largest of them. PosCatego starts at 0, so it is replaced whenever row 0 itself has
        ' IDIva 4. Example: rows of 1.00 and 1.50 with a 2.00 discount fail the first pass, but
        ' their sum of 2.50 is larger, so the 1.50 row's category is used.
        If Trovato = False Then
            Dim Imp As Double = 0
            Dim Pos As Integer = 0
            Dim PosCatego As Double = 0
            For i = 0 To TransazioneInCorso.count - 1
                tr = TransazioneInCorso(i)
                If tr.Articolo.IDIva <> 4 Then
                    If TransazioneInCorso(CDbl(PosCatego)).Articolo.IDIva = 4 OrElse _
                        CDbl(tr.prezzo) * tr.Quantita > CDbl(TransazioneInCorso(CDbl(PosCatego)).prezzo) * TransazioneInCorso(CDbl(PosCatego)).Quantita Then
                        PosCatego = i
                    End If
                    Imp += CDbl(tr.prezzo) * tr.Quantita
                End If
            Next i

            If Imp > Math.Abs(Arti.PrezzoVendita) Then
                Arti.IDCatego = TransazioneInCorso(CDbl(PosCatego)).Articolo.IDCatego
                Trovato = True
            End If
        End If

        ' Third pass: Arti.IDCatego is reset to 0 on each iteration and kept only when a row with
        ' IDIva 4 is found. If no such row exists, it ends as 0. The line is then typed as Aggio.
        If Trovato = False Then 'non trovato lo inserisce nel reparto aggio
            For i = 0 To TransazioneInCorso.count - 1
                Arti.IDCatego = 0
                If TransazioneInCorso(CDbl(i)).Articolo.IDIva = 4 Then
                    Arti.IDCatego = TransazioneInCorso(CDbl(i)).Articolo.IDCatego
                    Exit For
                End If
            Next
            Arti.Tipologia = ClsArticolo.CatTipology.Aggio
            Arti.TipoArticolo = ClsArticolo.ArtTipo.Aggio
        End If

        ' The purchase price mirrors the negative sale price. The operation is marked Abbuono only
        ' while the line is loaded.
        Arti.PrezzoAcquisto = Arti.PrezzoVendita
        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Abbuono
        Stato.Quantita = 1
        CaricaTransazione(Arti, 1)
        LabPrzLib.Text = ""
        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Vendita
        SpostaFocus()
    End Sub

    ''' <summary>
    ''' Shows the change due. With an empty keypad, FrmResto asks for the amount tendered. Otherwise
    ''' the keypad value is read as cents, and entries shorter than 3 characters get "00" appended:
    ''' "5" becomes "500", which is 5.00, while "1250" stays 12.50. The result is the tendered
    ''' amount minus the total, and it is negative when the amount tendered is too little.
    ''' </summary>
    Private Sub Resto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If TransazioneInCorso.Totale = 0 Then Exit Sub
        Dim Fls As FrmResto
        Dim Rst As Double
        If LabPrzLib.Text = "" Then
            Fls = New FrmResto
            Fls.ShowDialog(Me)
            Rst = Fls.Importo
            Fls.Close()
        Else
            If LabPrzLib.Text.Length < 3 Then LabPrzLib.Text = LabPrzLib.Text & "00"
            Rst = CDbl(LabPrzLib.Text) / 100
            LabPrzLib.Text = ""
            Stato.Quantita = 1
        End If

        Dim Resto As Double = Rst - TransazioneInCorso.Totale
        LabPrezzo.Text = Format(Resto, "###0.00")
        LabDescrizione.Text = "Resto:" & LabPrezzo.Text
        SpostaFocus()
    End Sub

    ''' <summary>
    ''' Adds a service line at the fixed CostoServizio price from the settings. No keypad value is
    ''' needed, only a non-zero total.
    ''' </summary>
    Private Sub Servizio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If TransazioneInCorso.Totale = 0 Then
            Exit Sub
        End If

        Dim Arti As New ClsArticolo
        With Arti
            .Descrizione = SetVendita.Default.TestoServizio
            .IDCatego = 9
            .PrezzoVendita = SetVendita.Default.CostoServizio
            .PrezzoAcquisto = Arti.PrezzoVendita
        End With
        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Servizio
        CaricaTransazione(Arti, 1)
        Stato.Quantita = 1
        LabPrzLib.Text = ""
        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Vendita
        SpostaFocus()
    End Sub

    ''' <summary>
    ''' In pizzeria or restaurant mode this button sends the order through InviaComanda instead.
    ''' Otherwise a payout is saved only when the dialog returns both a non-zero article ID and a
    ''' non-zero amount, and Label3's text is passed as the serial.
    ''' </summary>
    Private Sub PagaVincite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        If SetConfig.Default.Pizzeria Or SetConfig.Default.Ristorante Then
            InviaComanda()
        Else

            Dim fls As New FrmVincite
            With fls
                .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
                .MaximizeBox = False
                .MinimizeBox = False
                .ShowDialog()
                If .IDArt <> 0 And .Vincita <> 0 Then SalvaVincite(.IDArt, .Vincita, .Label3.Text)
                .Close()
                SpostaFocus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a lottery payout off the running totals. When RegistraCorrispettiviVinciteLotterie is
    ''' set, it also books a negative row in the LOTTERIE department through PagaVincitaLotterie and
    ''' refreshes the display with GestioneStato. After that it appends a Lotterie_Vincite record.
    ''' </summary>
    Private Sub SalvaVincite(ByVal IDArt As Integer, ByVal Vincita As Double, ByVal Seriale As String)
        ' The running totals are reduced before the category lookup. The Exit Sub below restores
        ' them first and writes no Lotterie_Vincite record.
        Stato.ImportoTransazioni -= Vincita
        Stato.ImportoTransazioniOperatore -= Vincita

        If SetVendita.Default.RegistraCorrispettiviVinciteLotterie = True Then
            Dim Reparto As Short = 0
            Try
                ' Any exception while reading or converting the LOTTERIE department is treated as
                ' a disabled category.
                Reparto = CShort(ListCatego.CategoField("LOTTERIE", RoutForm.CategoSys.campo.Reparto))
            Catch ex As Exception
                MsgBox("Attenzione, l'articolo appartiene a una categoria disabilitata!", MsgBoxStyle.Exclamation)
                Stato.ImportoTransazioni += Vincita
                Stato.ImportoTransazioniOperatore += Vincita
                Exit Sub
            End Try

            Dim Art As New Transazione
            With Art
                .Articolo = New ClsArticolo(IDArt)
                .Operatore = Stato.Operatore
                ' The price is negated so that the booked row lowers the transaction by the amount
                ' paid out.
                .prezzo = Vincita * -1
                .Quantita = 1
                .Reparto = Reparto
            End With

            TransazioneInCorso.PagaVincitaLotterie(Art)
            GestioneStato()
        End If

        ' The record is dated with today's date. Seriale is written only when it is numeric, so
        ' other text leaves that field unset.
        Dbase.SQLField("IDArt") = IDArt
        Dbase.SQLField("Importo") = Vincita
        Dbase.SQLField("Data") = Date.Today
        If IsNumeric(Seriale) Then Dbase.SQLField("Seriale") = Seriale
        Dbase.SQLAddrecord("Lotterie_Vincite")
    End Sub

    ''' <summary>
    ''' Selecting all the text means the next typed or scanned code replaces the previous one
    ''' instead of being appended to it.
    ''' </summary>
    Private Sub SpostaFocus()
        TxtEnter.SelectAll()
        TxtEnter.Focus()
    End Sub

    Private Sub FrmTouch_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        SpostaFocus()
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        SpostaFocus()
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        ' Checks the "Consumo interno" operator right, then closes the sale as internal
        ' consumption. ConsumoInterno is left set here, unlike Conto in Button31_Click, which is
        ' cleared right after the call.
        If _Operatore("Consumo interno") = False Then
            MsgBox("Operatore non abilitato!", MsgBoxStyle.Information) : Exit Sub
        End If
        TransazioneInCorso.ConsumoInterno = True
        ButtonScontrino_Click(ButtonScontrino, Nothing)
        Timer1.Enabled = True

        SpostaFocus()
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        ' Closes the sale as a bill. The Conto flag is true only for the duration of the
        ' ButtonScontrino_Click call.
        If _Operatore(EnuOperatore.ModificaTotale) = False Then
            MsgBox("Operatore non abilitato!", MsgBoxStyle.Information) : Exit Sub
        End If
        TransazioneInCorso.Conto = True
        ButtonScontrino_Click(ButtonScontrino, Nothing)
        TransazioneInCorso.Conto = False
        Timer1.Enabled = True

        SpostaFocus()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Opens the subtotal dialog only for a sale with rows and a non-zero total. TipoChiusura
        ' then selects the closing. The invoice choice does something only when
        ' StampaFatturaMFDitron is set, and it goes through Button35_Click.
        If TransazioneInCorso.count = 0 Then Exit Sub
        If TransazioneInCorso.Totale = 0 Then Exit Sub

        Dim frls As New FrmSubtotale
        With frls
            .Transazione = TransazioneInCorso
            .Operatore = Stato.Operatore
            .ShowDialog()

            Select Case .TipoChiusura
                Case FrmSubtotale.EnuTipoPagamento.Scontrino
                    TransazioneInCorso.Conto = False
                    ButtonScontrino_Click(ButtonScontrino, Nothing)
                    Timer1.Enabled = True
                Case FrmSubtotale.EnuTipoPagamento.Conto
                    TransazioneInCorso.Conto = True
                    ButtonScontrino_Click(ButtonScontrino, Nothing)
                    TransazioneInCorso.Conto = False
                    Timer1.Enabled = True
                Case FrmSubtotale.EnuTipoPagamento.Fattura
                    If SetVendita.Default.StampaFatturaMFDitron Then
                        Button35_Click(Button35, Nothing)
                    End If
                Case FrmSubtotale.EnuTipoPagamento.Niente
                    'nessuna operazione
            End Select

            .Close()
            SpostaFocus()
        End With
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        ' With StampaFatturaMFDitron, the receipt path runs with StampaFatturaDitron raised and
        ' then lowered. Without it, only DocumentoInStampa is set.
        If SetVendita.Default.StampaFatturaMFDitron Then
            StampaFatturaDitron = True
            ButtonScontrino_Click(ButtonScontrino, Nothing)
            TransazioneInCorso.Conto = False
            StampaFatturaDitron = False
            SpostaFocus()
        Else
            DocumentoInStampa = True
            SpostaFocus()
        End If
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        ' A non-zero IDArticolo means the article came from the register's own list, and it is
        ' reopened by its barcode. Otherwise the library and newsstand stock forms are opened,
        ' each only when both its configuration flag and the matching search choice are set. Both
        ' can run in turn.
        Dim fls As New FrmCercaArt
        fls.Owner = Me
        fls.ShowDialog()
        If fls.IDArticolo <> 0 Then
            'articolo nostro
            Dim Quantita As Double = 1
            Dim Arti As ClsArticolo = MyArts.OpenArticolo(fls.codbar)
            If Arti Is Nothing Then
                MsgBox("Articolo non Trovato!", MsgBoxStyle.Exclamation)
                TxtEnter.Text = ""
            Else
                CaricaTransazione(Arti, 1)
            End If
            fls.Close()
            SpostaFocus()
        Else
            If SetConfig.Default.Libreria And fls.Libreria Then
                'articolo libreria
                Dim fr As New Libreria.Edicola_Magazzino
                fr.Text = "Cerca Articolo"
                fr.CercaVendita = True
                fr.ShowDialog()
                ' The result is tested on IDArtBolReturn, while the article is built from
                ' IDArtReturn.
                If fr.IDArtBolReturn <> 0 Then
                    Dim Art As New ClsArticolo(fr.IDArtReturn)
                    CaricaTransazioneEdicola(Art, 1, fr.Uscita)
                End If
                fr.Close()
            End If
            If SetConfig.Default.Edicola And fls.Edicola Then
                Dim fe As New GalvaLin.Edicola_Magazzino
                fe.Text = "Cerca Articolo"
                fe.CercaVendita = True
                fe.ShowDialog()
                If fe.IDArtBolReturn <> 0 Then
                    Dim Art As New ClsArticolo(fe.IDArtReturn)
                    CaricaTransazioneEdicola(Art, 1, fe.Uscita)
                End If
                fe.Close()
            End If
            fls.Close()
            SpostaFocus()
        End If
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Treats a keypad value of up to 3 characters as an article code padded to three digits,
        ' so "7" becomes "007". It then simulates Enter (Chr(13)) on TxtEnter so the usual key
        ' handling loads the code. Quantity is reset to 1 unless the price is free.
        If LabPrzLib.Text.Length <= 3 And IsNumeric(LabPrzLib.Text) Then
            TxtEnter.Text = Format(CInt(LabPrzLib.Text), "000")
            LabPrzLib.Text = ""
            If Stato.PrezzoLibero = False Then Stato.Quantita = 1

            Dim Invio As New System.Windows.Forms.KeyPressEventArgs(Chr(13))
            TxtEnter_KeyPress(TxtEnter, Invio)
            TransazioneInCorso.Conto = False
        End If
        SpostaFocus()
    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        If TransazioneInCorso.Totale = 0 Then
            Exit Sub
        ElseIf Not IsNumeric(LabPrzLib.Text) Then
            MsgBox("Inserire un numero dalla tastiera prima di continuare...", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Computes the base in the same way as Maggiorazione_Click. Here, though, the line is
        ' recorded as MaggiorazionePercentuale, and the percentage is kept in the article's
        ' quantita instead of setting PrezzoAcquisto.
        Dim Ricarico As Double = CDbl(LabPrzLib.Text)
        Dim ArrotondamentoCifre As Short = 2
        If SetVendita.Default.ArrotondaSconti = True Then
            ArrotondamentoCifre = 1
        End If

        Dim Importo As Double = 0
        If SetVendita.Default.NoscontoForAggio Then
            Dim Trans As Transazione

            For i As Short = 0 To TransazioneInCorso.count - 1
                Trans = TransazioneInCorso.GetTransazione(i)
                If ListCatego.CategoField(Trans.Articolo.IDCatego, RoutForm.CategoSys.campo.NoFiscale) = False Then _
                    Importo += CDbl(Trans.prezzo) * Trans.Quantita
            Next
            Trans = Nothing
        Else
            Importo = TransazioneInCorso.Totale
        End If
        Dim Maggiorazione As Double = Funzioni.CtrlNDec(Importo / 100 * Ricarico, ArrotondamentoCifre)

        Dim Arti As New ClsArticolo
        With Arti
            .Descrizione = SetVendita.Default.TestoMaggiorazione
            .IDCatego = 9
            .PrezzoVendita = Maggiorazione
            .quantita = Ricarico
        End With
        Stato.Quantita = 1
        LabPrzLib.Text = ""
        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.MaggiorazionePercentuale
        CaricaTransazione(Arti, 1)
        Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Vendita
        SpostaFocus()
    End Sub

    Private Sub CsButt01_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles CsButt01.DragDrop, CsButt05.DragDrop, CsButt04.DragDrop, CsButt03.DragDrop, CsButt02.DragDrop, CsButt06.DragDrop
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

        ' dragMove must have been set when the drag began. Without it, a drop is ignored.
        If dragMove = False Then Exit Sub

        ' Button positions come from the last character of the dragged text and of the target's
        ' name, made 0-based. For example, "CsButt03" gives 2. This relies on that last character
        ' being a single digit.
        Dim Pos1 As Short = CShort(e.Data.GetData(DataFormats.Text).ToString.Substring(e.Data.GetData(DataFormats.Text).ToString.Length - 1, 1)) - 1
        Dim Pos2 As Short = CShort(sender.name.ToString.Substring(sender.name.ToString.Length - 1, 1)) - 1
        If Pos1 = Pos2 Then Exit Sub

        Pos1 = MIndexCatego(Pos1)
        Pos2 = MIndexCatego(Pos2)

        Dim IDCat2 As Integer = ListCatego(Pos1)
        Dim IDCat1 As Integer = ListCatego(Pos2)

        Dim ModPos As Integer = 0

        ' Moving a category to an earlier button gives the dragged category position Pos2 and
        ' shifts the categories between them up by one, while those after Pos1 keep their index.
        ' Example: dragging from 3 to 1 gives dragged→1, old 1→2, old 2→3, old 4→4. ListCatego
        ' still holds the old order during the loop, so each index still names the category it had
        ' before the move.
        If Pos1 > Pos2 Then
            Dbase.SQLField("Posizione") = Pos2
            Dbase.SQLUpdateRecord("Categorie", "ID = " & IDCat2)
            For i As Short = Pos2 To Catego.Count - 1
                If i <> Pos1 Then
                    If i > Pos1 Then
                        Dbase.SQLField("Posizione") = i
                    Else
                        Dbase.SQLField("Posizione") = i + 1
                    End If

                    ModPos = ListCatego(i)
                    Dbase.SQLUpdateRecord("Categorie", "ID = " & ModPos)
                End If
            Next
        Else
        End If

        ' The category list is reloaded from the database and the buttons are redrawn so they show
        ' the new positions.
        ListCatego = New RoutForm.CategoSys
        ImpostaCategorie()
        dragMove = False
    End Sub

    Private Sub CsButt01_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles CsButt01.DragEnter, CsButt05.DragEnter, CsButt04.DragEnter, CsButt03.DragEnter, CsButt02.DragEnter, CsButt06.DragEnter
        ' Setting the Move effect on entry lets any of the six category buttons accept a drop.
        Dim Nulla As DragDropEffects = DragDropEffects.Move
        e.Effect = DragDropEffects.Move
    End Sub

End Class
