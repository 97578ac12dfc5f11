''' <summary>
''' Holds one sales article in memory, loading it from the Articolo query and related tables and
''' writing it back through Generale.Dbase. The constructors fill the fields from a query or from
''' prefetched rows, pick purchase and sale prices from Prezzi, then load pack sizes and, depending
''' on article type, doses or composite parts. Database IDs are translated to and from the
''' CatTipology and ArtTipo enums, and the paired ID and enum setters keep both in step. Save writes
''' the Articolo row first, so a new article gets its ID, then the Touch_Img, Qu_Ordinario and
''' pack-size rows, and last the doses or composites. The arrays _Conf, _Dosi and _Composti are
''' edited in memory by the Add and Del methods and reconciled with stored rows only when Save runs.
''' </summary>
Public Class ClsArticolo
    ''' <summary>
    ''' Column names that Save passes to SQLField. Some member names differ from their column:
    ''' IDArtImg is the "IDArt" column of Touch_Img, and Posizione is "Position".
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
        ''' <summary>
        ''' Save writes _PrzA under this column. _PrzA may come from Prezzi, and it is also the
        ''' column both loaders fall back to when Prezzi returns no purchase price.
        ''' </summary>
        Public PrzAcquistoNoDoc As String = "PrzAcquistoNoDoc"
    End Class
    ''' <summary>
    ''' One pack size of the article. Confezione is the size, with 1 used as the single-unit
    ''' default. IDConf is the Art_Confezioni row ID and stays 0 until Save_Confezioni inserts the
    ''' row. Codbar and IDCodBar carry the barcode read with it. The Add and Del methods match
    ''' entries by Confezione or by Codbar, never by IDConf.
    ''' </summary>
    Structure Confezioni
        Dim Confezione As Double
        Dim IDConf As Integer
        Dim Codbar As String
        Dim IDCodBar As Integer
    End Structure
    ''' <summary>
    ''' Enum values are not the stored IDs. ReturnTipology and ReturnIDTipologia translate between
    ''' them, and from Peso onward the two numberings diverge. For example, stored ID 9 is Peso (13)
    ''' and stored ID 15 is TColor (8).
    ''' </summary>
    Public Enum CatTipology As Integer
        Ordinario = 0
        Tabacchi = 1
        Bar = 2
        Edicola = 3
        Libreria = 4
        Ristorante = 5
        Pizzeria = 6
        Alimentari = 7
        TColor = 8
        Ferramenta = 9
        Lotterie = 10
        Aggio = 11
        Postali = 12
        Peso = 13
        Complesso = 14
        ChiusaVedo = 15
        Ecologia = 16
        Corriere = 17
        Eventi = 18
        LineaCredito = 19
        Omaggi = 20
        vetrina = 21
        StockAgenzia = 22
        Fattura = 23
        Ricariche = 24
        ClienteFido = 25
        Talnevel = 26
        Ricevitoria = 27
        BuonoAcquisto = 28
    End Enum
    ''' <summary>
    ''' The stored IDTipoArticolo is always the enum value plus one, so Dosi (1) is stored as 2 and
    ''' CDeposito (10) as 11.
    ''' </summary>
    Public Enum ArtTipo As Integer
        Normale = 0
        Dosi = 1
        Peso = 2
        Composto = 3
        Distinta = 4
        Aggio = 5
        Misura = 6
        Origine = 7
        Seriale = 8
        NumUscita = 9
        CDeposito = 10
    End Enum

    ''' <summary>
    ''' An ID of 0 marks an article that is not yet stored. Save inserts it and replaces this value
    ''' with the new row's ID, and every related table is then keyed on that ID.
    ''' </summary>
    Private _ID As Integer = 0
    Private _CodiceArticolo As String = ""
    Private _Descrizione As String
    Private _IDCatego As Integer = 0
    Private _IDSottocatego As Integer = 0
    Private _UM As String = "n."
    Private _IDTipologia As Integer = 0
    Private _IDTipoProduzione As Integer
    Private _IDTipoVendita As Integer
    Private _IDTipoArticolo As Integer = 0
    Private _IDGaranzia As Integer = 0
    Private _FuoriProduzione As Boolean
    Private _Sospeso As Boolean = False
    Private _Attivo As Boolean = True
    Private _NumSerie As String
    Private _IDUbicazione As Integer = 0
    Private _rapporto As Double = 0
    Private _visibile As Boolean = True
    ''' <summary>
    ''' verifyExistCodDir converts this text with CInt, so the default "000" is checked as the
    ''' number 0.
    ''' </summary>
    Private _codDir As String = "000"
    Private _Img As String = ""
    Private _etichetta As String = ""
    ''' <summary>
    ''' Both loaders put 99 here when the position column is null, so 0 is seen only on objects that
    ''' were never loaded.
    ''' </summary>
    Private _posizione As Integer = 0
    Private _IDIva As Integer = 0
    Private _Quantita As Double = 0
    ''' <summary>
    ''' Starts at 20. caricaArticolo sets it to 0 when reading the Iva column fails, while the
    ''' DataRow constructor reads the column without that guard.
    ''' </summary>
    Private _IvaAcquisto As Double = 20.0
    Private _categoria As String = ""
    Private _sottocategoria As String = ""
    Private _PrzA As Double = 0
    Private _PrzV As Double = 0
    Private _PrezziAcquisto() As Prezzi._PrzA
    Private _PrezziVendita() As Prezzi._PrzV
    Private _Tipologia As CatTipology
    Private _TipoVendita As String
    Private _TipoArticolo As ArtTipo
    Private _Ubicazione As String
    ''' <summary>
    ''' Stays Nothing until CaricaConfezioni finds rows or add_Confezione creates the array.
    ''' Confezione and Confezioni_Items report a size of 1 while it is Nothing.
    ''' </summary>
    Private _Conf() As Confezioni
    Private _Dosi() As ClsDosi
    Private _IDCollega As Integer = 0
    Private _Composti() As ClsComposti


    ''' <summary>
    ''' Loads every field from the database for the given ID, including pack sizes and the doses or
    ''' composites that match the article type.
    ''' </summary>
    Public Sub New(ByVal IDArticolo As Integer)
        _ID = IDArticolo
        caricaArticolo()
    End Sub
    ''' <summary>
    ''' All fields keep their declared defaults and _ID stays 0, so a later Save inserts a new
    ''' article.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Builds the article from rows the caller already fetched, avoiding the Articolo query. Prices
    ''' still come from a Prezzi lookup for each row.
    ''' </summary>
    Public Sub New(ByVal drows() As DataRow, ByVal IDArticolo As Integer)
        Dim Prz As Prezzi
        _ID = IDArticolo
        ' With no rows, only _ID is set. Pack sizes and accessories are not loaded, so _Conf,
        ' _Dosi and _Composti stay Nothing.
        If drows.Length = 0 Then
            Exit Sub
        End If
        ' Each row overwrites every field, so when several rows are passed, the last row decides
        ' the article's values.
        For Each drarticolo As DataRow In drows
            _CodiceArticolo = drarticolo("CodiceArticolo").ToString.Trim
            _Descrizione = drarticolo("Descrizione").ToString.Trim
            _IDCatego = drarticolo("IDCatego")
            _IDSottocatego = drarticolo("IDSottocatego")
            _UM = drarticolo("UM").ToString.Trim
            _IDTipologia = drarticolo("IDTipologia")
            _IDTipoProduzione = drarticolo("IDTipoProduzione")
            _IDTipoVendita = drarticolo("IDTipoVendita")
            _IDTipoArticolo = drarticolo("IDTipoArticolo")
            _IDGaranzia = drarticolo("IDGaranzia")
            _FuoriProduzione = drarticolo("FuoriProduzione")
            _Sospeso = drarticolo("Sospeso")
            _Attivo = drarticolo("Attivo")
            _NumSerie = drarticolo("NumSerie").ToString.Trim
            _IDUbicazione = drarticolo("IDUbicazione")
            _rapporto = drarticolo("rapporto")
            _visibile = drarticolo("visibile")
            _codDir = drarticolo("codDir").ToString.Trim
            _Img = NullStr(drarticolo("Img")).ToString.Trim
            _etichetta = NullStr(drarticolo("etichetta")).ToString.Trim
            ' A null position becomes 99, the same default caricaArticolo uses.
            _posizione = NullNum(drarticolo("position"), 99)
            _IDIva = drarticolo("IDIva")
            _IvaAcquisto = drarticolo("Iva")
            _categoria = drarticolo("categoria").ToString.Trim
            _sottocategoria = drarticolo("sottocategoria").ToString.Trim

            _Quantita = NullNum(drarticolo("quantita"), 0)

            ' The purchase price falls back to the article's own PrzAcquistoNoDoc column only when
            ' Prezzi has no purchase entries. Otherwise the first entry wins, so with entries
            ' priced 2.10 and 1.90, _PrzA becomes 2.10.
            Prz = New Prezzi(_ID)
            If Prz.Count_PrzA = 0 Then
                _PrzA = drarticolo("PrzAcquistoNoDoc")
            Else
                _PrzA = CType(Prz.Item_PrzA(0), Prezzi._PrzA).PrezzoAcquisto
            End If

            ' With no sale prices in Prezzi, the sale price is 0. No column of the row is used as
            ' a fallback.
            If Prz.Count_PrzV = 0 Then
                _PrzV = 0
            Else
                _PrzV = CType(Prz.Item_PrzV(0), Prezzi._PrzV).PrezzoVendita
            End If
            _PrezziAcquisto = Prz.PrezziAcquisto
            _PrezziVendita = Prz.PrezziVendita


            ' The tipologia enum is derived from the stored ID, so an ID of 7 gives Pizzeria.
            ' CaricaAccessori relies on this value.
            _Tipologia = ReturnTipology(_IDTipologia)
            ' A null TipoVendita column is shown as "Ordinaria" rather than as an empty string.
            If drarticolo("TipoVendita") Is DBNull.Value Then
                _TipoVendita = "Ordinaria"
            Else
                _TipoVendita = drarticolo("TipoVendita").ToString.Trim
            End If
            _TipoArticolo = ReturnTipoArt(_IDTipoArticolo)
            _Ubicazione = drarticolo("Ubicazione").ToString.Trim
        Next

        ' Must run after the loop, because CaricaAccessori decides what to load from _TipoArticolo
        ' and _Tipologia, which the loop sets.
        CaricaConfezioni()
        CaricaAccessori()
    End Sub

    ''' <summary>
    ''' Runs the Articolo query with the article ID as its first parameter. If no row comes back,
    ''' the fields keep their defaults, yet pack sizes and accessories are still looked up for _ID.
    ''' </summary>
    Private Sub caricaArticolo()
        With New QueryGest("Articolo")
            .Item(0).Valore = _ID
            Dim dt As DataTable = .Dtable
            For Each drArticolo As DataRow In dt.Rows
                _CodiceArticolo = drArticolo("CodiceArticolo").ToString.Trim
                _Descrizione = drArticolo("Descrizione").ToString.Trim
                _IDCatego = drArticolo("IDCatego")
                _IDSottocatego = drArticolo("IDSottocatego")
                _UM = drArticolo("UM").ToString.Trim
                _IDTipologia = drArticolo("IDTipologia")
                _IDTipoProduzione = drArticolo("IDTipoProduzione")
                _IDTipoVendita = drArticolo("IDTipoVendita")
                _IDTipoArticolo = drArticolo("IDTipoArticolo")
                _IDGaranzia = drArticolo("IDGaranzia")
                _FuoriProduzione = drArticolo("FuoriProduzione")
                _Sospeso = drArticolo("Sospeso")
                _Attivo = drArticolo("Attivo")
                _NumSerie = drArticolo("NumSerie").ToString.Trim
                _IDUbicazione = drArticolo("IDUbicazione")
                _rapporto = drArticolo("rapporto")
                _visibile = drArticolo("visibile")
                _codDir = drArticolo("codDir").ToString.Trim
                _Img = NullStr(drArticolo("Img")).ToString.Trim
                _etichetta = NullStr(drArticolo("etichetta")).ToString.Trim
                _posizione = NullNum(drArticolo("position"), 99)
                _IDIva = drArticolo("IDIva")
                ' Reading Iva is guarded here, so a missing or unconvertible Iva value gives a
                ' purchase VAT of 0 instead of an exception.
                Try

                    _IvaAcquisto = drArticolo("Iva")
                Catch ex As Exception
                    _IvaAcquisto = 0
                End Try

                _categoria = drArticolo("categoria").ToString.Trim
                _sottocategoria = drArticolo("sottocategoria").ToString.Trim

                _Quantita = NullNum(drArticolo("quantita"), 0)

                Dim PrzAcq As Double = drArticolo("PrzAcquistoNoDoc")
                Dim Prz As New Prezzi(_ID)
                ' Same price choice as the DataRow constructor. The first Prezzi purchase price is
                ' used when one exists; otherwise PrzAcquistoNoDoc is used.
                If Prz.Count_PrzA = 0 Then
                    _PrzA = drArticolo("PrzAcquistoNoDoc")
                Else
                    _PrzA = CType(Prz.Item_PrzA(0), Prezzi._PrzA).PrezzoAcquisto
                End If
                ' Second fallback that the DataRow constructor lacks. If Prezzi's first purchase
                ' price is 0 and PrzAcquistoNoDoc is 1.50, _PrzA ends up 1.50.
                If _PrzA = 0 Then _PrzA = drArticolo("PrzAcquistoNoDoc")
                If Prz.Count_PrzV = 0 Then
                    _PrzV = 0
                Else
                    _PrzV = CType(Prz.Item_PrzV(0), Prezzi._PrzV).PrezzoVendita
                End If
                _PrezziAcquisto = Prz.PrezziAcquisto
                _PrezziVendita = Prz.PrezziVendita


                _Tipologia = ReturnTipology(_IDTipologia)
                If drArticolo("TipoVendita") Is DBNull.Value Then
                    _TipoVendita = "Ordinaria"
                Else
                    _TipoVendita = drArticolo("TipoVendita").ToString.Trim
                End If
                _TipoArticolo = ReturnTipoArt(_IDTipoArticolo)
                _Ubicazione = drArticolo("Ubicazione").ToString.Trim
            Next
        End With
        ' Called after the loop for the same reason as in the DataRow constructor: the accessory
        ' loaders depend on the article type just read.
        CaricaConfezioni()
        CaricaAccessori()
    End Sub

    ''' <summary>
    ''' Dosi articles load their doses and Composto articles load their parts. Every other type,
    ''' Normale included, loads nothing here. Pizzeria and Ristorante categories also call
    ''' CaricaArticoloRistora, whose body is empty.
    ''' </summary>
    Private Sub CaricaAccessori()

        Select Case _TipoArticolo
            Case ArtTipo.Normale


            Case ArtTipo.Dosi
                CaricaDosi()

            Case ArtTipo.Composto
                CaricaComposti()

        End Select
        If _Tipologia = CatTipology.Pizzeria Or _Tipologia = CatTipology.Ristorante Then
            CaricaArticoloRistora()
        End If
    End Sub
    ''' <summary>
    ''' Mirror of CaricaAccessori, called last in Save, after the Articolo row exists and _ID is
    ''' final.
    ''' </summary>
    Private Sub SalvaAccessori()

        Select Case _TipoArticolo
            Case ArtTipo.Normale


            Case ArtTipo.Dosi
                SalvaDosi()

            Case ArtTipo.Composto
                SalvaComposti()

        End Select
        ' When the article's type is no longer Dosi but dose entries are still held in memory, the
        ' article's Bar_Dose header row is deleted. The dose rows themselves are not touched here.
        If Not (_Dosi Is Nothing) Then
            If _TipoArticolo <> ArtTipo.Dosi And _Dosi.Length > 0 Then
                Generale.Dbase.SQLDelRecord("Bar_Dose", "IDArt = " & _ID)
            End If
        End If
    End Sub
#Region "Proprieta"
    Public Property ID() As Integer
        Get
            ID = _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property
    Public Property CodiceArticolo() As String
        Get
            CodiceArticolo = _CodiceArticolo
        End Get
        Set(ByVal value As String)
            _CodiceArticolo = value
        End Set
    End Property
    Public Property Descrizione() As String
        Get
            Descrizione = _Descrizione
        End Get
        Set(ByVal value As String)
            _Descrizione = value
        End Set
    End Property
    Public Property IDCatego() As Integer
        Get
            IDCatego = _IDCatego
        End Get
        Set(ByVal value As Integer)
            _IDCatego = value
        End Set
    End Property
    Public Property IDSottocatego() As Integer
        Get
            IDSottocatego = _IDSottocatego
        End Get
        Set(ByVal value As Integer)
            _IDSottocatego = value

        End Set
    End Property

    Public Property UM() As String
        Get
            UM = _UM
        End Get
        Set(ByVal value As String)
            _UM = value
        End Set
    End Property

    ''' <summary>
    ''' When no ID is held, the getter derives it from the enum and stores it. A fresh object has
    ''' Tipologia Ordinario, so it reads back as 1. Save writes the field directly, so this fill
    ''' only reaches the database if the getter ran first.
    ''' </summary>
    Public Property IDTipologia() As Integer
        Get
            If _IDTipologia = 0 Then _IDTipologia = ReturnIDTipologia(_Tipologia)
            Return _IDTipologia
        End Get
        Set(ByVal value As Integer)
            ' Keeps the enum in step with the ID. Setting 15 gives TColor, and an unknown ID gives
            ' Ordinario while the raw value is still stored.
            _Tipologia = ReturnTipology(value)
            _IDTipologia = value
        End Set
    End Property
    Public Property IDTipoProduzione() As Integer
        Get
            Return _IDTipoProduzione
        End Get
        Set(ByVal value As Integer)
            _IDTipoProduzione = value
        End Set
    End Property
    Public Property IDTipoVendita() As Integer
        Get
            Return _IDTipoVendita
        End Get
        Set(ByVal value As Integer)
            _IDTipoVendita = value
        End Set
    End Property
    Public Property IDTipoArticolo() As Integer
        Get
            Return _IDTipoArticolo
        End Get
        Set(ByVal value As Integer)
            ' Keeps the enum in step, and the enum decides which accessories SalvaAccessori
            ' writes. Setting 2 makes the article a Dosi article; setting 4 makes it a Composto
            ' article.
            _TipoArticolo = ReturnTipoArt(value)
            _IDTipoArticolo = value
        End Set
    End Property
    Public Property IDGaranzia() As Integer
        Get
            Return _IDGaranzia
        End Get
        Set(ByVal value As Integer)
            _IDGaranzia = value
        End Set
    End Property
    Public Property FuoriProduzione() As Boolean
        Get
            Return _FuoriProduzione
        End Get
        Set(ByVal value As Boolean)
            _FuoriProduzione = value
        End Set
    End Property
    Public Property Sospeso() As Boolean
        Get
            Return _Sospeso
        End Get
        Set(ByVal value As Boolean)
            _Sospeso = value
        End Set
    End Property
    Public Property Attivo() As Boolean
        Get
            Return _Attivo
        End Get
        Set(ByVal value As Boolean)
            _Attivo = value
        End Set
    End Property
    Public Property NumSerie() As String
        Get
            Return _NumSerie
        End Get
        Set(ByVal value As String)
            _NumSerie = value
        End Set
    End Property
    Public Property IDUbicazione() As Integer
        Get
            Return _IDUbicazione
        End Get
        Set(ByVal value As Integer)
            _IDUbicazione = value
        End Set
    End Property
    Public Property rapporto() As Double
        Get
            Return _rapporto
        End Get
        Set(ByVal value As Double)
            _rapporto = value
        End Set
    End Property
    Public Property visibile() As Boolean
        Get
            Return _visibile
        End Get
        Set(ByVal value As Boolean)
            _visibile = value
        End Set
    End Property
    Public Property codDir() As String
        Get
            Return _codDir
        End Get
        Set(ByVal value As String)
            _codDir = value
        End Set
    End Property
    Public Property Img() As String
        Get
            Return _Img
        End Get
        Set(ByVal value As String)
            _Img = value
        End Set
    End Property
    Public Property etichetta() As String
        Get
            Return _etichetta
        End Get
        Set(ByVal value As String)
            _etichetta = value
        End Set
    End Property
    Public Property posizione() As Integer
        Get
            Return _posizione
        End Get
        Set(ByVal value As Integer)
            _posizione = value
        End Set
    End Property
    Public Property IDIva() As Integer
        Get
            Return _IDIva
        End Get
        Set(ByVal value As Integer)
            _IDIva = value
        End Set
    End Property
    Public Property Quantita() As Double
        Get
            Return _Quantita
        End Get
        Set(ByVal value As Double)
            _Quantita = value
        End Set
    End Property
    Public Property IvaAcquisto() As Double
        Get
            Return _IvaAcquisto
        End Get
        Set(ByVal value As Double)
            _IvaAcquisto = value
        End Set
    End Property
    ''' <summary>
    ''' Read-only because only the loaders fill it from the query's categoria column, and Save does
    ''' not write it.
    ''' </summary>
    Public ReadOnly Property categoria() As String
        Get
            Return _categoria
        End Get
    End Property
    Public Property sottocategoria() As String
        Get
            Return _sottocategoria
        End Get
        Set(ByVal value As String)
            _sottocategoria = value
        End Set
    End Property
    ''' <summary>
    ''' Exposed as Decimal over a Double field, so each get and set converts the value. Save writes
    ''' this price to PrzAcquistoNoDoc.
    ''' </summary>
    Public Property PrezzoAcquisto() As Decimal
        Get
            Return _PrzA
        End Get
        Set(ByVal value As Decimal)
            _PrzA = value
        End Set
    End Property
    ''' <summary>
    ''' Converts between Decimal and the Double field like PrezzoAcquisto. Save does not write this
    ''' value to any table.
    ''' </summary>
    Public Property PrezzoVendita() As Decimal
        Get
            Return _PrzV
        End Get
        Set(ByVal value As Decimal)
            _PrzV = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the full purchase price list as read from Prezzi when the article was loaded.
    ''' PrezzoAcquisto holds only the first entry or the fallback.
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
        Set(ByVal value As Prezzi._PrzV())
            _PrezziVendita = value
        End Set
    End Property
    ''' <summary>
    ''' Setting the enum also recomputes the stored ID, so Complesso gives 14. Categories with no
    ''' mapping, such as Ecologia, give 0, which ReturnTipology reads back as Ordinario.
    ''' </summary>
    Public Property Tipologia() As CatTipology
        Get
            Return _Tipologia
        End Get
        Set(ByVal value As CatTipology)
            _Tipologia = value
            _IDTipologia = ReturnIDTipologia(value)
        End Set
    End Property
    Public Property TipoVendita() As String
        Get
            Return _TipoVendita
        End Get
        Set(ByVal value As String)
            _TipoVendita = value
        End Set
    End Property
    ''' <summary>
    ''' Sets the stored ID as the enum value plus one, so Composto becomes 4.
    ''' </summary>
    Public Property TipoArticolo() As ArtTipo
        Get
            Return _TipoArticolo
        End Get

        Set(ByVal value As ArtTipo)

            _IDTipoArticolo = ReturnIDTipoArt(value)
            _TipoArticolo = value

        End Set
    End Property
    Public Property Ubicazione() As String
        Get
            Return _Ubicazione
        End Get
        Set(ByVal value As String)
            _Ubicazione = value
        End Set
    End Property
    ''' <summary>
    ''' Reads the first pack size, or 1 when there is none. Setting it goes through add_Confezione
    ''' with IDConf 0, so whether it replaces the list, updates a matching size or appends depends
    ''' on the barcodes already present.
    ''' </summary>
    Public Property Confezione() As Double
        Get
            If _Conf Is Nothing OrElse _Conf.Length = 0 Then
                Return 1
            Else
                Return _Conf(0).Confezione
            End If

        End Get
        Set(ByVal value As Double)
            Dim add As New Confezioni
            add.IDConf = 0
            add.Confezione = value
            add_Confezione(add)
        End Set
    End Property

    Public Property IDCollegato() As Integer
        Get
            Return _IDCollega
        End Get
        Set(ByVal value As Integer)
            _IDCollega = value
        End Set
    End Property

#End Region

#Region "tabella categorie"
    ''' <summary>
    ''' Maps a category name to the enum after trimming and upper-casing it, so " bar " gives Bar.
    ''' ABBIGLIAMENTO maps to TColor, and any name not listed gives Ordinario. The result is
    ''' returned as Object.
    ''' </summary>
    Private Function ReturnTipology(ByVal TipologiaChiave As String) As Object
        Dim strTip As String
        Dim Cat As CatTipology
        strTip = TipologiaChiave.Trim.ToUpper
        If strTip = "ORDINARIO" Then
            Cat = CatTipology.Ordinario
        ElseIf strTip = "TABACCHi" Then
            Cat = CatTipology.Tabacchi
        ElseIf strTip = "BAR" Then
            Cat = CatTipology.Bar
        ElseIf strTip = "EDICOLA" Then
            Cat = CatTipology.Edicola
        ElseIf strTip = "LIBERIA" Then
            Cat = CatTipology.Libreria
        ElseIf strTip = "RISTORANTE" Then
            Cat = CatTipology.Ristorante
        ElseIf strTip = "PIZZERIA" Then
            Cat = CatTipology.Pizzeria
        ElseIf strTip = "ALIMENTARI" Then
            Cat = CatTipology.Alimentari
        ElseIf strTip = "PESO" Then
            Cat = CatTipology.Peso
        ElseIf strTip = "ABBIGLIAMENTO" Then
            Cat = CatTipology.TColor
        ElseIf strTip = "FERRAMENTA" Then
            Cat = CatTipology.Ferramenta
        ElseIf strTip = "LOTTERIE" Then
            Cat = CatTipology.Lotterie
        ElseIf strTip = "AGGIO" Then
            Cat = CatTipology.Aggio
        ElseIf strTip = "POSTALI" Then
            Cat = CatTipology.Postali
        ElseIf strTip = "COMPLESSO" Then
            Cat = CatTipology.Complesso
        Else
            Cat = CatTipology.Ordinario
        End If

        Return Cat
    End Function
    ''' <summary>
    ''' Translates stored IDs 1 to 15 to the enum. Any other ID, including 0, gives Ordinario. The
    ''' mapping is not the enum value plus one: ID 9 is Peso (13) and ID 15 is TColor (8).
    ''' </summary>
    Public Function ReturnTipology(ByVal IDTipologia As Integer) As Object
        Dim Cat As CatTipology
        Select Case IDTipologia

            Case 1
                Cat = CatTipology.Ordinario
            Case 2
                Cat = CatTipology.Tabacchi
            Case 3
                Cat = CatTipology.Bar
            Case 4
                Cat = CatTipology.Edicola
            Case 5
                Cat = CatTipology.Libreria
            Case 6
                Cat = CatTipology.Ristorante
            Case 7
                Cat = CatTipology.Pizzeria
            Case 8
                Cat = CatTipology.Alimentari
            Case 9
                Cat = CatTipology.Peso
            Case 10
                Cat = CatTipology.Ferramenta
            Case 11
                Cat = CatTipology.Lotterie
            Case 12
                Cat = CatTipology.Aggio
            Case 13
                Cat = CatTipology.Postali
            Case 14
                Cat = CatTipology.Complesso
            Case 15
                Cat = CatTipology.TColor
            Case Else
                Cat = CatTipology.Ordinario
        End Select
        Return Cat
    End Function
    ''' <summary>
    ''' Inverse of ReturnTipology(Integer). Enum members without a case, from ChiusaVedo through
    ''' BuonoAcquisto, return 0.
    ''' </summary>
    Public Function ReturnIDTipologia(ByVal Tipo As CatTipology) As Object
        Dim IDTipo As Integer = 0
        Select Case Tipo
            Case CatTipology.Ordinario
                IDTipo = 1
            Case CatTipology.Tabacchi
                IDTipo = 2
            Case CatTipology.Bar
                IDTipo = 3
            Case CatTipology.Edicola
                IDTipo = 4
            Case CatTipology.Libreria
                IDTipo = 5
            Case CatTipology.Ristorante
                IDTipo = 6
            Case CatTipology.Pizzeria
                IDTipo = 7
            Case CatTipology.Alimentari
                IDTipo = 8
            Case CatTipology.TColor
                IDTipo = 15
            Case CatTipology.Peso
                IDTipo = 9
            Case CatTipology.Ferramenta
                IDTipo = 10
            Case CatTipology.Lotterie
                IDTipo = 11
            Case CatTipology.Aggio
                IDTipo = 12
            Case CatTipology.Postali
                IDTipo = 13
            Case CatTipology.Complesso
                IDTipo = 14

        End Select
        Return IDTipo
    End Function

    ''' <summary>
    ''' Every ArtTipo member has a case, so the result is always the enum value plus one, from 1 to
    ''' 11.
    ''' </summary>
    Private Function ReturnIDTipoArt(ByVal TipoArt As ArtTipo) As Object
        Dim IDTipo As Integer = 0
        Select Case TipoArt
            Case ArtTipo.Normale
                IDTipo = 1
            Case ArtTipo.Dosi
                IDTipo = 2
            Case ArtTipo.Peso
                IDTipo = 3
            Case ArtTipo.Composto
                IDTipo = 4
            Case ArtTipo.Distinta
                IDTipo = 5
            Case ArtTipo.Aggio
                IDTipo = 6
            Case ArtTipo.Misura
                IDTipo = 7
            Case ArtTipo.Origine
                IDTipo = 8
            Case ArtTipo.Seriale
                IDTipo = 9
            Case ArtTipo.NumUscita
                IDTipo = 10
            Case ArtTipo.CDeposito
                IDTipo = 11

        End Select
        Return IDTipo
    End Function
    ''' <summary>
    ''' Inverse of ReturnIDTipoArt. An ID of 0, or any ID outside 1 to 11, gives Normale.
    ''' </summary>
    Public Function ReturnTipoArt(ByVal IDTipoArticolo As Integer) As Object
        Dim Tipo As ArtTipo
        Select Case IDTipoArticolo

            Case 1
                Tipo = ArtTipo.Normale
            Case 2
                Tipo = ArtTipo.Dosi
            Case 3
                Tipo = ArtTipo.Peso
            Case 4
                Tipo = ArtTipo.Composto
            Case 5
                Tipo = ArtTipo.Distinta
            Case 6
                Tipo = ArtTipo.Aggio
            Case 7
                Tipo = ArtTipo.Misura
            Case 8
                Tipo = ArtTipo.Origine
            Case 9
                Tipo = ArtTipo.Seriale
            Case 10
                Tipo = ArtTipo.NumUscita
            Case 11
                Tipo = ArtTipo.CDeposito
            Case Else
                Tipo = ArtTipo.Normale
        End Select
        Return Tipo
    End Function

#End Region

#Region "COMPOSTI"

    Public Property Composti() As ClsComposti()
        Get
            Return _Composti

        End Get
        Set(ByVal value As ClsComposti())
            _Composti = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the array from the Art_Composti query, one entry per row, in row order. With no rows,
    ''' the method returns and leaves _Composti unchanged.
    ''' </summary>
    Private Sub CaricaComposti()
        With New QueryGest("Art_Composti")
            .Item(0).Valore = _ID
            Dim dt As DataTable = .Dtable
            If dt.Rows.Count = 0 Then
                Exit Sub
            End If

            ReDim _Composti(dt.Rows.Count - 1)
            Dim i As Short = 0
            For Each drwcomposto As DataRow In dt.Rows
                With _Composti(i)
                    .ID = drwcomposto("ID")
                    .IDArt = drwcomposto("IDArt")
                    .IDDose = drwcomposto("IDDose")
                    .IDArtIntero = drwcomposto("IDArtIntero")

                    ' A null Descrizione falls back to the DescArt column, and a null Dose becomes
                    ' 1.
                    If drwcomposto("Descrizione") Is DBNull.Value Then
                        .Descrizione = drwcomposto("DescArt").ToString.Trim
                    Else
                        .Descrizione = drwcomposto("Descrizione").ToString.Trim
                    End If
                    If drwcomposto("Dose") Is DBNull.Value Then
                        .QuDose = 1
                    Else
                        .QuDose = drwcomposto("Dose")
                    End If
                End With
                i += 1
            Next

            .Kill()

        End With
    End Sub
    ''' <summary>
    ''' Appends a part, or replaces the existing entry that has the same non-zero IDDose. When
    ''' replacing, the old entry's ID is kept so SalvaComposti updates that row instead of
    ''' inserting. If entry ID 12 has IDDose 5, adding IDDose 5 with ID 0 keeps ID 12. An IDDose of
    ''' 0 is always appended.
    ''' </summary>
    Public Sub composti_Add(ByVal Composto As ClsComposti)
        Dim IDcmp As Integer
        Dim IsSameDose As Boolean
        If _Composti Is Nothing Then

            ' On the first add, and on append, only ID, IDDose and IDArtIntero are copied, with
            ' IDArt set to this article. Descrizione and QuDose are not carried over.
            ReDim _Composti(0)
            Dim Index As Integer = 0
            With _Composti(Index)
                .ID = Composto.ID
                .IDArt = _ID
                .IDDose = Composto.IDDose
                .IDArtIntero = Composto.IDArtIntero
            End With

        Else
            Dim i As Short
            IsSameDose = False
            IDcmp = 0
            For i = 0 To _Composti.Length - 1
                If _Composti(i).IDDose = Composto.IDDose And Not (Composto.IDDose = 0) Then
                    IDcmp = _Composti(i).ID
                    _Composti(i) = Composto
                    _Composti(i).ID = IDcmp
                    IsSameDose = True
                    Exit For
                End If
            Next
            If Not IsSameDose Then
                ReDim Preserve _Composti(_Composti.Length)
                Dim Index As Integer = _Composti.Length - 1
                With _Composti(Index)
                    .ID = Composto.ID
                    .IDArt = _ID
                    .IDDose = Composto.IDDose
                    .IDArtIntero = Composto.IDArtIntero
                End With

            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the entry with the same ID and passes that ID on to the ID-based overload. If no entry
    ''' matches, nothing changes.
    ''' </summary>
    Public Sub composti_Del(ByVal composto As ClsComposti)

        Dim i As Short
        For i = 0 To _Composti.Length - 1
            If _Composti(i).ID = composto.ID Then
                composti_Del(_Composti(i).ID)
                Return
            End If
        Next

    End Sub
    ''' <summary>
    ''' Treats Index as a position in the array and removes that entry by its ID. An Index outside
    ''' the array leaves the list unchanged.
    ''' </summary>
    Public Sub composti_Del(ByVal Index As Short)

        Dim i As Short
        For i = 0 To _Composti.Length - 1
            If i = Index Then
                composti_Del(_Composti(i).ID)
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' Builds an array one shorter than the current one. Once an entry has been skipped, j lags
    ''' behind i and every later entry is copied, so only the first match goes. IDs [3,7,7] minus 7
    ''' give [3,7]. Deleting the only entry leaves an empty array, which SalvaComposti treats as
    ''' delete all.
    ''' </summary>
    Public Sub composti_Del(ByVal ID As Integer)

        If _Composti.Length = 0 Then Exit Sub
        Dim StrComp(_Composti.Length - 2) As ClsComposti
        Dim j As Short = 0
        Dim i As Short
        For i = 0 To _Composti.Length - 1
            If Not (_Composti(i).ID = ID) OrElse j < i Then
                StrComp(j) = _Composti(i)
                j = j + 1
            End If
        Next

        _Composti = StrComp
    End Sub
    ''' <summary>
    ''' Reads existing parts from the Art_Composti query but writes to the Bar_Composti table.
    ''' Stored rows are reconciled only when Dbase.myDataSet already holds an Art_Composti table.
    ''' </summary>
    Private Sub SalvaComposti()

        With Generale.Dbase
            If Not (.myDataSet.Tables("Art_Composti") Is Nothing) Then

                ' An empty or missing list deletes every Bar_Composti row of the article and skips
                ' the insert and update pass.
                If _Composti Is Nothing OrElse _Composti.Length = 0 Then
                    Generale.Dbase.SQLDelRecord("Bar_Composti", "IDArt = " & _ID)
                    Exit Sub
                End If

                With New QueryGest("Art_Composti")
                    .Item(0).Valore = _ID
                    Dim dt As DataTable = .Dtable
                    ' Deletes each stored row whose ID no longer appears among the in-memory
                    ' entries, which is how composti_Del takes effect in the database.
                    For Each drwcomposto As DataRow In dt.Rows

                        Dim IsExist As Boolean = False
                        Dim i As Short
                        For i = 0 To _Composti.Length - 1
                            If drwcomposto("ID") = _Composti(i).ID Then
                                IsExist = True
                                Exit For
                            End If
                        Next
                        If Not IsExist Then
                            Generale.Dbase.SQLDelRecord("Bar_Composti", "ID = " & drwcomposto("ID"))
                        End If
                    Next
                End With
            End If

            If _Composti Is Nothing Then Exit Sub
            ' Entries with ID 0 are inserted and the rest are updated by ID. The new row IDs are
            ' not written back into _Composti.
            For Each cmp As ClsComposti In _Composti
                If cmp.ID = 0 Then
                    .SQLField("IDArt") = _ID
                    .SQLField("IDDose") = cmp.IDDose
                    .SQLField("IDArtIntero") = cmp.IDArtIntero
                    .SQLAddrecord("Bar_Composti")
                Else
                    .SQLField("IDDose") = cmp.IDDose
                    .SQLField("IDArtIntero") = cmp.IDArtIntero
                    .SQLUpdateRecord("Bar_Composti", "ID = " & cmp.ID)
                End If
            Next
        End With
    End Sub

#End Region

#Region "DOSI"
    ''' <summary>
    ''' Writes the Bar_Dose header, then the Bar_Dosi rows and their per-list prices. Deletions and
    ''' dose rows apply only when the first dose is not linked to another article through
    ''' IDAbbinato.
    ''' </summary>
    Private Sub SalvaDosi()
        Dim IDdosi As Integer
        With Generale.Dbase
            ' Controlla se sono state cancellate delle dosi
            If Not (.myDataSet.Tables("Bar_Dosi") Is Nothing) Then
                Dim dtDosi As DataTable = .myDataSet.Tables("Bar_Dosi")
                ' Emptying the list deletes the header and, for each dose in the cached Bar_Dosi
                ' table, its Bar_Composti parts. Those Bar_Dosi rows themselves are left in place.
                If _Dosi.Length = 0 Then
                    .SQLDelRecord("Bar_Dose", "IDArt = " & _ID)
                    Dim dr As DataRow
                    For Each dr In dtDosi.Rows
                        .SQLDelRecord("Bar_Composti", "IDDose = " & dr("ID"))
                    Next
                    Exit Sub
                End If
                ' verifica che ci sia una dose singola
                For Each dr As DataRow In dtDosi.Rows
                    ' The check looks only at the first dose. A linked list skips the deletion
                    ' pass entirely, because its doses belong to the linked article.
                    If _Dosi(0).IDAbbinato = 0 Then
                        Dim IsExist As Boolean = False
                        Dim i As Short
                        For i = 0 To _Dosi.Length - 1
                            If dr("ID") = _Dosi(i).ID Then
                                IsExist = True
                                Exit For
                            End If
                        Next
                        If Not IsExist Then
                            .SQLDelRecord("Bar_Dosi", "ID = " & dr("ID"))
                            .SQLDelRecord("Bar_Composti", "IDDose = " & dr("ID"))
                        End If
                    Else
                        Exit For
                    End If
                Next
            End If

            Dim IDDose As Integer = 0
            ' A linked article writes only its header, with AbbinaDosi holding the linked article.
            ' If the update by IDArt reports no success, a new header is inserted instead.
            If _Dosi(0).IDAbbinato > 0 Then
                .SQLField("IDArt") = _ID
                .SQLField("DoseIntera") = _Dosi(0).QuDoseIntera
                .SQLField("AbbinaDosi") = _Dosi(0).IDAbbinato
                If Not .SQLUpdateEsito("Bar_Dose", "IDArt = " & _ID) Then
                    .SQLField("IDArt") = _ID
                    .SQLField("DoseIntera") = _Dosi(0).QuDoseIntera
                    .SQLField("AbbinaDosi") = _Dosi(0).IDAbbinato
                    .SQLAddrecord("Bar_Dose")
                    IDDose = .LastID("Bar_Dose")
                End If
            Else

                ' IDDoseS 0 means no header has been loaded for this article, so one is inserted
                ' and its new ID is used for the doses. Otherwise the existing header is updated
                ' and keeps its ID.
                If _Dosi(0).IDDoseS = 0 Then
                    .SQLField("IDArt") = _ID
                    .SQLField("DoseIntera") = _Dosi(0).QuDoseIntera
                    .SQLField("AbbinaDosi") = _Dosi(0).IDAbbinato
                    .SQLAddrecord("Bar_Dose")
                    IDDose = .LastID("Bar_Dose")
                Else
                    .SQLField("AbbinaDosi") = _Dosi(0).IDAbbinato
                    .SQLField("DoseIntera") = _Dosi(0).QuDoseIntera
                    .SQLUpdateRecord("Bar_Dose", "IDArt = " & _ID)
                    IDDose = _Dosi(0).IDDoseS
                End If
            End If

            ' Linked doses are read from the other article, so none are written under this one.
            If _Dosi(0).IDAbbinato > 0 Then
                Exit Sub
            End If

            IDdosi = 0
            For Each dose As ClsDosi In _Dosi
                ' Nothing entries are skipped. Dosi_Remove can leave one at the end of the array.
                If Not (dose Is Nothing) Then
                    Dim strDose As ClsDosi = dose
                    ' Doses with ID 0 are inserted along with one Bar_Dosi_PrzVendita row for each
                    ' price list. Existing doses are updated, and each of their price rows is
                    ' inserted or updated by its own ID.
                    If strDose.ID = 0 Then
                        .SQLField("IDose") = IDDose
                        .SQLField("Descrizione") = strDose.Descrizione
                        .SQLField("Dose") = strDose.Quantita
                        .SQLField("visibile") = strDose.Visibile
                        .SQLAddrecord("Bar_Dosi")
                        IDdosi = .LastID("Bar_Dosi")
                        For Each drListino As ClsDosi.StrListini In strDose.ArrayListini
                            .SQLField("IDDosi") = IDdosi
                            .SQLField("IDListino") = drListino.IDlistino
                            .SQLField("PrzVendita") = drListino.Prezzo
                            .SQLAddrecord("Bar_Dosi_PrzVendita")
                        Next
                    Else
                        .SQLField("IDose") = IDDose
                        .SQLField("Descrizione") = strDose.Descrizione
                        .SQLField("Dose") = strDose.Quantita
                        .SQLField("visibile") = strDose.Visibile
                        .SQLUpdateRecord("Bar_Dosi", "ID = " & strDose.ID)
                        IDdosi = strDose.ID
                        For Each drListino As ClsDosi.StrListini In strDose.ArrayListini
                            If drListino.ID = 0 Then
                                .SQLField("IDDosi") = strDose.ID
                                .SQLField("IDListino") = drListino.IDlistino
                                .SQLField("PrzVendita") = drListino.Prezzo
                                .SQLAddrecord("Bar_Dosi_PrzVendita")
                            Else
                                .SQLField("IDListino") = drListino.IDlistino
                                .SQLField("PrzVendita") = drListino.Prezzo
                                .SQLUpdateRecord("Bar_Dosi_PrzVendita", "ID = " & drListino.ID)
                            End If
                        Next

                    End If
                    strDose = Nothing
                End If
            Next

        End With


    End Sub

    ''' <summary>
    ''' Appends one dose. _Dosi must already be an array, as after CaricaDosi or the Dosi setter,
    ''' because its Length is read first.
    ''' </summary>
    Public Sub Dosi_Add(ByVal Dose As ClsDosi)
        Dim index As Short
        index = _Dosi.Length
        ReDim Preserve _Dosi(_Dosi.Length)
        _Dosi(index) = New ClsDosi
        _Dosi(index) = Dose
    End Sub
    ''' <summary>
    ''' Drops the entries whose Descrizione and Quantita both match. When nothing matches, the guard
    ''' exits and leaves the list unchanged. When two entries match, [A,A,B] minus A gives
    ''' [B,Nothing].
    ''' </summary>
    Public Sub Dosi_Remove(ByVal Dose As ClsDosi)
        If _Dosi.Length = 0 Then Exit Sub
        Dim StrDosi(_Dosi.Length - 2) As ClsDosi
        Dim j As Short = 0
        Dim i As Short
        For i = 0 To _Dosi.Length - 1
            If Not (_Dosi(i).Descrizione = Dose.Descrizione And _Dosi(i).Quantita = Dose.Quantita) Then
                If j > StrDosi.Length - 1 Then Exit Sub
                StrDosi(j) = _Dosi(i)
                j = j + 1
            End If
        Next
        _Dosi = StrDosi
    End Sub
    Public Property Dosi() As ClsDosi()
        Get
            Return _Dosi
        End Get
        Set(ByVal Value As ClsDosi())
            _Dosi = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads this article's Bar_Dose header by column position: 0 is the header ID, 1 the
    ''' whole-dose quantity, and 2 the linked article, with null read as 0. If several rows come
    ''' back, the last one wins.
    ''' </summary>
    Public Sub CaricaDosi()

        Dim IDDD As Integer = 0
        Dim DoseIntera As Double = 0
        Dim AbbinaDosi As Integer = 0
        With New QueryGest("Bar_Dose")
            .Item(0).Valore = _ID
            For Each DrDose As DataRow In .Dtable.Rows
                IDDD = DrDose(0)
                DoseIntera = DrDose(1)
                If DrDose(2) Is DBNull.Value Then
                    AbbinaDosi = 0
                Else
                    AbbinaDosi = DrDose(2)
                End If

            Next
            ' A linked article takes its dose rows from the other article. Each dose is then
            ' stamped with this article's header ID and whole dose, so SalvaDosi writes this
            ' article's own header.
            If AbbinaDosi > 0 Then
                _Dosi = ReturnDosi(AbbinaDosi)
                For i As Short = 0 To _Dosi.Length - 1
                    With _Dosi(i)
                        .IDAbbinato = AbbinaDosi
                        .IDDoseS = IDDD
                        .QuDoseIntera = DoseIntera
                    End With
                Next


            Else
                _Dosi = ReturnDosi(IDDD, DoseIntera, AbbinaDosi)
            End If
            .Kill()
        End With

    End Sub
    ''' <summary>
    ''' Looks up the Bar_Dose header of the given article, keeping the last row, and loads that
    ''' header's doses. With no header, all three values stay 0.
    ''' </summary>
    Public Function ReturnDosi(ByVal IDArt As Integer)
        Dim iddd As Integer = 0

        With New QueryGest("Bar_Dose")
            .Item(0).Valore = IDArt
            Dim qtaDose As Integer = 0
            Dim AbbinaDosi As Integer = 0
            For Each DrDose As DataRow In .Dtable.Rows
                iddd = DrDose(0)
                qtaDose = DrDose(1)
                AbbinaDosi = NullNum(DrDose(2), 0)
            Next
            .Kill()
            Return ReturnDosi(iddd, qtaDose, AbbinaDosi)
        End With

    End Function
    ''' <summary>
    ''' Builds one ClsDosi for each Bar_Dosi row of the header. Each dose gets a price array with
    ''' one slot per entry in Generale.Listini, in the same order. With no dose rows, an empty array
    ''' is returned.
    ''' </summary>
    Public Function ReturnDosi(ByVal IDDose As Integer, ByVal DoseIntera As Double, ByVal AbbinaDosi As Integer)
        With New QueryGest("Bar_Dosi")
            .Item(0).Valore = IDDose
            Dim Dosi(.Dtable.Rows.Count - 1) As ClsDosi
            Dim QPrezzi As New QueryGest("Bar_Dosi_Prezzi")
            QPrezzi.Item(0).Valore = IDDose
            Dim DtDosPrz As DataTable = QPrezzi.Dtable
            Dim StrDSPW(Generale.Listini.count - 1) As ClsDosi.StrListini
            Dim _Prezzo As Double = 0
            Dim i As Short = 0
            For Each drDosi As DataRow In .Dtable.Rows
                Dosi(i) = New ClsDosi
                With Dosi(i)
                    .ID = drDosi("ID")
                    .Descrizione = drDosi("Descrizione").ToString.Trim
                    .Etichetta = drDosi("etichetta").ToString.Trim
                    ' Img is set only when non-empty and Posizione only when not null, so ClsDosi
                    ' keeps its own defaults otherwise.
                    If drDosi("Img").ToString.Trim <> "" Then .Img = drDosi("Img").ToString.Trim
                    If Not drDosi("Posizione") Is DBNull.Value Then .Posizione = drDosi("Posizione")
                    .Quantita = drDosi("dose")
                    .Visibile = drDosi("visibile")
                    .IDAbbinato = AbbinaDosi
                    .QuDoseIntera = DoseIntera
                    .IDDoseS = IDDose

                    Dim z As Short = 0
                    ' A new array is made for each dose because arrays are references. Reusing the
                    ' one from the previous dose would leave every dose sharing the last dose's
                    ' prices.
                    ReDim StrDSPW(Generale.Listini.count - 1)
                    For z = 0 To Generale.Listini.count - 1

                        StrDSPW(z) = Nothing
                        With StrDSPW(z)
                            .IDlistino = Generale.Listini.Item(z).IDListino
                            .Listino = Generale.Listini.Item(z).Listino
                            .ID = 0
                        End With
                        _Prezzo = 0
                        For Each drPrzWeb As DataRow In DtDosPrz.Rows

                            ' A slot takes the stored price only when both the list ID and the
                            ' dose ID match. Slots with no stored price keep ID 0 and price 0, so
                            ' SalvaDosi inserts them. With three price lists and a price only on
                            ' the second, the prices are [0,p,0].
                            If drPrzWeb("IDListino") = Generale.Listini.Item(z).IDListino And drDosi("ID") = drPrzWeb("IDDosi") Then
                                StrDSPW(z).ID = drPrzWeb("ID")
                                _Prezzo = drPrzWeb("PrzVendita")
                                Exit For
                            End If

                        Next
                        StrDSPW(z).Prezzo = _Prezzo
                    Next
                    .ArrayListini = StrDSPW
                End With
                i += 1
            Next
            .Kill()
            Return Dosi

        End With
    End Function
#End Region


    ''' <summary>
    ''' Empty, so restaurant and pizzeria articles load nothing beyond the common data.
    ''' </summary>
    Private Sub CaricaArticoloRistora()
    End Sub
#Region "Save Kill "
    ''' <summary>
    ''' Stages each column with SQLField, then inserts or updates Articolo. The order matters: for a
    ''' new article the insert must come first, because LastID supplies the _ID that the Touch_Img,
    ''' Qu_Ordinario, pack-size and accessory rows are keyed on.
    ''' </summary>
    Public Sub Save()
        Dim Field As New Campo

        Generale.Dbase.SQLField(Field.CodiceArticolo) = _CodiceArticolo
        ' Descriptions longer than 190 characters are cut to their first 189, so a 200-character
        ' text is stored as 189.
        If _Descrizione.Length > 190 Then _Descrizione = _Descrizione.Substring(0, 189)
        Generale.Dbase.SQLField(Field.Descrizione) = _Descrizione
        Generale.Dbase.SQLField(Field.IDCatego) = _IDCatego
        Generale.Dbase.SQLField(Field.IDSottoCatego) = _IDSottocatego
        Generale.Dbase.SQLField(Field.UM) = _UM
        Generale.Dbase.SQLField(Field.IDTipologia) = _IDTipologia
        Generale.Dbase.SQLField(Field.IDTipoProduzione) = _IDTipoProduzione
        Generale.Dbase.SQLField(Field.IDTipoVendita) = _IDTipoVendita
        Generale.Dbase.SQLField(Field.IDTipoArticolo) = _IDTipoArticolo
        Generale.Dbase.SQLField(Field.IDGaranzia) = _IDGaranzia
        Generale.Dbase.SQLField(Field.FuoriProduzione) = _FuoriProduzione
        Generale.Dbase.SQLField(Field.Sospeso) = _Sospeso
        Generale.Dbase.SQLField(Field.Attivo) = _Attivo
        Generale.Dbase.SQLField(Field.NumSerie) = _NumSerie
        Generale.Dbase.SQLField(Field.IDUbicazione) = _IDUbicazione
        Generale.Dbase.SQLField(Field.Rapporto) = _rapporto
        Generale.Dbase.SQLField(Field.Visibile) = _visibile
        ' Only a new article has its direct code checked against Generale.AllCodDirDT. If the code
        ' is taken, "0" is stored and a warning is shown, while _codDir keeps the rejected value
        ' in memory.
        If _ID = 0 Then
            If Not (verifyExistCodDir(_codDir)) Then
                Generale.Dbase.SQLField(Field.CodDir) = _codDir
            Else
                Generale.Dbase.SQLField(Field.CodDir) = "0"
                MsgBox("Codice Diretto già esistente, non salvato!", MsgBoxStyle.Exclamation)
            End If
        Else
            Generale.Dbase.SQLField(Field.CodDir) = _codDir
        End If
        Generale.Dbase.SQLField(Field.IDIva) = _IDIva
        Generale.Dbase.SQLField(Field.PrzAcquistoNoDoc) = _PrzA

        ' True means the Articolo row existed before this call. Touch_Img and Qu_Ordinario then
        ' switch from an unconditional insert to a check for an existing row.
        Dim salvato As Boolean = False
        If _ID = 0 Then
            Generale.Dbase.SQLAddrecord("Articolo")
            _ID = Generale.Dbase.LastID("Articolo")
        Else
            salvato = True
            Generale.Dbase.SQLUpdateRecord("Articolo", "ID=" & _ID)
        End If

        Generale.Dbase.SQLField(Field.Img) = _Img
        Generale.Dbase.SQLField(Field.IDArtImg) = _ID
        ' A new article always gets a Touch_Img row with a label of at most 49 characters and its
        ' position. For an existing article, the label is never written, and the position only
        ' when the row has to be created.
        If Not (salvato) Then
            If _etichetta.Length > 50 Then
                Generale.Dbase.SQLField(Field.Etichetta) = _etichetta.Substring(0, 49)
            Else
                Generale.Dbase.SQLField(Field.Etichetta) = _etichetta
            End If

            Generale.Dbase.SQLField(Field.Posizione) = _posizione
            Generale.Dbase.SQLAddrecord("Touch_Img")
        Else
            If VerificaExistRecord("Touch_Img") = False Then
                Generale.Dbase.SQLField(Field.Posizione) = _posizione
                Generale.Dbase.SQLAddrecord("Touch_Img")
            Else
                Generale.Dbase.SQLUpdateRecord("Touch_Img", "IDArt=" & _ID)
            End If
        End If

        ' Quantity goes to Qu_Ordinario, keyed by IDArt. An existing article gets its row updated,
        ' or created if missing.
        Generale.Dbase.SQLField(Field.Quantita) = _Quantita
        Generale.Dbase.SQLField("IDArt") = _ID
        If Not (salvato) Then
            Generale.Dbase.SQLAddrecord("Qu_Ordinario")
        Else
            If VerificaExistRecord("Qu_Ordinario") = True Then
                Generale.Dbase.SQLUpdateRecord("Qu_Ordinario", "IDArt=" & _ID)
            Else
                Generale.Dbase.SQLAddrecord("Qu_Ordinario")
            End If

        End If

        ' Sizes are saved before the accessories. Both need the final _ID set above.
        Save_Confezioni()
        SalvaAccessori()
    End Sub

    ''' <summary>
    ''' Returns a boxed Boolean telling whether the table has any row with this article's IDArt. The
    ''' reader is closed on both paths before returning.
    ''' </summary>
    Private Function VerificaExistRecord(ByVal Tabella As String)
        With CType(Generale.Dbase.EseguiQuery("select IDArt from " & Tabella & " where IDArt = " & _ID), SqlClient.SqlDataReader)
            If Not .HasRows Then
                .Close()
                Return False
            Else
                .Close()
                Return True
            End If
        End With
    End Function
    ''' <summary>
    ''' Removes only the Articolo row. Rows in Touch_Img, Qu_Ordinario, Art_Confezioni and the dose
    ''' and composite tables are left as they are.
    ''' </summary>
    Public Sub Kill()
        Generale.Dbase.SQLDelRecord("Articolo", "ID = " & _ID)
    End Sub
#End Region

    Private Function verifyExistCodDir(ByVal CodDir As String) As Boolean
        Dim Drw As DataRow()
        ' Filters the cached code table by the code's numeric value. "000" and "0" therefore both
        ' look for coddir 0, and text that is not numeric makes CInt throw.
        Drw = Generale.AllCodDirDT.Select("coddir = " & CInt(CodDir))
        If Drw.Length = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

#Region "confezione"
    ''' <summary>
    ''' Clears any cached Art_Confezioni table, then loads one entry per row for this article. With
    ''' no rows, _Conf keeps its previous value.
    ''' </summary>
    Private Sub CaricaConfezioni()

        With Generale.Dbase
            If Not .myDataSet.Tables("Art_Confezioni") Is Nothing Then
                .myDataSet.Tables("Art_Confezioni").Clear()
            End If

            With New QueryGest("Art_Confezioni")
                .Item(0).Valore = _ID

                Dim dt As DataTable = .Dtable
                If dt.Rows.Count > 0 Then

                    ReDim _Conf(dt.Rows.Count - 1)
                    Dim Confezione As Confezioni
                    Dim i As Short = 0
                    For Each drConf As DataRow In dt.Rows
                        ' Resets the structure for each row, so a barcode read for one size cannot
                        ' carry over to the next row that has none.
                        Confezione = Nothing
                        Confezione.Confezione = drConf("confezione")
                        Confezione.IDConf = drConf("ID")
                        If Not (drConf("IDCodBar") Is Nothing) Then
                            Confezione.IDCodBar = NullNum(drConf("IDCodBar"), 0)
                            Confezione.Codbar = NullStr(drConf("CodBar").ToString.Trim)
                        End If

                        _Conf(i) = Confezione
                        i += 1
                    Next

                End If
            End With
        End With
    End Sub
    ''' <summary>
    ''' When no entry has a barcode, the list becomes just the new size: [1] plus 6 gives [6].
    ''' Otherwise entries that are sized 0, sized 1 or barcode-less are dropped first. A size
    ''' already present is then replaced but keeps its IDConf, and the new entry's barcode wins. A
    ''' new size is appended at the end.
    ''' </summary>
    Public Sub add_Confezione(ByVal confezione As Confezioni)

        Dim index As Short
        If _Conf Is Nothing Then
            index = 0
            ReDim _Conf(index)

        Else
            ' strTMP is the same array as _Conf, not a copy, so the compaction below rewrites
            ' _Conf in place before being trimmed.
            Dim strTMP() As Confezioni = _Conf
            Dim Esiste As Boolean = False
            Dim i As Short
            For i = 0 To _Conf.Length - 1
                ' In VB a Nothing string equals "", so entries whose barcode was never set count
                ' as having none.
                If Not _Conf(i).Codbar = "" Then
                    Esiste = True
                End If
            Next

            If Not Esiste Then
                ReDim _Conf(0)
                _Conf(0) = confezione
                Return
            End If
            Dim j As Short = 0
            For i = 0 To _Conf.Length - 1
                If Not _Conf(i).Confezione = 0 Then
                    If Not (_Conf(i).Codbar = "") And Not _Conf(i).Confezione = 1 Then
                        strTMP(j) = _Conf(i)
                        j = j + 1
                    End If
                End If
            Next
            If j > 0 Then
                ReDim Preserve strTMP(j - 1)
            End If
            _Conf = strTMP

            If _Conf.Length = 1 Then
                If _Conf(0).Codbar = "" And _Conf(0).Confezione = 1 Then
                    _Conf(0) = confezione
                    Return
                End If
            End If

            Dim BImg As Boolean = False

            Dim z As Short = 0
            For Each strConf As Confezioni In _Conf

                If Not strConf.Confezione = 0 Then
                    ' Reusing the old IDConf makes Save_Confezioni update the stored row. With [6
                    ' with ID 4] and a new 6, the row with ID 4 is updated; adding 12 instead
                    ' appends it with IDConf 0.
                    If strConf.Confezione = confezione.Confezione Then
                        confezione.IDConf = strConf.IDConf
                        strTMP(z) = confezione
                        BImg = True
                    Else
                        strTMP(z) = strConf
                    End If
                    z = z + 1
                End If
            Next
            _Conf = strTMP
            If BImg Then
                Exit Sub
            Else
                index = _Conf.Length
                ReDim Preserve _Conf(index)
            End If
        End If
        _Conf(index) = confezione
    End Sub
    ''' <summary>
    ''' An index past the end, or a list that is Nothing, returns a default Confezioni: size 0,
    ''' IDConf 0, no barcode. A negative Index throws.
    ''' </summary>
    Public Function Item_Confezione(ByVal Index As Short) As Confezioni
        If _Conf Is Nothing OrElse Index > _Conf.Length - 1 Then
            Return Nothing
        End If
        Return _Conf(Index)
    End Function
    ''' <summary>
    ''' Does nothing when _Conf is Nothing. Deletes stored sizes that are no longer in the list,
    ''' then inserts or updates each entry; barcodes are not written here.
    ''' </summary>
    Private Sub Save_Confezioni()
        If _Conf Is Nothing Then Exit Sub

        ' Clears the cached table before querying, as CaricaConfezioni does. The stored rows are
        ' then compared by IDConf with the in-memory list.
        If Not (Generale.Dbase.myDataSet.Tables("Art_Confezioni") Is Nothing) Then Generale.Dbase.myDataSet.Tables("Art_Confezioni").Clear()
        With New QueryGest("Art_Confezioni")
            .Item(0).Valore = _ID
            Dim dt As DataTable = .Dtable
            If Not (Generale.Dbase.myDataSet.Tables("Art_Confezioni") Is Nothing) Then
                Dim Esiste As Boolean = False
                For Each dr As DataRow In dt.Rows
                    Dim IDConf As Integer = dr("ID")
                    Esiste = False
                    For Each ConfEsistente As Confezioni In _Conf
                        If IDConf = ConfEsistente.IDConf Then
                            Esiste = True
                            Exit For
                        End If
                    Next
                    If Not Esiste Then Generale.Dbase.SQLDelRecord("Art_Confezioni", "ID = " & IDConf)
                Next
            End If

            ' For Each over a structure array yields copies, so the IDConf set from LastID would
            ' be lost. The array is rebuilt from those copies so new sizes keep their row IDs for
            ' the next Save.
            Dim conf(_Conf.Length - 1) As Confezioni
            Dim strconf As Confezioni = Nothing
            Dim i As Short = 0
            For Each confItem As Confezioni In _Conf
                If confItem.IDConf = 0 Then
                    Generale.Dbase.SQLField("Confezione") = confItem.Confezione
                    Generale.Dbase.SQLField("IDArt") = _ID
                    Generale.Dbase.SQLAddrecord("Art_Confezioni")
                    confItem.IDConf = Generale.Dbase.LastID("Art_Confezioni")
                Else
                    Generale.Dbase.SQLField("Confezione") = confItem.Confezione
                    Generale.Dbase.SQLUpdateRecord("Art_Confezioni", "ID = " & confItem.IDConf)
                End If
                strconf = confItem
                conf(i) = strconf
                i += 1
            Next
            _Conf = conf
        End With

    End Sub

    ''' <summary>
    ''' Needs _Conf to be an array. Copies every entry whose size differs, and commits only when
    ''' exactly one entry was dropped. [1,6,12] minus 6 gives [1,12], while two entries of size 6
    ''' leave the list unchanged.
    ''' </summary>
    Public Sub Del_Confezione(ByVal Confezione As Double)
        Dim index As Short = 0
        Dim i As Short = 0
        Dim ConfTemp(_Conf.Length - 2) As Confezioni
        For Each conf As Confezioni In _Conf
            If Not (Confezione = conf.Confezione) Then
                ConfTemp(i) = conf
                i += 1
            End If
            index += 1
        Next
        If i = _Conf.Length - 1 Then
            _Conf = ConfTemp
        End If
    End Sub
    ''' <summary>
    ''' Matches on size only. IDConf and the barcode of the argument are ignored.
    ''' </summary>
    Public Sub Del_Confezione(ByVal Confezione As Confezioni)
        Dim index As Short = 0
        Dim i As Short = 0
        Dim ConfTemp(_Conf.Length - 2) As Confezioni
        For Each conf As Confezioni In _Conf
            If Not (Confezione.Confezione = conf.Confezione) Then
                ConfTemp(i) = conf

                i += 1
            End If
            index += 1
        Next
        If i = _Conf.Length - 1 Then
            _Conf = ConfTemp
        End If
    End Sub
    Public Sub Del_Confezione(ByVal CodBar As String)
        Dim index As Short = 0
        Dim i As Short = 0
        Dim ConfTemp(_Conf.Length - 2) As Confezioni
        For Each conf As Confezioni In _Conf
            ' Barcodes are compared trimmed and case-insensitive, and a Nothing barcode becomes ""
            ' through concatenation. "abc " therefore removes the entry with barcode "ABC".
            If Not (CodBar.Trim.ToUpper = (conf.Codbar & "").Trim.ToUpper) Then
                ConfTemp(i) = conf

                i += 1
            End If
            index += 1
        Next
        If i = _Conf.Length - 1 Then
            _Conf = ConfTemp
        End If
    End Sub
    ''' <summary>
    ''' Removes by position. An Index at or beyond the length leaves the list unchanged, and for a
    ''' valid Index exactly one entry is skipped, so the result is always committed.
    ''' </summary>
    Public Sub Del_Confezione(ByVal Index As Short)
        Dim i As Short
        Dim ConfTemp(_Conf.Length - 2) As Confezioni
        Dim y As Short
        If Index >= _Conf.Length Then Exit Sub
        y = 0
        i = 0
        For Each conf As Confezioni In _Conf
            If Not (y = Index) Then
                ConfTemp(i) = conf
                i = i + 1
            End If
            y = y + 1
        Next
        If i = _Conf.Length - 1 Then
            _Conf = ConfTemp
        End If
    End Sub
    ''' <summary>
    ''' Returns Object. With no list it returns Nothing, which a numeric caller reads as 0.
    ''' </summary>
    Public Function Count_Confezione()
        If _Conf Is Nothing Then
            Return Nothing
        Else
            Return _Conf.Length
        End If
    End Function
    ''' <summary>
    ''' With no list, returns a one-entry placeholder of size 1 and no barcode, which is not stored
    ''' in _Conf. Otherwise it returns the live array, so changes made by the caller reach the
    ''' article.
    ''' </summary>
    Public Function Confezioni_Items() As Confezioni()
        If _Conf Is Nothing Then
            Dim Conf(0) As Confezioni
            Dim i As Integer = 0
            Conf(i).Confezione = 1
            Conf(i).Codbar = ""
            Conf(i).IDCodBar = 0
            Return Conf
        Else
            Return _Conf
        End If
    End Function
#End Region

End Class
