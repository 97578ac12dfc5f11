' Declares the value types shared by the document classes and the transport-details class
' ClsTrasporto, which holds one StrTrasporto in _Trasporto. Loading first fills three ID-to-text
' lookup arrays (carriers, appearance of goods, port terms) from .csb files under AppLocal, then
' reads the document's transport row and turns each stored ID into its text by scanning those
' arrays. Loading needs _Trasporto.IDDOC and _tabella set beforehand. Save stages the fields and
' either inserts a row into the table "Doc_Trasporto_" plus _tabella, reading back the new ID, or
' updates the existing row by ID.
Imports Talnevel.GestForm
Imports Talnevel.Docs

Partial Public Class ClsDocumenti

    Public Structure StDocumento
        Dim ID As Integer
        Dim fornitore As ClsIntestatario.StrIntestatario
        Dim Num As StrNumDoc
        Dim [data] As Date
        Dim TipoDoc As TypeDocumento
        Dim Modalita As TypeDocModalita
        Dim accompagnatoria, Immediata, Differita As Boolean
        Dim pagato As Date
        Dim NotaCredito As Boolean
        Dim Evaso, Spedito, caricato As Date
        Dim Convertito As Boolean
        Dim IDConvertito As Integer 'Usata per i preventivi e i buoni
        Dim sconti As Structsconto
        Dim Protocollo As String
        Dim IDMagazzino, IDAgente As Integer

        Dim IDCausale As Integer
        Dim Causale As String
        Dim Imponibile, Imposta As Double
        Dim Totale As Double
        Dim Abbuono As Double
    End Structure

    Partial Public Class ClsTrasporto
        ''' <summary>
        ''' Only the ID fields for carrier, appearance and port are written by Save; Vettore,
        ''' aspetto and Porto are filled from the lookup arrays during loading.
        ''' </summary>
        Public Structure StrTrasporto
            Dim ID, IDDOC As Integer
            Dim TipoVettore As Short
            Dim IDVettore As Integer
            Dim Vettore As String
            Dim IDAspetto As Integer
            Dim aspetto As String
            Dim IDPorto As Integer
            Dim Porto As String
            Dim NumColli As Short
            Dim peso As Double
            Dim dataTrasporto As Date
            Dim ora As Short
            Dim minuti As Short
            Dim recapiti As String
            Dim IDDestinazione As Integer
            Dim Annotazioni As String
        End Structure
        Private Structure StrVal
            Dim ID As Integer
            Dim Valore As String
        End Structure

        ''' <summary>
        ''' Reloads the lookup arrays first, so the Return functions below always search current
        ''' file contents. Each returned row overwrites _Trasporto field by field, so with several
        ''' rows the last one wins. With no rows, _Trasporto keeps whatever it held before.
        ''' </summary>
        Private Sub carica_Trasporto()
            Dim i As Object
            AccessoriCsb()
            Dim Q As New QueryGest("Doc_Trasporto")
            Q.Item(0).Valore = _tabella
            Q.Item(1).Valore = _Trasporto.IDDOC
            For Each i In Q.Dtable.Rows
                _Trasporto.ID = i("ID")
                _Trasporto.TipoVettore = i("TipoVettore")
                _Trasporto.IDVettore = i("IDVettore")
                ' An ID missing from the lookup leaves the text as Nothing rather than raising an
                ' error.
                _Trasporto.Vettore = ReturnVettore(_Trasporto.IDVettore)
                _Trasporto.IDAspetto = i("IDAspetto")
                _Trasporto.aspetto = ReturnAspettoBeni(_Trasporto.IDAspetto)
                _Trasporto.IDPorto = i("IDPorto")
                _Trasporto.Porto = ReturnPorto(_Trasporto.IDPorto)
                _Trasporto.NumColli = i("NumColli")
                _Trasporto.peso = i("Peso")
                _Trasporto.dataTrasporto = i("dataTrasporto")

                ' ora is read as a Date and only its hour and minute are kept. If the column
                ' cannot convert, for example a database null, the exception is swallowed and ora
                ' and minuti keep their previous values.
                Try
                    Dim ValTime As Date = i("ora")
                    _Trasporto.ora = ValTime.Hour
                    _Trasporto.minuti = ValTime.Minute
                Catch ex As Exception

                End Try

                ' ToString turns a database null into an empty string before Trim, so null
                ' recapiti or Annotazioni load as "".
                _Trasporto.recapiti = i("recapiti").ToString.Trim
                _Trasporto.IDDestinazione = i("IDDestinazione")
                _Trasporto.Annotazioni = i("Annotazioni").ToString.Trim
            Next

        End Sub

        ''' <summary>
        ''' StrTrasporto is a structure, so Get hands out a copy. Changing a field of that copy does
        ''' not touch _Trasporto until the whole value is assigned back through Set.
        ''' </summary>
        Public Property Item() As StrTrasporto
            Get
                Return _Trasporto
            End Get
            Set(ByVal value As StrTrasporto)
                _Trasporto = value
            End Set
        End Property

        Public Sub Save()
            ' A row without a document ID could not be linked to a document, so nothing is staged
            ' or written.
            If _Trasporto.IDDOC = 0 Then Exit Sub
            ' Each SQLField assignment stages one column; the staged fields are written together by
            ' the add or update below.
            Generale.Dbase.SQLField("IDDoc") = _Trasporto.IDDOC
            Generale.Dbase.SQLField("TipoVettore") = _Trasporto.TipoVettore
            Generale.Dbase.SQLField("IDVettore") = _Trasporto.IDVettore
            Generale.Dbase.SQLField("IDAspetto") = _Trasporto.IDAspetto
            Generale.Dbase.SQLField("IDPorto") = _Trasporto.IDPorto
            Generale.Dbase.SQLField("NumColli") = _Trasporto.NumColli
            Generale.Dbase.SQLField("Peso") = _Trasporto.peso
            Generale.Dbase.SQLField("dataTrasporto") = _Trasporto.dataTrasporto
            ' The time is stored as unpadded "hour:minute" text, e.g. ora 9 and minuti 5 give
            ' "9:5". On loading, that column is read back as a Date.
            Generale.Dbase.SQLField("ora") = _Trasporto.ora & ":" & _Trasporto.minuti
            Generale.Dbase.SQLField("recapiti") = _Trasporto.recapiti
            Generale.Dbase.SQLField("IDDestinazione") = _Trasporto.IDDestinazione
            ' Only the first 30 characters of the notes are written. A shorter string is kept
            ' whole, so what is saved can differ from what is held in memory.
            Generale.Dbase.SQLField("Annotazioni") = Microsoft.VisualBasic.Left(_Trasporto.Annotazioni, 30)
            ' ID 0 marks a transport row not yet in the database, so the staged fields are added
            ' as a new row.
            If _Trasporto.ID = 0 Then
                Generale.Dbase.SQLAddrecord("Doc_Trasporto_" & _tabella)
                ' Read back the ID of the row just added so a later save updates it.
                _Trasporto.ID = Generale.Dbase.LastID("Doc_Trasporto_" & _tabella)
            Else
                ' The filter is built by concatenation, e.g. ID 42 gives "ID =42", so only the row
                ' already saved for this transport is changed.
                Generale.Dbase.SQLUpdateRecord("Doc_Trasporto_" & _tabella, "ID =" & _Trasporto.ID)
            End If
        End Sub

        ''' <summary>
        ''' Linear scan of _porto. On duplicate IDs the first entry wins, and an unknown ID returns
        ''' Nothing. The two functions below follow the same rules over _Vettori and _AspettoBeni.
        ''' </summary>
        Private Function ReturnPorto(ByVal IDPorto As Integer) As String
            Dim i As Short
            For i = 0 To _porto.Length - 1
                If _porto(i).ID = IDPorto Then
                    Return _porto(i).Valore
                End If
            Next
            Return Nothing
        End Function

        Private Function ReturnVettore(ByVal IDVettore As Integer) As String
            Dim i As Short
            For i = 0 To _Vettori.Length - 1
                If _Vettori(i).ID = IDVettore Then
                    Return _Vettori(i).Valore
                End If
            Next
            Return Nothing
        End Function

        Private Function ReturnAspettoBeni(ByVal IDAspetto As Integer) As String
            Dim i As Short
            For i = 0 To _AspettoBeni.Length - 1
                If _AspettoBeni(i).ID = IDAspetto Then
                    Return _AspettoBeni(i).Valore
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Rebuilds all three arrays on every call. In each file, column 0 is the ID and column 1
        ''' the text. The carrier file uses FileText's default delimiters, while the other two set
        ''' "&lt;" and "&gt;" as opening and closing characters. A file with zero rows gives
        ''' ReDim(-1), an empty array, so every lookup against it returns Nothing.
        ''' </summary>
        Private Sub AccessoriCsb()
            Dim LoadCsv As New FileText(AppLocal & "\documenti\vettori.csb")
            LoadCsv.Open()
            ReDim _Vettori(LoadCsv.numeroRighe - 1)
            Dim i As Short
            For i = 0 To LoadCsv.numeroRighe - 1
                _Vettori(i).Valore = LoadCsv.Riga(i, 1)
                _Vettori(i).ID = LoadCsv.Riga(i, 0)
            Next

            ' The same LoadCsv variable is reused for a new FileText, so the delimiter settings
            ' are applied afresh before Open.
            LoadCsv = New FileText(AppLocal & "\documenti\AspettoBeni.csb")
            LoadCsv.CharOpen = "<"
            LoadCsv.CharClose = ">"
            LoadCsv.Open()
            ReDim _AspettoBeni(LoadCsv.numeroRighe - 1)
            For i = 0 To LoadCsv.numeroRighe - 1
                _AspettoBeni(i).Valore = LoadCsv.Riga(i, 1)
                _AspettoBeni(i).ID = LoadCsv.Riga(i, 0)
            Next

            LoadCsv = New FileText(AppLocal & "\documenti\Porto.csb")
            LoadCsv.CharOpen = "<"
            LoadCsv.CharClose = ">"
            LoadCsv.Open()
            ReDim _porto(LoadCsv.numeroRighe - 1)
            For i = 0 To LoadCsv.numeroRighe - 1
                _porto(i).Valore = LoadCsv.Riga(i, 1)
                _porto(i).ID = LoadCsv.Riga(i, 0)
            Next
        End Sub
    End Class

    Public Structure StrIva
        Dim Iva As Double
        Dim ID As Integer
    End Structure

    Public Structure StrNumDoc
        Dim Numero As Integer
        Dim Lettera As String
    End Structure

    Public Structure StrRichiamiDoc
        Dim ID, Num As Integer
        Dim Lett As String
        Dim DataDoc As Date
        Dim IDArts() As Integer
        Dim TipoDoc As TypeDocumento
    End Structure

    ''' <summary>
    ''' This StrVal is declared at the ClsDocumenti level and is a separate type from the private
    ''' one nested inside ClsTrasporto.
    ''' </summary>
    Private Structure StrVal
        Dim ID As Integer
        Dim Valore As String
    End Structure

    Public Structure Structsconto
        Dim sconto1 As Double
        Dim sconto2 As Double
        Dim sconto3 As Double
        Dim sconto4 As Double
        Dim sconto5 As Double
    End Structure

    ''' <summary>
    ''' Handlers receive a single integer value.
    ''' </summary>
    Public Delegate Sub LevelLoadEventHandler(ByVal value As Integer)

    ''' <summary>
    ''' MagazzinoRif is an array of per-warehouse quantities, kept alongside the single IDMagazzino.
    ''' </summary>
    Public Structure StructArtDocumento
        Dim ID As Integer
        Dim Articolo As ClsArticolo
        Dim Codice, Descrizione As String
        Dim Prezzo, Importo As Double
        Dim Confezione, Quantita As Double
        Dim Integrativo As Boolean
        Dim sconti As Structsconto
        Dim PzConf, PzColli As Double
        Dim MagazzinoRif() As Magazzini.MagazzinoQuantita
        Dim IDMagazzino As Integer
        Dim TipoCaricoPezzi As Short '0 carico a colli 1 a quantita
        Dim IvaAcquisto As StrIva
        Dim IvaVendita As StrIva
        Dim IDServizio As Integer
        Dim Scadenza, Garanzia As Date
        Dim Movimentato As Boolean
        Dim IDConvertito As Integer
    End Structure

    Public Enum TypeDocumento
        Preventivo
        Ordine
        Buono
        DDT
        Fattura
        Ricevuta
        NotaAccredito
    End Enum

    Public Enum TypeDocModalita
        Acquisto
        Vendita
    End Enum

    ''' <summary>
    ''' Elenco di tutti gli aliquote iva applicati dal documento
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure StrAliquote
        Dim Aliquota, Imposta, Imponibile As Double
    End Structure

    ''' <summary>
    ''' Holds the figures and attachments of a document's totals. Trasporto embeds a copy of the
    ''' transport structure, not a reference to a ClsTrasporto instance.
    ''' </summary>
    Public Structure StrTotValori
        Dim Imponibile As Double
        Dim SpeseImponibili As Double
        Dim ScontoDescrizione As String
        Dim ScontosuDocumento As Double
        Dim Imposta As Double
        Dim Totale As Double
        Dim SpeseEsenti As Double
        Dim Abbuoni As Double
        Dim Acconti As Double
        Dim NettoaPagare As Double  'Rappresenta il totale - i vari acconti
        Dim Spese() As ClsSpeseDocumento.StrSpesaDoc
        Dim SchedaPaga As ClsSchedaPagamenti
        Dim Aliquote() As StrAliquote
        ''' <summary>
        ''' Being a structure, this is a snapshot: later changes made through ClsTrasporto.Item do
        ''' not show up here unless it is assigned again.
        ''' </summary>
        Dim Trasporto As ClsTrasporto.StrTrasporto
        Dim Note As String 'Queste note saranno richiamate all'interno del report
        Dim DescrizioniAccessorie() As String
    End Structure


End Class
