' Represents one catalogue article as an in-memory object that is filled from database rows,
' edited through properties and written back by Save. Loading goes either through the ID
' constructor, which runs the Articolo query, or through a constructor that reads DataRows fetched
' beforehand. Both fill the scalar fields, take the current prices from Prezzi, then load
' packagings and, for composite articles, their component doses. Save writes the Articolo row
' first so that a new ID exists, then the image, stock, packaging and component rows that refer to
' it. Numeric type IDs and the ArtTipo and CatTipology enums are kept in step by the Return*
' mapping functions and the paired property setters.
Option Explicit On
Imports Libreria.Funzioni
Imports System.Data.SqlClient

Public Class ClsArticolo

    ''' <summary>
    ''' Column names used by Save when staging fields; some differ from the member name, e.g.
    ''' IDArtImg writes the "IDArt" column, Posizione writes "Position" and PrzAcquisto holds
    ''' "PrzA". They are instance fields with initializers, so Save creates an instance before
    ''' reading them.
    ''' </summary>
    Private Class Campo
        Public ID As String = "ID"
        Public CodiceArticolo As String = "CodiceArticolo"
        Public Descrizione As String = "Descrizione"
        Public IDCatego As String = "IDCatego"
        Public IDSottoCatego As String = "IDSottoCatego"
        Public UM As String = "UM"
        Public IDTipologia As String = "IDTipologia"
        Public IDTipoProduzione As String = "IDTipoProduzione"
        Public IDTipoVendita As String = "IDTipoVendita"
        Public IDTipoArticolo As String = "IDTipoArticolo"
        Public IDGaranzia As String = "IDGaranzia"
        Public FuoriProduzione As String = "FuoriProduzione"
        Public Sospeso As String = "Sospeso"
        Public NumSerie As String = "NumSerie"
        Public IDUbicazione As String = "IDUbicazione"
        Public Attivo As String = "Attivo"
        Public Rapporto As String = "Rapporto"
        Public CodDir As String = "CodDir"
        Public Visibile As String = "Visibile"
        Public IDIva As String = "IDIva"
        Public Img As String = "Img"
        Public IDArtImg As String = "IDArt"
        Public Etichetta As String = "Etichetta"
        Public Posizione As String = "Position"
        Public SottoCategoria As String = "SottoCategoria"
        Public Categoria As String = "Categoria"
        Public Quantita As String = "Quantita"
        Public PrzAcquisto As String = "PrzA"
        Public PrzVendita As String = "PrzV"
        Public PrzAcquistoNoDoc As String = "PrzAcquistoNoDoc"
    End Class


    ''' <summary>
    ''' Zero marks an article not yet stored: Save inserts a new Articolo row and then replaces this
    ''' value with the ID the database assigned, while any other value makes Save update the
    ''' existing row.
    ''' </summary>
    Private _ID As Integer = 0
    Private _CodiceArticolo As String = ""
    Private _Descrizione As String
    Private _IDCatego As Integer = 0
    Private _IDSottocatego As Integer = 0
    ''' <summary>
    ''' Defaults that apply to an article built with the parameterless constructor; loading from a
    ''' row overwrites every one of them.
    ''' </summary>
    Private _UM As String = "n."
    Private _IDTipologia As Integer = 0
    Private _IDTipoProduzione As Integer = 0
    Private _IDTipoVendita As Integer = 0
    Private _IDTipoArticolo As Integer = 0
    Private _IDGaranzia As Integer
    Private _FuoriProduzione As Boolean
    Private _Sospeso As Boolean = False
    Private _Attivo As Boolean = True
    Private _NumSerie As String
    Private _IDUbicazione As Integer = 0
    ''' <summary>
    ''' Stored and saved as the Rapporto column; nothing in this class computes with it.
    ''' </summary>
    Private _rapporto As Double = 0.0
    Private _visibile As Boolean = True
    ''' <summary>
    ''' Kept as text here but converted with CInt when its uniqueness is checked, so for a new
    ''' article it must hold a numeric string.
    ''' </summary>
    Private _codDir As String = "000"
    Private _Img As String = ""
    Private _etichetta As String = ""
    ''' <summary>
    ''' When the loaded position column is null, NullNum supplies 99 instead of this default.
    ''' </summary>
    Private _posizione As Integer = 0
    Private _IDIva As Integer = 0
    Private _Quantita As Double = 0.0
    ''' <summary>
    ''' Stays 20 only until a row is loaded; caricaArticolo sets 0 if the Iva column cannot be
    ''' converted, while the row-array constructor does not catch that failure.
    ''' </summary>
    Private _IvaAcquisto As Double = 20
    Private _categoria As String = ""
    Private _sottocategoria As String = ""

    Private _PrzA As Double = 0.0
    Private _PrzV As Double = 0.0
    ''' <summary>
    ''' Both arrays are taken as they are from the Prezzi object built during loading; _PrzA and
    ''' _PrzV hold only the first entry of each.
    ''' </summary>
    Private _PrezziAcquisto As Prezzi._PrzA()
    Private _PrezziVendita() As Prezzi._PrzV
    Private _Tipologia As CatTipology
    Private _TipoVendita As String
    Private _TipoArticolo As ArtTipo
    Private _Ubicazione As String
    ''' <summary>
    ''' Nothing until packagings are loaded or added; Confezioni_Items and the Confezione property
    ''' treat Nothing as a single packaging of value 1.
    ''' </summary>
    Private _Conf() As Confezioni
    ''' <summary>
    ''' Held only in memory: neither loading routine reads it and Save does not write it.
    ''' </summary>
    Private _IDCollega As Integer = 0

    ''' <summary>
    ''' Filled only for articles whose type is Composto, by CaricaComposti, and written back by
    ''' SalvaComposti.
    ''' </summary>
    Private _Composti() As ClsComposti

    ''' <summary>
    ''' ReturnIDTipoArt maps each member to its position plus one, so Normale becomes ID 1 and
    ''' CDeposito becomes ID 11; ReturnTipoArt reverses this.
    ''' </summary>
    Public Enum ArtTipo
        Normale
        Dosi
        Peso
        Composto
        Distinta
        Aggio
        Misura
        Origine
        Seriale
        NumUscita
        CDeposito
    End Enum
    ''' <summary>
    ''' The numeric IDs do not follow member order: Peso has ID 9 and TColor has ID 15, while
    ''' Ferramenta through Complesso take 10 to 14. See ReturnTipology and ReturnIDTipologia.
    ''' </summary>
    Public Enum CatTipology
        Ordinario
        Tabacchi
        Bar
        Edicola
        Libreria
        Ristorante
        Pizzeria
        Alimentari
        TColor
        Ferramenta
        Lotterie
        Aggio
        Postali
        Peso
        Complesso
    End Enum
    ''' <summary>
    ''' One packaging of the article. IDConf is 0 until Save_Confezioni inserts the row and reads
    ''' back the new ID; a value of 1 with an empty barcode is treated as the default packaging by
    ''' add_Confezione and Confezioni_Items.
    ''' </summary>
    Public Structure Confezioni
        Dim Confezione As Double
        Dim IDConf As Integer
        Dim Codbar As String
        Dim IDCodBar As Integer
    End Structure

    ''' <summary>
    ''' Crea una classe Articolo partendo dalla conoscenza dell'ID
    ''' </summary>
    ''' <param name="IDArticolo"></param>
    ''' <remarks></remarks>

    Public Sub New(ByVal IDArticolo As Integer)
        ' The ID is set before loading because caricaArticolo uses it as the query parameter; if
        ' no row matches, the fields keep their defaults but packagings and accessories are still
        ' queried.
        _ID = IDArticolo
        caricaArticolo()
    End Sub

    ''' <summary>
    ''' Leaves every field at its declared default with ID 0, so a later Save inserts a new article;
    ''' Descrizione must be set first because Save reads its length.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Carica nella classe i membri cercandoli in un gruppo di DataRow restituito da una precedente query.
    ''' </summary>
    ''' <param name="drows">Array di DataRow restituito da una clausola Select() di un DataTable.</param>
    ''' <param name="IDArticolo">ID dell'Articolo da caricare</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal drows() As DataRow, ByVal IDArticolo As Integer)
        Dim row As DataRow
        Dim Prezzi As Prezzi

        ' The ID is assigned even when no row is supplied, so the object still points at that
        ' article.
        _ID = IDArticolo

        ' With no rows nothing else happens: packagings and composite doses are not loaded in that
        ' case.
        If drows.Length = 0 Then
        Else

            ' Every row overwrites the same fields, so with several rows the values of the last
            ' one remain.
            For Each row In drows
                _CodiceArticolo = row("CodiceArticolo").ToString.Trim
                _Descrizione = row("Descrizione").ToString.Trim
                _IDCatego = CType(row("IDCatego"), Integer)
                _IDSottocatego = CType(row("IDSottocatego"), Integer)
                _UM = row("UM").ToString.Trim
                _IDTipologia = CType(row("IDTipologia"), Integer)
                _IDTipoProduzione = CType(row("IDTipoProduzione"), Integer)
                _IDTipoVendita = CType(row("IDTipoVendita"), Integer)
                _IDTipoArticolo = CType(row("IDTipoArticolo"), Integer)
                _IDGaranzia = CType(row("IDGaranzia"), Integer)
                _FuoriProduzione = CType(row("FuoriProduzione"), Boolean)
                _Sospeso = CType(row("Sospeso"), Boolean)
                _Attivo = CType(row("Attivo"), Boolean)
                _NumSerie = row("NumSerie").ToString.Trim
                _IDUbicazione = CType(row("IDUbicazione"), Integer)
                _rapporto = CType(row("rapporto"), Double)
                _visibile = CType(row("visibile"), Boolean)
                _codDir = row("codDir").ToString.Trim
                ' NullStr and NullNum replace null columns before conversion; the other columns
                ' are converted directly and must not be null.
                _Img = NullStr(row("Img")).ToString.Trim
                _etichetta = NullStr(row("etichetta")).ToString.Trim
                _posizione = CType(NullNum(row("position"), 99), Integer)
                _IDIva = CType(row("IDIva"), Integer)
                _IvaAcquisto = CType(row("Iva"), Double)
                _categoria = row("categoria").ToString.Trim
                _sottocategoria = row("sottocategoria").ToString.Trim
                _Quantita = CType(NullNum(row("quantita"), 0.0), Double)

                ' Prezzi is built from the article ID, so a query per row runs here even though
                ' the rest of the data comes from the supplied rows.
                Prezzi = New Libreria.Prezzi(_ID)

                ' When no purchase price is recorded in Prezzi, the PrzAcquistoNoDoc column of the
                ' row is used instead; e.g. zero Prezzi entries and a column value of 2.5 give
                ' _PrzA = 2.5.
                If Prezzi.Count_PrzA = 0 Then
                    _PrzA = CType(row("PrzAcquistoNoDoc"), Double)
                Else
                    _PrzA = Convert.ToDouble(Prezzi.Item_PrzA(0).PrezzoAcquisto)
                End If

                ' Unlike the purchase price there is no fallback column: with no sale price
                ' recorded the price is 0.
                If Prezzi.Count_PrzV = 0 Then
                    _PrzV = 0.0
                Else
                    _PrzV = Convert.ToDouble(Prezzi.Item_PrzV(0).PrezzoVendita)
                End If

                _PrezziAcquisto = Prezzi.PrezziAcquisto
                _PrezziVendita = Prezzi.PrezziVendita

                ' The integer overload of ReturnTipology is chosen here because _IDTipologia is an
                ' Integer; an unknown ID becomes Ordinario.
                _Tipologia = CType(ReturnTipology(_IDTipologia), CatTipology)
                ' A null sale type is shown as "Ordinaria" rather than an empty string.
                If row("TipoVendita") Is System.DBNull.Value Then
                    _TipoVendita = "Ordinaria"
                Else
                    _TipoVendita = row("TipoVendita").ToString.Trim
                End If
                _TipoArticolo = CType(ReturnTipoArt(_IDTipoArticolo), ArtTipo)
                _Ubicazione = row("Ubicazione").ToString.Trim

            Next row
            ' Both loads run after the loop because they need _ID and _TipoArticolo already set;
            ' CaricaAccessori depends on the article type.
            Me.CaricaConfezioni()
            Me.CaricaAccessori()
        End If

    End Sub

    ''' <summary>
    ''' Loads the article with the given _ID through the Articolo query and fills the same fields as
    ''' the row-array constructor, in the same order.
    ''' </summary>
    Private Sub caricaArticolo()
        Dim q As QueryGest = New QueryGest("Articolo")
        Dim row As DataRow
        Dim Prezzi As Prezzi

        ' The first query parameter receives the article ID; the query text itself is defined by
        ' QueryGest.
        q(0).Valore = _ID

        With q.Dtable

            ' If several rows come back, the last one wins, as in the row-array constructor.
            For Each row In .Rows
                _CodiceArticolo = row("CodiceArticolo").ToString.Trim
                _Descrizione = row("Descrizione").ToString.Trim
                _IDCatego = CType(row("IDCatego"), Integer)
                _IDSottocatego = CType(row("IDSottocatego"), Integer)
                _UM = row("UM").ToString.Trim
                _IDTipologia = CType(row("IDTipologia"), Integer)
                _IDTipoProduzione = CType(row("IDTipoProduzione"), Integer)
                _IDTipoVendita = CType(row("IDTipoVendita"), Integer)
                _IDTipoArticolo = CType(row("IDTipoArticolo"), Integer)
                _IDGaranzia = CType(row("IDGaranzia"), Integer)
                _FuoriProduzione = CType(row("FuoriProduzione"), Boolean)
                _Sospeso = CType(row("Sospeso"), Boolean)
                _Attivo = CType(row("Attivo"), Boolean)
                _NumSerie = row("NumSerie").ToString.Trim
                _IDUbicazione = CType(row("IDUbicazione"), Integer)
                _rapporto = CType(row("rapporto"), Double)
                _visibile = CType(row("visibile"), Boolean)
                _codDir = row("codDir").ToString.Trim
                _Img = NullStr(row("Img")).ToString.Trim
                _etichetta = NullStr(row("etichetta")).ToString.Trim
                _posizione = CType(NullNum(row("position"), 99), Integer)
                _IDIva = CType(row("IDIva"), Integer)
                ' Here a failed conversion of Iva, for instance a null value, sets 0 instead of
                ' raising an error.
                Try
                    _IvaAcquisto = CType(row("Iva"), Double)
                Catch ex As Exception
                    _IvaAcquisto = 0.0
                End Try
                _categoria = row("categoria").ToString.Trim
                _sottocategoria = row("sottocategoria").ToString.Trim
                _Quantita = CType(NullNum(row("quantita"), 0.0), Double)

                Prezzi = New Libreria.Prezzi(_ID)

                If Prezzi.Count_PrzA = 0 Then
                    _PrzA = CType(row("PrzAcquistoNoDoc"), Double)
                Else
                    _PrzA = Convert.ToDouble(Prezzi.Item_PrzA(0).PrezzoAcquisto)
                End If

                If Prezzi.Count_PrzV = 0 Then
                    _PrzV = 0.0
                Else
                    _PrzV = Convert.ToDouble(Prezzi.Item_PrzV(0).PrezzoVendita)
                End If

                _PrezziAcquisto = Prezzi.PrezziAcquisto
                _PrezziVendita = Prezzi.PrezziVendita

                _Tipologia = CType(ReturnTipology(_IDTipologia), CatTipology)
                If row("TipoVendita") Is System.DBNull.Value Then
                    _TipoVendita = "Ordinaria"
                Else
                    _TipoVendita = row("TipoVendita").ToString.Trim
                End If
                _TipoArticolo = CType(ReturnTipoArt(_IDTipoArticolo), ArtTipo)
                _Ubicazione = row("Ubicazione").ToString.Trim
            Next row
        End With
        ' These run even when the query returned no rows, so an unknown ID still triggers the
        ' packaging and dose queries.
        Me.CaricaConfezioni()
        Me.CaricaAccessori()
    End Sub

    ''' <summary>
    ''' Carica nell'oggetto eventuali accessori presenti per l'articolo attuale.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CaricaAccessori()

        ' Only Composto articles load extra data; the Dosi branch is empty and every other type
        ' loads nothing.
        Select Case _TipoArticolo
            Case ArtTipo.Dosi

            Case ArtTipo.Composto
                Me.CaricaComposti()
        End Select

    End Sub

    ''' <summary>
    ''' Salva gli eventuali accessori presenti per l'articolo attuale.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SalvaAccessori()

        ' Mirrors CaricaAccessori: only Composto articles save component doses, and Save calls
        ' this last, after _ID is known.
        Select Case _TipoArticolo
            Case ArtTipo.Dosi

            Case ArtTipo.Composto
                Me.SalvaComposti()
        End Select

    End Sub

#Region "Composti"
    ''' <summary>
    ''' Matrice contenente le dosi necessarie al completamento dell'articolo composto corrente.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Composti() As ClsComposti()
        Get
            Composti = _Composti
        End Get
        Set(ByVal Value As ClsComposti())
            _Composti = Value
        End Set
    End Property

    ''' <summary>
    ''' Carica le Dosi associate ad un Articolo.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CaricaComposti()
        ' Reads the component doses of this article through the Art_Composti query and rebuilds
        ' _Composti with one entry per row.
        Dim q As QueryGest = New QueryGest("Art_Composti")
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim iRow As Short

        q(0).Valore = _ID
        dTable = q.Dtable

        ' With no rows the method returns before q.Kill and leaves _Composti as it was.
        If dTable.Rows.Count = 0 Then
            Exit Sub
        Else

            ReDim Me._Composti(dTable.Rows.Count - 1)
        End If

        iRow = 0

        ' iRow follows the row order, so _Composti keeps the order returned by the query.
        For Each dRow In dTable.Rows
            With Me._Composti(iRow)
                .ID = CType(dRow("ID"), Integer)
                .IDArt = CType(dRow("IDArt"), Integer)
                .IDDose = CType(dRow("IDDose"), Integer)
                .IDArtIntero = CType(dRow("IDArtIntero"), Integer)
                ' The entry's own description is used when present; otherwise the DescArt column
                ' supplies it.
                If dRow("Descrizione") Is DBNull.Value Then
                    .Descrizione = dRow("DescArt").ToString.Trim
                Else
                    .Descrizione = dRow("Descrizione").ToString.Trim
                End If
                ' A null dose counts as 1, e.g. a component without a dose value contributes one
                ' unit.
                If dRow("Dose") Is DBNull.Value Then
                    .QuDose = 1
                Else
                    .QuDose = CDbl(dRow("Dose"))
                End If
            End With
            iRow += 1
        Next
        ' Kill on the query runs only on the path where rows were found.
        q.Kill()

    End Sub

    ''' <summary>
    ''' Aggiunge e aggiorna un articolo composto alla lista già presente. 
    ''' Se trova una corrispondenza, aggiorna le informazioni del composto corrispondente con quelle fornìte nella nuova istanza.
    ''' </summary>
    ''' <param name="Composto">Istanza di classe ClsComposti da aggiungere o aggiornare.</param>
    ''' <remarks></remarks>
    Public Sub composti_Add(ByVal Composto As ClsComposti)
        ' Matches an incoming component against the list by IDDose. A match replaces the stored
        ' entry but keeps its ID, so SalvaComposti updates that database row instead of inserting
        ' a new one; no match appends an entry.
        Dim nverifyID As Integer
        Dim trovato As Boolean
        Dim Index As Short
        Dim Count As Integer

        ' First component: a one-slot array is created and only ID, IDDose and IDArtIntero are
        ' copied, with IDArt forced to this article.
        If _Composti Is Nothing Then
            ReDim Me._Composti(0)
            Count = 0
            With Me._Composti(Count)
                .ID = Composto.ID
                .IDArt = Me._ID
                .IDDose = Composto.IDDose
                .IDArtIntero = Composto.IDArtIntero
            End With
            Exit Sub
        End If

        trovato = False
        nverifyID = 0
        For Index = 0 To Me._Composti.Length - 1
            ' Only the first entry with the same IDDose is replaced; the whole incoming object is
            ' stored, including its description and dose.
            If _Composti(Index).IDDose = Composto.IDDose Then
                nverifyID = _Composti(Index).ID
                _Composti(Index) = Composto
                _Composti(Index).ID = nverifyID
                trovato = True
                Exit For
            End If
        Next
        ' A new entry copies the same four values as the first-component branch; Descrizione and
        ' QuDose of the incoming object are not copied.
        If Not trovato Then
            ReDim Preserve Me._Composti(Me._Composti.Length)
            Count = Me._Composti.Length - 1
            With Me._Composti(Count)
                .ID = Composto.ID
                .IDArt = Me._ID
                .IDDose = Composto.IDDose
                .IDArtIntero = Composto.IDArtIntero
            End With
        End If
    End Sub

    ''' <summary>
    ''' Cancella un elemento della pool di composti, specificandone la classe.
    ''' </summary>
    ''' <param name="composto">Istanza della classe ClsComposti da cancellare.</param>
    ''' <remarks></remarks>
    Public Sub composti_Del(ByVal composto As ClsComposti)
        ' Finds the entry by ID and delegates to the Integer overload; if no entry has that ID,
        ' nothing happens.
        Dim i As Int16
        For i = 0 To _Composti.Length - 1
            If _Composti(i).ID = composto.ID Then
                Me.composti_Del(_Composti(i).ID)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Cancella un elemento della pool di composti, specificandone l'indice.
    ''' </summary>
    ''' <param name="Index">Numerico Short indicante la posizione dell'elemento.</param>
    ''' <remarks></remarks>
    Public Sub composti_Del(ByVal Index As Int16)
        ' Looks up the entry at that position and removes it by its ID through the Integer
        ' overload, so an index beyond the end does nothing.
        Dim i As Int16
        For i = 0 To _Composti.Length - 1
            If i = Index Then
                Me.composti_Del(_Composti(i).ID)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Cancella un elemento della pool di composti, specificandone l'ID di riferimento.
    ''' </summary>
    ''' <param name="ID">Numerico Integer contenente l'identificativo del composto da cancellare.</param>
    ''' <remarks></remarks>
    Public Sub composti_Del(ByVal ID As Integer)
        ' Builds a copy without the matching entry and replaces _Composti with it; SalvaComposti
        ' later deletes the database row whose ID no longer appears.
        Dim i As Int16, k As Int16
        Dim nComposti() As ClsComposti

        ' An empty list returns early, so the copy below is never sized to -1 elements.
        If _Composti.Length = 0 Then
            Exit Sub
        End If

        ' The new array has room for exactly one fewer element; only the first entry with the
        ' given ID is removed.
        ReDim nComposti(_Composti.Length - 2)

        i = 0
        For k = 0 To _Composti.Length - 1
            ' Once an entry has been skipped, i stays behind k and every later entry is kept, even
            ' one with the same ID.
            If Not _Composti(k).ID = ID OrElse i < k Then
                nComposti(i) = _Composti(k)
                i += 1
            End If
        Next

        _Composti = nComposti

    End Sub

    ''' <summary>
    ''' Salva i Composti presenti per l'Articolo attuale.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SalvaComposti()
        ' Synchronises the Bar_Composti table with _Composti: rows whose ID is no longer in the
        ' list are deleted, entries with ID 0 are inserted and the rest are updated.
        If _Composti Is Nothing Then Exit Sub
        Dim dTable As DataTable
        Dim query As QueryGest
        Dim trovato As Boolean
        Dim dRow As DataRow
        Dim i As Short
        Dim unDose As ClsComposti


        ' The deletion pass runs only when the shared dataset already holds an Art_Composti table,
        ' i.e. after a load has used that query.
        If Not dbase.myDataSet.Tables("Art_Composti") Is Nothing Then


            ' An empty list deletes every Bar_Composti row of the article and skips the insert and
            ' update pass.
            If _Composti.Length = 0 Then
                dbase.SQLDelRecord("Bar_Composti", "IDArt = " & CStr(Me._ID))
                Exit Sub
            End If

            query = New QueryGest("Art_Composti")
            query(0).Valore = _ID
            dTable = query.Dtable

            ' Each stored row is kept only if some entry in the list still has its ID; e.g. stored
            ' IDs 4 and 7 with list IDs 4 and 0 delete row 7.
            For Each dRow In dTable.Rows
                trovato = False
                For i = 0 To _Composti.Length - 1
                    If dRow("ID") = _Composti(i).ID Then
                        trovato = True
                        Exit For
                    End If
                Next

                If Not trovato Then
                    dbase.SQLDelRecord("Bar_Composti", "ID = " & dRow("ID"))
                End If
            Next
        End If
        ' Salvataggio dei dati

        For Each unDose In _Composti
            ' ID 0 marks an entry never saved, which is inserted; IDArt is written only on insert,
            ' because updates target a row that already belongs to this article.
            If unDose.ID = 0 Then
                dbase.SQLField("IDArt") = Me._ID
                dbase.SQLField("IDDose") = unDose.IDDose
                dbase.SQLField("IDArtIntero") = unDose.IDArtIntero
                dbase.SQLAddrecord("Bar_Composti")
            Else
                dbase.SQLField("IDDose") = unDose.IDDose
                dbase.SQLField("IDArtIntero") = unDose.IDArtIntero
                dbase.SQLUpdateRecord("Bar_Composti", "ID = " & CStr(unDose.ID))
            End If
        Next


    End Sub

#End Region

    ''' <summary>
    ''' Salva l'Articolo attuale su Database
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Save()
        ' Each block below stages its fields with Dbase.SQLField and then writes them with one add
        ' or update call on its table. The Articolo row comes first so that a new article has an
        ' ID before the image, stock, packaging and component rows are written.
        Dim Campo As New Campo()
        Dim Inserimento As Boolean

        Dbase.SQLField(Campo.CodiceArticolo) = _CodiceArticolo

        ' A description longer than 99 characters is cut to its first 98, e.g. 120 characters
        ' become 98; a description that is Nothing makes this check fail.
        If Me._Descrizione.Length > 99 Then
            Me._Descrizione = Me._Descrizione.Substring(0, 98)
        End If
        Dbase.SQLField(Campo.Descrizione) = _Descrizione
        Dbase.SQLField(Campo.IDCatego) = _IDCatego
        Dbase.SQLField(Campo.IDSottoCatego) = _IDSottocatego
        Dbase.SQLField(Campo.UM) = _UM
        Dbase.SQLField(Campo.IDTipologia) = _IDTipologia
        Dbase.SQLField(Campo.IDTipoProduzione) = _IDTipoProduzione
        Dbase.SQLField(Campo.IDTipoVendita) = _IDTipoVendita
        Dbase.SQLField(Campo.IDTipoArticolo) = _IDTipoArticolo
        Dbase.SQLField(Campo.IDGaranzia) = _IDGaranzia
        Dbase.SQLField(Campo.FuoriProduzione) = _FuoriProduzione
        Dbase.SQLField(Campo.Sospeso) = _Sospeso
        Dbase.SQLField(Campo.Attivo) = _Attivo
        Dbase.SQLField(Campo.NumSerie) = _NumSerie
        Dbase.SQLField(Campo.IDUbicazione) = _IDUbicazione
        Dbase.SQLField(Campo.Rapporto) = _rapporto
        Dbase.SQLField(Campo.Visibile) = _visibile

        ' Only new articles are checked for a duplicate direct code; a duplicate is saved as "0"
        ' and the user is warned, while existing articles write their code unchecked.
        If Me._ID = 0 Then
            If Not Me.verifyExistCodDir(_codDir) Then
                Dbase.SQLField(Campo.CodDir) = _codDir
            Else
                Dbase.SQLField(Campo.CodDir) = "0"
                MsgBox("Codice Diretto già esistente, non salvato!", MsgBoxStyle.Exclamation)
            End If
        Else
            Dbase.SQLField(Campo.CodDir) = _codDir
        End If
        Dbase.SQLField(Campo.IDIva) = _IDIva
        Dbase.SQLField(Campo.PrzAcquistoNoDoc) = _PrzA
        Inserimento = False

        ' Inserimento is left False for a new article and set True when an existing row is
        ' updated; the image and stock blocks below branch on it.
        If _ID = 0 Then
            Dbase.SQLAddrecord("Articolo")
            ' The new ID is read back at once because every following table and the packaging and
            ' component saves refer to the article by it.
            _ID = Dbase.LastID("Articolo")
        Else
            Inserimento = True
            Dbase.SQLUpdateRecord("Articolo", "ID=" & CStr(_ID))
        End If

        'Aggiornamento immagine e posizione
        Dbase.SQLField(Campo.Img) = _Img

        ' A label longer than 50 characters is stored as its first 49, e.g. 60 characters become
        ' 49.
        If _etichetta.Length > 50 Then
            Dbase.SQLField(Campo.Etichetta) = _etichetta.Substring(0, 49)
        Else
            Dbase.SQLField(Campo.Etichetta) = _etichetta
        End If
        Dbase.SQLField(Campo.Posizione) = _posizione
        Dbase.SQLField(Campo.IDArtImg) = _ID
        ' A new article gets a fresh image row; an existing one updates its row or inserts one if
        ' none exists yet.
        If Inserimento = False Then
            Dbase.SQLAddrecord("Touch_Img")
        Else
            ' Verifica se è presente un record per l'articolo
            If Me.VerificaExistRecord("Touch_Img") = False Then
                Dbase.SQLAddrecord("Touch_Img")
            Else
                Dbase.SQLUpdateRecord("Touch_Img", "IDArt=" & CStr(_ID))
            End If
        End If

        'Aggiornamento Giacenza
        Dbase.SQLField(Campo.Quantita) = _Quantita

        ' Stock follows the same rule as the image row: insert for a new article, otherwise update
        ' when a row exists and insert when it does not.
        Dbase.SQLField("IDArt") = _ID
        If Inserimento = False Then
            Dbase.SQLAddrecord("Qu_Ordinario")
        Else
            If Me.VerificaExistRecord("Qu_Ordinario") = True Then
                Dbase.SQLUpdateRecord("Qu_Ordinario", "IDArt=" & CStr(_ID))
            Else
                Dbase.SQLAddrecord("Qu_Ordinario")
            End If

        End If

        ' Salva le confezioni
        Me.Save_Confezioni()

        ' Salva gli accessori
        Me.SalvaAccessori()

    End Sub

    ''' <summary>
    ''' Verifica se un articolo è già presente su DB per decidere se fare un'Inserimento o un'Update 
    ''' </summary>
    ''' <param name="Tabella">Tabella nella quale fare la verifica</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function VerificaExistRecord(ByVal Tabella As String) As Object
        ' Runs a query for the IDArt of this article on the given table and reports only whether
        ' any row came back; the reader is closed on both paths and the Boolean result is returned
        ' boxed as Object.
        Dim Drd As SqlDataReader
        Drd = CType(dbase.EseguiQuery("select IDArt from " & Tabella & " where IDArt = " & CStr(_ID)), SqlDataReader)
        If Drd.HasRows = False Then
            Drd.Close()
            Return False
        Else
            Drd.Close()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Cancella l'Articolo attuale da DB
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Kill()
        ' Deletes only the Articolo row; image, stock, packaging and component rows are not
        ' touched here.
        Dbase.SQLDelRecord("Articolo", "ID = " & CStr(_ID))
    End Sub

    ''' <summary>
    ''' Verifica se il Codice Diretto specificato esista già in Database.
    ''' </summary>
    ''' <param name="CodDir">Stringa contenente il Codice Diretto da verificare</param>
    ''' <returns>Booleano indicante l'esito della verifica</returns>
    ''' <remarks></remarks>
    Private Function verifyExistCodDir(ByVal CodDir As String) As Boolean
        Dim Drow() As DataRow

        ' The code is converted with CInt before filtering, so "007" and "7" are the same code; a
        ' non-numeric code makes CInt raise an error.
        Drow = AllCodDirDT.Select("coddir = " & CStr(CInt(CodDir)))
        If Drow.Length = 0 Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Rebuilds _Conf from the Art_Confezioni query, one structure per row in query order.
    ''' </summary>
    Private Sub CaricaConfezioni()

        Dim Query As QueryGest
        Dim dTable As DataTable
        Dim Confez As Confezioni
        Dim irow As Short
        Dim Drow As DataRow

        ' Any Art_Confezioni table already in the shared dataset is emptied before the query runs.
        If Not Dbase.myDataSet.Tables("Art_Confezioni") Is Nothing Then Dbase.myDataSet.Tables("Art_Confezioni").Clear()


        Query = New QueryGest("Art_Confezioni")
        Query(0).Valore = Me._ID
        dTable = Query.Dtable
        ' With no rows _Conf is not reset, so an object without packagings keeps Nothing there.
        If dTable.Rows.Count > 0 Then
            Me._Conf = New Confezioni(dTable.Rows.Count - 1) {}
            irow = 0
            For Each Drow In dTable.Rows
                Confez = CType(Nothing, Confezioni)
                Confez.Confezione = CType(Drow("confezione"), Double)
                Confez.IDConf = CType(Drow("ID"), Integer)
                ' Barcode values go through NullNum and NullStr, so a packaging without a barcode
                ' gets IDCodBar 0.
                If Not Drow("IDCodBar") Is Nothing Then
                    Confez.IDCodBar = CType(NullNum(Drow("IDCodBar"), 0.0), Integer)
                    Confez.Codbar = NullStr(Drow("CodBar").ToString.Trim)
                End If
                Me._Conf(irow) = Confez
                irow += 1
            Next
        End If

    End Sub

    ''' <summary>
    ''' Aggiungi una nuova confezione
    ''' - Aggiunge una confezione se non lo trova
    ''' - Sovrascrive una confezione se trova una corrispondenza
    ''' </summary>
    ''' <param name="confezione">Confezione da aggiungere</param>
    ''' <remarks></remarks>
    Public Sub add_Confezione(ByVal confezione As Confezioni)
        ' Adds a packaging or overwrites the one with the same value. Before that it drops entries
        ' of value 0 and the default one (value 1 with no barcode). A match takes over the stored
        ' IDConf so Save_Confezioni updates its row; otherwise the packaging is appended.
        Dim conf() As Confezioni, iConf As Short, ultimo As Short, Trovato As Boolean
        Dim c As Confezioni, i As Short


        ' First packaging: a one-slot array is created and filled by the final assignment.
        If Me._Conf Is Nothing Then
            ultimo = 0
            ReDim Me._Conf(ultimo)
        Else
            ' conf refers to the same array as _Conf, so the kept entries are compacted in place
            ' at the front.
            conf = Me._Conf
            iConf = 0
            For i = 0 To Me._Conf.Length - 1
                If Not Me._Conf(i).Confezione = 0.0 Then
                    ' Only the default packaging (quantity 1 without a barcode) drops out.
                    If Not (Me._Conf(i).Codbar = "" And Me._Conf(i).Confezione = 1) Then
                        conf(iConf) = Me._Conf(i)
                        iConf += 1
                    End If
                End If
            Next


            ' When nothing was kept the array is not shrunk, which leaves the original entries in
            ' place.
            If iConf > 0 Then
                ReDim Preserve conf(iConf - 1)
            End If

            Me._Conf = conf

            ' A list reduced to the default packaging alone has it replaced by the new one, e.g.
            ' [1 without barcode] plus 6 gives [6].
            If Me._Conf.Length = 1 Then
                If Me._Conf(0).Codbar = "" And Me._Conf(0).Confezione = 1 Then
                    ' Modifica la prima
                    Me._Conf(0) = confezione
                    Exit Sub
                End If
            End If


            ' Example: [6, 12] plus a new 6 keeps the stored IDConf of 6 and replaces it; plus 24
            ' appends, giving [6, 12, 24].
            Trovato = False
            iConf = 0
            For Each c In Me._Conf
                ' Comparing with Nothing compares with 0, so entries of value 0 are skipped.
                If Not c.Confezione = Nothing Then
                    If c.Confezione = confezione.Confezione Then
                        confezione.IDConf = c.IDConf
                        conf(iConf) = confezione
                        Trovato = True
                    Else
                        conf(iConf) = c
                    End If
                    iConf += 1
                End If
            Next

            Me._Conf = conf

            ' A replaced packaging needs no extra slot, so the method returns before the array
            ' grows.
            If Trovato = True Then
                Exit Sub
            End If
            ultimo = CShort(Me._Conf.Length)
            ReDim Preserve Me._Conf(ultimo)
        End If
        Me._Conf(ultimo) = confezione
    End Sub

    ''' <summary>
    ''' Restituisce le caratterisitiche della confezione sequenzialmente.
    ''' </summary>
    ''' <param name="Index">Indice Numerico che identifica la posizione del record</param>
    ''' <returns>Restituisce una struttura</returns>
    ''' <remarks></remarks>
    Public Function Item_Confezione(ByVal Index As Short) As Confezioni
        ' Returns a structure of value 0 and IDConf 0 when there are no packagings or the index is
        ' past the end.
        Dim ListaConf As New Confezioni

        If Me._Conf Is Nothing OrElse Index > Me._Conf.Length - 1 Then
            Return ListaConf
        End If

        Return Me._Conf(Index)

    End Function

    Private Sub Save_Confezioni()
        ' Writes _Conf to Art_Confezioni in two passes: stored rows whose ID is no longer in _Conf
        ' are deleted, then each packaging is inserted or updated. Only the packaging value and,
        ' on insert, IDArt are written; barcode fields are not touched here.
        If Me._Conf Is Nothing Then Exit Sub

        Dim Query As QueryGest
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim iConf() As Confezioni, rConf As Confezioni, dConf As Confezioni, irow As Short
        Dim Confez As Confezioni
        Dim flag As Boolean, ID As Integer

        ' Cancellazione di confezioni non più usate e di un eventuali codici a barre eliminati.

        If Not Dbase.myDataSet.Tables("Art_Confezioni") Is Nothing Then Dbase.myDataSet.Tables("Art_Confezioni").Clear()
        ' The stored rows are read again so the deletion pass compares against the database rather
        ' than against what was loaded earlier.
        Query = New QueryGest("Art_Confezioni")
        Query(0).Valore = Me._ID
        dTable = Query.Dtable
        If Not Dbase.myDataSet.Tables("Art_Confezioni") Is Nothing Then
            flag = False
            ' Example: stored IDs 3 and 5 with IDConf values 3 and 0 in _Conf delete row 5.
            For Each dRow In dTable.Rows
                ID = CInt(dRow("ID"))
                flag = False
                For Each Confez In Me._Conf
                    If ID = Confez.IDConf Then
                        flag = True
                        Exit For
                    End If
                Next
                If flag = False Then Dbase.SQLDelRecord("Art_Confezioni", "ID = " & CStr(ID))
            Next dRow
        End If

        'Salvataggio confezioni

        ReDim iConf(Me._Conf.Length - 1)
        rConf = CType(Nothing, Confezioni)

        irow = 0

        ' For Each yields copies of the structures, so the new IDConf values are collected in
        ' iConf instead of being written into _Conf directly.
        For Each dConf In Me._Conf
            If dConf.IDConf = 0 Then
                Dbase.SQLField("Confezione") = dConf.Confezione
                Dbase.SQLField("IDArt") = Me._ID
                Dbase.SQLAddrecord("Art_Confezioni")
                ' The assigned ID is kept so that the next Save updates this packaging instead of
                ' inserting it again.
                dConf.IDConf = CInt(Dbase.LastID("Art_Confezioni"))
            Else
                Dbase.SQLField("Confezione") = dConf.Confezione
                Dbase.SQLUpdateRecord("Art_Confezioni", "ID = " & dConf.IDConf)
            End If
            rConf = dConf
            iConf(irow) = rConf
            irow += 1
        Next
        ' Replacing _Conf keeps the new IDs; without this, every Save would insert the new
        ' packagings once more.
        Me._Conf = iConf

    End Sub

    ''' <summary>
    ''' Cancella confezione
    ''' </summary>
    ''' <param name="Confezione"></param>
    ''' <remarks></remarks>
    Public Sub Del_Confezione(ByVal Confezione As Double)
        ' Removes packagings whose value equals the given one. The result is sized one shorter
        ' than _Conf, so exactly one match gives a full copy; with two matches its last slot stays
        ' an empty structure, and with none the copy runs past the end.
        Dim i As Short
        Dim Conf As Confezioni
        Dim confezioni() As Confezioni
        Dim nConf As Short = 0
        ReDim confezioni(Me._Conf.Length - 2)
        For Each Conf In Me._Conf
            If Not Confezione = Conf.Confezione Then
                confezioni(nConf) = Conf
                nConf += 1
            End If
            i += 1
        Next
        If nConf <= Me._Conf.Length - 1 Then Me._Conf = CType(confezioni.Clone, Confezioni())
    End Sub

    ''' <summary>
    ''' Cancella confezione
    ''' </summary>
    ''' <param name="Confezione"></param>
    ''' <remarks></remarks>
    Public Sub Del_Confezione(ByVal Confezione As Confezioni)
        ' Same removal as the Double overload, matching on the Confezione value of the given
        ' structure; its barcode and IDConf are ignored.
        Dim i As Short
        Dim Conf As Confezioni
        Dim confezioni() As Confezioni
        Dim nConf As Short = 0
        ReDim confezioni(Me._Conf.Length - 2)
        For Each Conf In Me._Conf
            If Not Confezione.Confezione = Conf.Confezione Then
                confezioni(nConf) = Conf
                nConf += 1
            End If
            i += 1
        Next
        If nConf <= Me._Conf.Length - 1 Then Me._Conf = CType(confezioni.Clone, Confezioni())
    End Sub

    ''' <summary>
    ''' Cancella confezione
    ''' </summary>
    ''' <param name="CodBar">Confezione da eliminare</param>
    ''' <remarks></remarks>
    Public Sub Del_Confezione(ByVal CodBar As String)
        ' Removes the packaging with the given barcode, comparing both sides trimmed and in upper
        ' case; appending "" turns a barcode of Nothing into an empty string.
        Dim i As Short = 0
        Dim Conf As Confezioni
        Dim confezioni() As Confezioni
        Dim nConf As Short = 0
        ReDim confezioni(Me._Conf.Length - 2)
        For Each Conf In Me._Conf
            If Not CodBar.Trim.ToUpper = (Conf.Codbar & "").Trim.ToUpper Then
                confezioni(nConf) = Conf
                nConf += 1
            End If
            i += 1
        Next
        ' The list is replaced only when exactly one packaging was dropped, e.g. three entries
        ' with one match leave two.
        If nConf = Me._Conf.Length - 1 Then Me._Conf = confezioni
    End Sub

    ''' <summary>
    ''' Cancella confezione
    ''' </summary>
    ''' <param name="Index">Confezione da eliminare</param>
    ''' <remarks></remarks>
    Public Sub Del_Confezione(ByVal Index As Short)
        ' Removes the packaging at the given position; an index at or past the end returns without
        ' change, and the others keep their order.
        Dim Confezioni() As Confezioni, i As Short, k As Short
        Dim Conf As Confezioni
        If Index >= Me._Conf.Length Then Exit Sub
        ReDim Confezioni(Me._Conf.Length - 2)
        i = 0 : k = 0
        For Each Conf In Me._Conf
            If Not i = Index Then
                Confezioni(k) = Conf
                k += 1
            End If
            i += 1
        Next
        If k <= Me._Conf.Length - 1 Then Me._Conf = CType(Confezioni.Clone, Confezioni())
    End Sub

    ''' <summary>
    ''' Restituisce il totale delle confezioni associate ad un'articolo
    ''' </summary>
    ''' <returns>Numero interno CInt</returns>
    ''' <remarks></remarks>
    Public Function Count_Confezione() As Object
        ' Returns Nothing rather than 0 when no packagings exist, otherwise the count boxed as
        ' Object.
        Dim nConf As Integer
        If Me._Conf Is Nothing Then
            Return Nothing
        Else
            nConf = Me._Conf.Length
        End If
        Return nConf
    End Function

    Public Function Confezioni_Items() As Confezioni()
        Dim TmpConf As Confezioni()

        ' Without packagings a single default one is returned (value 1, no barcode); it is a new
        ' array, so _Conf stays Nothing.
        If Me._Conf Is Nothing Then
            ReDim TmpConf(0)
            TmpConf(0).Confezione = 1
            TmpConf(0).Codbar = ""
            TmpConf(0).IDCodBar = 0
            Return TmpConf
        Else
            Return Me._Conf
        End If

    End Function

#Region "Properties Classe"


    Public Property ID() As Integer
        Get
            ID = _ID
        End Get
        Set(ByVal Value As Integer)
            _ID = Value
        End Set
    End Property
    Public Property CodiceArticolo() As String
        Get
            CodiceArticolo = _CodiceArticolo
        End Get
        Set(ByVal Value As String)
            _CodiceArticolo = Value
        End Set
    End Property
    Public Property Descrizione() As String
        Get
            Descrizione = _Descrizione
        End Get
        Set(ByVal Value As String)
            _Descrizione = Value
        End Set
    End Property
    Public Property IDCatego() As Integer
        Get
            IDCatego = _IDCatego
        End Get
        Set(ByVal Value As Integer)
            _IDCatego = Value
        End Set
    End Property
    Public Property IDSottocatego() As Integer
        Get
            IDSottocatego = _IDSottocatego
        End Get
        Set(ByVal Value As Integer)
            _IDSottocatego = Value
        End Set
    End Property
    Public Property UM() As String
        Get
            UM = _UM
        End Get
        Set(ByVal Value As String)
            _UM = Value
        End Set
    End Property
    ''' <summary>
    ''' Identifica la tipologia dell'articolo.
    ''' </summary>
    ''' <value>Numerico Integer Valore standard: 1</value>
    ''' <returns>Numerico Integer</returns>
    ''' <remarks></remarks>
    Public Property IDTipologia() As Integer
        Get
            ' A zero ID is filled from the enum on first read, e.g. a new article with Tipologia
            ' left at Ordinario reports ID 1.
            If _IDTipologia = 0 Then _IDTipologia = CType(ReturnIDTipologia(_Tipologia), Integer)
            IDTipologia = _IDTipologia
        End Get
        Set(ByVal Value As Integer)
            ' The enum is updated together with the ID so Tipologia and IDTipologia stay
            ' consistent.
            _Tipologia = CType(Me.ReturnTipology(Value), CatTipology)
            _IDTipologia = Value
        End Set
    End Property
    Public Property IDTipoProduzione() As Integer
        Get
            IDTipoProduzione = _IDTipoProduzione
        End Get
        Set(ByVal Value As Integer)
            _IDTipoProduzione = Value
        End Set
    End Property
    Public Property IDTipoVendita() As Integer
        Get
            IDTipoVendita = _IDTipoVendita
        End Get
        Set(ByVal Value As Integer)
            _IDTipoVendita = Value
        End Set
    End Property
    Public Property IDTipoArticolo() As Integer
        Get
            IDTipoArticolo = _IDTipoArticolo
        End Get
        Set(ByVal Value As Integer)
            ' Keeps TipoArticolo in step; an unknown ID becomes Normale, e.g. 4 gives Composto and
            ' 99 gives Normale.
            _TipoArticolo = CType(ReturnTipoArt(Value), ArtTipo)
            _IDTipoArticolo = Value
        End Set
    End Property
    Public Property IDGaranzia() As Integer
        Get
            IDGaranzia = _IDGaranzia
        End Get
        Set(ByVal Value As Integer)
            _IDGaranzia = Value
        End Set
    End Property
    Public Property FuoriProduzione() As Boolean
        Get
            FuoriProduzione = _FuoriProduzione
        End Get
        Set(ByVal Value As Boolean)
            _FuoriProduzione = Value
        End Set
    End Property
    Public Property Sospeso() As Boolean
        Get
            Sospeso = _Sospeso
        End Get
        Set(ByVal Value As Boolean)
            _Sospeso = Value
        End Set
    End Property
    Public Property Attivo() As Boolean
        Get
            Attivo = _Attivo
        End Get
        Set(ByVal Value As Boolean)
            _Attivo = Value
        End Set
    End Property
    Public Property NumSerie() As String
        Get
            NumSerie = _NumSerie
        End Get
        Set(ByVal Value As String)
            _NumSerie = Value
        End Set
    End Property
    Public Property IDUbicazione() As Integer
        Get
            IDUbicazione = _IDUbicazione
        End Get
        Set(ByVal Value As Integer)
            _IDUbicazione = Value
        End Set
    End Property
    Public Property rapporto() As Double
        Get
            rapporto = _rapporto
        End Get
        Set(ByVal Value As Double)
            _rapporto = Value
        End Set
    End Property
    Public Property visibile() As Boolean
        Get
            visibile = _visibile
        End Get
        Set(ByVal Value As Boolean)
            _visibile = Value
        End Set
    End Property
    Public Property codDir() As String
        Get
            codDir = _codDir
        End Get
        Set(ByVal Value As String)
            _codDir = Value
        End Set
    End Property
    Public Property Img() As String
        Get
            Img = _Img
        End Get
        Set(ByVal Value As String)
            _Img = Value
        End Set
    End Property
    Public Property etichetta() As String
        Get
            etichetta = _etichetta
        End Get
        Set(ByVal Value As String)
            _etichetta = Value
        End Set
    End Property
    Public Property posizione() As Integer
        Get
            posizione = _posizione
        End Get
        Set(ByVal Value As Integer)
            _posizione = Value
        End Set
    End Property
    Public Property IDIva() As Integer
        Get
            IDIva = _IDIva
        End Get
        Set(ByVal Value As Integer)
            _IDIva = Value
        End Set
    End Property
    Public Property Quantita() As Double
        Get
            Quantita = _Quantita
        End Get
        Set(ByVal Value As Double)
            _Quantita = Value
        End Set
    End Property
    Public Property IvaAcquisto() As Double
        Get
            IvaAcquisto = _IvaAcquisto
        End Get
        Set(ByVal Value As Double)
            _IvaAcquisto = Value
        End Set
    End Property
    Public ReadOnly Property categoria() As String
        Get
            categoria = _categoria
        End Get
    End Property
    Public Property sottocategoria() As String
        Get
            sottocategoria = _sottocategoria
        End Get
        Set(ByVal Value As String)
            _sottocategoria = Value
        End Set
    End Property
    Public Property PrezzoAcquisto() As Decimal
        Get
            ' The price is held as Double and converted to Decimal on each read; the setter
            ' converts back.
            PrezzoAcquisto = CType(_PrzA, Decimal)
        End Get
        Set(ByVal Value As Decimal)
            _PrzA = Convert.ToDouble(Value)
        End Set
    End Property
    Public Property PrezzoVendita() As Decimal
        Get
            PrezzoVendita = CType(_PrzV, Decimal)
        End Get
        Set(ByVal Value As Decimal)
            _PrzV = Convert.ToDouble(Value)
        End Set
    End Property
    ''' <summary>
    ''' Filled only by loading; there is no setter, and Save does not write these arrays.
    ''' </summary>
    Public ReadOnly Property PrezziAcquisto() As Prezzi._PrzA()
        Get
            Return _PrezziAcquisto
        End Get
    End Property
    Public Property PrezziVendita() As Prezzi._PrzV()
        Get
            Return _PrezziVendita
        End Get
        Set(ByVal Value As Prezzi._PrzV())
            _PrezziVendita = Value
        End Set
    End Property
    ''' <summary>
    ''' Stabilisce la tipologia dell'articolo
    ''' </summary>
    ''' <value>Utilizza una struttura dati interna: CatTipologia</value>
    ''' <returns>Valore enumerativo CatTipologia</returns>
    ''' <remarks></remarks>
    Public Property Tipologia() As CatTipology
        Get
            Tipologia = _Tipologia
        End Get
        Set(ByVal Value As CatTipology)
            ' Setting the enum recomputes the stored ID, e.g. TColor gives 15 and Peso gives 9.
            _Tipologia = Value
            _IDTipologia = CType(ReturnIDTipologia(Value), Integer)
        End Set
    End Property
    Public Property TipoVendita() As String
        Get
            TipoVendita = _TipoVendita
        End Get
        Set(ByVal Value As String)
            _TipoVendita = Value
        End Set
    End Property
    ''' <summary>
    ''' Stabilisce il tipo dell'articolo
    ''' </summary>
    ''' <value>Utilizza una struttura dati interna: ArtTipo</value>
    ''' <returns>Valore enumerativo ArtTipo</returns>
    ''' <remarks></remarks>
    Public Property TipoArticolo() As ArtTipo
        Get
            TipoArticolo = _TipoArticolo
        End Get
        Set(ByVal Value As ArtTipo)
            ' Setting the type updates the ID by position plus one, e.g. Composto gives 4.
            _IDTipoArticolo = CType(ReturnIDTipoArt(Value), Integer)
            _TipoArticolo = Value
        End Set
    End Property
    Public Property Ubicazione() As String
        Get
            Ubicazione = _Ubicazione
        End Get
        Set(ByVal Value As String)
            _Ubicazione = Value
        End Set
    End Property
    Public Property Confezione() As Double
        Get
            ' Without packagings the value 1 is returned; otherwise the first entry's value.
            If _Conf Is Nothing OrElse _Conf.Length = 0 Then Return 1
            Confezione = CType(_Conf(0).Confezione, Double)
        End Get
        Set(ByVal Value As Double)
            ' A new structure with IDConf 0 is added, so add_Confezione either replaces a
            ' packaging of the same value or appends this one.
            Dim conf As Libreria.ClsArticolo.Confezioni
            conf.IDConf = 0
            conf.Confezione = Value
            Me.add_Confezione(conf)
        End Set
    End Property
    ''' <summary>
    ''' Identifica l'ID dell'articolo collegato a quello attuale.
    ''' </summary>
    ''' <value>Numerico Integer</value>
    ''' <returns>Numerico Integer</returns>
    ''' <remarks></remarks>
    Public Property IDCollegato() As Integer
        Get
            ' Not part of any load or save in this class.
            IDCollegato = _IDCollega
        End Get
        Set(ByVal Value As Integer)
            _IDCollega = Value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Ritorna la enumerazione  delle  tipologie di un'articolo partendo dalla chiave identificativa. 
    ''' </summary>
    ''' <param name="TipologiaChiave">Stringa contenente la descrizione della tipologia (es: "Tabacchi")
    ''' </param>
    ''' <returns>Object contenente un valore Enum definito in classe.</returns>
    ''' <remarks></remarks>
    Private Function ReturnTipology(ByVal TipologiaChiave As String) As Object
        Dim tipologia As CatTipology
        ' Maps a type name, trimmed and upper-cased, to the enum; "ABBIGLIAMENTO" maps to TColor
        ' and any unknown name to Ordinario.
        Select Case TipologiaChiave.Trim.ToUpper
            Case "ORDINARIO"
                tipologia = CatTipology.Ordinario
            Case "TABACCHI"
                tipologia = CatTipology.Tabacchi
            Case "BAR"
                tipologia = CatTipology.Bar
            Case "EDICOLA"
                tipologia = CatTipology.Edicola
            Case "LIBRERIA"
                tipologia = CatTipology.Libreria
            Case "RISTORANTE"
                tipologia = CatTipology.Ristorante
            Case "PIZZERIA"
                tipologia = CatTipology.Pizzeria
            Case "ALIMENTARI"
                tipologia = CatTipology.Alimentari
            Case "PESO"
                tipologia = CatTipology.Peso
            Case "ABBIGLIAMENTO"
                tipologia = CatTipology.TColor
            Case "FERRAMENTA"
                tipologia = CatTipology.Ferramenta
            Case "LOTTERIE"
                tipologia = CatTipology.Lotterie
            Case "AGGIO"
                tipologia = CatTipology.Aggio
            Case "POSTALI"
                tipologia = CatTipology.Postali
            Case "COMPLESSO"
                tipologia = CatTipology.Complesso
            Case Else
                tipologia = CatTipology.Ordinario
        End Select
        Return tipologia
    End Function

    Public Function ReturnTipology(ByVal IDTipologia As Integer) As Object
        Dim tipologia As CatTipology
        ' Numeric IDs from the database; 9 is Peso, 10 to 14 are Ferramenta to Complesso and 15 is
        ' TColor; anything else, including 0, becomes Ordinario.
        Select Case IDTipologia
            Case 1
                tipologia = CatTipology.Ordinario
            Case 2
                tipologia = CatTipology.Tabacchi
            Case 3
                tipologia = CatTipology.Bar
            Case 4
                tipologia = CatTipology.Edicola
            Case 5
                tipologia = CatTipology.Libreria
            Case 6
                tipologia = CatTipology.Ristorante
            Case 7
                tipologia = CatTipology.Pizzeria
            Case 8
                tipologia = CatTipology.Alimentari
            Case 9
                tipologia = CatTipology.Peso
            Case 10
                tipologia = CatTipology.Ferramenta
            Case 11
                tipologia = CatTipology.Lotterie
            Case 12
                tipologia = CatTipology.Aggio
            Case 13
                tipologia = CatTipology.Postali
            Case 14
                tipologia = CatTipology.Complesso
            Case 15
                tipologia = CatTipology.TColor
            Case Else
                tipologia = CatTipology.Ordinario
        End Select
        Return tipologia
    End Function

    Public Function ReturnIDTipologia(ByVal Tipo As CatTipology) As Object
        Dim IDTipologia As Integer = 0
        ' Inverse of the integer ReturnTipology; a value outside the enum yields 0, which the
        ' IDTipologia getter would replace on its next read.
        Select Case Tipo
            Case CatTipology.Ordinario
                IDTipologia = 1
            Case CatTipology.Tabacchi
                IDTipologia = 2
            Case CatTipology.Bar
                IDTipologia = 3
            Case CatTipology.Edicola
                IDTipologia = 4
            Case CatTipology.Libreria
                IDTipologia = 5
            Case CatTipology.Ristorante
                IDTipologia = 6
            Case CatTipology.Pizzeria
                IDTipologia = 7
            Case CatTipology.Alimentari
                IDTipologia = 8
            Case CatTipology.Peso
                IDTipologia = 9
            Case CatTipology.TColor
                IDTipologia = 15
            Case CatTipology.Ferramenta
                IDTipologia = 10
            Case CatTipology.Lotterie
                IDTipologia = 11
            Case CatTipology.Aggio
                IDTipologia = 12
            Case CatTipology.Postali
                IDTipologia = 13
            Case CatTipology.Complesso
                IDTipologia = 14
        End Select
        Return IDTipologia
    End Function

    Private Function ReturnIDTipoArt(ByVal TipoArt As ArtTipo) As Object
        Dim IDTipoArt As Integer = 0
        ' Returns 0 for a value outside the enum; each member otherwise maps to its position plus
        ' one.
        Select Case TipoArt
            Case ArtTipo.Normale
                IDTipoArt = 1
            Case ArtTipo.Dosi
                IDTipoArt = 2
            Case ArtTipo.Peso
                IDTipoArt = 3
            Case ArtTipo.Composto
                IDTipoArt = 4
            Case ArtTipo.Distinta
                IDTipoArt = 5
            Case ArtTipo.Aggio
                IDTipoArt = 6
            Case ArtTipo.Misura
                IDTipoArt = 7
            Case ArtTipo.Origine
                IDTipoArt = 8
            Case ArtTipo.Seriale
                IDTipoArt = 9
            Case ArtTipo.NumUscita
                IDTipoArt = 10
            Case ArtTipo.CDeposito
                IDTipoArt = 11
        End Select
        Return IDTipoArt
    End Function
    Public Function ReturnTipoArt(ByVal IDTipoArticolo As Integer) As Object
        Dim tipoArt As ArtTipo
        ' Inverse of ReturnIDTipoArt; 0 or any unknown ID becomes Normale.
        Select Case IDTipoArticolo
            Case 1
                tipoArt = ArtTipo.Normale
            Case 2
                tipoArt = ArtTipo.Dosi
            Case 3
                tipoArt = ArtTipo.Peso
            Case 4
                tipoArt = ArtTipo.Composto
            Case 5
                tipoArt = ArtTipo.Distinta
            Case 6
                tipoArt = ArtTipo.Aggio
            Case 7
                tipoArt = ArtTipo.Misura
            Case 8
                tipoArt = ArtTipo.Origine
            Case 9
                tipoArt = ArtTipo.Seriale
            Case 10
                tipoArt = ArtTipo.NumUscita
            Case 11
                tipoArt = ArtTipo.CDeposito
            Case Else
                tipoArt = ArtTipo.Normale
        End Select
        Return tipoArt
    End Function

End Class
