Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Partial Public Class ClsDocumenti

    Private Doc As StDocumento

    ''' <summary>
    ''' Contiene la struttura dell'articolo relativa al documento caricato, le info sulla singola riga od evento
    ''' </summary>
    Private Artidocs() As StructArtDocumento 'Struttura degli articoli del documento

    ''' <summary>
    ''' array di riserve dove vado a memorizzare gli elementi della datatable, e da trasferire dopo nel array contenente l'array completo (Artidocs)
    ''' </summary>
    Private ArtidocsTmp() As StructArtDocumento


    Private Docs() As StDocumento

    Private fornis As ClsIntestatario


    Private DtabDocumenti As DataTable


    Private DtabDocArts As DataTable

#Region "VARIABILI INTERNE"

    ''' <summary>
    ''' DateValue parses with the current culture, and "31/12" is only valid where the day comes
    ''' first.
    ''' </summary>
    Private _DataInizio As Date = DateValue("01/01/" & Annocorrente)
    Private _DataFine As Date = DateValue("31/12/" & Annocorrente)

    Public Event LevelLoad As LevelLoadEventHandler
    Private _ValueCaricamento As Integer = 0

    Private _maga As New Magazzini


    ''' <summary>
    ''' Questa variabile informa se il salvataggio dei dati è andato a buon fine
    ''' </summary>
    Private _EsitoSalvataggio As Boolean = False


    Private _tabella As String

    Private _filtrosql As String = ""

    Private _FiltroCorrente As StrFiltro

    Private _RiportoTotaliArts As StrTotValori


    Private _Causali() As StrVal

    Private DTabIDConvertCaricato As DataTable

#End Region

#Region "CLASSI RIFERITE ALLA CLASSE DOC"

    Public Enum EnumAnniLiquidazione
        Anno
        AnnoPrec
        Calcolo
    End Enum

    Private Structure StPrintConfig

        Dim Categoria As RoutForm.CategoSys

        Dim ListadaStampare As Collections.ArrayList


    End Structure


    Public Enum EnumFiltroSQL
        Nessuno
        IDFornitore
        NumDOC
        IDArticolo
        Protocollo
    End Enum

    Public Structure StrFiltro
        Public FiltroCorrente As EnumFiltroSQL
        Public Valore As Integer
    End Structure

#End Region


#Region "DICHIARAZIONE DELLA CLASSE DOCUMENTI NEI MODI IN CUI SE NE PUO FARE USO (STRUTTURA DEL DOCUMENTO DI CLASSE)"

    ''' <summary>
    ''' Costruzione della classe per creare una classe documento già organizzato nella sua funzionalità
    ''' </summary>
    ''' <param name="IDDocumento">Se mi si segnala il valore 0 allora la classe provvederà prima al caricamento dei dati, al primo caso
    ''' di salvataggio comunicherà al database il nuovo documento da creare</param>
    ''' <param name="Modalita">Segnala se si tratta di un documento d'acquisto o di vendita</param>
    Public Sub New(ByVal IDDocumento As Integer, ByVal Modalita As TypeDocModalita)

        ' ID 0 means a new document. It gets a new number in ImpostazioniGenerali, and any other
        ' ID is loaded from the database.
        Doc.ID = IDDocumento
        Doc.Modalita = Modalita

        Dim TipoIntestatario As ClsIntestatario.EnuTipology
        If Modalita = TypeDocModalita.Acquisto Then
            TipoIntestatario = ClsIntestatario.EnuTipology.Fornitori
        Else
            TipoIntestatario = ClsIntestatario.EnuTipology.Clienti
        End If

        fornis = New ClsIntestatario(TipoIntestatario)

        'carica i fornitori
        caricaFornitori()


        If IDDocumento <> 0 Then
            CaricaDocumento()
        End If


        ImpostazioniGenerali()
    End Sub

    ''' <summary>
    ''' Builds an empty document of the given type. ID is always 0, so ImpostazioniGenerali assigns
    ''' a new number.
    ''' </summary>
    Public Sub New(ByVal TipoDoc As TypeDocumento, ByVal Modalita As TypeDocModalita)

        Doc.Modalita = Modalita
        Doc.TipoDoc = TipoDoc
        Doc.ID = 0

        Dim TipoIntestatario As ClsIntestatario.EnuTipology
        If Modalita = TypeDocModalita.Acquisto Then
            TipoIntestatario = ClsIntestatario.EnuTipology.Fornitori
        Else
            TipoIntestatario = ClsIntestatario.EnuTipology.Clienti
        End If

        fornis = New ClsIntestatario(TipoIntestatario)

        'carica i fornitori
        caricaFornitori()

        ImpostazioniGenerali()


    End Sub

    ''' <summary>
    ''' Sets only the ID, the holder list and the causali. The table name, filter and converted-ID
    ''' table stay unset.
    ''' </summary>
    Public Sub New()

        Doc.ID = 0

        fornis = New ClsIntestatario
        CaricaCausali()

    End Sub

    ''' <summary>
    ''' Must run after Doc.ID and the mode are set, because the table name and the number of a new
    ''' document depend on them.
    ''' </summary>
    Private Sub ImpostazioniGenerali()


        _FiltroCorrente.FiltroCorrente = EnumFiltroSQL.Nessuno

        If modalita = TypeDocModalita.Acquisto Then
            _tabella = "Acquisti"
        Else
            _tabella = "Vendita"
        End If

        If Doc.ID = 0 Then
            Doc.Num = NumeroDoc()
        End If

        'Cancello il dataset creato in memoria
        If Not Generale.Dbase.myDataSet.Tables("IDConvertito_Caricato") Is Nothing Then Generale.Dbase.myDataSet.Tables("IDConvertito_Caricato").Clear()

        'Carico la tabella che mi servirà per curare gli spostamenti
        DTabIDConvertCaricato = Generale.Dbase.DatasetOpen("select IDConvertito, Caricato from Doc_" & _tabella & " where convertito = 1", "IDConvertito_Caricato")

        ' Reads the causali file again on each call.
        CaricaCausali()

    End Sub

    Private Sub caricaFornitori()
        ' Progress starts at 0 and is 25 once the holders are loaded.
        _ValueCaricamento = 0


        'Apre il database
        Generale.Dbase.openDB()

        fornis.Load()

        _ValueCaricamento = 25


    End Sub

#End Region


#Region "FILTRO PER L'ESTRAPOLAZIONE DEI DATI DAL DATABASE"


    Public Property FiltroSQLElencoDocs() As StrFiltro
        Get
            Return _FiltroCorrente
        End Get
        Set(ByVal value As StrFiltro)
            _FiltroCorrente = value
        End Set
    End Property

#End Region


#Region "ELENCO DEI DOCUMENTI COLLEGATI AL CLIENTE O FORNITORE"

    ''' <summary>
    ''' Carica TUTTI i documenti relativi al documento a cui è collegato al database e e dentro ad effettuare una query
    ''' la scelta che si deve adottare è marcata da un set particolare della variabile filtro che da il settaggio alla query
    ''' "_FiltroCorrente.FiltroCorrente = ClsDocumenti.enumFiltroSQL.IDFornitore" è uno degli esempi
    ''' </summary>
    Private Sub ImpostazioniInizialiDoc()


        'Gestione Query da caricare
        'Dichiaro le stringhe che mi saranno utili durante il passaggio ai database della query
        Dim strModalita As String = ""
        Dim strFornitoreCliente As String = ""
        Select Case Doc.Modalita
            Case TypeDocModalita.Acquisto
                strModalita = "Acquisti"
                strFornitoreCliente = "Fornitori"
            Case TypeDocModalita.Vendita
                strModalita = "Vendita"
                strFornitoreCliente = "Clienti"
        End Select



        'Pulisco la tabella relativa agli elementi del DATASET 
        If Not Generale.Dbase.myDataSet.Tables("Docs_ElencoDocumenti_" & Doc.Modalita.ToString & "_" & Doc.TipoDoc.ToString) Is Nothing Then Generale.Dbase.myDataSet.Tables("Docs_ElencoDocumenti_" & Doc.Modalita.ToString & "_" & Doc.TipoDoc.ToString).Clear()

        'Carico il dataset et elenco partendo dalla DBase.myDataSet.Tables("Docs_ElencoDocumenti")
        Dim Query As New QueryGest("Docs_ElencoDocumenti", "Docs_ElencoDocumenti_" & Doc.Modalita.ToString & "_" & Doc.TipoDoc.ToString)


        'Passo i dati nella Query
        Query(0).Valore = strModalita
        Query(1).Valore = strFornitoreCliente
        Query(2).Valore = _DataInizio
        Query(3).Valore = _DataFine
        Query(4).Valore = IDTipoDoc(Doc.TipoDoc)


        'effettua la scelta del tipo di query filtrata e vado a settare la riga relativa al filtro da inserire nel database
        Select Case _FiltroCorrente.FiltroCorrente
            Case EnumFiltroSQL.Nessuno
                Query(5).Valore = ""
                Query(6).Valore = ""
                Query(7).Valore = ""
                Query(8).Valore = ""
            Case EnumFiltroSQL.IDArticolo
                Query(5).Valore = ""
                Query(6).Valore = ""
                Query(7).Valore = ""
                Query(8).Valore = _FiltroCorrente.Valore
            Case EnumFiltroSQL.IDFornitore
                Query(5).Valore = ""
                Query(6).Valore = _FiltroCorrente.Valore
                Query(7).Valore = ""
                Query(8).Valore = ""
            Case EnumFiltroSQL.NumDOC
                Query(5).Valore = _FiltroCorrente.Valore
                Query(6).Valore = ""
                Query(7).Valore = ""
                Query(8).Valore = ""
            Case EnumFiltroSQL.Protocollo
                Query(5).Valore = ""
                Query(6).Valore = ""
                Query(7).Valore = _FiltroCorrente.Valore
                Query(8).Valore = ""
        End Select

        DtabDocumenti = Query.Dtable


        'Segnala il caricamento dei dati
        _ValueCaricamento = 50

        'carico gli articoli dei documenti contestualmente dalla data inizio fine
        Query = New QueryGest("Docs_ElencoArtsDoc", "Docs_ElencoArtsDoc_" & Doc.Modalita.ToString & "_" & Doc.TipoDoc.ToString)


        ' Article rows are loaded by date range only, so the document filter does not narrow them.
        Query(0).Valore = _DataInizio
        Query(1).Valore = _DataFine

        DtabDocArts = Query.Dtable

        ' The database opened in caricaFornitori is closed here, so the load order is constructor,
        ' then CaricaDocs.
        _ValueCaricamento = 100
        'chiude DataBase
        Generale.Dbase.closeDB()


    End Sub

#End Region


#Region "ACCORPAMENTO DEI DATI DELLA CLASSE DOCUMENTO CON L'ELENCO DEI DOCUMENTI"


    ''' <summary>
    ''' Listeners get the progress value (0, 25, 50 or 100) only through LevelLoad. The function
    ''' itself returns no value, so callers always get 0.
    ''' </summary>
    Public Function ReturnLoadvalue() As Integer
        RaiseEvent LevelLoad(_ValueCaricamento)
    End Function

    Public Sub CaricaDocs()

        ImpostazioniInizialiDoc()

        ' With no rows Docs becomes Nothing rather than an empty array, so callers must test for
        ' Nothing.
        If DtabDocumenti.Rows.Count = 0 Then
            Docs = Nothing
            Exit Sub
        End If

        Docs = Nothing
        ' One slot per row, filled in row order by index i.
        ReDim Docs(DtabDocumenti.Rows.Count - 1)

        Dim ModalitaDoc As TypeDocModalita = Doc.Modalita

        Dim TabellaSql As String
        If ModalitaDoc = TypeDocModalita.Acquisto Then
            TabellaSql = "Doc_Acquisti"
        Else
            TabellaSql = "Doc_Vendita"
        End If

        ' i is Short, so more than 32767 rows overflow it.
        Dim i As Short = 0

        Dim Documento As StDocumento

        If DtabDocumenti.Rows.Count = 0 Then
            Exit Sub
        End If

        'Viene popolato l'array con gli attributi di ogni singolo documento
        For Each myrows As DataRow In DtabDocumenti.Rows

            Documento = Nothing
            ' ID, IDFornitore and datadoc are read without NullNum, so a null in these columns
            ' throws.
            Documento.ID = myrows("ID")
            'Assegna i dati all'oggetto struttura

            Documento.fornitore = fornis.ReturnFornitore(CInt(myrows("IDFornitore")))

            'Valori base di uno StrumentoDoc
            Documento.Num.Numero = NullNum(myrows("NumDoc"), 0)
            ' DBNull.ToString gives an empty string, so a missing letter or protocol becomes an
            ' empty string after Trim.
            Documento.Num.Lettera = NullStr(myrows("LettDoc").ToString.Trim)
            Documento.data = myrows("datadoc")

            'Elencare il resto degli elementi della struttura
            Documento.accompagnatoria = NullNum(myrows("accompagnatoria"), 0)
            Documento.Immediata = NullNum(myrows("immediata"), 0)
            Documento.Differita = NullNum(myrows("differita"), 0)
            Documento.NotaCredito = NullNum(myrows("NotadiCredito"), 0)

            'controllo se esiste la data
            If IsDate(myrows("pagato")) Then Documento.pagato = myrows("pagato")

            'controllo se esiste la data
            If IsDate(myrows("Evaso")) Then Documento.Evaso = myrows("Evaso")

            'controllo se esiste la data
            If IsDate(myrows("spedito")) Then Documento.Spedito = myrows("spedito")

            'controllo se esiste la data
            If IsDate(myrows("caricato")) Then
                Documento.caricato = myrows("caricato")
            End If

            Documento.Convertito = NullNum(myrows("convertito"), 0)
            Documento.IDConvertito = NullNum(myrows("IDConvertito"), 0)


            'se il documento non fosse segnato come spostato, eseguo un controllo per vedere se è stato convertito
            'in questo caso carico il documento che è stato caricato e mi prendo la data di carico
            If Not Documento.Convertito And Documento.caricato.Year = 1 Then
                'carico l'ID del documento

                'Carica dalla query creata all'inizio della classe (nel n_New) che mi carica (successivante dai dati trovati dalla ricerca delle date) le date di caricamento dei documenti, e da queste me ne salvo l'ID
                Dim ColID() As DataRow = DTabIDConvertCaricato.Select("IDConvertito = " & Documento.ID)

                'Se Colid contiene una riga del dataset, allora si verifica se è in caricamento ed essendo 1 è stato caricato
                If ColID.Length > 0 Then
                    Dim i2 As Short
                    'una variabile derivata dallo stato attuale di caricato: se il caricato è null, non tengo conto del suddetto caricato
                    Dim IsNexst As Boolean = False
                    ' The scan stops at the first null date. Otherwise the last date read wins,
                    ' unless a year 1 date is met, which clears caricato and ends the scan.
                    For i2 = 0 To ColID.Length - 1
                        'se il caricato è null si interrompe la ricerca,
                        'altrimenti aggiorna la data di caricato
                        If ColID(i2).Item("caricato") Is DBNull.Value Then Exit For
                        Dim d As Date = CDate(ColID(i2).Item("caricato"))
                        'segno che almeno una volta il documento in questione è stato caricato e la data di esso è presente
                        If d.Year = 1 Then
                            'Se la data però è quella di inizio periodo, allora significa che non è in caricamento,
                            'Oppure mette una data di caricamento, che però essendo mini-data significa che è presente,
                            'trovo infatti sempre una data di caricamento nel momento in cui è caricato
                            Documento.caricato = Nothing
                            Exit For
                        End If
                        Documento.caricato = d

                    Next
                End If

            End If


            Documento.Protocollo = NullStr(myrows("protocollo").ToString.Trim)

            Documento.TipoDoc = TipoDocFromID(myrows("IDTipoDoc"))


            Documento.IDMagazzino = NullNum(myrows("IDMagazzino"), 0)
            Documento.IDAgente = NullNum(myrows("IDAgente"), 0)

            Documento.IDCausale = NullNum(myrows("IDCausale"), 0)
            'carica il nome della causale dall'archivio delle causali catalogate per IDCausale indicizzate e per stringa di causale
            Documento.Causale = ReturnCausale(Documento.IDCausale)

            ' Amounts are stored as absolute values, so any sign in the row is dropped here.
            Documento.Imponibile = Math.Abs(NullNum(myrows("Imponibile"), 0))
            Documento.Imposta = Math.Abs(NullNum(myrows("Imposta"), 0))

            'il totale del documento viene preso direttamente dalla query
            Try

                Documento.Totale = Math.Abs(NullNum(myrows("Totale"), 0))
            Catch ex As Exception
                MsgBox("Errore nel totale!", MsgBoxStyle.Information)
                Exit Sub
            End Try

            Documento.Modalita = Doc.Modalita

            Docs(i) = Documento

            i += 1


        Next

    End Sub


    ''' <summary>
    ''' Gets the taxable amount of one document from its article rows, with line and document
    ''' discounts applied. The return type is not declared, so the value comes back as Object.
    ''' </summary>
    Private Function returnImportoDoc(ByVal Documento As StDocumento)


        'carico la query degli articoli nei Documenti
        Dim Query As New QueryGest("Doc_Open_Arts")
        Dim str As String
        Dim Prz As String

        'dichiaro la Mod base del documento da caricare
        Select Case Doc.Modalita


            Case TypeDocModalita.Acquisto
                str = "Doc_Acquisti"
                Prz = "Prezzo"
            Case TypeDocModalita.Vendita
                str = "Doc_Vendita"
                Prz = "Prezzo"
        End Select


        ' The article table name comes from the mode, for example "Doc_Acquisti_Articoli".
        Query(0).Valore = str & "_Articoli"
        Query(1).Valore = Documento.ID


        'dimensiona l'array degli articoli
        Dim Artidocs(Query.Dtable.Rows.Count) As StructArtDocumento


        Dim i2 As Short = 0

        Dim ArtidocsTmp As StructArtDocumento

        'questa è la gestione di caricamento delle righe delle query selezionate
        For Each myRowsArt As DataRow In Query.Dtable.Rows

            ArtidocsTmp.ID = myRowsArt("ID")

            'salvo il mio prezzo articolo
            ArtidocsTmp.Prezzo = myRowsArt(Prz)

            ArtidocsTmp.Quantita = myRowsArt("Quantita")
            ArtidocsTmp.Confezione = myRowsArt("Confezione")

            ArtidocsTmp.Integrativo = myRowsArt("Integrativo")

            ArtidocsTmp.sconti.sconto1 = NullNum(myRowsArt("Sconto_Articolo1"), 0)
            ArtidocsTmp.sconti.sconto2 = NullNum(myRowsArt("Sconto_Articolo2"), 0)
            ArtidocsTmp.sconti.sconto3 = NullNum(myRowsArt("Sconto_Articolo3"), 0)
            ArtidocsTmp.sconti.sconto4 = NullNum(myRowsArt("Sconto_Articolo4"), 0)
            ArtidocsTmp.sconti.sconto5 = NullNum(myRowsArt("Sconto_Articolo5"), 0)


            'scambio i due array di dati
            Artidocs(i2) = ArtidocsTmp

            i2 += 1

        Next

        Dim totale, totImponibile As Double


        'carica i Dati del totale 
        Dim i As Short
        Dim Discreminante As Integer

        'Calcola dei risconti sugli sconti Articolo e Documento del valore dell'articolo
        For i = 0 To Artidocs.Length - 1

            Discreminante = i

            totale = Artidocs(Discreminante).Prezzo * Artidocs(Discreminante).Quantita
            'esegue gli sconti all'articolo prima di sottometter re tutto al totale
            If Artidocs(Discreminante).sconti.sconto1 > 0 Then totale -= totale / 100 * Artidocs(Discreminante).sconti.sconto1
            If Artidocs(Discreminante).sconti.sconto2 > 0 Then totale -= totale / 100 * Artidocs(Discreminante).sconti.sconto2
            If Artidocs(Discreminante).sconti.sconto3 > 0 Then totale -= totale / 100 * Artidocs(Discreminante).sconti.sconto3
            If Artidocs(Discreminante).sconti.sconto4 > 0 Then totale -= totale / 100 * Artidocs(Discreminante).sconti.sconto4
            If Artidocs(Discreminante).sconti.sconto5 > 0 Then totale -= totale / 100 * Artidocs(Discreminante).sconti.sconto5
            totImponibile += totale
            totale = 0

        Next

        'gestione sconto documento
        If Documento.sconti.sconto1 > 0 Then totImponibile -= totImponibile / 100 * Documento.sconti.sconto1
        If Documento.sconti.sconto2 > 0 Then totImponibile -= totImponibile / 100 * Documento.sconti.sconto2
        If Documento.sconti.sconto3 > 0 Then totImponibile -= totImponibile / 100 * Documento.sconti.sconto3
        If Documento.sconti.sconto4 > 0 Then totImponibile -= totImponibile / 100 * Documento.sconti.sconto4
        If Documento.sconti.sconto5 > 0 Then totImponibile -= totImponibile / 100 * Documento.sconti.sconto5

        'ritorna il totale "rivisto" al chiamante della funzione
        Return totImponibile

    End Function

#End Region

#Region " CAUSALI CARICAMENTO "


    Private Sub CaricaCausali()
        Dim causali As New FileText(AppLocal & "\Documenti\Causale.csb")
        Dim i As Short

        With causali
            .CharOpen = "<"c
            .CharClose = ">"c
            .Open()

            ' An empty file gives an empty array, so ReturnCausale then finds no match.
            ReDim _Causali(.numeroRighe - 1)

            For i = 0 To .numeroRighe - 1
                ' Rows are read with "<" and ">" as delimiters: field 0 is the numeric ID and
                ' field 1 is the text.
                _Causali(i).Valore = .Riga(i, 1)
                _Causali(i).ID = .Riga(i, 0)
            Next

        End With

    End Sub

    Private Function ReturnCausale(ByVal IDCausale As Integer) As String
        Dim i As Short

        ' Loads the causali on first use when no constructor has loaded them.
        If _Causali Is Nothing Then Call CaricaCausali()

        For i = 0 To _Causali.Length - 1
            If _Causali(i).ID = IDCausale Then Return _Causali(i).Valore
        Next

        ' An unknown IDCausale, including 0 from a null column, gives Nothing.
        Return Nothing
    End Function

#End Region


End Class
