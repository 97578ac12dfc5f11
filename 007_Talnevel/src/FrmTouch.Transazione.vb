' Turns a chosen article into a sale line on the touch form and runs the photo list's mouse
' handling. CaricaTransazioneEdicola handles newsstand articles: it picks a stock row from
' edicola_ArtBol by issue number and records issues it cannot serve through AddSospesi.
' CaricaTransazione handles other articles, applying the price list, storno, half-pizza and format
' flags. Both build a Transazione, add it to TransazioneInCorso, pass it to regcassa according to
' Stato.TipoOperazione, refresh the labels, and then update a matching ListView1 row or append
' one. Stato must be set before either call, because both reset its price and quantity state at
' the end.
Imports GalvaLin

Partial Public Class FrmTouch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With an empty Uscita it sells the highest issue that still has stock (QM &gt; 0). Otherwise
    ''' it looks for the given issue among all rows for the article. The Descrizione and
    ''' PrezzoAcquisto of the article passed in are overwritten with the chosen row's values.
    ''' </summary>
    Private Sub CaricaTransazioneEdicola(ByRef Myart As ClsArticolo, ByVal Confezione As Double, ByVal Uscita As String)
        Dim appoggio As Double = 0
        Dim qu As Short
        Dim Transaz As Transazione
        Dim StrEd As New Transazione.StrArtEdicola
        Dim TransazNew As Transazione
        Dim Position As System.Drawing.Point
        Dim rigaAfind() As DataRow
        Dim BolUscita As Boolean = False
        Dim iMax As Short
        Dim i As Short
        Dim IsItem As ListViewItem
        Dim x As ListViewItem
        Dim SubI(4) As String
        Dim ImaxV As Short
        Dim ik As Short


        ' Empties rows left in SearchArtEdicola by an earlier lookup before the table is reloaded
        ' under the same name.
        If Not (Dbase.myDataSet.Tables("SearchArtEdicola") Is Nothing) Then Dbase.myDataSet.Tables("SearchArtEdicola").Clear()
        Dim DtEdicola As DataTable
        If Uscita = "" Then
            DtEdicola = Dbase.DatasetOpen("select * from edicola_ArtBol where IDArt = " & Myart.ID & " and QM > 0 order by uscita Desc", "SearchArtEdicola")
        Else
            DtEdicola = Dbase.DatasetOpen("select * from edicola_ArtBol where IDArt = " & Myart.ID & " order by ID Desc", "SearchArtEdicola")
        End If
        ' When the article is in DTEdicolaCollect, toolbar button 10 is enabled and a tooltip
        ' beside it is shown for 6000 ms, with a sound, so the operator can fulfil the collection.
        If DTEdicolaCollect.Select("IDArt = " & Myart.ID).Length > 0 Then
            ToolBar3.Buttons(10).Enabled = True
            ToolTip2.ToolTipIcon = ToolTipIcon.Info
            ToolTip2.ToolTipTitle = "Articolo in Collezione"
            Position = New System.Drawing.Point(ToolBar3.Buttons(10).Rectangle.X + ToolBar3.Buttons(10).Rectangle.Width, ToolBar3.Buttons(10).Rectangle.Y)
            ToolTip2.Show("Selezionare qui per evadere l'articolo", ToolBar3, Position, 6000)
            My.Computer.Audio.Play(AppLocal & "suoni\Windows Information Bar.wav", AudioPlayMode.Background)
        End If
        qu = 0
        If DtEdicola.Rows.Count > 0 Then
            If Uscita <> "" Then
                'verifico il direttamente da magazzino
                rigaAfind = DtEdicola.Select("uscita = " & Uscita)
                If rigaAfind.Length > 0 Then
                    BolUscita = False
                    iMax = rigaAfind.Length - 1
                    ' Chooses the first row whose stock is not yet used up by the current
                    ' transaction. Example: QM 3 with two units of the same row and issue already
                    ' in TransazioneInCorso gives com 2, and 3 - 2 > 0, so the row is chosen. With
                    ' QM 2 and com 2 the row is skipped.
                    For i = 0 To iMax
                        If rigaAfind(i)("QM") > 0 Then
                            Dim com As Short = 0
                            ImaxV = TransazioneInCorso.count - 1
                            For ik = 0 To ImaxV
                                If TransazioneInCorso(ik).IFEdicola.Uscita = Uscita And TransazioneInCorso(ik).IFEdicola.ID = rigaAfind(i)("ID") Then
                                    com += TransazioneInCorso(ik).Quantita
                                End If
                            Next ik
                            'calcolo eventuali articoli in carico nella transazione
                            If rigaAfind(i)("QM") - com > 0 Then
                                BolUscita = True
                                qu = rigaAfind(i)("QM")
                                If qu = 0 Then MsgBox("Attenzione!!!  quantità dell'articolo con Uscita " & Format(CInt(Uscita), "00000") & " = 0 ", MsgBoxStyle.Information)
                                StrEd.ID = rigaAfind(i)("ID")
                                StrEd.Descrizione = rigaAfind(i)("Descrizione").ToString.Trim
                                StrEd.PrzAcquisto = rigaAfind(i)("PrzAcquisto")
                                StrEd.PrzVendita = rigaAfind(i)("PrzVendita")
                                StrEd.Uscita = rigaAfind(i)("uscita").ToString.Trim
                            End If
                        End If
                        If BolUscita Then Exit For
                    Next i
                    ' If no row has stock left, the first matching row (highest ID) is used
                    ' anyway, whatever its stock.
                    If Not BolUscita Then
                        qu = rigaAfind(0)("QM")
                        If qu = 0 Then MsgBox("Attenzione!!!  quantità dell'articolo con Uscita " & Format(CInt(Uscita), "00000") & " = 0 ", MsgBoxStyle.Information)
                        StrEd.ID = rigaAfind(0)("ID")
                        StrEd.Descrizione = rigaAfind(0)("Descrizione").ToString.Trim
                        StrEd.PrzAcquisto = rigaAfind(0)("PrzAcquisto")
                        StrEd.PrzVendita = rigaAfind(0)("PrzVendita")
                        StrEd.Uscita = rigaAfind(0)("uscita").ToString.Trim
                    End If
                Else
                    ' The issue has no row yet. StrEd.ID 0 marks a line without a stock row, and
                    ' description and prices come from the article's newest row.
                    MsgBox("Numero di Uscita non Ancora Caricato, verrà inserito tra i sospesi", MsgBoxStyle.Information)
                    StrEd.ID = 0
                    StrEd.Descrizione = DtEdicola.Rows(0)("Descrizione").ToString.Trim
                    StrEd.PrzAcquisto = DtEdicola.Rows(0)("PrzAcquisto")
                    StrEd.PrzVendita = DtEdicola.Rows(0)("PrzVendita")
                    StrEd.Uscita = Uscita

                End If
                ' Logged as pending only when no stock was found, whether the first row was reused
                ' or the issue was not loaded.
                If Not BolUscita Then AddSospesi(Myart.ID, Uscita)
            Else
                ' No issue was requested, so row 0 is the highest issue with QM > 0, because of
                ' the uscita-descending query.
                qu = DtEdicola.Rows(0)("QM")
                StrEd.ID = DtEdicola.Rows(0)("ID")
                StrEd.Descrizione = DtEdicola.Rows(0)("Descrizione").ToString.Trim
                StrEd.PrzAcquisto = DtEdicola.Rows(0)("PrzAcquisto")
                StrEd.PrzVendita = DtEdicola.Rows(0)("PrzVendita")
                StrEd.Uscita = DtEdicola.Rows(0)("uscita").ToString.Trim
            End If
        Else
            ' No rows at all. Myart.ID 0 means the article is unknown, and the method leaves
            ' before anything is added.
            If Myart.ID = 0 Then
                MsgBox("Articolo inesistente!", MsgBoxStyle.Information)
                Exit Sub
            Else
                ' QUOTIDIANI articles with no stock row use the article's own data and are not
                ' recorded as pending.
                If Myart.sottocategoria = "QUOTIDIANI" Then
                    StrEd.ID = 0
                    StrEd.Descrizione = Myart.Descrizione
                    StrEd.PrzAcquisto = Myart.PrezzoAcquisto
                    StrEd.PrzVendita = Myart.PrezzoVendita
                    If Uscita <> "" Then StrEd.Uscita = Uscita
                Else
                    MsgBox("Numero di Uscita non Ancora Caricato o Esaurito, verrà inserito tra i sospesi!", MsgBoxStyle.Information)
                    ' Guesses the next issue as the highest stored uscita plus one. For example
                    ' "457" becomes 458, and a non-numeric last value becomes 1. With no rows,
                    ' Uscita stays as passed in.
                    Dim DtUSC As DataTable = Dbase.DatasetOpen("select top 1 uscita from edicola_ArtBol where IDArt = " & Myart.ID & " order by uscita Desc", "SearchArtEdicola2")
                    Dim LastUsc As String = ""
                    If DtUSC.Rows.Count > 0 Then
                        LastUsc = DtUSC.Rows(0)("uscita").ToString
                        If IsNumeric(LastUsc) Then
                            LastUsc = CInt(LastUsc) + 1
                        Else
                            LastUsc = 1
                        End If
                        Uscita = LastUsc
                    End If
                    Dbase.myDataSet.Tables("SearchArtEdicola2").Clear()
                    StrEd.ID = 0
                    StrEd.Descrizione = Myart.Descrizione
                    StrEd.PrzAcquisto = Myart.PrezzoAcquisto
                    StrEd.PrzVendita = Myart.PrezzoVendita
                    ' An empty or non-numeric Uscita still at this point is forced to "1" before
                    ' it is recorded as pending.
                    If Not IsNumeric(Uscita) Then Uscita = "1"
                    StrEd.Uscita = Uscita
                    AddSospesi(Myart.ID, Uscita)
                End If

            End If

        End If

        ' Prices come from StrEd, so the chosen stock row's selling price overrides the article's.
        TransazNew = New Transazione
        With TransazNew
            .IFEdicola = StrEd
            .Articolo = Myart
            .Articolo.Descrizione = StrEd.Descrizione
            .Articolo.PrezzoAcquisto = StrEd.PrzAcquisto
            .prezzo = StrEd.PrzVendita
            ' In ScontoPercentuale mode, Myart.Quantita carries the discount value, for example
            ' 10. It moves to .sconto and Quantita goes back to 1.
            If Stato.TipoOperazione = CLSRegCassa.EnuOperazione.ScontoPercentuale Then
                .sconto = Myart.Quantita
                Myart.Quantita = 1
            End If
            ' Quantity is the typed multiplier times the pack size. For example 3 × 6 = 18.
            .Quantita = Stato.Quantita * Confezione
            ' The department comes from the subcategory. A value of 0 falls back to the department
            ' of the category.
            .Reparto = ListCatego.SottoCategobyID(.Articolo.IDSottocatego).Reparto
            If .Reparto = 0 Then .Reparto = ListCatego.CategoField(.Articolo.IDCatego, RoutForm.CategoSys.campo.Reparto)
            .Operatore = Stato.Operatore

        End With

        If Stato.Quantita > 1 Then Stato.Quantita = 1
        Transaz = TransazioneInCorso.Add(TransazNew)

        ' Only Vendita registers the line itself. The other modes set a regcassa property instead.
        ' appoggio is not changed in this method, so the last three cases assign 0.
        Select Case Stato.TipoOperazione
            Case CLSRegCassa.EnuOperazione.Vendita
                regcassa.add(Transaz, Stato.TipoOperazione)
            Case CLSRegCassa.EnuOperazione.ScontoPercentuale
                regcassa.SCONTOPERCENTUALE(Transaz.Reparto) = TransazNew.sconto
            Case CLSRegCassa.EnuOperazione.Servizio
                regcassa.SERVIZIO(Transaz.Reparto, CInt(Transaz.Quantita)) = SetVendita.Default.CostoServizio
            Case CLSRegCassa.EnuOperazione.MaggiorazioneValore
                regcassa.MAGGIORAZIONEVALORE(Transaz.Reparto) = appoggio
            Case CLSRegCassa.EnuOperazione.Abbuono
                regcassa.ABBUONO = appoggio
            Case CLSRegCassa.EnuOperazione.MaggiorazionePercentuale
                regcassa.MAGGIORAZIONEPERCENTUALE = appoggio
        End Select

        ' For Dosi articles the first dose's description is shown instead of the article's.
        If Transaz.Articolo.TipoArticolo = ClsArticolo.ArtTipo.Dosi Then
            LabDescrizione.Text = Transaz.Articolo.Dosi(0).Descrizione
        Else
            LabDescrizione.Text = Transaz.Articolo.Descrizione
            ' Newsstand lines get a second display line with the issue, formatted with the 00000
            ' pattern.
            If Transaz.Articolo.Tipologia = ClsArticolo.CatTipology.Edicola Then LabDescrizione.Text = LabDescrizione.Text & Chr(13) & Format(StrEd.Uscita, "00000")
        End If
        ' qu - 1 shows the stock left after this unit, so QM 3 shows "Qu.2". Without a stock row,
        ' qu is 0 and the article's own quantity is shown.
        If qu > 0 Then
            LabQu.Text = "Qu." & qu - 1
        Else
            LabQu.Text = "Qu." & CStr(Transaz.Articolo.Quantita)
        End If

        LabPrezzo.Text = CtrlNUEuro(Transaz.prezzo)
        LabTot.Text = CtrlNUEuro(TransazioneInCorso.Totale)

        'verifico la presenza dell'articolo nella lista
        Dim bool As Boolean = False

        'elimino bug articoli liberi vari e prezzo vario
        If Transaz.Articolo.ID <> 0 Then
            ' A row matches on article ID, price and description. Its quantity and total are
            ' overwritten with this transaction's values, not added to. Every matching row is
            ' updated, because the loop does not stop at the first.
            For Each x In ListView1.Items
                If CDbl(x.SubItems(0).Text) = Transaz.Articolo.ID And CDbl(x.SubItems(3).Text) = CDbl(Transaz.prezzo) Then
                    If Transaz.Articolo.Descrizione = x.SubItems(1).Text Then
                        x.SubItems(1).Text = Transaz.Articolo.Descrizione
                        If Transaz.Articolo.Tipologia = ClsArticolo.CatTipology.Edicola Then
                            x.SubItems(2).Text = CStr(Transaz.Quantita)
                        Else
                            x.SubItems(2).Text = Transaz.Quantita
                        End If
                        x.SubItems(3).Text = Transaz.prezzo
                        x.SubItems(4).Text = CDbl(Transaz.prezzo) * Transaz.Quantita
                        bool = True
                    End If
                End If
            Next x
        End If

        ' New row columns are ID, description, quantity, unit price and line total (price ×
        ' quantity).
        If Not bool Then
            SubI(0) = Transaz.Articolo.ID
            SubI(1) = Transaz.Articolo.Descrizione
            SubI(2) = Transaz.Quantita
            SubI(3) = CStr(Transaz.prezzo)
            SubI(4) = CDbl(Transaz.prezzo) * Transaz.Quantita
            IsItem = New ListViewItem(SubI)
            ListView1.Items.Add(IsItem)
        End If

        If SetVendita.Default.StampaDocumentodaVendita Then Button35.Enabled = True

        ' Clears free-price mode and the multiplier so the next article starts from quantity 1.
        Stato.PrezzoLibero = False
        LabPrzLib.Text = ""
        Stato.Quantita = 1

    End Sub

    ''' <summary>
    ''' Appends one {date, article ID, issue} record to Edicola_Sospesi.tmp under DatiPath, with
    ''' braces as field delimiters. The file is opened, appended to and saved on every call.
    ''' </summary>
    Private Sub AddSospesi(ByVal IDArticolo As Long, ByVal uscita As String)
        Dim file As New FileText(DatiPath & "Edicola_Sospesi.tmp")
        With file
            .CharOpen = "{"c
            .CharClose = "}"c
            .Open()
            Dim subs(2) As String
            subs(0) = Date.Today
            subs(1) = IDArticolo
            subs(2) = uscita
            .Append(subs)
            .save()
        End With
    End Sub


    ''' <summary>
    ''' Registers an ordinary article. The price can come from the active price list, and storno,
    ''' half-pizza and pizza-format state held on the form changes the line.
    ''' </summary>
    Private Sub CaricaTransazione(ByVal Myart As ClsArticolo, ByVal Confezione As Double)
        Dim appoggio As Double = 0
        Dim TransazNew As Transazione
        Dim Transaz As Transazione
        Dim IsItem As ListViewItem
        Dim x As ListViewItem
        Dim SubI(4) As String

        ' The limit check uses the base price, not the price-list price. Example: 60 × 2 = 120
        ' exceeds a maxvendita of 100, so the transaction is cancelled and nothing is added.
        If Myart.PrezzoVendita * Stato.Quantita > SetVendita.Default.maxvendita Then
            MsgBox("Attenzione!!! Prezzo superiore al limite imposto!", MsgBoxStyle.Information)
            AnnullaTransazione_Click(Button21, Nothing)
            Exit Sub
        End If

        'gestione del listino
        If Not Myart.PrezziVendita Is Nothing Then
            Dim v As Prezzi._PrzV
            For Each v In Myart.PrezziVendita
                If v.IDListino = Stato.IDListino Then
                    appoggio = v.PrezzoVendita
                    Exit For
                End If
            Next v
            If appoggio = 0 Then appoggio = Myart.PrezzoVendita
        Else
            appoggio = Myart.PrezzoVendita
        End If

        TransazNew = New Transazione
        With TransazNew
            ' The current supplement is attached only to Pizzeria and Ristorante articles.
            If Not TRistoraSupplementocorrente Is Nothing Then
                If Myart.Tipologia = ClsArticolo.CatTipology.Pizzeria Or Myart.Tipologia = ClsArticolo.CatTipology.Ristorante Then
                    .IfRistora = TRistoraSupplementocorrente
                End If
            End If
            .Articolo = Myart
            .prezzo = appoggio

            If Stato.TipoOperazione = CLSRegCassa.EnuOperazione.ScontoPercentuale Then
                .sconto = Myart.Quantita
                Myart.Quantita = 1
            End If
            .Quantita = Stato.Quantita * Confezione

            ' A failing department lookup is treated as a disabled category. The method leaves
            ' before the line is added, but Myart.Quantita may already have been reset to 1 above.
            Try
                .Reparto = ListCatego.SottoCategobyID(.Articolo.IDSottocatego).Reparto
                If .Reparto = 0 Then .Reparto = ListCatego.CategoField(.Articolo.IDCatego, RoutForm.CategoSys.campo.Reparto)
            Catch ex As Exception
                MsgBox("Attenzione, l'articolo appartiene a una categoria disabilitata!", MsgBoxStyle.Exclamation)
                Exit Sub
            End Try

            .Operatore = Stato.Operatore
            ' Storno negates the quantity and switches the operation to Abbuono. The flag is
            ' cleared here, but Stato.TipoOperazione stays Abbuono after this call.
            If keyStorno Then
                .Quantita = .Quantita * -1
                Stato.TipoOperazione = CLSRegCassa.EnuOperazione.Abbuono
                keyStorno = False
            End If

        End With

        ' Restaurant lines keep quantity 1 unless a half pizza is pending. They take the current
        ' size flags and are remembered in _TransazioneUltima.
        If Myart.Tipologia = ClsArticolo.CatTipology.Ristorante Or Myart.Tipologia = ClsArticolo.CatTipology.Pizzeria Then
            If Stato.Quantita > 1 And _MezzaPizza = False Then Stato.Quantita = 1
            If FormatoCorrente.big Then TransazNew.Ristora_Big = True
            If FormatoCorrente.Mini Then TransazNew.Ristora_Mini = True
            _TransazioneUltima = TransazNew
        End If

        TransazNew.Descrizione = TransazNew.Articolo.Descrizione
        If SetVendita.Default.MostraQuPrimadiVendo Then LabQu.Text = "Qu." & CStr(TransazNew.Articolo.Quantita)

        ' Each half halves the quantity, so 1 becomes 0.5. The first half sets _AttendoAltraMezza.
        ' The second half clears it and calls Button29_Click.
        If _MezzaPizza Then
            TransazNew.Quantita = TransazNew.Quantita / 2
            TransazNew.MezzaPorzione = True
            If Not _AttendoAltraMezza Then
                _AttendoAltraMezza = True
            Else
                _AttendoAltraMezza = False
                Button29_Click(Nothing, Nothing)
            End If
        End If

        ' The dough multiplier is at least 1.
        If TransazNew.Articolo.Tipologia = ClsArticolo.CatTipology.Pizzeria Then
            If FormatoCorrente.moltiplica > 1 Then
                TransazNew.PizzaMoltiplicaPanetta = FormatoCorrente.moltiplica
            Else
                TransazNew.PizzaMoltiplicaPanetta = 1
            End If

        End If

        Transaz = TransazioneInCorso.Add(TransazNew)

        Select Case Stato.TipoOperazione
            Case CLSRegCassa.EnuOperazione.Vendita
                regcassa.add(Transaz, Stato.TipoOperazione)
            Case CLSRegCassa.EnuOperazione.ScontoPercentuale
                regcassa.SCONTOPERCENTUALE(Transaz.Reparto) = TransazNew.sconto
            Case CLSRegCassa.EnuOperazione.Servizio
                regcassa.SERVIZIO(Transaz.Reparto, CInt(Transaz.Quantita)) = SetVendita.Default.CostoServizio
            Case CLSRegCassa.EnuOperazione.MaggiorazioneValore
                regcassa.MAGGIORAZIONEVALORE(Transaz.Reparto) = appoggio
            Case CLSRegCassa.EnuOperazione.Abbuono
                ' The allowance is registered only for fiscal categories, or when non-fiscal
                ' receipts are enabled.
                If ListCatego.CategoField(Transaz.Articolo.IDCatego, RoutForm.CategoSys.campo.NoFiscale) = False Or SetVendita.Default.ScontrinoNoFiscale Then regcassa.ABBUONO = appoggio
            Case CLSRegCassa.EnuOperazione.MaggiorazionePercentuale
                regcassa.MAGGIORAZIONEPERCENTUALE = appoggio
        End Select

        If Transaz.Articolo.TipoArticolo = ClsArticolo.ArtTipo.Dosi Then
            LabDescrizione.Text = Transaz.Articolo.Dosi(0).Descrizione
        Else
            LabDescrizione.Text = Transaz.Articolo.Descrizione
        End If

        If Not SetVendita.Default.MostraQuPrimadiVendo Then LabQu.Text = "Qu." & CStr(Transaz.Articolo.Quantita)
        LabPrezzo.Text = CtrlNUEuro(Transaz.prezzo)
        LabTot.Text = CtrlNUEuro(TransazioneInCorso.Totale)

        'verifico la presenza dell'articolo nella lista
        Dim bool As Boolean = False

        ' itm pairs each ListView1 row with TransazioneInCorso(itm) at the same index. Half
        ' portions and lines with a supplement always get their own row, and the first match ends
        ' the search.
        If Transaz.Articolo.ID <> 0 Then
            Dim itm As Short = 0
            For Each x In ListView1.Items
                If Transaz.MezzaPorzione Then Exit For
                If CDbl(x.SubItems(0).Text) = Transaz.Articolo.ID And CDbl(x.SubItems(3).Text) = CDbl(Transaz.prezzo) And Transaz.IfRistora Is Nothing And TransazioneInCorso(itm).IfRistora Is Nothing Then
                    If Transaz.Articolo.Descrizione = x.SubItems(1).Text And CDbl(Transaz.prezzo) = CDbl(x.SubItems(3).Text) Then
                        x.SubItems(1).Text = LabDescrizione.Text
                        x.SubItems(2).Text = Transaz.Quantita
                        x.SubItems(3).Text = Transaz.prezzo
                        x.SubItems(4).Text = CDbl(Transaz.prezzo) * Transaz.Quantita
                        bool = True
                        Exit For
                    End If
                End If
                itm += 1
            Next x
        End If

        If Not bool Then
            SubI(0) = Transaz.Articolo.ID
            SubI(1) = LabDescrizione.Text
            SubI(2) = Transaz.Quantita
            SubI(3) = CStr(Transaz.prezzo)
            SubI(4) = CDbl(Transaz.prezzo) * Transaz.Quantita
            IsItem = New ListViewItem(SubI)
            ListView1.Items.Add(IsItem)
        End If

        If SetVendita.Default.StampaDocumentodaVendita Then Button35.Enabled = True

        Stato.PrezzoLibero = False
        LabPrzLib.Text = ""
        ' During a half pizza the multiplier is kept, so the second half uses the same quantity.
        If _MezzaPizza = False Then Stato.Quantita = 1
    End Sub


    ''' <summary>
    ''' GetItemAt returns Nothing over empty space. Setting Selected then throws, and the handler
    ''' leaves before Clicca_Foto and before TastoMouse is recorded.
    ''' </summary>
    Private Sub PhotoListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PhotoListView1.MouseDown
        If PhotoListView1.AllowDropDisabilita Then
            Dim Item As ListViewItem = PhotoListView1.GetItemAt(e.X, e.Y)
            Try
                Item.Selected = True
                If PhotoListView1.SelectedItems.Count = 0 Then Exit Sub
            Catch ex As Exception
                Exit Sub
            End Try

            Clicca_Foto()
        End If

        TastoMouse = e.Button
    End Sub

    ''' <summary>
    ''' A drag that set ARTICOLODROP saves the item order on release.
    ''' </summary>
    Private Sub PhotoListView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PhotoListView1.MouseUp
        If ARTICOLODROP Then SalvaModificheItems()
        ARTICOLODROP = False


        ' With no selection, a left click returns focus to TxtEnter. The menu and focus actions
        ' below run only with exactly one selected item.
        If PhotoListView1.SelectedItems.Count = 0 And e.Button = Windows.Forms.MouseButtons.Left Then
            If Not TxtEnter.Focused Then TxtEnter.Focus()
            Exit Sub
        ElseIf PhotoListView1.SelectedItems.Count = 0 Or PhotoListView1.SelectedItems.Count > 1 Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MenuPhotoList.Show(PhotoListView1, e.X, e.Y)
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TxtEnter.Focus()
        End If

    End Sub

    Private Sub MnPhRinomina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnPhRinomina.Click
        PhotoListView1.Rename()
    End Sub

End Class
