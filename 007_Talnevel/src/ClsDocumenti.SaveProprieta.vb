' Keeps one purchase or sales document (the header in Doc, its lines in Artidocs) and writes it to
' either the Doc_Acquisti or the Doc_Vendita table set. save first stages and writes the header
' row, then deletes stored lines no longer present, then inserts or updates each line and its
' conversion link, and records the outcome in _EsitoSalvataggio for SaveEsito. Credit notes are
' negated in memory during the save, so values read back afterwards are the stored, negative ones.
' The properties mostly read and write fields of Doc, while Num computes the next document number
' on first read through NumeroDoc. The nested ClsOrdArticoli loads order lines with their reorder
' settings from the Ordini_Open query.
Partial Public Class ClsDocumenti

    'documento

    Public Sub save()
        ' With no line array the save does nothing and leaves _EsitoSalvataggio unchanged, so
        ' SaveEsito returns whatever outcome it held before.
        If Artidocs Is Nothing Then Exit Sub
        Try

            Dim prz As String
            Dim articoliSql As String
            ' The mode picks the base table name; the line table and the conversion table are
            ' derived from it by adding "_Articoli" and "_Convertiti", so one branch routes every
            ' write in this method.
            If Doc.Modalita = TypeDocModalita.Acquisto Then
                articoliSql = "Doc_Acquisti"
                prz = "Prezzo"
            Else
                articoliSql = "Doc_Vendita"
                prz = "Prezzo"
            End If

            ' Each SQLField call stages a column value; the staged set is written by the
            ' SQLAddrecord or SQLUpdateEsito call further down, so all header columns must be set
            ' before that call.
            Dbase.SQLField("IDFornitore") = Doc.fornitore.ID
            Dbase.SQLField("NumDoc") = Doc.Num.Numero
            Dbase.SQLField("LettDoc") = Doc.Num.Lettera
            Dbase.SQLField("DataDoc") = Doc.data.Date
            Dbase.SQLField("IDTipoDoc") = IDTipoDoc(Doc.TipoDoc)
            Dbase.SQLField("Accompagnatoria") = Doc.accompagnatoria
            Dbase.SQLField("Immediata") = Doc.Immediata
            Dbase.SQLField("differita") = Doc.Differita
            ' Saving a credit-note type always marks the document as a credit note, even if the
            ' caller left NotaCredito False, and the change stays on Doc.
            If Doc.TipoDoc = TypeDocumento.NotaAccredito Then
                Doc.NotaCredito = True
            End If
            Dbase.SQLField("NotadiCredito") = Doc.NotaCredito
            ' Each of the four status dates is staged only when DataValida accepts it; otherwise
            ' the column is left out of the statement rather than written with an empty date.
            If Funzioni.DataValida(Doc.pagato) Then
                Dbase.SQLField("pagato") = Doc.pagato
            End If
            If Funzioni.DataValida(Doc.Evaso) Then Dbase.SQLField("evaso") = Doc.Evaso
            If Funzioni.DataValida(Doc.Spedito) Then Dbase.SQLField("spedito") = Doc.Spedito
            If Funzioni.DataValida(Doc.caricato) Then Dbase.SQLField("caricato") = Doc.caricato
            Dbase.SQLField("Convertito") = Doc.Convertito
            Dbase.SQLField("IDConvertito") = Doc.IDConvertito
            Dbase.SQLField("Sconto1") = Doc.sconti.sconto1
            Dbase.SQLField("Sconto2") = Doc.sconti.sconto2
            Dbase.SQLField("Sconto3") = Doc.sconti.sconto3
            Dbase.SQLField("Sconto4") = Doc.sconti.sconto4
            Dbase.SQLField("Sconto5") = Doc.sconti.sconto5
            Dbase.SQLField("protocollo") = Doc.Protocollo
            Dbase.SQLField("IDMagazzino") = Doc.IDMagazzino
            Dbase.SQLField("IDAgente") = Doc.IDAgente
            ' Credit notes are always saved with IDCausale 2, replacing any value the caller set,
            ' and Doc keeps that value after the save.
            If Doc.TipoDoc = TypeDocumento.NotaAccredito Then
                Doc.IDCausale = 2
            End If
            Dbase.SQLField("IDCausale") = Doc.IDCausale


            ' Credit notes are stored with negative amounts, and the held document is changed
            ' in place. Example: Imponibile 100 and Imposta 22 become -100 and -22. With
            ' NotaCreditoImponibileIvaInclusa set, Imponibile becomes -122. With
            ' NotaCreditoNoIva set, Imposta becomes 0. Totale always takes the final
            ' Imponibile. A note already negated (saved before, or reopened) is saved as it is.
            If Doc.TipoDoc = TypeDocumento.NotaAccredito And Doc.Imponibile > 0 Then
                Doc.Imponibile = Doc.Imponibile * -1
                Doc.Imposta = Doc.Imposta * -1
                If SetDocumenti.Default.NotaCreditoImponibileIvaInclusa Then Doc.Imponibile = Doc.Imponibile + Doc.Imposta
                If SetDocumenti.Default.NotaCreditoNoIva Then
                    Doc.Imposta = 0
                Else
                    Doc.Imposta = Doc.Imposta
                End If
                Doc.Totale = Doc.Imponibile
            End If

            Dbase.SQLField("Imponibile") = Doc.Imponibile
            Dbase.SQLField("Imposta") = Doc.Imposta
            Dbase.SQLField("Totale") = Doc.Totale
            Dbase.SQLField("Abbuono") = Doc.Abbuono
            ' ID 0 means a new document: the row is inserted and the new key is read back into
            ' Doc.ID, so a second save of the same object updates instead of inserting again, and
            ' the lines below get the right IDDoc.
            If Doc.ID = 0 Then
                Dbase.SQLAddrecord(articoliSql)
                Doc.ID = Dbase.LastID(articoliSql)
            Else
                ' When updating an existing header fails, the method stops here with a False
                ' outcome, before any line is deleted or written.
                If Not Dbase.SQLUpdateEsito(articoliSql, "ID = " & Doc.ID) Then
                    _EsitoSalvataggio = False
                    Exit Sub
                End If
            End If

            'cancello i vecchi articoli
            If Not ArtidocsTmp Is Nothing Then
                ' Old lines (ArtidocsTmp) are compared with current lines on both ID and
                ' Integrativo; an old line with no match is deleted by ID. Example: old IDs 5 and
                ' 7, current 5 and a new line with ID 0 gives a delete of 7 only. del is set back
                ' to True after each match so the next old line starts unmatched.
                Dim del As Boolean = True
                For a As Int16 = 0 To ArtidocsTmp.Length - 1
                    For c As Int16 = 0 To Artidocs.Length - 1
                        If ArtidocsTmp(a).ID = Artidocs(c).ID And ArtidocsTmp(a).Integrativo = Artidocs(c).Integrativo Then
                            del = False
                            Exit For
                        End If
                    Next
                    If del Then
                        Dbase.SQLDelRecord(articoliSql & "_Articoli", "ID = " & ArtidocsTmp(a).ID)
                    Else
                        del = True
                    End If
                Next
            End If
            Dim Ass As Integer = 1
            For d As Int16 = 0 To Artidocs.Length - 1
                ' Descriptions longer than 190 characters are cut to their first 189, and the cut
                ' text is kept on the line in Artidocs as well as stored.
                Dim z As Integer = d
                'inserisco articolo
                If Not Artidocs(d).Articolo Is Nothing Then
                    ' IDArt is staged only when the line has an article object; free-text lines go
                    ' without it.
                    Generale.Dbase.SQLField("IDArt") = Artidocs(z).Articolo.ID
                End If
                Dbase.SQLField("Codice") = Artidocs(z).Codice
                If Artidocs(z).Descrizione.Length > 190 Then
                    Artidocs(z).Descrizione = Artidocs(z).Descrizione.Substring(0, 189)
                End If
                Dbase.SQLField("Descrizione") = Artidocs(z).Descrizione
                Dbase.SQLField(prz) = Artidocs(z).Prezzo
                If Not Artidocs(z).Articolo Is Nothing Then
                    If Artidocs(z).Articolo.ID <> 0 And Doc.Modalita = TypeDocModalita.Acquisto Then
                        ' In purchase mode, each line tied to a real article also writes its price
                        ' to Articolo.PrzAcquistoNoDoc. The price is turned into text and commas
                        ' become dots so the SQL literal reads as a number, e.g. 12,5 becomes
                        ' 12.5.
                        Generale.Dbase.EseguiComando("update Articolo set PrzAcquistoNoDoc = " & Replace(Artidocs(z).Prezzo, ",", ".") & " where ID = " & Artidocs(z).Articolo.ID)
                    End If
                End If
                ' The header ID used here is the one set above, which for a new document is the
                ' key just read back by LastID.
                Dbase.SQLField("IDDoc") = Doc.ID
                ' Credit note quantities are negated on the line held in Artidocs, so callers
                ' reading ArticoliDocs afterwards see the negative value; a line already negative
                ' stays so.
                If Doc.TipoDoc = TypeDocumento.NotaAccredito And Artidocs(z).Quantita > 0 Then
                    Artidocs(z).Quantita = Artidocs(z).Quantita * -1
                End If
                Dbase.SQLField("Quantita") = Artidocs(z).Quantita
                Dbase.SQLField("Confezione") = Artidocs(z).Confezione
                Dbase.SQLField("Sconto_Articolo1") = Artidocs(z).sconti.sconto1
                Dbase.SQLField("Sconto_Articolo2") = Artidocs(z).sconti.sconto2
                Dbase.SQLField("Sconto_Articolo3") = Artidocs(z).sconti.sconto3
                Dbase.SQLField("Sconto_Articolo4") = Artidocs(z).sconti.sconto4
                Dbase.SQLField("Sconto_Articolo5") = Artidocs(z).sconti.sconto5
                Dbase.SQLField("Integrativo") = Artidocs(z).Integrativo
                Dbase.SQLField("PzConf") = Artidocs(z).PzConf
                Dbase.SQLField("PzColli") = Artidocs(z).PzColli
                Dbase.SQLField("IDMagazzino") = Artidocs(z).IDMagazzino
                Dbase.SQLField("TipoCaricoPezzi") = Artidocs(z).TipoCaricoPezzi
                Dbase.SQLField("IDIvaAcquisto") = Artidocs(z).IvaAcquisto.ID
                Dbase.SQLField("IDIvaVendita") = Artidocs(z).IvaVendita.ID
                Dbase.SQLField("IDServizio") = Artidocs(z).IDServizio

                Dbase.SQLField("movimentato") = Artidocs(z).Movimentato
                ' Expiry and warranty dates are staged only when valid, like the header dates, so
                ' empty dates are not written.
                If Funzioni.DataValida(Artidocs(z).Scadenza.Date) Then
                    Dbase.SQLField("Scadenza") = Artidocs(z).Scadenza
                End If
                If Funzioni.DataValida(Artidocs(z).Garanzia.Date) Then
                    Dbase.SQLField("GaranziaData") = Artidocs(z).Garanzia

                End If

                ' New lines (ID 0) are inserted and take their new key from LastID, so the next
                ' save updates them and the delete pass above can match them; existing lines are
                ' updated by ID.
                If Artidocs(z).ID = 0 Then
                    Dbase.SQLAddrecord(articoliSql & "_Articoli")

                    Artidocs(z).ID = Dbase.LastID(articoliSql & "_Articoli")

                Else
                    Generale.Dbase.SQLUpdateRecord(articoliSql & "_Articoli", "ID = " & Artidocs(z).ID)
                End If
                ' A line that came from a converted document gets its link row in the _Convertiti
                ' table rewritten with the line's current ID; a failed update only shows a warning
                ' and the loop goes on with the next line.
                If Artidocs(z).IDConvertito <> 0 Then
                    Generale.Dbase.SQLField("IDDoc") = Artidocs(z).IDConvertito
                    Generale.Dbase.SQLField("IDDocArts") = Artidocs(z).ID
                    If Not Generale.Dbase.SQLUpdateEsito(articoliSql & "_Convertiti", "IDDoc = " & Artidocs(z).IDConvertito & " and IDDocArts = " & Artidocs(z).ID) Then
                        MsgBox("Articolo non convertito!", vbExclamation)
                    End If
                End If


            Next
            ' Success is recorded only after every line has been written, and the local
            ' OrdTemp.tmp file under Generale.DatiLocal is then removed.
            _EsitoSalvataggio = True
            If IO.File.Exists(Generale.DatiLocal & "OrdTemp.tmp") Then IO.File.Delete(Generale.DatiLocal & "OrdTemp.tmp")
        Catch ex As Exception
            ' Any exception is shown to the user and turns the outcome to False; nothing is
            ' rethrown, so callers learn of the failure only through SaveEsito.
            MsgBox(ex.Message, vbCritical)
            _EsitoSalvataggio = False
        End Try
    End Sub

    ''' <summary>
    ''' Runs save and returns its recorded outcome: True after a full save, False after a failed
    ''' header update or an exception.
    ''' </summary>
    Public Function SaveEsito() As Boolean
        save()
        Return _EsitoSalvataggio
    End Function

    ''' <summary>
    ''' Returns 0 instead of failing when no line array is set, so it can bound loops over
    ''' ArticoloDoc.
    ''' </summary>
    Public Function CountArts() As Integer
        If Artidocs Is Nothing Then
            Return 0
        Else
            Return Artidocs.Length
        End If
    End Function

    ''' <summary>
    ''' An index past the end yields an empty line structure instead of an exception; Artidocs must
    ''' be set, so check CountArts first.
    ''' </summary>
    Public Function ArticoloDoc(ByVal Index As Int16) As StructArtDocumento
        If Index > Artidocs.Length - 1 Then
            Return New StructArtDocumento
        Else
            Return Artidocs(Index)
        End If
    End Function

    ''' <summary>
    ''' Counts the loaded document list, with 0 when none is loaded.
    ''' </summary>
    Public Function CountDocs() As Integer
        If Docs Is Nothing Then
            Return 0
        Else
            Return Docs.Length
        End If
    End Function

    ''' <summary>
    ''' Same pattern as ArticoloDoc: an index past the end gives an empty document structure.
    ''' </summary>
    Public Function ItemDoc(ByVal index As Int16) As StDocumento
        If index > Docs.Length - 1 Then
            Return New StDocumento
        Else
            Return Docs(index)
        End If
    End Function

    ''' <summary>
    ''' Finds the document number from the highest number for the current year: from 1 January of
    ''' today's year, for the given document type, and for the supplier when one is set.
    ''' </summary>
    Private Function NumeroDoc() As StrNumDoc
        Dim dt As New DataTable 'ritorno i dati cercati
        Dim qg As QueryGest

        ' Without a supplier (ID 0), the Doc_Num_NoForn query is used, with the table name as its
        ' first parameter instead of a supplier ID.
        If Doc.fornitore.ID = 0 Then
            qg = New QueryGest("Doc_Num_NoForn")
            qg(0).Valore = _tabella
            qg(1).Valore = "01/01/" & Date.Today.Year
            qg(2).Valore = IDTipoDoc(Doc.TipoDoc)
            dt = qg.Dtable
        Else
            Select Case Doc.Modalita
                Case TypeDocModalita.Acquisto
                    ' Purchase mode first clears any cached table of that name in the shared
                    ' DataSet before running the query.
                    If Generale.Dbase.myDataSet.Tables("Doc_Num_" & _tabella) IsNot Nothing Then
                        Generale.Dbase.myDataSet.Tables("Doc_Num_" & _tabella).Clear()
                    End If
                    qg = New QueryGest("Doc_Num_" & _tabella)
                    qg(0).Valore = Doc.fornitore.ID
                    qg(1).Valore = "01/01/" & Date.Today.Year
                    qg(2).Valore = IDTipoDoc(Doc.TipoDoc)
                    dt = qg.Dtable
                Case TypeDocModalita.Vendita
                    qg = New QueryGest("Doc_Num_" & _tabella)
                    qg(0).Valore = Doc.fornitore.ID
                    qg(1).Valore = "01/01/" & Date.Today.Year
                    qg(2).Valore = IDTipoDoc(Doc.TipoDoc)
                    dt = qg.Dtable
            End Select
        End If
        Dim num As New StrNumDoc

        ' A new document gets NumMax + 1, while a saved one keeps NumMax; e.g. NumMax 41 gives 42
        ' for a new document. With several rows, the last row's values win, letter included.
        If dt.Rows.Count > 0 Then
            For Each d As DataRow In dt.Rows
                If Doc.ID = 0 Then
                    num.Numero = CInt(d("NumMax")) + 1
                Else
                    num.Numero = d("NumMax")
                End If
                num.Lettera = d("LettDoc").ToString.Trim
            Next
        Else
            ' With no previous document in the year, numbering starts at 1 with no letter.
            num.Numero = 1
            num.Lettera = ""
        End If
        Return num
    End Function

    ''' <summary>
    ''' Deletes by ID from the "Doc_" &amp; _tabella table only, and reports False instead of
    ''' throwing when the delete raises an exception.
    ''' </summary>
    Public Function DeleteDoc(ByVal IDDoc As Integer) As Boolean
        Try
            Generale.Dbase.SQLDelRecord("Doc_" & _tabella, "ID = " & IDDoc)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Gives direct access to the line array, so after a credit-note save the callers see the
    ''' negated quantities and the new IDs.
    ''' </summary>
    Public Property ArticoliDocs() As StructArtDocumento()
        Get
            Return Artidocs
        End Get
        Set(value As StructArtDocumento())
            Artidocs = value
        End Set
    End Property

    Public Property DataInizio As Date
        Get
            Return _DataInizio
        End Get
        Set(value As Date)
            _DataInizio = value
        End Set
    End Property

    Public Property DataFine As Date
        Get
            Return _DataFine
        End Get
        Set(value As Date)
            _DataFine = value
        End Set
    End Property


    Public Property modalita() As TypeDocModalita
        Get
            Return Doc.Modalita
        End Get
        Set(ByVal s As TypeDocModalita)
            Doc.Modalita = s
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return Doc.ID
        End Get
        Set(ByVal s As Integer)
            Doc.ID = s
        End Set
    End Property

    Public Property Fornitore() As ClsIntestatario.StrIntestatario
        Get
            Return Doc.fornitore
        End Get
        Set(ByVal s As ClsIntestatario.StrIntestatario)
            Doc.fornitore = s
        End Set
    End Property

    ''' <summary>
    ''' A number of 0 counts as not yet assigned: the first read runs NumeroDoc and stores the
    ''' result in Doc, so later reads return it without querying again.
    ''' </summary>
    Public Property Num() As StrNumDoc
        Get
            If Doc.Num.Numero = 0 Then
                Doc.Num = NumeroDoc()
            End If
            Return Doc.Num
        End Get
        Set(ByVal s As StrNumDoc)
            Doc.Num = s
        End Set
    End Property

    Public Property data() As Date
        Get
            Return Doc.data
        End Get
        Set(ByVal value As Date)
            Doc.data = value
        End Set
    End Property

    Public Property tipodoc() As TypeDocumento
        Get
            Return Doc.TipoDoc
        End Get
        Set(ByVal s As TypeDocumento)
            Doc.TipoDoc = s
        End Set
    End Property

    Public Property Accompagnatoria() As Boolean
        Get
            Return Doc.accompagnatoria
        End Get
        Set(ByVal value As Boolean)
            Doc.accompagnatoria = value
        End Set
    End Property

    Public Property Immediata() As Boolean
        Get
            Return Doc.Immediata
        End Get
        Set(ByVal value As Boolean)
            Doc.Immediata = value
        End Set
    End Property

    Public Property Differita() As Boolean
        Get
            Return Doc.Differita
        End Get
        Set(ByVal value As Boolean)
            Doc.Differita = value
        End Set
    End Property

    Public Property NotadiCredito() As Boolean
        Get
            Return Doc.NotaCredito
        End Get
        Set(ByVal value As Boolean)
            Doc.NotaCredito = value
        End Set
    End Property

    Public Property Pagato() As Date
        Get
            Return Doc.pagato
        End Get
        Set(ByVal value As Date)
            Doc.pagato = value
        End Set
    End Property

    Public Property Evaso() As Date
        Get
            Return Doc.Evaso
        End Get
        Set(ByVal value As Date)
            Doc.Evaso = value
        End Set
    End Property

    Public Property spedito() As Date
        Get
            Return Doc.Spedito
        End Get
        Set(ByVal value As Date)
            Doc.Spedito = value
        End Set
    End Property

    Public Property Caricato() As Date
        Get
            Return Doc.caricato
        End Get
        Set(ByVal value As Date)
            Doc.caricato = value
        End Set
    End Property

    Public Property Convertito() As Boolean
        Get
            Return Doc.Convertito
        End Get
        Set(ByVal value As Boolean)
            Doc.Convertito = value
        End Set
    End Property

    Public Property IDConvertito() As Integer
        Get
            Return Doc.IDConvertito
        End Get
        Set(ByVal value As Integer)
            Doc.IDConvertito = value
        End Set
    End Property

    Public Property Sconto() As Structsconto
        Get
            Return Doc.sconti
        End Get
        Set(ByVal s As Structsconto)
            Doc.sconti = s
        End Set
    End Property

    Public Property Protocollo() As String
        Get
            Return Doc.Protocollo
        End Get
        Set(ByVal s As String)
            Doc.Protocollo = s
        End Set
    End Property

    Public Property IDMagazzino() As Integer
        Get
            Return Doc.IDMagazzino
        End Get
        Set(ByVal s As Integer)
            Doc.IDMagazzino = s
        End Set
    End Property

    Public Property IDAgente() As Integer
        Get
            Return Doc.IDAgente
        End Get
        Set(ByVal s As Integer)
            Doc.IDAgente = s
        End Set
    End Property

    Public Property IDCausale() As Integer
        Get
            Return Doc.IDCausale
        End Get
        Set(ByVal s As Integer)
            Doc.IDCausale = s
        End Set
    End Property

    Public Property Imponibile As Double
        Get
            Return Doc.Imponibile
        End Get
        Set(ByVal s As Double)
            Doc.Imponibile = s
        End Set
    End Property

    Public Property Imposta As Double
        Get
            Return Doc.Imposta
        End Get
        Set(ByVal value As Double)
            Doc.Imposta = value
        End Set
    End Property

    Public Property Totale As Double
        Get
            Return Doc.Totale
        End Get
        Set(ByVal value As Double)
            Doc.Totale = value
        End Set
    End Property

    Public Property abbuono As Double
        Get
            Return Doc.Abbuono
        End Get
        Set(ByVal value As Double)
            Doc.Abbuono = value
        End Set
    End Property

    Public Property Documento As StDocumento
        Get
            Return Doc
        End Get
        Set(ByVal value As StDocumento)
            Doc = value
        End Set
    End Property

    ''' <summary>
    ''' Turns a document type into the number stored in IDTipoDoc and used in the numbering queries;
    ''' unknown types fall back to 0, the same as Preventivo.
    ''' </summary>
    Private Function IDTipoDoc(ByVal tipoDoc As TypeDocumento) As Integer
        Select Case tipoDoc
            Case TypeDocumento.Preventivo
                Return 0
            Case TypeDocumento.Fattura
                Return 1
            Case TypeDocumento.Ordine
                Return 2
            Case TypeDocumento.DDT
                Return 3
            Case TypeDocumento.Ricevuta
                Return 4
            Case TypeDocumento.NotaAccredito
                Return 5
            Case TypeDocumento.Buono
                Return 6
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Reverse of IDTipoDoc for 0 to 6, e.g. 5 gives NotaAccredito; any other number gives
    ''' Preventivo.
    ''' </summary>
    Public Function TipoDocFromID(ByVal ID As Int16) As TypeDocumento
        Select Case ID
            Case 0
                Return TypeDocumento.Preventivo
            Case 1
                Return TypeDocumento.Fattura
            Case 2
                Return TypeDocumento.Ordine
            Case 3
                Return TypeDocumento.DDT
            Case 4
                Return TypeDocumento.Ricevuta
            Case 5
                Return TypeDocumento.NotaAccredito
            Case 6
                Return TypeDocumento.Buono
            Case Else
                Return TypeDocumento.Preventivo
        End Select
    End Function

    ''' <summary>
    ''' Looks up a counterpart by ID through the shared fornis object.
    ''' </summary>
    Public Function Fornitore_Return(ByVal IDFornitore As Integer) As ClsIntestatario.StrIntestatario
        Return fornis.ReturnFornitore(IDFornitore)
    End Function

    Partial Public Class ClsOrdArticoli
        ''' <summary>
        ''' Filled by CaricaArticoli with one entry per row of the order query; _Count holds how
        ''' many entries were loaded.
        ''' </summary>
        Private _OrdArticoli() As StrOrdArticolo
        Private _Count As Integer = 0
        ''' <summary>
        ''' Consumption start date, by default midnight seven days before the object is created,
        ''' unless the two-argument constructor supplies one.
        ''' </summary>
        Private _dataConsumo As Date = DateTime.Now.AddDays(-7).Date
        Private _IDCatego As Integer = 0

        Public Sub New(ByVal IDCatego As Integer, ByVal dataConsumo As Date)
            _IDCatego = IDCatego
            _dataConsumo = dataConsumo
        End Sub

        Public Sub New()
            'creato solo per l'ordinamento degli articoli nella lista
        End Sub

        Public Sub sort()
            ' Sorts the loaded lines in place with the SortArrayDescrizione comparer.
            Array.Sort(_OrdArticoli, New SortArrayDescrizione)
        End Sub

        ''' <summary>
        ''' Loads every line of the given order from the Ordini_Open query into _OrdArticoli,
        ''' replacing any lines already loaded.
        ''' </summary>
        Public Sub CaricaArticoli(ByVal IDOrdine As Integer)
            Dim dt As DataTable
            Dim qg As New QueryGest("Ordini_Open")

            qg(0).Valore = IDOrdine

            dt = qg.Dtable
            ' The array is sized to the row count first; an empty result gives an empty array and
            ' _Count 0.
            ReDim _OrdArticoli(dt.Rows.Count - 1)
            Dim dg As New RoutForm.ClsGestTabacos

            Dim Scorta As New StrScorta
            Dim OA As New StrOrdArticolo
            Dim i As Int16 = 0


            For Each d As DataRow In dt.Rows
                OA.ID = d("IDArt")
                OA.Codice = d("Codice").ToString.Trim
                OA.Descrizione = d("Descrizione").ToString.Trim
                ' Missing quantities count as 0 and missing pack sizes as 1; consumption always
                ' starts at 0 here.
                If d("quantita") Is DBNull.Value Then OA.Quantita = 0 Else OA.Quantita = d("quantita")
                OA.Prezzo = d("Prezzo")
                If d("Confezione") Is DBNull.Value Then OA.Confezione = 1 Else OA.Confezione = d("Confezione")
                OA.IDIvaAcquisto = d("IDIvaAcquisto")
                OA.Integrativo = d("Integrativo")
                OA.Rapporto = d("Rapporto")
                OA.Consumi = 0
                OA.Ordine = d("Ordine")

                ' Every reorder and stock setting defaults to 0 through NullNum when the column is
                ' null, so rows with no stock settings still load.
                Scorta.CSettimanale = Funzioni.NullNum(d("CSettimanale"), 0)
                Scorta.BSettimanale = Funzioni.NullNum(d("BiSettimanale"), 0)
                Scorta.Mensile = Funzioni.NullNum(d("Mensile"), 0)
                Scorta.Bimestrale = Funzioni.NullNum(d("Bimestrale"), 0)
                Scorta.Trimestrale = Funzioni.NullNum(d("Trimestrale"), 0)
                Scorta.Quadrimestrale = Funzioni.NullNum(d("Quadrimestrale"), 0)
                Scorta.Annuale = Funzioni.NullNum(d("Annuale"), 0)
                Scorta.Giorni = Funzioni.NullNum(d("Giorni"), 0)
                Scorta.RiordConsumo = Funzioni.NullNum(d("RiordConsumo"), 0)
                Scorta.RiordConsSM = Funzioni.NullNum(d("RiordConsSM"), 0)
                Scorta.Riordmax = Funzioni.NullNum(d("Riordmax"), 0)
                Scorta.RiordNone = Funzioni.NullNum(d("RiordNone"), 0)
                Scorta.RMaxScortaMin = Funzioni.NullNum(d("RiordScortaMinima"), 0)
                Scorta.RMaxScortaMax = Funzioni.NullNum(d("RiordScortaMax"), 0)
                Scorta.ScortaMinima = Funzioni.NullNum(d("ScortaMinima"), 0)

                OA.Scorta = Scorta

                _OrdArticoli(i) = OA
                i += 1
            Next

            ' _Count equals the number of rows read, which matches the array length.
            _Count = i
        End Sub
    End Class

End Class
