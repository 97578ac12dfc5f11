''' <summary>
''' Keeps an in-memory, date-sorted list of cash-book movements loaded from the PrimaNota_All query,
''' and writes each insert, update and delete both to the database through Dbase and to that list so
''' the two stay in step. The constructor fills the payment-title list from a text file, then the
''' lookup tables (documents, split lines, accounts, cards, banks, categories, subcategories), and
''' only then the movements, because building each movement reads those tables for its display
''' strings. A transfer is stored as two movements, an outgoing and an incoming leg, joined by a row
''' in PrimaNota_Trasferimenti, and Add and Delete handle both legs together. Splits of a movement
''' into category lines live in PrimaNota_Suddividi; removals are queued by Delete_Suddivisione and
''' carried out on the next Add. Nested classes record a document payment, list one holder's
''' documents with their instalments, and list outstanding documents per holder.
''' </summary>
Public Class ClsPrimaNota
    ''' <summary>
    ''' Cached account rows from PrimaNota_Conti, ordered by Principale then Descrizione; read by
    ''' Conti_Item, Return_conto, the ReturnContoBy lookups and ReturnConto.
    ''' </summary>
    Dim dtConti As DataTable
    ''' <summary>
    ''' Cached card rows, refreshed by CaricaDTableDoc when the Carte or Tutti selector is passed.
    ''' </summary>
    Dim Dtcarte As DataTable
    ''' <summary>
    ''' Cached bank rows, ordered by Principale then Banca.
    ''' </summary>
    Dim DtBanche As DataTable
    ''' <summary>
    ''' Cached category rows, searched by ID in ReturnCategoria.
    ''' </summary>
    Dim DtCatego As DataTable
    ''' <summary>
    ''' Cached subcategory rows; FiltraSottoCategorie(IDCatego) can narrow this table to one
    ''' category, which then also narrows what ReturnSottoCatego can find.
    ''' </summary>
    Dim DtSottoCatego As DataTable

    ''' <summary>
    ''' Movement cache, sorted with SortArray after every load and save; it is Nothing when the last
    ''' load kept no movement, which is why Count catches the error.
    ''' </summary>
    Dim _Operazioni() As _StrItem
    ''' <summary>
    ''' IDs of split lines removed through Delete_Suddivisione; they are deleted from
    ''' PrimaNota_Suddividi only when Add next runs.
    ''' </summary>
    Dim _Suddivisioni_Delete() As Integer
    ''' <summary>
    ''' Payment titles read from TipoPagamento.csb, searched by returnTitolo.
    ''' </summary>
    Dim _Titoli() As StrTitoli
    ''' <summary>
    ''' Purchase documents, searched by ReturnDoc for every movement whose tab is not Entrata.
    ''' </summary>
    Dim DTDocAcquisti As DataTable
    ''' <summary>
    ''' Sales documents, searched by ReturnDoc for movements on the Entrata tab.
    ''' </summary>
    Dim DTDocVendita As DataTable
    ''' <summary>
    ''' All split lines, loaded once and filtered per movement by ReturnSuddivisioni; Add writes
    ''' split lines to the database without touching this table, and only CaricaDTableDoc with Tutti
    ''' or SuddivisioniAll refills it.
    ''' </summary>
    Dim DTSuddivisio As DataTable
    ''' <summary>
    ''' Used only to turn a document-type ID into its name inside ReturnDoc.
    ''' </summary>
    Dim docClass As New ClsDocumenti
    ''' <summary>
    ''' Progress bounds and value that openConto and CaricaDTableDoc copy onto frmP.ProgressBar1.
    ''' </summary>
    Public _progress As StrProgressbar
    ''' <summary>
    ''' Progress window shown for the length of the constructor and updated by openConto and
    ''' CaricaDTableDoc.
    ''' </summary>
    Dim frmP As New FrmProgress
    ''' <summary>
    ''' PrimaNota ID of the outgoing transfer leg, set in the first round of Add and read in the
    ''' second round when the link row is written.
    ''' </summary>
    Dim _IDDa As Integer
    ''' <summary>
    ''' PrimaNota ID of the incoming transfer leg just inserted in the second round of Add.
    ''' </summary>
    Dim _IDA As Integer
    ''' <summary>
    ''' Order matters: titles come first because openConto calls returnTitolo, and the document and
    ''' split tables must be loaded before openAll because each movement built by openConto reads
    ''' them through ReturnDoc and ReturnSuddivisioni.
    ''' </summary>
    Sub New()

        frmP.Show()
        CaricaCausaliPagamento()

        CaricaDTableDoc(EnuRiCarica.Tutti)

        openAll()

        frmP.Close()

    End Sub
    ''' <summary>
    ''' Rebuilds the whole movement cache from the PrimaNota_All query; IDConto 0 keeps every row
    ''' and any other value keeps only that account's rows, the filtering being done here rather
    ''' than in the query. The array starts at the full row count and is trimmed to the kept count
    ''' afterwards, e.g. 40 rows of which 12 match leave a 12-element array. _NewNumber is raised to
    ''' the largest Numero seen, so loading never lowers it.
    ''' </summary>
    Sub openConto(ByVal IDConto As Integer)

        Dim query As New QueryGest("PrimaNota_All")
        ReDim _Operazioni(query.Dtable.Rows.Count - 1)
        Dim i As Int16 = 0
        _progress.Min = 0
        _progress.Max = _Operazioni.Length
        If _progress.Max = 0 Then _progress.Max = 1
        _progress.value = 0
        With frmP.ProgressBar1
            .Minimum = _progress.Min
            .Maximum = _progress.Max
            .Value = _progress.value
        End With
        For Each row As DataRow In query.Dtable.Rows
            ' IDConto 0 is the all-accounts case used by openAll and by the transfer branch of
            ' Delete.
            If IDConto = 0 Or IDConto = row("IDConto") Then
                Dim Item As New _StrItem
                Item.Item.ID = row("ID")
                Item.Item.IDConto = row("IDConto")
                Item.Item.IDContoDa = row("IDContoDa")
                Item.Item.IDContoA = row("IDContoA")
                ' Numero may be null; a null leaves the structure default 0.
                If Not row("Numero") Is DBNull.Value Then Item.Item.numero = row("Numero")
                If IsNumeric(Item.Item.numero) Then
                    If _NewNumber < Item.Item.numero Then _NewNumber = Item.Item.numero
                End If
                Item.Item.Beneficiario = row("Beneficiario").ToString.Trim
                Item.Item.Importo = row("Importo")
                Item.Item.Iva = row("Iva")
                Item.Item.Suddivisione = row("suddivisione")
                ' Split lines are read only when the row's suddivisione flag is set; otherwise
                ' Suddivisioni stays Nothing.
                If Item.Item.Suddivisione Then Item.Item.Suddivisioni = ReturnSuddivisioni(Item.Item.ID)
                If Not row("IDCategoria") Is DBNull.Value Then Item.Item.IDCategoria = row("IDCategoria")
                If Not row("IDSottoCategoria") Is DBNull.Value Then Item.Item.IDSottoCategoria = row("IDSottoCategoria")
                If Not row("IDTitolo") Is DBNull.Value Then Item.Item.IDTitolo = row("IDTitolo")
                Item.Item.DataOperazione = row("DataOperazione")
                Item.Item.DataRegistrazione = row("DataRegistrazione")
                If Not row("DataConsegnaTitolo") Is DBNull.Value Then Item.Item.DataConsegnaTitolo = row("DataConsegnaTitolo")
                Item.Item.IDTipoOperazione = row("IDTipoOperazione")
                Item.Item.Uscita = row("Uscita")
                Item.Item.Entrata = row("Entrata")
                Item.Item.Trasferimento = row("Trasferimento")
                Item.Item.Prelievo = row("Prelievo")
                Item.Item.CartaCredito = row("CartaCredito")
                Item.Item.Bancomat = row("Bancomat")
                Item.Item.Note = row("Note").ToString.Trim

                If Not row("IDBanca") Is DBNull.Value Then Item.Item.IDBanca = row("IDBanca")
                If Not row("IDCarta") Is DBNull.Value Then Item.Item.IDCarta = row("IDCarta")
                If Not row("IDDocumento") Is DBNull.Value Then Item.Item.IDDocumento = row("IDDocumento")

                Item.Item.Controllato = row("Controllato")
                Item.Item.serie = row("SerieTitolo").ToString.Trim


                Item.Banca = row("Banca").ToString.Trim
                If Not row("Carta") Is DBNull.Value Then Item.carta = row("Carta").ToString.Trim
                ' A linked document replaces the category label with the word Documento, whatever
                ' IDCategoria holds.
                Dim IDDoc As Integer = 0
                If Not row("IDDocumento") Is DBNull.Value Then IDDoc = row("IDDocumento")
                If IDDoc > 0 Then
                    Item.Categoria = "Documento"
                Else
                    Item.Categoria = row("Categoria").ToString.Trim
                End If


                Item.Conto = row("Conto").ToString.Trim
                Item.SottoCategoria = row("SottoCategoria").ToString.Trim
                ' The flags are tested in a fixed order and the last true one wins, e.g. a row
                ' with both Uscita and Trasferimento set ends on the Trasferimento tab, and
                ' CartaCredito beats every other flag.
                If Item.Item.Entrata Then Item.Tab = EnuTab.Entrata
                If Item.Item.Uscita Then Item.Tab = EnuTab.Uscita
                If Item.Item.Trasferimento Then Item.Tab = EnuTab.Trasferimento
                If Item.Item.Prelievo Then Item.Tab = EnuTab.Prelievo
                If Item.Item.Bancomat Then Item.Tab = EnuTab.Bancomat
                If Item.Item.CartaCredito Then Item.Tab = EnuTab.Carta

                ' returnTitolo yields Nothing when the ID matches no title, including ID 0 from a
                ' null column.
                Item.Titolo = returnTitolo(Item.Item.IDTitolo)
                ' ReturnDoc picks sales or purchase documents from the Tab chosen just above, so
                ' Tab must be set before this call.
                If Item.Item.IDDocumento <> 0 Then Item.Documento = ReturnDoc(Item.Item.IDDocumento, Item.Tab)


                '------------- Finito
                _Operazioni(i) = Item
                '------------------------
                _progress.value = _progress.Max
                frmP.ProgressBar1.Value = _progress.Max
                i += 1
            End If
        Next

        ' i counts the kept rows; with none kept the cache becomes Nothing rather than an empty
        ' array, a case that Count and the Add property both handle.
        If i <> 0 Then
            ReDim Preserve _Operazioni(i - 1)

            ' Sort order is operation date, then number, then payee, as SortArray defines it.
            Array.Sort(_Operazioni, New SortArray)
        Else
            _Operazioni = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Loads every account's movements; the constructor calls it once, after all lookup tables are
    ''' filled.
    ''' </summary>
    Private Sub openAll()

        openConto(0)


    End Sub
    ''' <summary>
    ''' Looks a movement up by its database ID with a linear scan; an unknown ID returns an empty
    ''' item whose Item.ID is 0. An Integer argument binds to this overload and a Short argument to
    ''' the positional one below, so a caller wanting a position must pass a Short.
    ''' </summary>
    Default ReadOnly Property Item(ByVal IDOperazione As Integer) As _StrItem
        Get
            Dim retItem As New _StrItem
            For I As Int16 = 0 To _Operazioni.Length - 1
                If IDOperazione = _Operazioni(I).Item.ID Then
                    Return _Operazioni(I)

                End If

            Next
            Return retItem
        End Get
    End Property
    ''' <summary>
    ''' Positional access into the sorted cache; positions shift after every Add or Delete because
    ''' the array is re-sorted or rebuilt.
    ''' </summary>
    Default ReadOnly Property Item(ByVal index As Short) As _StrItem
        Get
            Return (_Operazioni(index))
        End Get
    End Property
    ''' <summary>
    ''' _Operazioni is Nothing when no movement exists, so reading Length raises and the catch turns
    ''' that into 0.
    ''' </summary>
    ReadOnly Property Count() As Integer
        Get
            Try
                Return _Operazioni.Length
            Catch ex As Exception
                Return 0
            End Try
        End Get

    End Property
    ''' <summary>
    ''' Saves a movement: ID 0 is inserted and any other ID updated, then the cached copy is
    ''' appended or replaced and the cache re-sorted. A transfer (IDTipoOperazione equal to
    ''' EnuTab.Trasferimento) runs the body twice: round 0 writes the outgoing leg on IDContoDa,
    ''' round 1 forces ID to 0 and inserts the incoming leg on IDContoA, then links the two legs in
    ''' PrimaNota_Trasferimenti. In each round the column values are set through Dbase.SQLField and
    ''' then written by the add or update call that follows them.
    ''' </summary>
    WriteOnly Property Add() As StrPrimaNota
        Set(ByVal value As StrPrimaNota)
            Dim giri As Int16 = 0
            Dim IDa As Integer = 0
            Dim IDDa As Integer = 0
            Dim Modify As Boolean = False
            ' The operation type is read as an EnuTab, so type 2 means Trasferimento and gives two
            ' rounds.
            Dim TabType As EnuTab = value.IDTipoOperazione
            If TabType = EnuTab.Trasferimento Then giri = 1
            For I As Int16 = 0 To giri
                If TabType = EnuTab.Trasferimento Then
                    If I = 0 Then
                        value.IDConto = value.IDContoDa
                        value.Entrata = False
                        value.Uscita = True
                        ' Editing a saved transfer: the link row is found from either leg's ID,
                        ' the opposite leg is deleted from the database and the cache, and round 1
                        ' inserts it again; local IDDa ends up holding the link row's own ID, not
                        ' a movement ID. Example: editing movement 10, whose link row 5 holds IDDa
                        ' 10 and IDA 11, deletes 11; round 0 updates 10, round 1 inserts the new
                        ' leg, say 42, and link row 5 is updated to 10 and 42. Editing the
                        ' incoming leg swaps the roles the same way.
                        If value.ID > 0 Then
                            Dim dt As DataTable
                            dt = Dbase.DatasetOpen("select * from Primanota_Trasferimenti where IDDa = " & value.ID & " or IDa = " & value.ID, "CercoTrasfer")
                            Dim IDr As Integer = 0
                            Dim IDA_ As Integer = 0
                            ' If several link rows match, the values of the last one read are the
                            ' ones used.
                            For Each row As DataRow In dt.Rows
                                IDDa = row("ID")
                                IDr = row("IDDa")
                                IDA_ = row("IDA")

                            Next
                            dt.Clear()
                            If value.ID = IDr Then IDa = IDA_
                            If value.ID = IDA_ Then IDa = IDr
                            Dbase.SQLDelRecord("Primanota", "ID = " & IDa)
                            ' Array.FindAll returns a new array without the deleted leg, so the
                            ' cache matches the database before round 1 appends the replacement.
                            If Not _Operazioni Is Nothing Then _Operazioni = Array.FindAll(_Operazioni, Function(op As _StrItem) op.Item.ID <> IDa)

                        End If

                    Else
                        ' Clearing the ID sends round 1 into the insert branch, so the incoming
                        ' leg always gets a fresh PrimaNota row.
                        value.ID = 0
                        value.IDConto = value.IDContoA
                        value.Entrata = True
                        value.Uscita = False
                    End If
                End If
                ' Reset each round: round 0 of an edited transfer updates, while round 1 always
                ' inserts.
                Modify = False

                ' Account 0 is replaced by account 1 before saving, so every movement written here
                ' has a non-zero IDConto.
                If value.IDConto = 0 Then value.IDConto = 1
                Dbase.SQLField("IDConto") = value.IDConto
                Dbase.SQLField("IDContoDa") = value.IDContoDa
                Dbase.SQLField("IDContoA") = value.IDContoA
                ' Numero is only written when positive; _NewNumber keeps the largest number loaded
                ' or saved and is what NewNumero returns.
                If value.numero > 0 Then Dbase.SQLField("Numero") = value.numero
                If IsNumeric(value.numero) Then
                    If _NewNumber < value.numero Then _NewNumber = value.numero
                End If
                Dbase.SQLField("Beneficiario") = value.Beneficiario
                Dbase.SQLField("Importo") = value.Importo
                Dbase.SQLField("Iva") = value.Iva
                Dbase.SQLField("Suddivisione") = value.Suddivisione
                ' A zero category is not staged, unlike the subcategory just below.
                If value.IDCategoria <> 0 Then Dbase.SQLField("IDcategoria") = value.IDCategoria
                ' Always written: a movement moved to another category (FrmVediNote) drops its subcategory (0).
                Dbase.SQLField("IDSottoCategoria") = value.IDSottoCategoria
                If value.IDTitolo <> 0 Then Dbase.SQLField("IDTitolo") = value.IDTitolo
                Dbase.SQLField("DataOperazione") = value.DataOperazione
                ' The registration date is always today's date, whatever value.DataRegistrazione
                ' holds.
                Dbase.SQLField("DataRegistrazione") = Date.Today
                ' An unset Date has year 1, so Year > 1 skips a delivery date that was never
                ' filled in.
                If value.DataConsegnaTitolo.Year > 1 Then Dbase.SQLField("DataConsegnaTitolo") = value.DataConsegnaTitolo
                Dbase.SQLField("IDTipoOperazione") = value.IDTipoOperazione
                Dbase.SQLField("Uscita") = value.Uscita
                Dbase.SQLField("Entrata") = value.Entrata
                Dbase.SQLField("Trasferimento") = value.Trasferimento
                Dbase.SQLField("Prelievo") = value.Prelievo
                Dbase.SQLField("CartaCredito") = value.CartaCredito
                Dbase.SQLField("Bancomat") = value.Bancomat
                Dbase.SQLField("Controllato") = value.Controllato
                ' Notes are capped at 59 characters: an 80-character note is stored as its first
                ' 59, and a note of exactly 59 goes through Substring and is stored whole.
                If value.Note.Length < 59 Then
                    Dbase.SQLField("Note") = value.Note
                Else
                    Dbase.SQLField("Note") = value.Note.ToString.Substring(0, 59)
                End If

                ' Transfers and withdrawals take bank and card from the account record rather than
                ' from the caller, so each transfer leg gets those of its own account;
                ' Return_conto yields zeros for an unknown account, and a zero ID is then not
                ' written.
                If value.Trasferimento Or value.Prelievo Then
                    Dim ritContoTr As StrConti = Return_conto(value.IDConto)
                    value.IDBanca = ritContoTr.IDbanca
                    ritContoTr = Return_conto(value.IDConto)
                    value.IDCarta = ritContoTr.IDCarta
                End If
                If value.IDBanca <> 0 Then Dbase.SQLField("IDBanca") = value.IDBanca
                If value.IDCarta <> 0 Then Dbase.SQLField("IDCarta") = value.IDCarta
                If value.IDDocumento <> 0 Then Dbase.SQLField("IDDocumento") = value.IDDocumento

                ' serie is staged only when it is not Nothing.
                If Not value.serie Is Nothing Then Dbase.SQLField("SerieTitolo") = value.serie

                ' For a new movement the database ID is read back with LastID and kept in value,
                ' so the cached item and the split lines below refer to it.
                If value.ID = 0 Then
                    Dbase.SQLAddrecord("PrimaNota")
                    value.ID = Dbase.LastID("PrimaNota")
                    ' The link row is written only in round 1, once both leg IDs are known; a zero
                    ' local IDDa means no existing link row was found, so a new one is added,
                    ' otherwise the found row is updated.
                    If TabType = EnuTab.Trasferimento Then
                        If I = 0 Then _IDDa = value.ID
                        If I = 1 Then
                            _IDA = value.ID
                            Dbase.SQLField("IDDa") = _IDDa
                            Dbase.SQLField("IDA") = _IDA
                            If IDDa = 0 Then
                                Dbase.SQLAddrecord("PrimaNota_Trasferimenti")
                            Else
                                Dbase.SQLUpdateRecord("PrimaNota_Trasferimenti", "ID = " & IDDa)
                            End If
                        End If
                    End If
                Else
                    ' Modify makes the cache step below replace the existing item instead of
                    ' appending one.
                    Modify = True
                    ' On an edited transfer, round 0 keeps the existing ID as the outgoing leg
                    ' recorded in the link row.
                    If TabType = EnuTab.Trasferimento And I = 0 Then _IDDa = value.ID
                    Dbase.SQLUpdateRecord("PrimaNota", "ID = " & value.ID)
                End If

                ' Each split line is inserted when its ID is 0 and updated otherwise; new IDs are
                ' written back into value.Suddivisioni, and the cached item built from value
                ' afterwards carries them. Zero category and subcategory IDs and a non-positive
                ' VAT are not staged.
                If value.Suddivisione Then
                    Dim Itsudd As Int16
                    For Itsudd = 0 To value.Suddivisioni.Length - 1
                        Dim i_ As Integer = Itsudd
                        Dbase.SQLField("IDPrimaNota") = value.ID
                        Dbase.SQLField("Importo") = value.Suddivisioni(i_).Importo
                        If value.Suddivisioni(i_).IDCatego <> 0 Then Dbase.SQLField("IDCatego") = value.Suddivisioni(i_).IDCatego
                        If value.Suddivisioni(i_).IDSottoCatego <> 0 Then Dbase.SQLField("IDSottoCatego") = value.Suddivisioni(i_).IDSottoCatego
                        If value.Suddivisioni(i_).Iva > 0 Then Dbase.SQLField("Iva") = value.Suddivisioni(i_).Iva
                        Dbase.SQLField("Descrizione") = value.Suddivisioni(i_).Descrizione
                        If value.Suddivisioni(i_).ID = 0 Then
                            Dbase.SQLAddrecord("PrimaNota_Suddividi")
                            value.Suddivisioni(i_).ID = Dbase.LastID("PrimaNota_Suddividi")
                        Else
                            Dbase.SQLUpdateRecord("PrimaNota_Suddividi", "ID = " & value.Suddivisioni(i_).ID)
                        End If
                    Next
                End If
                ' Split lines queued by Delete_Suddivisione are deleted here, in every round of
                ' every Add.
                If Not _Suddivisioni_Delete Is Nothing Then
                    Dim Itsudd As Int16

                    For Itsudd = 0 To _Suddivisioni_Delete.Length - 1
                        Dbase.SQLDelRecord("PrimaNota_Suddividi", "ID = " & _Suddivisioni_Delete(Itsudd))
                    Next
                End If
                ' A new movement grows the cache by one slot, since ReDim Preserve to the old
                ' Length adds exactly one element, and the slot is filled below; an edit keeps the
                ' size.
                If _Operazioni Is Nothing Then
                    ReDim Preserve _Operazioni(0)
                Else

                    If Not Modify Then ReDim Preserve _Operazioni(_Operazioni.Length)
                End If
                Dim ItemNew As New _StrItem

                ItemNew.Item = value
                ' Same tab precedence as in openConto: the last true flag wins.
                If value.Entrata Then ItemNew.Tab = EnuTab.Entrata
                If value.Uscita Then ItemNew.Tab = EnuTab.Uscita
                If value.Trasferimento Then ItemNew.Tab = EnuTab.Trasferimento
                If value.Prelievo Then ItemNew.Tab = EnuTab.Prelievo
                If value.Bancomat Then ItemNew.Tab = EnuTab.Bancomat
                If value.CartaCredito Then ItemNew.Tab = EnuTab.Carta

                ' Display strings are rebuilt from the cached lookup tables, which must already
                ' hold the referenced IDs; category, subcategory, bank and card ID 0 return a
                ' default structure and so a Nothing description.
                If Not value.IDDocumento = 0 Then ItemNew.Documento = ReturnDoc(value.IDDocumento, ItemNew.Tab)

                ItemNew.Titolo = returnTitolo(value.IDTitolo)

                Dim ritCategoria As StrCategorie = ReturnCategoria(value.IDCategoria)
                ItemNew.Categoria = ritCategoria.Descrizione

                Dim ritSottocatego As StrSottoCategorie = ReturnSottoCatego(value.IDSottoCategoria)
                ItemNew.SottoCategoria = ritSottocatego.Descrizione

                ' ReturnConto has no zero guard, but IDConto was forced to at least 1 above.
                Dim ritConto As StrConti = ReturnConto(value.IDConto)
                ItemNew.Conto = ritConto.Descrizione

                Dim ritBanca As StrBanche = ReturnBanca(value.IDBanca)
                ItemNew.Banca = ritBanca.Banca

                Dim ritCarta As StrCarte = ReturnCarta(value.IDCarta)
                ItemNew.carta = ritCarta.Descrizione
                ' A new item fills the slot added above; an edit replaces the entry with the same
                ' ID, and if none matches nothing is replaced.
                If Not Modify Then
                    _Operazioni(_Operazioni.Length - 1) = ItemNew
                Else
                    Dim i_ As Integer
                    For i_ = 0 To _Operazioni.Length - 1
                        If _Operazioni(i_).Item.ID = value.ID Then
                            _Operazioni(i_) = ItemNew
                            Exit For
                        End If

                    Next

                End If
                ' Sorting after each round keeps the cache in SortArray order, so a position read
                ' before Add may point at another movement afterwards.
                Array.Sort(_Operazioni, New SortArray)
            Next
        End Set
    End Property
    ''' <summary>
    ''' Highest movement number seen by openConto or saved by Add; starts at 0.
    ''' </summary>
    Private _NewNumber As Integer = 0
    ''' <summary>
    ''' Returns that highest number as it stands; nothing here adds one to it.
    ''' </summary>
    ReadOnly Property NewNumero() As Integer
        Get
            Return _NewNumber
        End Get
    End Property
    ''' <summary>
    ''' Deletes a movement by ID. A transfer leg brings down both legs and their link row, then the
    ''' whole cache is reloaded for all accounts; any other movement is deleted alone and dropped
    ''' from the cache by copying into an array one element shorter. An ID not in the cache deletes
    ''' nothing. When only one movement was cached, the copy is a zero-length array, which Count
    ''' reports as 0.
    ''' </summary>
    Sub Delete(ByVal IDNota As Integer)
        Dim I As Int16

        Dim IDTrasferi As Integer
        For I = 0 To _Operazioni.Length - 1
            If _Operazioni(I).Item.ID = IDNota Then
                ' Leg roles do not matter here: the link row is found from either ID and both of
                ' its movement IDs are deleted.
                If _Operazioni(I).Tab = EnuTab.Trasferimento Then


                    Dim dt As DataTable
                    dt = Dbase.DatasetOpen("select * from Primanota_Trasferimenti where IDDa = " & IDNota & " or IDa = " & IDNota, "CercoTrasfer")
                    Dim IDr As Integer = 0
                    Dim IDA_ As Integer = 0
                    For Each row As DataRow In dt.Rows
                        IDTrasferi = row("ID")
                        IDr = row("IDDa")
                        IDA_ = row("IDA")

                    Next
                    dt.Clear()

                    Dbase.SQLDelRecord("PrimaNota", "ID = " & IDr)
                    Dbase.SQLDelRecord("PrimaNota", "ID = " & IDA_)
                    Dbase.SQLDelRecord("Primanota_Trasferimenti", "ID = " & IDTrasferi)

                    ' Reloading with openConto(0) brings the cache back in step after two rows
                    ' vanished, and it loads every account whatever filter was used before.
                    openConto(0)
                    Exit Sub
                End If
                Dbase.SQLDelRecord("PrimaNota", "ID = " & IDNota)
                ' Sized one shorter than the cache, which holds this ID at least once because the
                ' match was just found.
                Dim new_(_Operazioni.Length - 2) As _StrItem
                Dim b As Int16 = 0
                For a As Int16 = 0 To _Operazioni.Length - 1
                    If IDNota <> _Operazioni(a).Item.ID Then
                        new_(b) = _Operazioni(a)
                        b += 1
                    End If

                Next
                _Operazioni = new_


                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Resolves the ID at that position and hands it to the ID overload; callers must pass a Short
    ''' to reach this one.
    ''' </summary>
    Sub Delete(ByVal Index As Short)
        Delete(_Operazioni(Index).Item.ID)

    End Sub
    ''' <summary>
    ''' Queues a split-line ID for deletion on the next Add and returns the lines without it; an
    ''' empty input comes back as Nothing. Only the first line with that ID is dropped: once one has
    ''' been skipped, b trails i and later matches are copied. Example: IDs 1, 2, 3 with 2 removed
    ''' give 1, 3. The ID must be present, because the result is always exactly one element shorter
    ''' than the input.
    ''' </summary>
    Function Delete_Suddivisione(ByVal Items() As StrSuddivisione, ByVal IDSuddivisione As Integer) As StrSuddivisione()
        ' Starting from Nothing, the first ID creates a one-element array; each later ID adds one
        ' slot.
        If _Suddivisioni_Delete Is Nothing Then
            ReDim Preserve _Suddivisioni_Delete(0)
            _Suddivisioni_Delete(0) = IDSuddivisione
        Else

            ReDim Preserve _Suddivisioni_Delete(_Suddivisioni_Delete.Length)
            _Suddivisioni_Delete(_Suddivisioni_Delete.Length - 1) = IDSuddivisione
        End If

        If Items.Length = 0 Then
            Items = Nothing
            Return Items
        End If
        Dim newItem(Items.Length - 2) As StrSuddivisione
        Dim b As Short = 0
        For i As Int16 = 0 To Items.Length - 1
            If Not Items(i).ID = IDSuddivisione OrElse b < i Then
                newItem(b) = Items(i)
                b += 1
            End If
        Next

        Items = newItem
        Return Items

    End Function
    '--------------------BANCHE-----------------------
    ReadOnly Property Banche_Count() As Integer
        Get
            Return DtBanche.Rows.Count
        End Get
    End Property
    ReadOnly Property Banche_Item(ByVal IDBanca As Integer) As StrBanche
        Get
            Dim I As Int16 = 0
            For Each row As DataRow In DtBanche.Rows
                If row("ID") = IDBanca Then Return Banche_Item(I)
                I += 1
            Next
        End Get

    End Property
    ReadOnly Property Banche_Item(ByVal index As Short) As StrBanche
        Get
            ' Reads one cached bank row by position; only Sede may be null here.
            Dim row As DataRow = DtBanche.Rows(index)
            Dim retItem As StrBanche
            retItem.ID = row("ID")
            retItem.Banca = row("banca")
            retItem.conto = row("conto")
            retItem.IBAN = row("IBAN")
            retItem.Principale = row("Principale")
            If Not row("Sede") Is DBNull.Value Then retItem.Sede = row("Sede")

            Return retItem

        End Get

    End Property
    ''' <summary>
    ''' Inserts a bank when ID is 0 and updates it otherwise, always setting attivo to True; the
    ''' bank cache is reloaded afterwards, so positions may change.
    ''' </summary>
    WriteOnly Property Banche_Add() As StrBanche
        Set(ByVal value As StrBanche)
            Dbase.SQLField("Banca") = value.Banca
            Dbase.SQLField("conto") = value.conto
            Dbase.SQLField("IBAN") = value.IBAN
            Dbase.SQLField("Principale") = value.Principale
            Dbase.SQLField("Sede") = value.Sede
            Dbase.SQLField("fido") = value.Fido
            Dbase.SQLField("attivo") = True
            If value.ID = 0 Then
                Dbase.SQLAddrecord("PrimaNota_Banche")
                value.ID = Dbase.LastID("PrimaNota_Banche")
            Else
                Dbase.SQLUpdateRecord("PrimaNota_Banche", "ID = " & value.ID)
            End If
            CaricaDTableDoc(EnuRiCarica.Banche)
        End Set
    End Property
    ''' <summary>
    ''' The bank cache is reloaded after the delete, so positions shift.
    ''' </summary>
    Sub Banche_Delete(ByVal ID As Integer)
        VerificaSeOperazioniGestisconoElemento(EnuRiCarica.Banche, ID)

        Dbase.SQLDelRecord("PrimaNota_Banche", "ID = " & ID)
        CaricaDTableDoc(EnuRiCarica.Banche)
    End Sub
    '--------------------Conto-------------------------
    ReadOnly Property Conti_Count() As Integer
        Get

            Return dtConti.Rows.Count

        End Get
    End Property
    ''' <summary>
    ''' Reads one cached account row by position; null bank and card IDs become 0.
    ''' </summary>
    ReadOnly Property Conti_Item(ByVal index) As StrConti
        Get
            Dim row As DataRow = dtConti.Rows(index)
            Dim retItem As StrConti
            retItem.ID = row("ID")
            retItem.Descrizione = row("Descrizione").ToString.Trim
            retItem.Sistema = row("sistema")

            retItem.principale = row("Principale")
            ' IDTipo is assigned straight into the EnuTipo field, so stored values 0, 1 and 2
            ' become Cassa, Banca and CartaDiCredito.
            retItem.Tipo = row("IDTipo")
            If Not row("IDbanca") Is DBNull.Value Then
                retItem.IDbanca = row("IDbanca")
            Else
                retItem.IDbanca = 0
            End If
            If Not row("IDCarta") Is DBNull.Value Then
                retItem.IDCarta = row("IDCarta")
            Else
                retItem.IDCarta = 0
            End If
            Return retItem

        End Get
    End Property
    ''' <summary>
    ''' Insert or update by ID, as with banks; both the account and the bank caches are reloaded.
    ''' </summary>
    WriteOnly Property Conti_Add() As StrConti
        Set(ByVal value As StrConti)

            Dbase.SQLField("Descrizione") = value.Descrizione
            Dbase.SQLField("principale") = value.principale
            Dbase.SQLField("sistema") = value.Sistema

            Dbase.SQLField("IDTipo") = value.Tipo
            If value.IDbanca <> 0 Then Dbase.SQLField("IDBanca") = value.IDbanca
            If value.IDCarta <> 0 Then Dbase.SQLField("IDCarta") = value.IDCarta
            Dbase.SQLField("attivo") = True
            If value.ID = 0 Then
                Dbase.SQLAddrecord("PrimaNota_Conti")
                value.ID = Dbase.LastID("PrimaNota_Conti")
            Else
                Dbase.SQLUpdateRecord("PrimaNota_Conti", "ID = " & value.ID)
            End If
            CaricaDTableDoc(EnuRiCarica.Conti)
            CaricaDTableDoc(EnuRiCarica.Banche)
        End Set
    End Property

    ''' <summary>
    ''' Finds an account by ID through its row position; an unknown ID returns the default StrConti,
    ''' with IDbanca and IDCarta 0.
    ''' </summary>
    Function Return_conto(ByVal IDConto As Integer) As StrConti

        Dim I As Int16 = 0
        For Each row As DataRow In dtConti.Rows
            If row("ID") = IDConto Then Return Conti_Item(I)
            I += 1
        Next

    End Function
    ''' <summary>
    ''' Returns the first account whose IDbanca matches, or Nothing; with no declared return type
    ''' the result comes back as Object holding a StrConti.
    ''' </summary>
    Function ReturnContoByIDBanca(ByVal IDbanca As Integer)
        Dim I As Int16 = 0
        For Each row As DataRow In dtConti.Rows
            If Not row("IDbanca") Is DBNull.Value AndAlso row("IDbanca") = IDbanca Then Return Conti_Item(I)
            I += 1
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Same as ReturnContoByIDBanca, matching on IDCarta instead.
    ''' </summary>
    Function ReturnContoByIDCarta(ByVal IDCarta As Integer)
        Dim I As Int16 = 0
        For Each row As DataRow In dtConti.Rows
            If Not row("IDCarta") Is DBNull.Value AndAlso row("IDCarta") = IDCarta Then Return Conti_Item(I)
            I += 1
        Next
        Return Nothing

    End Function

    ''' <summary>
    ''' After the delete only the account cache is reloaded.
    ''' </summary>
    Sub Conti_Delete(ByVal ID As Integer)
        VerificaSeOperazioniGestisconoElemento(EnuRiCarica.Conti, ID)

        Dbase.SQLDelRecord("PrimaNota_Conti", "ID = " & ID)
        CaricaDTableDoc(EnuRiCarica.Conti)

    End Sub


    '---------------------------carte
    ReadOnly Property carte_Count() As Integer
        Get
            Return Dtcarte.Rows.Count
        End Get
    End Property
    ''' <summary>
    ''' Finds the row position of the ID and returns the Short overload's item; an unknown ID
    ''' returns the default StrCarte.
    ''' </summary>
    ReadOnly Property carte_Item(ByVal IDcarta As Integer) As StrCarte
        Get

            Dim I As Int16 = 0
            For Each row As DataRow In Dtcarte.Rows
                If row("ID") = IDcarta Then Return carte_Item(I)
                I += 1
            Next

        End Get

    End Property
    ''' <summary>
    ''' Descrizione is not trimmed here, unlike in ReturnCarta.
    ''' </summary>
    ReadOnly Property carte_Item(ByVal index As Short) As StrCarte
        Get
            Dim row As DataRow = Dtcarte.Rows(index)
            Dim retItem As StrCarte
            retItem.ID = row("ID")
            retItem.Descrizione = row("Descrizione")
            retItem.Fido = row("fido")
            retItem.Principale = row("Principale")

            Return retItem

        End Get
    End Property
    ''' <summary>
    ''' Insert or update by ID; the account and card caches are both reloaded.
    ''' </summary>
    WriteOnly Property carte_Add() As StrCarte
        Set(ByVal value As StrCarte)
            Dbase.SQLField("Descrizione") = value.Descrizione
            Dbase.SQLField("principale") = value.Principale
            Dbase.SQLField("fido") = value.Fido
            If value.ID = 0 Then
                Dbase.SQLAddrecord("PrimaNota_carte")
                value.ID = Dbase.LastID("PrimaNota_carte")
            Else
                Dbase.SQLUpdateRecord("PrimaNota_carte", "ID = " & value.ID)
            End If
            CaricaDTableDoc(EnuRiCarica.Conti)
            CaricaDTableDoc(EnuRiCarica.Carte)
        End Set
    End Property
    Sub carte_Delete(ByVal ID As Integer)
        VerificaSeOperazioniGestisconoElemento(EnuRiCarica.Carte, ID)
        ' The card cache is reloaded after the delete, so positions shift.
        Dbase.SQLDelRecord("PrimaNota_carte", "ID = " & ID)
        CaricaDTableDoc(EnuRiCarica.Carte)
    End Sub
    '---------------------------CATEGORIE
    ReadOnly Property Categorie_Count() As Integer
        Get
            Return DtCatego.Rows.Count
        End Get
    End Property
    ReadOnly Property Categorie_Item(ByVal index As Short) As StrCategorie
        Get
            Dim row As DataRow = DtCatego.Rows(index)

            Dim retItem As StrCategorie
            retItem.ID = row("ID")
            retItem.Descrizione = row("Descrizione").ToString.Trim
            retItem.Entrata = row("entrata")

            Return retItem

        End Get
    End Property
    ''' <summary>
    ''' Insert or update by ID; the category cache is reloaded afterwards.
    ''' </summary>
    WriteOnly Property Categorie_Add() As StrCategorie
        Set(ByVal value As StrCategorie)
            Dbase.SQLField("Descrizione") = value.Descrizione
            Dbase.SQLField("entrata") = value.Entrata
            If value.ID = 0 Then
                Dbase.SQLAddrecord("PrimaNota_Categorie")
                value.ID = Dbase.LastID("PrimaNota_Categorie")
            Else
                Dbase.SQLUpdateRecord("PrimaNota_Categorie", "ID = " & value.ID)
            End If
            CaricaDTableDoc(EnuRiCarica.Categorie)
        End Set
    End Property
    Sub Categorie_Delete(ByVal ID As Integer)
        VerificaSeOperazioniGestisconoElemento(EnuRiCarica.Categorie, ID)

        Dbase.SQLDelRecord("PrimaNota_Categorie", "ID = " & ID)
        CaricaDTableDoc(EnuRiCarica.Categorie)

    End Sub
    '---------------------------SottoCategorie
    Sub FiltraSottoCategorie()
        ' Reloading through CaricaDTableDoc restores every subcategory after
        ' FiltraSottoCategorie(IDCatego) narrowed the table.
        CaricaDTableDoc(EnuRiCarica.SottoCategorie)
    End Sub
    ''' <summary>
    ''' Replaces the cached subcategory table with one category's rows; SottoCategorie_Count,
    ''' SottoCategorie_Item and ReturnSottoCatego then see only those rows until
    ''' FiltraSottoCategorie() or a subcategory save or delete reloads them all.
    ''' </summary>
    Sub FiltraSottoCategorie(ByVal IDCatego As Integer)
        DtSottoCatego = Dbase.DatasetOpen("select * from PrimaNota_Sottocatego where IDcategoria = " & IDCatego, "PMSottoCategorie")


    End Sub
    ReadOnly Property SottoCategorie_Count() As Integer
        Get
            Return DtSottoCatego.Rows.Count
        End Get
    End Property
    ''' <summary>
    ''' Reads by position within whatever DtSottoCatego holds at the moment, filtered or not.
    ''' </summary>
    ReadOnly Property SottoCategorie_Item(ByVal index As Short) As StrSottoCategorie
        Get
            Dim row As DataRow = DtSottoCatego.Rows(index)

            Dim retItem As StrSottoCategorie
            retItem.ID = row("ID")
            retItem.Descrizione = row("Descrizione").ToString.Trim
            retItem.IDCatego = row("IDCategoria")

            Return retItem

        End Get
    End Property
    ''' <summary>
    ''' Insert or update by ID; the reload that follows brings back every subcategory, ending any
    ''' filter.
    ''' </summary>
    WriteOnly Property SottoCategorie_Add() As StrSottoCategorie
        Set(ByVal value As StrSottoCategorie)
            Dbase.SQLField("Descrizione") = value.Descrizione
            Dbase.SQLField("IDCategoria") = value.IDCatego
            If value.ID = 0 Then
                Dbase.SQLAddrecord("PrimaNota_SottoCatego")
                value.ID = Dbase.LastID("PrimaNota_SottoCatego")
            Else
                Dbase.SQLUpdateRecord("PrimaNota_SottoCatego", "ID = " & value.ID)
            End If
            CaricaDTableDoc(EnuRiCarica.SottoCategorie)
        End Set
    End Property
    Sub SottoCategorie_Delete(ByVal ID As Integer)
        ' The delete is followed by a full subcategory reload, which also ends any filter.
        VerificaSeOperazioniGestisconoElemento(EnuRiCarica.SottoCategorie, ID)
        Dbase.SQLDelRecord("PrimaNota_SottoCatego", "ID = " & ID)
        CaricaDTableDoc(EnuRiCarica.SottoCategorie)

    End Sub
    '---------------------------PRIVATE
    Private Sub VerificaSeOperazioniGestisconoElemento(ByVal TipoCerca As EnuRiCarica, ByVal ID As Integer)
        ' Count: _Operazioni is Nothing while the prima nota has no movement
        For I As Int16 = 0 To Count - 1
            If TipoCerca = EnuRiCarica.Banche And _Operazioni(I).Item.IDBanca = ID Then

            End If
        Next

    End Sub
    ''' <summary>
    ''' Linear search of the titles loaded from TipoPagamento.csb; no match returns Nothing.
    ''' </summary>
    Private Function returnTitolo(ByVal IDTitolo As Integer) As String
        For I As Int16 = 0 To _Titoli.Length - 1
            If IDTitolo = _Titoli(I).ID Then Return _Titoli(I).Titolo
        Next
    End Function
    ''' <summary>
    ''' Builds a one-line description of a linked document: sales documents for the Entrata tab,
    ''' purchase documents for every other tab. Example: a row with NumDoc 12 and LettDoc B gives
    ''' RagioneSoc, a dash, the type name, n.12B and del followed by DataDoc. An ID missing from the
    ''' chosen table returns Ritduno at its initial value.
    ''' </summary>
    Private Function ReturnDoc(ByVal IDDocumento As Integer, ByVal Tab As EnuTab) As String
        Dim Ritduno As String = ""
        Dim DtDocs As DataTable
        Select Case Tab
            Case EnuTab.Entrata
                DtDocs = DTDocVendita
            Case Else
                DtDocs = DTDocAcquisti
        End Select


        For Each row As DataRow In DtDocs.Rows
            If row("ID") = IDDocumento Then
                Ritduno = row("RagioneSoc") & " - " & docClass.TipoDocFromID(row("IDTipoDoc")) & " n." & row("NumDoc") & row("LettDoc").ToString.Trim & " del " & row("DataDoc")
                Exit For
            End If

        Next
        Return Ritduno

    End Function
    ''' <summary>
    ''' Return  Suddivisioni della Primanota associata all'ID
    ''' </summary>
    ''' <param name="ID">ID Operazione in Primanota</param>
    ''' <returns>Arrays di suddivisione</returns>
    ''' <remarks></remarks>
    Private Function ReturnSuddivisioni(ByVal ID As Integer) As StrSuddivisione()
        ' Filters the cached split table, not the database, so lines saved by Add after the last
        ' full load are absent until DTSuddivisio is refilled. A movement with no lines gives a
        ' zero-length array.
        Dim t() As DataRow = DTSuddivisio.Select("IDPrimaNota = " & ID)
        Dim ritSudd(t.Length - 1) As StrSuddivisione
        Dim Idx As Int16 = 0
        For Each row As DataRow In t
            Dim Item As New StrSuddivisione
            Item.ID = row("ID")
            Item.Categoria = row("categoria").ToString.Trim
            Item.SottoCategoria = row("SottoCategoria").ToString.Trim
            ' Add leaves a 0 ID unwritten (null): a split line with no subcategory has neither.
            If Not row("IDCatego") Is DBNull.Value Then Item.IDCatego = row("IDCatego")
            If Not row("IDSottoCatego") Is DBNull.Value Then Item.IDSottoCatego = row("IDSottoCatego")
            Item.Descrizione = row("Descrizione").ToString.Trim
            Item.Importo = row("Importo")
            If Not row("IVA") Is DBNull.Value Then Item.Iva = row("IVA")
            Item.IDPrimaNota = ID

            ritSudd(Idx) = Item
            Idx += 1
        Next
        Return ritSudd
    End Function


    Private Sub CaricaCausaliPagamento()
        ' Opens the payment-title file with the opening and closing characters set to < and >,
        ' then takes column 0 of each row as the ID and column 1 as the title; the array is sized
        ' to the file's row count.
        Dim f As New FileText(AppLocal & "\Documenti\TipoPagamento.csb")

        With f
            .CharOpen = "<"
            .CharClose = ">"
            .Open()
        End With
        ReDim _Titoli(f.numeroRighe - 1)
        Dim i As Int16 = 0
        For i = 0 To f.numeroRighe - 1
            Dim Titolo As New StrTitoli
            Titolo.ID = f.Riga(i, 0)
            Titolo.Titolo = f.Riga(i, 1)
            _Titoli(i) = Titolo
        Next
    End Sub


    ''' <summary>
    ''' Reloads the cached tables chosen by TipoCarica, or all of them for Tutti, and does nothing
    ''' when Dbase.OpenDBReturn is false. The progress value climbs through fixed steps (18, 36, 50,
    ''' then 60 up to 100), the later ones whether or not their branch ran; the bar itself is
    ''' redrawn only at the document, split and final steps. The database is closed at the end.
    ''' </summary>
    Private Sub CaricaDTableDoc(ByVal TipoCarica As EnuRiCarica)

        If Dbase.OpenDBReturn Then
            _progress.Min = 0
            _progress.Max = 100
            _progress.value = 0
            With frmP.ProgressBar1
                .Minimum = _progress.Min
                .Maximum = _progress.Max
                .Value = _progress.value
            End With
            If TipoCarica = EnuRiCarica.DocAcquisto Or TipoCarica = EnuRiCarica.Tutti Then
                Dim q As New QueryGest("PrimaNota_Docs", "PMDoc_Acquisti")

                q(0).Valore = "Acquisti"
                q(1).Valore = "Fornitori"
                DTDocAcquisti = q.Dtable
                _progress.value = 18
                With frmP.ProgressBar1
                    .Value = _progress.value
                End With
            End If
            If TipoCarica = EnuRiCarica.DocVendita Or TipoCarica = EnuRiCarica.Tutti Then
                Dim q As New QueryGest("PrimaNota_Docs", "PMDoc_Vendita")
                q(0).Valore = "Vendita"
                q(1).Valore = "Clienti"

                DTDocVendita = q.Dtable
                _progress.value = 36
                With frmP.ProgressBar1
                    .Value = _progress.value
                End With
            End If
            If TipoCarica = EnuRiCarica.SuddivisioniAll Or TipoCarica = EnuRiCarica.Tutti Then
                Dim q As New QueryGest("PrimaNota_SuddivisioniAll")

                DTSuddivisio = q.Dtable
                _progress.value = 50
                With frmP.ProgressBar1
                    .Value = _progress.value
                End With
            End If

            If TipoCarica = EnuRiCarica.Conti Or TipoCarica = EnuRiCarica.Tutti Then
                ' ExistDTable empties the dataset table of the same name that DatasetOpen receives
                ' on the next line.
                ExistDTable("PMConti")


                dtConti = Dbase.DatasetOpen("select * from PrimaNota_Conti ORDER BY Principale, Descrizione", "PMConti")
            End If
            _progress.value = 60
            If TipoCarica = EnuRiCarica.Carte Or TipoCarica = EnuRiCarica.Tutti Then
                ExistDTable("PMcarte")
                Dtcarte = Dbase.DatasetOpen("select * from PrimaNota_Carte ORDER BY Principale, Descrizione", "PMcarte")

            End If
            _progress.value = 70
            If TipoCarica = EnuRiCarica.Banche Or TipoCarica = EnuRiCarica.Tutti Then

                ExistDTable("PMBanche")
                DtBanche = Dbase.DatasetOpen("select * from PrimaNota_Banche ORDER BY Principale, Banca", "PMBanche")

            End If
            _progress.value = 80
            If TipoCarica = EnuRiCarica.Categorie Or TipoCarica = EnuRiCarica.Tutti Then

                ExistDTable("PMCategorie")
                DtCatego = Dbase.DatasetOpen("select * from PrimaNota_Categorie", "PMCategorie")
            End If
            _progress.value = 90
            If TipoCarica = EnuRiCarica.SottoCategorie Or TipoCarica = EnuRiCarica.Tutti Then

                ExistDTable("PMSottoCategorie")
                DtSottoCatego = Dbase.DatasetOpen("select * from PrimaNota_Sottocatego", "PMSottoCategorie")
            End If
            _progress.value = 100
            With frmP.ProgressBar1
                .Value = _progress.value

            End With

            Dbase.closeDB()
        End If
    End Sub

    ''' <summary>
    ''' Clears the rows of the Dbase.myDataSet table with that name if it exists; a name not in the
    ''' collection is ignored.
    ''' </summary>
    Private Sub ExistDTable(ByVal tabella As String)
        Dim tb As DataTableCollection
        tb = Dbase.myDataSet.Tables
        If tb.Contains(tabella) Then Dbase.myDataSet.Tables(tabella).Clear()

    End Sub
    ''' <summary>
    ''' ID 0 returns the default structure at once; otherwise the first row with that ID is read, so
    ''' the ID must be present in DtCatego.
    ''' </summary>
    Private Function ReturnCategoria(ByVal IDCategoria As Integer) As StrCategorie
        If IDCategoria = 0 Then Exit Function
        Dim DR() As DataRow = DtCatego.Select("ID = " & IDCategoria)
        Dim retItem As StrCategorie = Nothing
        retItem.Descrizione = DR(0)("Descrizione").ToString.Trim
        retItem.Entrata = DR(0)("Entrata")
        retItem.ID = DR(0)("ID")
        Return retItem

    End Function
    ''' <summary>
    ''' Same pattern over DtSottoCatego, which may currently hold only one category's subcategories.
    ''' </summary>
    Private Function ReturnSottoCatego(ByVal IDSottocatego As Integer) As StrSottoCategorie
        If IDSottocatego = 0 Then Exit Function
        Dim DR() As DataRow = DtSottoCatego.Select("ID = " & IDSottocatego)
        Dim retItem As StrSottoCategorie = Nothing
        retItem.ID = DR(0)("ID")
        retItem.IDCatego = DR(0)("IDCategoria")
        retItem.Descrizione = DR(0)("Descrizione").ToString.Trim
        Return retItem

    End Function
    ''' <summary>
    ''' Same pattern over the cached banks; only Sede may be null.
    ''' </summary>
    Private Function ReturnBanca(ByVal IDBanca As Integer) As StrBanche
        If IDBanca = 0 Then Exit Function
        Dim DR() As DataRow = DtBanche.Select("ID = " & IDBanca)
        Dim retItem As StrBanche = Nothing
        retItem.Banca = DR(0)("Banca")
        retItem.IBAN = DR(0)("IBAN")
        retItem.conto = DR(0)("conto")
        retItem.ID = DR(0)("ID")
        retItem.Principale = DR(0)("Principale")
        If Not DR(0)("Sede") Is DBNull.Value Then retItem.Sede = DR(0)("Sede")

        Return retItem
    End Function
    ''' <summary>
    ''' Same pattern over the cached cards.
    ''' </summary>
    Private Function ReturnCarta(ByVal IDCarta As Integer) As StrCarte
        If IDCarta = 0 Then Exit Function
        Dim DR() As DataRow = Dtcarte.Select("ID = " & IDCarta)
        Dim retItem As StrCarte = Nothing
        retItem.ID = DR(0)("ID")
        retItem.Fido = DR(0)("Fido")
        retItem.Descrizione = DR(0)("Descrizione").ToString.Trim
        retItem.Principale = DR(0)("Principale")

        Return retItem
    End Function
    ''' <summary>
    ''' No zero guard, so the ID must exist in dtConti. IDTipo 0, 1 and 2 map to Cassa, Banca and
    ''' CartaDiCredito; any other value leaves Tipo at its default, Cassa.
    ''' </summary>
    Private Function ReturnConto(ByVal IDConto As Integer) As StrConti
        Dim DR() As DataRow = dtConti.Select("ID = " & IDConto)
        Dim retItem As New StrConti
        retItem.ID = DR(0)("ID")
        retItem.Descrizione = DR(0)("Descrizione").ToString.Trim
        retItem.Sistema = DR(0)("Sistema")
        retItem.principale = DR(0)("principale")
        Dim v = DR(0)("IDTipo")
        If v = 0 Then
            retItem.Tipo = EnuTipo.Cassa
        ElseIf v = 1 Then
            retItem.Tipo = EnuTipo.Banca
        ElseIf v = 2 Then
            retItem.Tipo = EnuTipo.CartaDiCredito

        End If


        Return retItem
    End Function

#Region "ClsPagaDocumento"
    ''' <summary>
    ''' Records a payment of one document: the caller builds it with the document ID and the
    ''' purchase or sale mode, sets the instalments, the pay-in-full flag, the payment date and the
    ''' cash-book settings, then calls save. save updates the instalments, marks the document paid
    ''' when it is settled, and always inserts one PrimaNota row.
    ''' </summary>
    Public Class ClsPagaDocumento
        Private _IDDoc As Integer
        Private _modalita As ClsDocumenti.TypeDocModalita
        Sub New(ByVal IDDocumento As Integer, ByVal Modalita As ClsDocumenti.TypeDocModalita)
            _IDDoc = IDDocumento
            _modalita = Modalita
        End Sub

        ''' <summary>
        ''' Each assignment appends one instalment; the first one creates the array.
        ''' </summary>
        WriteOnly Property AddAcconto() As ClsPagamenti.StrAcconti
            Set(ByVal value As ClsPagamenti.StrAcconti)
                If _Acconti Is Nothing Then
                    ReDim Preserve _Acconti(0)
                    _Acconti(0) = value
                Else
                    ReDim Preserve _Acconti(_Acconti.Length)
                    _Acconti(_Acconti.Length - 1) = value

                End If

            End Set
        End Property
        Private _Acconti() As ClsPagamenti.StrAcconti
        Private _PagatuttoDoc As Boolean = False
        ''' <summary>
        ''' Indica se il pagamento è pr l'intero documento
        ''' </summary>
        ''' <remarks></remarks>
        WriteOnly Property PagaDocumentoIntero() As Boolean
            Set(ByVal value As Boolean)
                _PagatuttoDoc = value
            End Set
        End Property
        ''' <summary>
        ''' Stays today's date when the caller never sets it.
        ''' </summary>
        Private _DataPagamento As Date = Date.Today
        Public WriteOnly Property DataPagamento() As Date
            Set(ByVal value As Date)
                _DataPagamento = value
            End Set
        End Property
        Public WriteOnly Property ImpostazioniPrimaNota() As StrSalvaPrimaNota
            Set(ByVal value As StrSalvaPrimaNota)
                _SalvaPrimaNota = value
            End Set
        End Property
        Private _SalvaPrimaNota As StrSalvaPrimaNota
        ''' <summary>
        ''' Values copied into the one PrimaNota row that save inserts.
        ''' </summary>
        Public Structure StrSalvaPrimaNota

            Public IDConto As Integer
            Public Numero As Integer
            Public Beneficiario As String
            Public Importo As Double
            Public Iva As Double
            Public IDTitolo As Integer
            Public DataOperazione As Date
            Public DataRegistrazione As Date
            Public DataConsegnaTitolo As Date
            Public IDTipoOperazione As Integer
            Public Incasso As Boolean
            Public Note As String
            Public IDDocumento As Integer
            Public serietitolo As String
        End Structure

        ''' <summary>
        ''' Adds up what has been paid, starting from the payment schedule's down payment: an
        ''' instalment already marked Pagato counts as it is, an unpaid one with an amount is saved
        ''' as paid (updated when it has an ID, inserted otherwise) and counts too, and an unpaid
        ''' zero-amount one is deleted and does not count. Example: total 1000, down payment 200, a
        ''' paid instalment of 300 and a new one of 500 give 1000 paid, so the balance 0 marks the
        ''' document paid.
        ''' </summary>
        Sub save()
            Dim tabella As String
            Dim _DocClass As New ClsDocumenti(_IDDoc, _modalita)
            Dim TotDoc As Double = _DocClass.Totale
            Dim acconto As Double = 0
            Dim schedaPag As New ClsDocumenti.ClsSchedaPagamenti(_IDDoc, _modalita)
            acconto += schedaPag.SchedaPagamento.Acconto
            Dim giorniFissi() As ClsDocumenti.ClsSchedaPagamenti.StrucSchedaPagamentoaGiornoFisso = schedaPag.SchedaPagamento.PagamentiGiorniFissi
            ' Purchase mode uses the Acquisti tables, every other mode the Vendita ones.
            If _modalita = ClsDocumenti.TypeDocModalita.Acquisto Then
                tabella = "Acquisti"
            Else
                tabella = "Vendita"
            End If

            If Not _Acconti Is Nothing Then
                For I As Int16 = 0 To _Acconti.Length - 1
                    If Not _Acconti(I).Pagato Then
                        If _Acconti(I).Importo = 0 Then

                            Dbase.SQLDelRecord("doc_" & tabella & "_Pagamentidilazionati", "ID = " & _Acconti(I).ID)
                        Else
                            If _Acconti(I).ID <> 0 Then
                                Dbase.SQLField("Importo") = _Acconti(I).Importo
                                Dbase.SQLField("DataPagamento") = _Acconti(I).Data
                                Dbase.SQLField("pagato") = True
                                Dbase.SQLUpdateRecord("doc_" & tabella & "_Pagamentidilazionati", "ID = " & _Acconti(I).ID)
                                acconto += _Acconti(I).Importo
                            Else
                                Dbase.SQLField("Importo") = _Acconti(I).Importo
                                Dbase.SQLField("DataPagamento") = _Acconti(I).Data
                                Dbase.SQLField("pagato") = True
                                Dbase.SQLField("IDDoc") = _IDDoc
                                Dbase.SQLAddrecord("doc_" & tabella & "_Pagamentidilazionati")
                                acconto += _Acconti(I).Importo
                            End If
                        End If
                    Else
                        acconto += _Acconti(I).Importo
                    End If
                Next
            End If

            ' The document's pagato column receives the payment date, not a flag; it is written
            ' when the balance is zero or negative or when the whole document was to be paid.
            Dim saldo As Object = TotDoc - acconto
            If saldo <= 0 Or _PagatuttoDoc Then
                Dbase.SQLField("pagato") = _DataPagamento
                Dbase.SQLUpdateRecord("Doc_" & tabella, "ID = " & _IDDoc)
            End If
            ' The cash-book row is inserted whatever the balance, with the transfer, withdrawal,
            ' card, cash-card and split flags all cleared; ClsPrimaNota's cache is not touched, so
            ' an open instance shows the row only after it reloads.
            Dbase.SQLField("IDConto") = _SalvaPrimaNota.IDConto
            Dbase.SQLField("IDContoDa") = 0
            Dbase.SQLField("IDContoA") = 0

            Dbase.SQLField("Serietitolo") = _SalvaPrimaNota.serietitolo
            Dbase.SQLField("Beneficiario") = _SalvaPrimaNota.Beneficiario


            'Importi e relativa iva
            Dbase.SQLField("Importo") = _SalvaPrimaNota.Importo
            Dbase.SQLField("iva") = _SalvaPrimaNota.Iva
            Dbase.SQLField("IDDocumento ") = _SalvaPrimaNota.IDDocumento
            Dbase.SQLField("IDTipoOperazione") = _SalvaPrimaNota.IDTipoOperazione
            'Tipo di titolo
            Dbase.SQLField("IDTitolo") = _SalvaPrimaNota.IDTitolo
            'Se Incasso
            If _SalvaPrimaNota.Incasso Then
                ' Incasso decides the direction: true writes an income, false an expense.
                Dbase.SQLField("Entrata") = True
                Dbase.SQLField("Uscita") = False
            Else
                Dbase.SQLField("Entrata") = False
                Dbase.SQLField("Uscita") = True
            End If
            Dbase.SQLField("note") = _SalvaPrimaNota.Note
            Dbase.SQLField("Numero") = _SalvaPrimaNota.Numero
            Dbase.SQLField("DataConsegnaTitolo") = _SalvaPrimaNota.DataConsegnaTitolo
            Dbase.SQLField("DataOperazione") = _SalvaPrimaNota.DataOperazione
            Dbase.SQLField("DataRegistrazione") = _SalvaPrimaNota.DataRegistrazione
            Dbase.SQLField("Trasferimento") = 0
            Dbase.SQLField("Prelievo") = 0
            Dbase.SQLField("CartaCredito") = 0
            Dbase.SQLField("Bancomat") = 0
            Dbase.SQLField("Suddivisione") = 0

            Dbase.SQLAddrecord("PrimaNota")

        End Sub


    End Class
#End Region
#Region "ClsPagamenti"
    ''' <summary>
    ''' Lists the documents of one customer or supplier with their down payment and deferred
    ''' instalments, lets the caller tick instalments or whole documents, and writes those ticks
    ''' back in SavePagamenti, which reloads the list afterwards.
    ''' </summary>
    Public Class ClsPagamenti
        Private _Intestatario As EnIntestatario
        Private _IDIntestatario As Integer
        Public Sub New(ByVal IDIntestatario As Integer, ByVal TipoIntestatario As EnIntestatario)
            _Intestatario = TipoIntestatario
            _IDIntestatario = IDIntestatario
            ' Cliente selects the Vendita tables and Fornitore the Acquisti ones; Tabella must be
            ' set before the query runs because it is the query's first parameter.
            If _Intestatario = EnIntestatario.Cliente Then
                Tabella = "Vendita"
            Else
                Tabella = "Acquisti"
            End If
            OpenQueryPagamentiClientiFornitori(IDIntestatario)


        End Sub
        Public Enum EnIntestatario
            Cliente
            Fornitore
        End Enum
        ''' <summary>
        ''' One payment entry, either the schedule's down payment or a deferred instalment, with
        ''' Pagato telling whether it has been paid.
        ''' </summary>
        Public Structure StrAcconti
            Public ID As Integer
            Public Data As Date
            Public Scadenza As Date
            Public Importo As Double
            Public Pagato As Boolean
        End Structure
        ''' <summary>
        ''' One document with its payment entries, element 0 being the down payment read from the
        ''' schedule; Saldo is Importo minus the paid entries.
        ''' </summary>
        Public Structure StrElencoPagamenti
            Public ID As Integer
            Public NumDoc As Integer
            Public LettDoc As String
            Public DataDoc As Date
            Public Importo As Double
            Public ElencoAcconti() As StrAcconti
            Public Acconti As Double
            Public Saldo As Double
            Public Scadenza As Date
            Public pagato As Boolean
            Public DataPagamentoFattura As Date

        End Structure


        Private _Pagamenti() As StrElencoPagamenti

        ''' <summary>
        ''' Position in the list built by OpenQueryPagamentiClientiFornitori; every reload rebuilds
        ''' it.
        ''' </summary>
        Default ReadOnly Property Item(ByVal index As Short) As StrElencoPagamenti
            Get
                Return _Pagamenti(index)

            End Get

        End Property
        ''' <summary>
        ''' Payment date written to the document when SavePagamenti marks it paid.
        ''' </summary>
        Public Property DataPagamento(ByVal index As Short) As Date
            Get
                Return _Pagamenti(index).DataPagamentoFattura
            End Get
            Set(ByVal value As Date)
                _Pagamenti(index).DataPagamentoFattura = value
            End Set
        End Property

        ReadOnly Property Count() As Integer
            Get
                If _Pagamenti Is Nothing Then Return 0
                Return _Pagamenti.Length
            End Get
        End Property
        ''' <summary>
        ''' One tick per document, recreated at the document count on each load.
        ''' </summary>
        Private _ItemChecked() As Boolean
        ''' <summary>
        ''' Ticks per document and per payment entry; the second bound is the largest last index of
        ''' any entry list, e.g. documents with 2 and 4 entries give a second bound of 3.
        ''' </summary>
        Private _ItemDilazionatiChecked(,) As Boolean
        Property ItemChecked(ByVal index As Int16) As Boolean
            Get
                Return (_ItemChecked(index))
            End Get
            Set(ByVal value As Boolean)
                _ItemChecked(index) = value
            End Set

        End Property
        Property ItemDilazionatiChecked(ByVal index As Short, ByVal IndexElenco As Short) As Boolean
            Get
                Return _ItemDilazionatiChecked(index, IndexElenco)
            End Get
            Set(ByVal value As Boolean)
                _ItemDilazionatiChecked(index, IndexElenco) = value
            End Set

        End Property

        Private Tabella As String = ""
        ''' <summary>
        ''' For a document with more than one payment entry, each ticked entry is marked paid with
        ''' its own date, and the document is marked paid with DataPagamentoFattura only when every
        ''' entry is ticked. A document with a single entry is marked paid when its own tick is set.
        ''' The list is reloaded at the end so Saldo and pagato reflect what was written.
        ''' </summary>
        Sub SavePagamenti()
            If _ItemChecked.Length = 0 Then Exit Sub
            For I As Int16 = 0 To _ItemChecked.Length - 1
                If _Pagamenti(I).ElencoAcconti.Length > 1 Then
                    Dim removedelemento As Boolean = True

                    For I_ As Int16 = 0 To _Pagamenti(I).ElencoAcconti.Length - 1
                        If _ItemDilazionatiChecked(I, I_) Then
                            Dbase.SQLField("pagato") = True
                            Dbase.SQLField("DataPagamento") = _Pagamenti(I).ElencoAcconti(I_).Data
                            Dbase.SQLUpdateRecord("Doc_" & Tabella & "_PagamentiDilazionati", "ID = " & _Pagamenti(I).ElencoAcconti(I_).ID)
                        Else
                            removedelemento = False
                        End If


                    Next
                    If removedelemento Then
                        Dbase.SQLField("pagato") = _Pagamenti(I).DataPagamentoFattura
                        Dbase.SQLUpdateRecord("Doc_" & Tabella, "ID = " & _Pagamenti(I).ID)
                    End If
                Else

                    If _ItemChecked(I) Then
                        Dbase.SQLField("pagato") = _Pagamenti(I).DataPagamentoFattura
                        Dbase.SQLUpdateRecord("Doc_" & Tabella, "ID = " & _Pagamenti(I).ID)
                    End If

                End If

            Next
            OpenQueryPagamentiClientiFornitori(_IDIntestatario)

        End Sub
        ''' <summary>
        ''' Builds one StrElencoPagamenti per document from a query that returns one row per
        ''' deferred instalment; rows of one document must come one after another, because a new
        ''' document starts whenever the ID changes. With no rows the previous list and tick arrays
        ''' are left as they were.
        ''' </summary>
        Private Sub OpenQueryPagamentiClientiFornitori(ByVal IDIntestatario As Integer)

            Dim Query As New QueryGest("Intestatario_SchedaPagati")

            Query(0).Valore = Tabella
            Query(1).Valore = IDIntestatario

            If Query.Dtable.Rows.Count = 0 Then
                Exit Sub
            End If
            ' Sized to the row count, which is at least the document count, and trimmed at the
            ' end.
            ReDim _Pagamenti(Query.Dtable.Rows.Count - 1)
            Dim itemPagem As New StrElencoPagamenti
            Dim accontiEle(0) As StrAcconti
            Dim IDx As Short = 0
            Dim IDDocCompare As Integer = 0
            Dim AccontiTot As Double = 0
            Dim IdxAcconti As Short = 0

            For Each row As DataRow In Query.Dtable.Rows
                ' A change of ID closes the previous document: its paid total, balance, entries
                ' and last due date are stored before the new one starts.
                If row("ID") <> IDDocCompare Then
                    If IDDocCompare <> 0 Then
                        itemPagem.Acconti = AccontiTot
                        itemPagem.Saldo = itemPagem.Importo - itemPagem.Acconti
                        itemPagem.ElencoAcconti = accontiEle
                        ' Scadenza is the due date of the last entry in query order.
                        itemPagem.Scadenza = accontiEle(accontiEle.Length - 1).Scadenza
                        _Pagamenti(IDx) = itemPagem
                        IDx += 1
                        AccontiTot = 0
                    End If




                    IDDocCompare = row("ID")
                    itemPagem = Nothing
                    itemPagem.ID = row("ID")
                    itemPagem.NumDoc = row("NumDoc")
                    itemPagem.LettDoc = row("LettDoc").ToString.Trim
                    itemPagem.DataDoc = row("DataDoc")
                    itemPagem.Importo = row("Totale")
                    If Not row("pagato") Is DBNull.Value Then
                        itemPagem.DataPagamentoFattura = row("pagato")
                        itemPagem.pagato = True
                    Else
                        itemPagem.pagato = False
                    End If

                    ' The down payment columns may be null; a failed read leaves the unread fields
                    ' at their defaults and skips the addition to AccontiTot, and the entry still
                    ' takes slot 0.
                    Dim Acconto As StrAcconti = Nothing

                    Try
                        Acconto.ID = row("IDSchedaPago")

                        If Not row("DataAcconto") Is DBNull.Value Then Acconto.Data = row("DataAcconto")
                        Acconto.Importo = row("Acconto")

                        If Not row("DataAcconto") Is DBNull.Value Then
                            Acconto.Scadenza = row("DataAcconto")
                        Else
                            Acconto.Scadenza = itemPagem.DataDoc
                        End If
                        ' The down payment always counts as paid once it is read.
                        Acconto.Pagato = True
                        AccontiTot += Acconto.Importo
                    Catch ex As Exception


                    End Try
                    ReDim accontiEle(0)
                    accontiEle(0) = Acconto
                    ' A deferred instalment on the same row is appended after the down payment and
                    ' counts only when PagoDilazio is true.
                    If Not row("IDDilazionato") Is DBNull.Value Then
                        Acconto = Nothing
                        Acconto.ID = row("IDDilazionato")
                        Acconto.Data = row("DataPagamento")
                        Acconto.Importo = row("Importo")
                        Acconto.Scadenza = row("DataPagamento")
                        Acconto.Pagato = row("PagoDilazio")
                        If Acconto.Pagato Then AccontiTot += Acconto.Importo
                        ReDim Preserve accontiEle(accontiEle.Length)

                        accontiEle(accontiEle.Length - 1) = Acconto

                        ' IdxAcconti keeps the largest last index seen, which sizes
                        ' _ItemDilazionatiChecked.
                        If IdxAcconti < accontiEle.Length - 1 Then IdxAcconti = accontiEle.Length - 1
                    End If
                Else

                    ' Further rows of the same document only add instalments.
                    If Not row("IDDilazionato") Is DBNull.Value Then
                        Dim AccontoIn As StrAcconti = Nothing
                        AccontoIn.ID = row("IDDilazionato")
                        AccontoIn.Data = row("DataPagamento")
                        AccontoIn.Importo = row("Importo")
                        AccontoIn.Scadenza = row("DataPagamento")
                        AccontoIn.Pagato = row("PagoDilazio")
                        If AccontoIn.Pagato Then AccontiTot += AccontoIn.Importo
                        ReDim Preserve accontiEle(accontiEle.Length)


                        accontiEle(accontiEle.Length - 1) = AccontoIn

                        If IdxAcconti < accontiEle.Length - 1 Then IdxAcconti = accontiEle.Length - 1

                    End If
                End If

            Next
            ' The last document is closed here because no change of ID follows it. Example:
            ' document 7 with a 100 down payment and instalments of 300 paid and 600 unpaid gives
            ' three entries, Acconti 400 and Saldo equal to its total minus 400.
            If IDDocCompare <> 0 Then
                itemPagem.Acconti = AccontiTot
                itemPagem.Saldo = itemPagem.Importo - itemPagem.Acconti
                itemPagem.ElencoAcconti = accontiEle
                itemPagem.Scadenza = accontiEle(accontiEle.Length - 1).Scadenza
                _Pagamenti(IDx) = itemPagem
                IDx += 1
                AccontiTot = 0
            End If

            ' Trimmed to IDx documents; the tick arrays are recreated, so earlier ticks are lost
            ' on every load.
            ReDim Preserve _Pagamenti(IDx - 1)
            ReDim _ItemChecked(IDx - 1)

            ReDim _ItemDilazionatiChecked(IDx - 1, IdxAcconti)


        End Sub


    End Class
#End Region
#Region "ClsPagamentiAll"
    ''' <summary>
    ''' Lists, for purchases or sales, every holder and every document from two queries, returning
    ''' them row by row with down payments and paid instalments added together.
    ''' </summary>
    Public Class ClsPagamentiAll
        ''' <summary>
        ''' Classe per restituire cliente e documenti relativi che trova insolvente
        ''' </summary>
        ''' <param name="modalita"></param>
        ''' <remarks></remarks>
        Sub New(ByVal modalita As ClsDocumenti.TypeDocModalita)
            _modalita = modalita
            Select Case modalita
                Case ClsDocumenti.TypeDocModalita.Acquisto
                    _tabella = "Doc_Acquisti"
                Case ClsDocumenti.TypeDocModalita.Vendita
                    _tabella = "Doc_Vendita"

            End Select

            ' Both tables are loaded once here and not refreshed afterwards.
            caricaTuttiDocumenti()
        End Sub
        Private _tabella As String
        Private _modalita As ClsDocumenti.TypeDocModalita
        Private dtableClienti As DataTable
        Private dtableDocs As DataTable


        ''' <summary>
        ''' The two queries take the holder table and the document suffix in opposite order: holder
        ''' table first for the holder query, document suffix first for the document query.
        ''' </summary>
        Private Sub caricaTuttiDocumenti()
            Dim Query_intestatari As New QueryGest("Pagamenti_AllIntestatari")
            Select Case _modalita
                Case ClsDocumenti.TypeDocModalita.Acquisto
                    Query_intestatari(0).Valore = "Fornitori"
                    Query_intestatari(1).Valore = "Acquisti"
                Case ClsDocumenti.TypeDocModalita.Vendita
                    Query_intestatari(0).Valore = "Clienti"
                    Query_intestatari(1).Valore = "Vendita"

            End Select
            dtableClienti = Query_intestatari.Dtable

            Dim QueryAll As New QueryGest("Pagamenti_AllDocs")
            Select Case _modalita
                Case ClsDocumenti.TypeDocModalita.Acquisto
                    QueryAll(0).Valore = "Acquisti"
                    QueryAll(1).Valore = "Fornitori"
                Case ClsDocumenti.TypeDocModalita.Vendita
                    QueryAll(0).Valore = "Vendita"
                    QueryAll(1).Valore = "Clienti"

            End Select
            dtableDocs = QueryAll.Dtable

        End Sub
        Public ReadOnly Property CountClienti() As Integer
            Get
                Return dtableClienti.Rows.Count
            End Get
        End Property
        ReadOnly Property CountDocs() As Integer
            Get
                Return dtableDocs.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index past the end is clamped to the last row. The IDFornitore column gives the
        ''' holder ID in both modes. Acconti adds AccontiPagati and Acconti with nulls read as 0,
        ''' e.g. 150 and null give 150.
        ''' </summary>
        Default ReadOnly Property ItemDocs(ByVal index As Short) As StrDocs
            Get
                Dim classDoc As New ClsDocumenti
                Dim Item As New StrDocs
                If index > dtableDocs.Rows.Count - 1 Then index = dtableDocs.Rows.Count - 1
                With dtableDocs.Rows(index)

                    Item.IDDoc = .Item("ID")
                    Item.IDIntestatario = .Item("IDFornitore")
                    Item.IDTipoDoc = .Item("IDTipoDoc")
                    Item.TipoDocumento = classDoc.TipoDocFromID(Item.IDTipoDoc)
                    Item.NumDoc = .Item("NumDoc")
                    Item.LettDoc = .Item("LettDoc").ToString.Trim
                    Item.datadoc = .Item("DataDoc")
                    Item.RagioneSociale = .Item("RagioneSoc").ToString.Trim
                    Item.Totale = .Item("Totale")

                    Dim acconti As Double = 0
                    Dim Acconto_ As Double = 0
                    Dim Righec() As DataRow = dtableDocs.Select("ID = " & Item.IDDoc)
                    If Not .Item("AccontiPagati") Is DBNull.Value Then acconti = .Item("AccontiPagati")
                    If Not .Item("Acconti") Is DBNull.Value Then Acconto_ = .Item("Acconti")
                    Item.Acconti = acconti + Acconto_



                End With

                Return Item

            End Get
        End Property
        ''' <summary>
        ''' Same clamping; Totale comes from ImpDovuto, and Acconti adds AccontiPagati and
        ''' ContiAcconti with nulls read as 0.
        ''' </summary>
        ReadOnly Property ItemClienti(ByVal index As Short) As StrClienteDoc
            Get
                Dim ritCliente As New StrClienteDoc
                If index > dtableClienti.Rows.Count - 1 Then index = dtableClienti.Rows.Count - 1
                With dtableClienti.Rows(index)


                    ritCliente.IDCliente = .Item("IDFornitore")
                    ritCliente.RagioneSociale = .Item("RagioneSoc").ToString.Trim
                    ritCliente.Comune = .Item("Comune").ToString.Trim
                    ritCliente.Provincia = .Item("Prov").ToString.Trim
                    ritCliente.Telefono = .Item("Telefono").ToString.Trim
                    ritCliente.TelAmministrativo = .Item("TelAmm").ToString.Trim
                    ritCliente.TelCommerciale = .Item("TelComm").ToString.Trim
                    ritCliente.TelFax = .Item("fax").ToString.Trim
                    ritCliente.Totale = .Item("ImpDovuto")

                    Dim acconti As Double = 0
                    Dim Acconto_ As Double = 0

                    If Not .Item("AccontiPagati") Is DBNull.Value Then acconti = .Item("AccontiPagati")
                    If Not .Item("ContiAcconti") Is DBNull.Value Then Acconto_ = .Item("ContiAcconti")
                    ritCliente.Acconti = acconti + Acconto_



                End With

                Return ritCliente

            End Get
        End Property
        Public Structure StrClienteDoc
            Public IDCliente As Integer
            Public RagioneSociale As String
            Public Comune As String
            Public Provincia As String
            Public Telefono As String
            Public TelCommerciale As String
            Public TelAmministrativo As String
            Public TelFax As String
            Public Totale As Double
            Public Acconti As Double

        End Structure
        Public Structure StrDocs
            Public IDDoc As Integer
            Public IDIntestatario As Integer
            Public IDTipoDoc As Integer
            Public TipoDocumento As ClsDocumenti.TypeDocumento
            Public NumDoc As Integer
            Public LettDoc As String
            Public datadoc As Date
            Public RagioneSociale As String
            Public Totale As Double
            Public Acconti As Double
        End Structure

    End Class
#End Region


    ''' <summary>
    ''' Orders movements by operation date, then by number, then by payee; items equal on all three
    ''' compare as 0, and Array.Sort does not keep such ties in their earlier order.
    ''' </summary>
    Class SortArray
        Implements IComparer(Of _StrItem)

        Function Compare(ByVal x As _StrItem, ByVal y As _StrItem) As Integer Implements IComparer(Of _StrItem).Compare

            ' Example: two movements on the same day numbered 3 and 5 sort 3 first; the same date
            ' and number fall through to the payee comparison.
            If x.Item.DataOperazione > y.Item.DataOperazione Then Return 1
            If x.Item.DataOperazione < y.Item.DataOperazione Then Return -1
            If x.Item.numero > y.Item.numero Then Return 1
            If x.Item.numero < y.Item.numero Then Return -1
            If x.Item.Beneficiario > y.Item.Beneficiario Then Return 1
            If x.Item.Beneficiario < y.Item.Beneficiario Then Return -1
            Return 0
        End Function
    End Class


    ''' <summary>
    ''' Add reads IDTipoOperazione as this enum, so stored operation types follow this order, from 0
    ''' for Entrata up to 5 for Bancomat.
    ''' </summary>
    Public Enum EnuTab
        Entrata = 0
        Uscita
        Trasferimento
        Prelievo
        Carta
        Bancomat
    End Enum
    ''' <summary>
    ''' Selector for CaricaDTableDoc; Tutti reloads every cached table.
    ''' </summary>
    Private Enum EnuRiCarica
        Tutti
        DocAcquisto
        DocVendita
        Banche
        Carte
        Conti
        SuddivisioniAll
        Categorie
        SottoCategorie
    End Enum
    ''' <summary>
    ''' Bounds and value copied onto frmP.ProgressBar1 during loads.
    ''' </summary>
    Structure StrProgressbar
        Public Max As Integer
        Public Min As Int16
        Public value As Integer
    End Structure

    ''' <summary>
    ''' One cached movement: the stored record plus display strings resolved from the lookup tables,
    ''' and Tab, chosen from the flags by the last-true-wins precedence.
    ''' </summary>
    Structure _StrItem
        Public Item As StrPrimaNota

        Public Categoria As String
        Public SottoCategoria As String
        Public Titolo As String

        Public Tipo As EnuTab
        Public Tab As EnuTab
        Public Banca As String
        Public carta As String
        Public Documento As String
        Public Conto As String

    End Structure
    ''' <summary>
    ''' A PrimaNota row as read and written here: ID 0 means not yet saved, IDContoDa and IDContoA
    ''' give the two accounts of a transfer, and an unset DataConsegnaTitolo (year 1) is not
    ''' written.
    ''' </summary>
    Structure StrPrimaNota
        Public ID As Integer
        Public IDConto As Integer
        Public IDContoDa As Integer
        Public IDContoA As Integer
        Public numero As Integer
        Public Beneficiario As String
        Public Importo As Double
        Public Iva As Double
        Public Suddivisione As Boolean
        Public Suddivisioni() As StrSuddivisione
        Public IDCategoria As Integer
        Public IDSottoCategoria As Integer
        Public IDTitolo As Integer
        Public DataOperazione As Date
        Public DataRegistrazione As Date
        Public DataConsegnaTitolo As Date
        Public IDTipoOperazione As Integer
        Public Entrata As Boolean
        Public Uscita As Boolean
        Public Trasferimento As Boolean

        Public Prelievo As Boolean
        Public CartaCredito As Boolean
        Public Bancomat As Boolean

        Public Note As String

        Public IDBanca As Integer
        Public IDCarta As Integer
        Public IDDocumento As Integer
        Public Controllato As Boolean
        Public serie As String
    End Structure
    ''' <summary>
    ''' One payment title read from TipoPagamento.csb.
    ''' </summary>
    Private Structure StrTitoli
        Public ID As Integer
        Public Titolo As String
    End Structure
    ''' <summary>
    ''' ReturnConto produces only the first three values.
    ''' </summary>
    Public Enum EnuTipo
        Cassa
        Banca
        CartaDiCredito
        Tutti
    End Enum
    ''' <summary>
    ''' One line of a split movement; ID 0 marks a line that Add will insert.
    ''' </summary>
    Structure StrSuddivisione
        Public ID As Integer
        Public IDPrimaNota As Integer
        Public Importo As Double
        Public IDCatego As Integer
        Public IDSottoCatego As Integer
        Public Categoria As String
        Public SottoCategoria As String
        Public Iva As Double
        Public Descrizione As String
    End Structure
    ''' <summary>
    ''' SaldoIniziale is not filled by Conti_Item or ReturnConto.
    ''' </summary>
    Structure StrConti
        Public ID As Integer
        Public Descrizione As String
        Public principale As Boolean
        Public Sistema As Boolean
        Public Tipo As EnuTipo
        Public IDbanca As Integer
        Public IDCarta As Integer

        Public SaldoIniziale As Double
    End Structure
    Structure StrCategorie
        Public ID As Integer
        Public Entrata As Boolean
        Public Descrizione As String
    End Structure
    Structure StrSottoCategorie
        Public ID As Integer
        Public IDCatego As Integer
        Public Descrizione As String
    End Structure
    Structure StrBanche
        Public ID As Integer
        Public Banca As String
        Public IBAN As String
        Public conto As String
        Public Sede As String
        Public Principale As Boolean
        Public Fido As Double
    End Structure
    Structure StrCarte
        Public ID As Integer
        Public Descrizione As String
        Public Fido As Double
        Public Principale As Boolean
    End Structure
End Class
