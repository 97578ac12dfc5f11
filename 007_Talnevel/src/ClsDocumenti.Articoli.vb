' Loads one purchase or sales document and manages its list of lines in the shared Artidocs array.
' CaricaDocumento first reads the header from the table chosen by Doc.Modalita. It then reads the
' lines, through a different query when the document is marked converted, and passes each one to
' addArticolo. addArticolo either replaces a matching line or appends a new one, recomputing
' Importo with CalcolaSconti in both cases. Credit notes have their totals and line quantities
' turned negative on load. removeArt and clear shrink or reset the same array that CaricaDocumento
' fills.
Imports CodBar

Partial Public Class ClsDocumenti
    'CLASSE DOCUMENTO CHE DEFINISCE IL GENERICO DOCUMENTO
    'CON I SUOI ARTICOLI,SCONTI TOTALI,NETTO etc

    Private Sub CaricaDocumento()
        'Dichiarazione delle variabili 

        Dim dt() As StrRichiamiDoc = ReturnDocConvertito()
        ' Holds the name of the conversions table for the line query, not SQL text.
        Dim sql As String
        Dim dtbRow As System.Data.DataRow
        ' QueryGest parameters are set by position, so Query(0) must be the table name and
        ' Query(1) the document ID.
        Dim Query As QueryGest = New QueryGest("Doc_Open")
        Dim Tabella As String

        Dim Rwarts As DataRow
        Dim IDix As Integer
        Dim Ivas As StrIva
        Dim Ivaobj As Object
        Dim i, i2 As Int16

        ' Only Acquisto selects the purchase tables; every other mode reads the sales tables.
        If Doc.Modalita = TypeDocModalita.Acquisto Then
            Tabella = "Doc_Acquisti"
        Else
            Tabella = "Doc_Vendita"
        End If

        '---------------------------CICLO DI CARICO DOCUMENTO---------------------
        Query(0).Valore = Tabella
        Query(1).Valore = Doc.ID

        ' Every returned row overwrites the same Doc fields, so with several rows the last one
        ' wins; with none, Doc keeps its earlier values.
        For Each dtbRow In Query.Dtable.Rows
            '===================================CARICO INTESTATARIO========================================
            Doc.fornitore = fornis.ReturnFornitore(dtbRow("IDFornitore"))

            '===================================CARICO NUM DOCUMENTO=======================================
            Doc.Num.Lettera = NullStr(dtbRow("LettDoc"))
            ' Nullable columns go through NullStr/NullNum, while columns assigned directly, such
            ' as datadoc, immediata, differita and the financial totals, must not be DBNull or the
            ' conversion throws.
            Doc.Num.Numero = NullNum(dtbRow("NumDoc"))

            '===================================CARICO DATA=======================================
            Doc.data = dtbRow("datadoc")

            '===================================CARICO TIPO DOCUMENTO=======================================
            Doc.TipoDoc = TipoDocFromID(dtbRow("IDTipoDoc"))

            '===================================CARICO ACCOMPAGNATORIA=======================================
            Doc.accompagnatoria = NullNum(dtbRow("accompagnatoria"))

            '===================================CARICO IMMEDIATA=======================================
            Doc.Immediata = dtbRow("immediata")

            '===================================CARICO DIFFERITA=======================================
            Doc.Differita = dtbRow("differita")

            '===================================CARICO NOTA DI CREDITO=======================================
            Doc.NotaCredito = NullNum(dtbRow("NotadiCredito"))


            '===================================CARICO EVASO=======================================
            If IsDate(dtbRow("Evaso")) Then Doc.Evaso = dtbRow("Evaso")

            '===================================CARICO PAGATO=======================================
            If IsDate(dtbRow("pagato")) Then Doc.pagato = dtbRow("pagato")

            '===================================CARICO SPEDITO=======================================
            If IsDate(dtbRow("spedito")) Then Doc.spedito = dtbRow("spedito")

            '===================================CARICO CARICATO=======================================
            If IsDate(dtbRow("caricato")) Then Doc.caricato = dtbRow("caricato")

            '===================================CARICO CONVERTITO=======================================
            Doc.Convertito = NullNum(dtbRow("convertito"))

            ' The dated flags Evaso, pagato, spedito and caricato are set only when the column
            ' holds a date, so they otherwise keep their previous value.
            Doc.IDConvertito = NullNum(dtbRow("IDConvertito"))

            '===================================CARICO SCONTI=======================================
            Doc.sconti.sconto1 = NullNum(dtbRow("sconto1"))
            Doc.sconti.sconto2 = NullNum(dtbRow("sconto2"))
            Doc.sconti.sconto3 = NullNum(dtbRow("sconto3"))
            Doc.sconti.sconto4 = NullNum(dtbRow("sconto4"))
            Doc.sconti.sconto5 = NullNum(dtbRow("sconto5"))

            '===================================CARICO PROTOCOLLO NUMERICO=======================================
            Doc.Protocollo = NullStr(dtbRow("protocollo"))
            Doc.IDMagazzino = NullNum(dtbRow("IDMagazzino"))
            Doc.IDAgente = NullNum(dtbRow("IDAgente"))
            Doc.IDCausale = NullNum(dtbRow("IDCausale"))

            ' Must follow the IDCausale assignment, since the description is looked up from that
            ' ID.
            Doc.Causale = ReturnCausale(Doc.IDCausale)

            '===================================CARICO DATI FINANZIARI=======================================
            Doc.Imponibile = dtbRow("Imponibile")
            Doc.Imposta = dtbRow("Imposta")
            Doc.Totale = dtbRow("Totale")
            ' Totals are stored positive and turned negative for credit notes, e.g. a stored
            ' Totale of 122 becomes -122, matching the negated line quantities below.
            If Doc.TipoDoc = TypeDocumento.NotaAccredito Then
                Doc.Imponibile *= -1
                Doc.Imposta *= -1
                Doc.Totale *= -1
            End If
            Doc.Abbuono = NullNum(dtbRow("Abbuono"))
        Next

        '------------------- CICLO PER IL CARICAMENTO DEGLI ARTICOLI DEL DOCUMENTO --------------------- 
        Select Case Doc.Modalita
            Case TypeDocModalita.Acquisto
                Tabella = "Doc_Acquisti_Articoli"
                sql = "Doc_Acquisti_Convertiti"
            Case Else
                Tabella = "Doc_Vendita_Articoli"
                sql = "Doc_Vendita_Convertiti"
        End Select
        ' Convertito is a number tested as a Boolean: any nonzero value selects the Converti
        ' query, which needs three parameters (lines table, conversions table, document ID)
        ' instead of two.
        If Not Doc.Convertito Then
            Query = New QueryGest("Doc_Open_Arts")
            Query(0).Valore = Tabella
            Query(1).Valore = Doc.ID
        Else
            Query = New QueryGest("Doc_Open_Arts_Converti")

            Query(0).Valore = Tabella
            Query(1).Valore = sql
            Query(2).Valore = Doc.ID
        End If

        For Each Rwarts In Query.Dtable.Rows
            Dim ArtDoc As New StructArtDocumento
            ArtDoc.ID = Rwarts("ID")
            ' A line with no IDArt keeps Articolo as Nothing, so addArticolo always appends it and
            ' never merges it.
            If Not Rwarts("IDArt") Is System.DBNull.Value Then ArtDoc.Articolo = New ClsArticolo(Rwarts("IDArt"))
            ArtDoc.Codice = Rwarts("Codice").ToString.Trim
            ArtDoc.Descrizione = Rwarts("Descrizione").ToString.Trim
            ' A null price counts as 0, which makes Importo 0 whatever the quantity.
            If Rwarts("Prezzo") Is System.DBNull.Value Then
                ArtDoc.Prezzo = 0.0
            Else
                ArtDoc.Prezzo = Rwarts("Prezzo")
            End If
            ArtDoc.Quantita = Rwarts("Quantita")
            ' A credit note line with Prezzo 10 and Quantita 3 ends up with Quantita -3, so
            ' CalcolaSconti receives -30.
            If Doc.TipoDoc = TypeDocumento.NotaAccredito Then ArtDoc.Quantita *= -1.0
            ArtDoc.Confezione = Rwarts("Confezione")
            ArtDoc.sconti.sconto1 = NullNum(Rwarts("Sconto_Articolo1"))
            ArtDoc.sconti.sconto2 = NullNum(Rwarts("Sconto_Articolo2"))
            ArtDoc.sconti.sconto3 = NullNum(Rwarts("Sconto_Articolo3"))
            ArtDoc.sconti.sconto4 = NullNum(Rwarts("Sconto_Articolo4"))
            ArtDoc.sconti.sconto5 = NullNum(Rwarts("Sconto_Articolo5"))

            ' Comes after the five line discounts are set, because CalcolaSconti is handed the
            ' whole ArtDoc along with the gross amount.
            ArtDoc.Importo = CalcolaSconti(ArtDoc.Prezzo * ArtDoc.Quantita, ArtDoc)
            ArtDoc.Integrativo = Rwarts("Integrativo")
            ArtDoc.PzConf = NullNum(Rwarts("PzConf"))
            ArtDoc.PzColli = NullNum(Rwarts("PzColli"))
            IDix = NullNum(Rwarts("IDMagazzino"))
            ArtDoc.IDMagazzino = IDix
            ' The warehouse record is looked up by the line's own IDMagazzino, not the header's.
            ArtDoc.MagazzinoRif = _maga.ReturnMagazzinoQu(IDix, Talnevel.ClsDocumenti.Magazzini.TipoRicerca.IDMagazzino)

            ' One Iva instance serves both rate lookups; Ivaobj is typed Object, so the Iva(...)
            ' call is late-bound.
            Ivaobj = New Iva
            Ivas = New StrIva
            Ivas.ID = NullNum(Rwarts("IDIvaAcquisto"))
            Ivas.Iva = Ivaobj.Iva(Ivas.ID)
            ArtDoc.IvaAcquisto = Ivas

            ' A new StrIva is built for the sale rate rather than reusing the purchase one.
            Ivas = New StrIva
            Ivas.ID = NullNum(Rwarts("IDIvaVendita"))
            Ivas.Iva = Ivaobj.Iva(Ivas.ID)
            ArtDoc.IvaVendita = Ivas

            ArtDoc.IDServizio = NullNum(Rwarts("IDServizio"))
            If Not Rwarts("Scadenza") Is System.DBNull.Value Then ArtDoc.Scadenza = Rwarts("Scadenza")
            If Not Rwarts("GaranziaData") Is System.DBNull.Value Then ArtDoc.Garanzia = Rwarts("GaranziaData")
            ' Read without a null check, so this column must always hold a value.
            ArtDoc.TipoCaricoPezzi = Rwarts("TipoCaricoPezzi")
            If Not Rwarts("movimentato") Is System.DBNull.Value Then
                ArtDoc.Movimentato = Rwarts("movimentato")
            Else
                ArtDoc.Movimentato = False
            End If

            If Not dt Is Nothing Then
                For i = 0 To dt.Length - 1
                    If dt(i).IDArts.Length > 0 Then
                        For i2 = 0 To dt(i).IDArts.Length - 1
                            If ArtDoc.ID = dt(i).IDArts(i2) Then
                                ArtDoc.IDConvertito = dt(i).ID
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If

            ' Lines go through addArticolo, so two loaded rows with the same article, price and
            ' Integrativo flag end up as one entry holding the later row's values.
            Me.addArticolo(ArtDoc)
        Next


        ' ArtidocsTmp refers to the same array object. Later in-place replacements in addArticolo
        ' show through it, but resizing in addArticolo or removeArt creates a new array that it
        ' does not follow.
        ArtidocsTmp = Artidocs
    End Sub

    ''' <summary>
    ''' Adds a line to Artidocs, or replaces an existing line for the same article, price and
    ''' Integrativo flag; Importo is always recomputed and never taken from the caller.
    ''' </summary>
    Public Sub addArticolo(ByVal ArtDoc As StructArtDocumento)
        Dim t As Int16
        Dim ArtDocx As StructArtDocumento

        If Not Artidocs Is Nothing Then
            For t = 0 To Artidocs.Length - 1
                ' Both sides of And are evaluated, which is harmless here because each operand is
                ' only a Nothing test.
                If ((Not Artidocs(t).Articolo Is Nothing And Not ArtDoc.Articolo Is Nothing)) Then
                    ' A line merges only with one of the same nonzero article ID, the same price and
                    ' the same Integrativo flag (the same article at another price is a line of its
                    ' own). It is replaced, not summed: its row ID is kept and every other field,
                    ' quantity included, comes from the new line.
                    If (Artidocs(t).Articolo.ID = ArtDoc.Articolo.ID And Artidocs(t).Prezzo = ArtDoc.Prezzo And Artidocs(t).Integrativo = ArtDoc.Integrativo) And Not Artidocs(t).Articolo.ID = 0 Then
                        ArtDocx.ID = Artidocs(t).ID
                        ArtDocx.Articolo = ArtDoc.Articolo
                        ArtDocx.Codice = ArtDoc.Codice
                        ArtDocx.Descrizione = ArtDoc.Descrizione
                        ArtDocx.Confezione = ArtDoc.Confezione
                        ArtDocx.Quantita = ArtDoc.Quantita
                        ArtDocx.Prezzo = ArtDoc.Prezzo
                        ArtDocx.Integrativo = ArtDoc.Integrativo
                        ArtDocx.sconti = ArtDoc.sconti
                        ArtDocx.PzConf = ArtDoc.PzConf
                        ArtDocx.PzColli = ArtDoc.PzColli
                        ArtDocx.MagazzinoRif = ArtDoc.MagazzinoRif
                        ArtDocx.IDMagazzino = ArtDoc.IDMagazzino
                        ArtDocx.TipoCaricoPezzi = ArtDoc.TipoCaricoPezzi
                        ArtDocx.IvaAcquisto = ArtDoc.IvaAcquisto
                        ArtDocx.IvaVendita = ArtDoc.IvaVendita
                        ArtDocx.IDServizio = ArtDoc.IDServizio
                        ' Importo is recomputed from the new price, quantity and discounts, so a
                        ' stale amount from the old line cannot survive.
                        ArtDocx.Importo = CalcolaSconti(ArtDocx.Prezzo * ArtDocx.Quantita, ArtDocx)
                        ArtDocx.Scadenza = ArtDoc.Scadenza
                        ArtDocx.Garanzia = ArtDoc.Garanzia
                        ArtDocx.Movimentato = ArtDoc.Movimentato
                        ArtDocx.IDConvertito = ArtDoc.IDConvertito
                        Artidocs(t) = ArtDocx
                        Exit Sub
                    End If
                End If
            Next
        End If

        ' The array grows by exactly one slot per appended line: ReDim Preserve allocates a new
        ' array of Length + 1 and copies the existing lines into it.
        If Artidocs Is Nothing Then
            ReDim Artidocs(0)
        Else
            ReDim Preserve Artidocs(Artidocs.Length)
        End If

        ' The copy is field by field into a fresh structure, so any Importo the caller put in
        ' ArtDoc is replaced by the value computed on the next line.
        ArtDocx.ID = ArtDoc.ID
        ArtDocx.Articolo = ArtDoc.Articolo
        ArtDocx.Codice = ArtDoc.Codice
        ArtDocx.Descrizione = ArtDoc.Descrizione
        ArtDocx.Confezione = ArtDoc.Confezione
        ArtDocx.Quantita = ArtDoc.Quantita
        ArtDocx.Prezzo = ArtDoc.Prezzo
        ArtDocx.sconti = ArtDoc.sconti
        ArtDocx.Importo = CalcolaSconti(ArtDocx.Prezzo * ArtDocx.Quantita, ArtDocx)
        ArtDocx.Integrativo = ArtDoc.Integrativo
        ArtDocx.PzColli = ArtDoc.PzColli
        ArtDocx.PzConf = ArtDoc.PzConf
        ArtDocx.MagazzinoRif = ArtDoc.MagazzinoRif
        ArtDocx.IDMagazzino = ArtDoc.IDMagazzino
        ArtDocx.TipoCaricoPezzi = ArtDoc.TipoCaricoPezzi
        ArtDocx.IvaAcquisto = ArtDoc.IvaAcquisto
        ArtDocx.IvaVendita = ArtDoc.IvaVendita
        ArtDocx.IDServizio = ArtDoc.IDServizio
        ArtDocx.Scadenza = ArtDoc.Scadenza
        ArtDocx.Garanzia = ArtDoc.Garanzia
        ArtDocx.Movimentato = ArtDoc.Movimentato
        ArtDocx.IDConvertito = ArtDoc.IDConvertito
        ' The new line always goes in the slot just added, so lines keep their insertion order.
        Artidocs(Artidocs.Length - 1) = ArtDocx
    End Sub


    ''' <summary>
    ''' Removes only the first line whose article has this ID. An ID of 0 is ignored, and Artidocs
    ''' must not be Nothing when this is called.
    ''' </summary>
    Public Sub removeArt(ByVal IDArticolo As Integer)
        Dim i As Int16
        If IDArticolo = 0 Then Exit Sub
        For i = 0 To Artidocs.Length - 1
            If Not Artidocs(i).Articolo Is Nothing AndAlso Artidocs(i).Articolo.ID = IDArticolo Then
                ' i is an Int16, so this call resolves to the index overload rather than recursing
                ' on the Integer one.
                removeArt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes the line at a zero-based position by copying the others, in order, into a new array
    ''' one element shorter.
    ''' </summary>
    Public Sub removeArt(ByVal index As Int16)
        Dim tmp() As StructArtDocumento
        Dim i2 As Int16
        Dim i As Int16

        ' An index past the end does nothing.
        If index > Artidocs.Length - 1 Then Exit Sub
        ' With a single line, ReDim tmp(-1) yields a zero-length array, so Artidocs becomes empty
        ' rather than Nothing.
        ReDim tmp(Artidocs.Length - 2)
        i2 = 0
        For i = 0 To Artidocs.Length - 1
            If index <> i Then
                tmp(i2) = Artidocs(i)
                i2 += 1
            End If
        Next
        Artidocs = tmp
    End Sub

    ''' <summary>
    ''' After this, the next addArticolo call starts again from a one-element array.
    ''' </summary>
    Public Sub clear()
        Artidocs = Nothing
    End Sub
End Class
