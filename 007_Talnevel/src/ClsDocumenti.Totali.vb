' Computes a document's totals and lists the documents that were converted from it, writing the
' totals into Doc and into the shared _RiportoTotaliArts structure that ReturnTotaliDoc returns.
' ReturnTotaliDoc first calls CaricaNoteDescrizioni, so notes read from disk land in the same
' structure. It then discounts each article with CalcolaSconti, groups taxable amounts and VAT by
' rate, adds the payment sheet's expenses, and applies the document discount through
' CalcolaScontoDocReturnScontato and CalcolaScontoDocumento, both of which read Doc.sconti.
' ReturnDocConvertito folds consecutive query rows into one entry per converted document, and
' ReturnDocConvertitoID picks one of those entries by ID.
Partial Public Class ClsDocumenti

    Public Function ReturnTotaliDoc() As StrTotValori
        CaricaNoteDescrizioni()
        'Inizializzazione variabili
        Dim Totale As Double = 0
        Dim TotaleIVA As Double = 0
        Dim TotIva As Double = 0
        Dim ScontoDoc As Double = 0

        ' Notes are loaded before this check, so they are filled in even when there are no
        ' articles.
        If Artidocs Is Nothing Then Return Nothing
        Dim tabIva As New Iva

        ' ReDim without Preserve gives a fresh, zeroed bucket for each rate in the VAT table.
        ' Amounts at a rate that is not in the table still count in Totale and TotaleIVA, but they
        ' go into no bucket.
        ReDim _RiportoTotaliArts.Aliquote(tabIva.count - 1)
        For i As Short = 0 To tabIva.count - 1 'valorizzo le aliquote
            _RiportoTotaliArts.Aliquote(i).Aliquota = tabIva.Item(i).Iva
        Next

        Dim IvaSpese As Double = SetDocumenti.Default.IvaSpese

        'Calcolo articoli
        Dim importoimposta As Double = 0
        Dim aliquota As Double = 0
        Dim importoimponibile As Double = 0

        For Each art As Talnevel.ClsDocumenti.StructArtDocumento In Artidocs
            ' Quantity times price, then cascaded line discounts. Example: qty 2 at 50 is 100;
            ' discounts 10 and 5 give 90, then 85.5.
            ScontoDoc = CalcolaSconti((art.Quantita * art.Prezzo), art)
            Totale += ScontoDoc
            ' Purchase documents use the article's purchase VAT, and all other modes use the sales
            ' VAT. For example, 85.5 at 22 gives a tax of 18.81.
            If Doc.Modalita = TypeDocModalita.Acquisto Then
                TotaleIVA += ScontoDoc / 100 * art.IvaAcquisto.Iva
                importoimposta = ScontoDoc / 100 * art.IvaAcquisto.Iva
                aliquota = art.IvaAcquisto.Iva
            Else
                TotaleIVA += ScontoDoc / 100 * art.IvaVendita.Iva
                importoimposta = ScontoDoc / 100 * art.IvaVendita.Iva
                aliquota = art.IvaVendita.Iva
            End If
            importoimponibile = ScontoDoc


            ' The bucket is matched on exact Double equality, and only the first match is used.
            ' The buckets hold amounts after the document discount, while Totale and TotaleIVA
            ' stay before it.
            For i As Short = 0 To (_RiportoTotaliArts.Aliquote.Length - 1)
                If _RiportoTotaliArts.Aliquote(i).Aliquota = aliquota Then
                    _RiportoTotaliArts.Aliquote(i).Imponibile += CalcolaScontoDocReturnScontato(importoimponibile)
                    _RiportoTotaliArts.Aliquote(i).Imposta += CalcolaScontoDocReturnScontato(importoimposta)
                    aliquota = 0
                    importoimponibile = 0
                    importoimposta = 0
                    Exit For
                End If
            Next
        Next
        'Calcolo spese
        Dim speseEsenti As Double = 0
        Dim soloAccontoSpese As Double = 0
        Dim soloImportoIvaSpese As Double = 0

        ' Expenses are looked up through the payment sheet's ID, not directly by the document ID.
        Dim SchedaPagamento As New ClsSchedaPagamenti(Doc.ID, Doc.Modalita)
        Dim Spese As New ClsSpeseDocumento(SchedaPagamento.IDScheda, Doc.Modalita)
        If Spese.Count > 0 Then
            For i As Short = 0 To Spese.Count - 1
                ' Exempt expenses carry no VAT and are added to the net to pay only, outside both
                ' the taxable amount and the tax.
                If Spese.Item(i).Esente = True Then
                    'calcolo le spese esenti
                    speseEsenti += Spese.Item(i).Importo
                Else
                    'calcolo le spese imponibili
                    soloAccontoSpese += Spese.Item(i).Importo
                    soloImportoIvaSpese += (Spese.Item(i).Importo / 100) * Spese.Item(i).IVA
                    For e As Short = 0 To (_RiportoTotaliArts.Aliquote.Length - 1)
                        If _RiportoTotaliArts.Aliquote(e).Aliquota = Spese.Item(i).IVA Then
                            ' The ScontaAncheSpese setting decides whether taxable expenses enter
                            ' the rate buckets before or after the document discount.
                            If SetDocumenti.Default.ScontaAncheSpese = True Then
                                _RiportoTotaliArts.Aliquote(e).Imponibile += CalcolaScontoDocReturnScontato(Spese.Item(i).Importo)
                                _RiportoTotaliArts.Aliquote(e).Imposta += CalcolaScontoDocReturnScontato(((Spese.Item(i).Importo / 100) * Spese.Item(i).IVA))
                            Else
                                _RiportoTotaliArts.Aliquote(e).Imponibile += Spese.Item(i).Importo
                                _RiportoTotaliArts.Aliquote(e).Imposta += (Spese.Item(i).Importo / 100) * Spese.Item(i).IVA
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
        End If

        'Abbuono da calcolo
        Dim abbuono As Double = Doc.Abbuono
        ' Values used when there is no document discount. Example: goods 100, VAT 22, expenses 10
        ' with VAT 2.2, exempt 5 and rebate 1 give a total of 134.2 and a net of 138.2.
        Dim imponibileLordo As Double = Totale + soloAccontoSpese
        Dim impostaLorda As Double = TotaleIVA + soloImportoIvaSpese
        Dim totaleMerce As Double = Totale
        Dim speseImponibili As Double = soloAccontoSpese
        Dim scontoDocumento As Double = 0
        Dim totaleImposta As Double = impostaLorda
        Dim totaleDocumento As Double = imponibileLordo + impostaLorda
        Dim speseEsentiDoc As Double = speseEsenti
        Dim abbuoni As Double = abbuono
        Dim nettoPagare As Double = totaleDocumento + speseEsenti - abbuono

        'Calcolo sconto documento
        If Doc.sconti.sconto1 <> "0" Then
            Dim ScontoSuDoc As Boolean = SetDocumenti.Default.ScontoDocinTotDoc
            Dim ScontaSpeseAnche As Boolean = SetDocumenti.Default.ScontaAncheSpese

            ' With ScontoDocinTotDoc the discount is one amount taken off the gross total and the
            ' tax is left unchanged. With 10% on 134.2, the discount is 13.42 and the total is
            ' 120.78.
            If ScontoSuDoc = True Then
                If ScontaSpeseAnche = True Then
                    Dim sconto As Double = CalcolaScontoDocumento(imponibileLordo + impostaLorda)
                    totaleMerce = Totale
                    speseImponibili = soloAccontoSpese
                    totaleImposta = impostaLorda
                    scontoDocumento = sconto
                    totaleDocumento = imponibileLordo + impostaLorda - sconto
                    speseEsentiDoc = speseEsenti
                    abbuoni = abbuono
                    nettoPagare = totaleDocumento + speseEsenti - abbuono
                Else
                    ' The discount is computed only on goods plus goods VAT, but it is still
                    ' subtracted from the total that includes expenses.
                    Dim sconto As Double = CalcolaScontoDocumento(Totale + TotaleIVA)
                    totaleMerce = Totale
                    speseImponibili = soloAccontoSpese
                    totaleImposta = impostaLorda
                    scontoDocumento = sconto
                    totaleDocumento = imponibileLordo + impostaLorda - sconto
                    speseEsentiDoc = speseEsenti
                    abbuoni = abbuono
                    nettoPagare = totaleDocumento + speseEsenti - abbuono
                End If
            Else
                ' Taxable amount and tax are discounted separately, so the reported tax is reduced
                ' too.
                If ScontaSpeseAnche = True Then
                    Dim scontoImponibile As Double = CalcolaScontoDocumento(imponibileLordo)
                    Dim scontoImposta As Double = CalcolaScontoDocumento(impostaLorda)
                    Dim imponibileScontato As Double = imponibileLordo - scontoImponibile
                    Dim impostaScontata As Double = impostaLorda - scontoImposta
                    totaleMerce = Totale
                    speseImponibili = soloAccontoSpese
                    scontoDocumento = scontoImponibile + scontoImposta
                    totaleImposta = impostaScontata
                    totaleDocumento = imponibileScontato + impostaScontata
                    speseEsentiDoc = speseEsenti
                    abbuoni = abbuono
                    nettoPagare = imponibileScontato + impostaScontata + speseEsenti - abbuono
                Else
                    ' Only goods and their VAT are discounted; expenses and their VAT stay at full
                    ' value.
                    Dim scontoImponibile As Double = CalcolaScontoDocumento(Totale)
                    Dim scontoImposta As Double = CalcolaScontoDocumento(TotaleIVA)
                    Dim imponibileScontato As Double = imponibileLordo - scontoImponibile
                    Dim impostaScontata As Double = impostaLorda - scontoImposta
                    totaleMerce = Totale
                    speseImponibili = soloAccontoSpese
                    scontoDocumento = scontoImponibile + scontoImposta
                    totaleImposta = impostaScontata
                    totaleDocumento = imponibileScontato + impostaScontata
                    speseEsentiDoc = speseEsenti
                    abbuoni = abbuono
                    nettoPagare = totaleDocumento + speseEsenti - abbuono
                End If
            End If
        End If

        ' Nonzero discounts are joined with "+", as in "10+5". If sconto1 is "0", the text starts
        ' with "+".
        Dim scontoDescrizione As String = ""
        If Doc.sconti.sconto1 <> "0" Then scontoDescrizione = CStr(Doc.sconti.sconto1)
        If Doc.sconti.sconto2 <> "0" Then scontoDescrizione &= "+" & Doc.sconti.sconto2
        If Doc.sconti.sconto3 <> "0" Then scontoDescrizione &= "+" & Doc.sconti.sconto3
        If Doc.sconti.sconto4 <> "0" Then scontoDescrizione &= "+" & Doc.sconti.sconto4
        If Doc.sconti.sconto5 <> "0" Then scontoDescrizione &= "+" & Doc.sconti.sconto5

        ' Taxable is derived as total minus tax. In the ScontoDocinTotDoc branches the tax is not
        ' reduced, so the whole discount lowers the taxable amount.
        Doc.Imponibile = totaleDocumento - totaleImposta
        Doc.Imposta = totaleImposta
        Doc.Totale = nettoPagare

        _RiportoTotaliArts.Abbuoni = abbuoni
        ' The down payment is only reported here; it is not subtracted from nettoPagare.
        _RiportoTotaliArts.Acconti = SchedaPagamento.SchedaPagamento.Acconto
        _RiportoTotaliArts.Imponibile = Doc.Imponibile
        _RiportoTotaliArts.Imposta = totaleImposta
        _RiportoTotaliArts.NettoaPagare = nettoPagare
        _RiportoTotaliArts.ScontoDescrizione = scontoDescrizione
        _RiportoTotaliArts.ScontosuDocumento = scontoDocumento
        _RiportoTotaliArts.SpeseEsenti = speseEsentiDoc
        _RiportoTotaliArts.SpeseImponibili = speseImponibili
        _RiportoTotaliArts.Totale = totaleDocumento
        _RiportoTotaliArts.Spese = Spese.Items
        _RiportoTotaliArts.SchedaPaga = SchedaPagamento
        _RiportoTotaliArts.Trasporto = New ClsTrasporto(Documento.ID).Item
        Return _RiportoTotaliArts
    End Function
    Private Sub CaricaNoteDescrizioni()
        ' The path is AppPath\documenti\note\ followed by the mode name, an underscore, the ID
        ' padded to six digits and ".csb", for example ..._000042.csb. If the file is missing,
        ' Note and DescrizioniAccessorie are left as they were.
        Dim file As String = Generale.AppPath & "documenti\note\" & Doc.Modalita.ToString & "_" & Format(Doc.ID, "000000") & ".csb"
        If IO.File.Exists(file) Then
            Dim rw As New FileText(file)
            ' Curly braces delimit the fields that FileText reads.
            rw.CharOpen = "{"c
            rw.CharClose = "}"c
            rw.Open()
            ' Row 0 supplies the note, and the remaining rows fill DescrizioniAccessorie in order.
            ' With a single row the array is not resized.
            _RiportoTotaliArts.Note = rw.Riga(0, 1)
            If rw.numeroRighe > 1 Then
                Dim r As Short = 0
                ' Upper bound numeroRighe - 2 gives one slot for each row after the first.
                ReDim _RiportoTotaliArts.DescrizioniAccessorie(rw.numeroRighe - 2)
                For i As Short = 1 To rw.numeroRighe - 1
                    _RiportoTotaliArts.DescrizioniAccessorie(r) = rw.Riga(i, 1)
                    r += 1
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Calcolo gli sconti degli articoli
    ''' </summary>
    ''' <param name="Value">prezzo dell'articolo</param>
    ''' <param name="art">articolo con gli sconti</param>
    ''' <returns>ritorna l'importo scontato</returns>
    ''' <remarks></remarks>
    Private Function CalcolaSconti(ByVal Value As Double, ByRef art As Talnevel.ClsDocumenti.StructArtDocumento) As Double
        ' Discounts compound on the value already reduced, so 10 and 10 give 19% rather than 20%.
        ' Zero entries are skipped.
        Dim Scarr() As Double = {art.sconti.sconto1, art.sconti.sconto2, art.sconti.sconto3, art.sconti.sconto4, art.sconti.sconto5}
        For i As Short = 0 To Scarr.Length - 1
            If Scarr(i) <> 0 Then
                Value -= (Value / 100) * Scarr(i)
            End If
        Next
        Return Value
    End Function

    ''' <summary>
    ''' Applies the document's five discounts in the same compounding way and returns the discounted
    ''' amount, not the discount itself.
    ''' </summary>
    Private Function CalcolaScontoDocReturnScontato(ByVal Importo As Double) As Double
        Dim importoScontato As Double = Importo
        '*********************Inizio calcolo sconto Documento *****************************

        Dim Scarr() As Double = {Doc.sconti.sconto1, Doc.sconti.sconto2, Doc.sconti.sconto3, Doc.sconti.sconto4, Doc.sconti.sconto5}

        For i As Short = 0 To Scarr.Length - 1
            If Scarr(i) <> 0 Then
                importoScontato -= (importoScontato / 100) * Scarr(i)
            End If
        Next
        Return importoScontato
    End Function
    Private Function CalcolaScontoDocumento(ByVal Importo As Double) As Double
        ' Returns the discount amount: 100 with 10+5 becomes 85.5, so this returns 14.5.
        Return Importo - CalcolaScontoDocReturnScontato(Importo)
    End Function

#Region "RICHIAMO"
    ''' <summary>
    ''' Linear search over ReturnDocConvertito's result; returns Nothing when the list is empty or
    ''' the ID is absent.
    ''' </summary>
    Public Function ReturnDocConvertitoID(ByVal IDConvertito As Integer) As StrRichiamiDoc
        Dim Array() As StrRichiamiDoc = ReturnDocConvertito()
        If Array IsNot Nothing Then
            For i As Short = 0 To Array.Length - 1
                If Array(i).ID = IDConvertito Then Return Array(i)
            Next
        End If
        Return Nothing
    End Function
    Public Function ReturnDocConvertito() As StrRichiamiDoc()
        Dim conv() As StrRichiamiDoc = Nothing
        Dim tabella As String
        ' Purchase documents query the purchase tables, and every other mode queries the sales
        ' tables.
        Select Case Doc.Modalita
            Case TypeDocModalita.Acquisto
                tabella = "Doc_Acquisti"
            Case Else
                tabella = "Doc_Vendita"
        End Select
        Dim q As New QueryGest("Doc_Vedo_DocConvertito")
        q(0).Valore = tabella
        q(1).Valore = tabella & "_Convertiti"
        q(2).Valore = Doc.ID

        If q.Dtable.Rows.Count > 0 Then
            ' Rows + 1 is an upper bound on the number of groups; the array is trimmed to the
            ' groups actually built at the end.
            ReDim conv(q.Dtable.Rows.Count)
            Dim IDArrs() As Integer
            Dim I As Short = 0
            Dim t As Short = 0
            Dim Appoggio As New StrRichiamiDoc
            ' Sized to the row count, an upper bound on the line ids of one source document.
            ReDim IDArrs(q.Dtable.Rows.Count)
            For Each r As DataRow In q.Dtable.Rows
                ' A change of ID starts a new group, so only adjacent rows merge. The query must
                ' return rows of the same ID together.
                If Appoggio.ID <> r.Item("ID") Then
                    If Appoggio.ID <> 0 Then
                        ReDim Preserve IDArrs(0 To I - 1)
                        Appoggio.IDArts = IDArrs
                        conv(t) = Appoggio
                        t += 1
                        Appoggio = Nothing
                        I = 0
                        ReDim IDArrs(q.Dtable.Rows.Count)
                    End If
                    Appoggio.ID = r.Item("ID")
                    Appoggio.Num = r("NumDoc")
                    Appoggio.Lett = r("LettDoc")
                    Appoggio.DataDoc = r("DataDoc")
                    Appoggio.TipoDoc = r("IDTipoDoc")
                    ' The first row of a group may carry a null line ID, in which case no line is
                    ' recorded for it.
                    If r("IDDocArts") IsNot DBNull.Value Then
                        IDArrs(I) = r.Item("IDDocArts") : I += 1
                    End If
                Else
                    IDArrs(I) = r.Item("IDDocArts") : I += 1
                End If
            Next
            ' The last group is flushed after the loop. With I = 0 the array becomes empty (0 To
            ' -1).
            ReDim Preserve IDArrs(0 To I - 1)
            Appoggio.IDArts = IDArrs
            conv(t) = Appoggio
            I = 0
            ' t counts the groups stored inside the loop, so the result keeps t + 1 entries,
            ' including the final one; the two branches agree when t is 0.
            If t <> 0 Then
                ReDim Preserve conv(0 To t)
            Else
                ReDim Preserve conv(0 To 0)
            End If
        Else
            Return Nothing
        End If
        Return conv
    End Function
#End Region
End Class
