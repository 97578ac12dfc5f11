''' <summary>
''' Loads, edits and saves one catalogue article. The ID constructor runs a QueryGest lookup, and
''' the row constructor takes rows already fetched. Both fill the same fields, take current prices
''' from a Prezzi object, then load pack sizes and, for composite articles, their components. Save
''' writes the core record to Articolo, then image and label data to Touch_Img and stock to
''' Qu_Ordinario, and then reconciles pack sizes and components with their tables. Pack sizes and
''' components sit in in-memory arrays that the add and delete methods edit and only Save writes
''' back. Paired conversion functions keep the numeric type IDs and the CatTipology and ArtTipo
''' enums in step inside the property setters.
''' </summary>
Public Class ClsArticolo

    ''' <summary>
    ''' Zero marks an article not yet stored: Save inserts a new row when _ID is 0 and updates by ID
    ''' otherwise.
    ''' </summary>
    Private _ID As Integer = 0
    Private _CodiceArticolo As String = ""
    Private _Descrizione As String
    Private _IDCatego As Integer = 0
    Private _IDSottocatego As Integer = 0
    ''' <summary>
    ''' Unit of measure used until a load or the UM property replaces it.
    ''' </summary>
    Private _UM As String = "n."
    Private _IDTipologia As Integer = 0
    Private _IDTipoProduzione As Integer = 0
    Private _IDTipoVendita As Integer = 0
    Private _IDTipoArticolo As Integer = 0
    Private _IDGaranzia As Integer = 0
    Private _FuoriProduzione As Boolean
    Private _Sospeso As Boolean = False
    Private _Attivo As Boolean = True
    Private _NumSerie As String
    Private _IDUbicazione As Integer = 0
    ''' <summary>
    ''' Stored and saved as the Rapporto column; the class does no arithmetic with it.
    ''' </summary>
    Private _rapporto As Double = 0
    Private _visibile As Boolean = True
    ''' <summary>
    ''' Direct code checked against Generale.AllCodDirDT before a new article is inserted; it must
    ''' convert with CInt.
    ''' </summary>
    Private _codDir As String = "000"
    Private _Img As String = ""
    Private _etichetta As String = ""
    ''' <summary>
    ''' A load sets this to 99 when the position column is null.
    ''' </summary>
    Private _posizione As Integer = 0
    Private _IDIva As Integer = 0
    Private _Quantita As Double = 0
    ''' <summary>
    ''' Purchase VAT default of 20 until a row supplies the Iva column; caricaArticolo falls back to
    ''' 0 if reading that column throws.
    ''' </summary>
    Private _IvaAcquisto As Double = 20
    Private _categoria As String = ""
    Private _sottocategoria As String = ""
    ''' <summary>
    ''' Current purchase price: the first Prezzi purchase entry, or the PrzAcquistoNoDoc column when
    ''' Prezzi has none; Save writes it back as PrzAcquistoNoDoc.
    ''' </summary>
    Private _PrzA As Double = 0
    ''' <summary>
    ''' Current sale price: the first Prezzi sale entry, or 0 when there is none; Save does not
    ''' write it.
    ''' </summary>
    Private _PrzV As Double = 0
    Private _PrezziAcquisto As Prezzi._PrzA()
    Private _PrezziVendita As Prezzi._PrzV()
    Private _Tipologia As CatTipology
    Private _TipoVendita As String
    Private _TipoArticolo As ArtTipo
    Private _Ubicazione As String
    ''' <summary>
    ''' Pack sizes held in memory; Nothing until one is loaded or added, and written back by
    ''' Save_Confezioni.
    ''' </summary>
    Private _Conf() As Confezioni
    Private _IDCollega As Integer = 0
    ''' <summary>
    ''' Components of a composite article, filled only when _TipoArticolo is Composto; Nothing means
    ''' "leave the database alone" to SalvaComposti, while an empty array means "delete all".
    ''' </summary>
    Private _Composti() As ClsComposti

#Region "Costructor"
    ''' <summary>
    ''' Loads everything for the given ID from the database right away, including pack sizes and
    ''' components.
    ''' </summary>
    Public Sub New(ByVal IDArticolo As Integer)
        _ID = IDArticolo
        Call caricaArticolo()
    End Sub

    ''' <summary>
    ''' Leaves every field at its default with _ID 0, so a later Save inserts a new article.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Builds the article from rows already fetched instead of querying; each row overwrites the
    ''' same fields, so with several rows the last one wins. With an empty array the constructor
    ''' exits before pack sizes and components are loaded, leaving only _ID set.
    ''' </summary>
    Public Sub New(ByVal drows() As DataRow, ByVal IDArticolo As Integer)
        Dim drow As DataRow
        Dim Prezzi As Prezzi
        _ID = IDArticolo
        If drows.Length = 0 Then Exit Sub
        For Each drow In drows
            _CodiceArticolo = drow.Item("CodiceArticolo").ToString.Trim
            _Descrizione = drow.Item("Descrizione").ToString.Trim
            _IDCatego = drow.Item("IDCatego")
            _IDSottocatego = drow.Item("IDSottocatego")
            _UM = drow.Item("UM").ToString.Trim
            _IDTipologia = drow.Item("IDTipologia")
            _IDTipoProduzione = drow.Item("IDTipoProduzione")
            _IDTipoVendita = drow.Item("IDTipoVendita")
            _IDTipoArticolo = drow.Item("IDTipoArticolo")
            _IDGaranzia = drow.Item("IDGaranzia")
            _FuoriProduzione = drow.Item("FuoriProduzione")
            _Sospeso = drow.Item("Sospeso")
            _Attivo = drow.Item("Attivo")
            _NumSerie = drow.Item("NumSerie").ToString.Trim
            _IDUbicazione = drow.Item("IDUbicazione")
            _rapporto = drow.Item("rapporto")
            _visibile = drow.Item("visibile")
            _codDir = drow.Item("codDir").ToString.Trim
            _Img = NullStr(drow.Item("Img")).ToString.Trim
            _etichetta = NullStr(drow.Item("etichetta")).ToString.Trim
            _posizione = CInt(NullNum(drow.Item("position"), 99))
            _IDIva = drow.Item("IDIva")
            ' Unlike caricaArticolo, there is no fallback here, so a missing or unconvertible Iva
            ' column raises an exception.
            _IvaAcquisto = drow.Item("Iva")
            _categoria = drow.Item("categoria").ToString.Trim
            _sottocategoria = drow.Item("sottocategoria").ToString.Trim
            _Quantita = CDbl(NullNum(drow.Item("quantita"), 0))

            ' A new Prezzi object is built per row for this ID; its first purchase and first sale
            ' entries become the current prices.
            Prezzi = New Prezzi(_ID)

            If Prezzi.Count_PrzA = 0 Then
                _PrzA = CDbl(drow.Item("PrzAcquistoNoDoc"))
            Else
                _PrzA = Prezzi.Item_PrzA(0).PrezzoAcquisto
            End If

            If Prezzi.Count_PrzV = 0 Then
                _PrzV = 0
            Else
                _PrzV = Prezzi.Item_PrzV(0).PrezzoVendita
            End If

            _PrezziAcquisto = Prezzi.PrezziAcquisto
            _PrezziVendita = Prezzi.PrezziVendita

            ' The overload taking an Integer maps the database ID to the enum, with 0 or any
            ' unknown ID giving Ordinario.
            _Tipologia = ReturnTipology(_IDTipologia)
            ' A null sale type is shown as "Ordinaria" rather than an empty string.
            If drow.Item("TipoVendita") Is DBNull.Value Then
                _TipoVendita = "Ordinaria"
            Else
                _TipoVendita = drow.Item("TipoVendita").ToString.Trim
            End If
            _TipoArticolo = ReturnTipoArt(_IDTipoArticolo)
            _Ubicazione = drow.Item("Ubicazione").ToString.Trim

        Next

        ' Pack sizes load first; CaricaAccessori then relies on _TipoArticolo, which must already
        ' be set from the row.
        Call CaricaConfezioni()
        Call CaricaAccessori()

    End Sub

    ''' <summary>
    ''' Fills the fields from the "Articolo" QueryGest with _ID as its first parameter; if the query
    ''' returns no row, the fields keep their defaults, but pack sizes and components are still
    ''' queried.
    ''' </summary>
    Private Sub caricaArticolo()
        Dim Query As New QueryGest("Articolo")
        Query(0).Valore = _ID

        Dim tb As DataTable = Query.Dtable
        Dim drow As DataRow
        Dim Prezzi As Prezzi

        For Each drow In tb.Rows
            _CodiceArticolo = drow.Item("CodiceArticolo").ToString.Trim
            _Descrizione = drow.Item("Descrizione").ToString.Trim
            _IDCatego = drow.Item("IDCatego")
            _IDSottocatego = drow.Item("IDSottocatego")
            _UM = drow.Item("UM").ToString.Trim
            _IDTipologia = drow.Item("IDTipologia")
            _IDTipoProduzione = drow.Item("IDTipoProduzione")
            _IDTipoVendita = drow.Item("IDTipoVendita")
            _IDTipoArticolo = drow.Item("IDTipoArticolo")
            _IDGaranzia = drow.Item("IDGaranzia")
            _FuoriProduzione = drow.Item("FuoriProduzione")
            _Sospeso = drow.Item("Sospeso")
            _Attivo = drow.Item("Attivo")
            _NumSerie = drow.Item("NumSerie").ToString.Trim
            _IDUbicazione = drow.Item("IDUbicazione")
            _rapporto = drow.Item("rapporto")
            _visibile = drow.Item("visibile")
            _codDir = drow.Item("codDir").ToString.Trim
            _Img = NullStr(drow.Item("Img")).ToString.Trim
            _etichetta = NullStr(drow.Item("etichetta")).ToString.Trim
            _posizione = CInt(NullNum(drow.Item("position"), 99))
            _IDIva = drow.Item("IDIva")
            Try
                _IvaAcquisto = drow.Item("Iva")
            Catch ex As Exception
                _IvaAcquisto = 0
            End Try
            _categoria = drow.Item("categoria").ToString.Trim
            _sottocategoria = drow.Item("sottocategoria").ToString.Trim
            _Quantita = CDbl(NullNum(drow.Item("quantita"), 0))

            Prezzi = New Prezzi(_ID)

            If Prezzi.Count_PrzA = 0 Then
                _PrzA = CDbl(drow.Item("PrzAcquistoNoDoc"))
            Else
                _PrzA = Prezzi.Item_PrzA(0).PrezzoAcquisto
            End If

            If Prezzi.Count_PrzV = 0 Then
                _PrzV = 0
            Else
                _PrzV = Prezzi.Item_PrzV(0).PrezzoVendita
            End If

            _PrezziAcquisto = Prezzi.PrezziAcquisto
            _PrezziVendita = Prezzi.PrezziVendita
            _Tipologia = ReturnTipology(_IDTipologia)
            If drow.Item("TipoVendita") Is DBNull.Value Then
                _TipoVendita = "Ordinaria"
            Else
                _TipoVendita = drow.Item("TipoVendita").ToString.Trim
            End If
            _TipoArticolo = ReturnTipoArt(_IDTipoArticolo)
            _Ubicazione = drow.Item("Ubicazione").ToString.Trim

        Next

        Call CaricaConfezioni()
        Call CaricaAccessori()
    End Sub
#End Region

#Region "Accessori"
    ''' <summary>
    ''' Extra data exists only for composite articles; the Dosi case is matched but loads nothing,
    ''' and every other type falls through.
    ''' </summary>
    Private Sub CaricaAccessori()
        Dim caso As ArtTipo = _TipoArticolo
        Select Case caso
            Case ArtTipo.Dosi
            Case ArtTipo.Composto
                CaricaComposti()
        End Select

    End Sub

    ''' <summary>
    ''' Mirrors CaricaAccessori: only Composto articles write their component list.
    ''' </summary>
    Private Sub SalvaAccessori()
        Dim caso As ArtTipo = _TipoArticolo
        Select Case caso
            Case ArtTipo.Dosi
            Case ArtTipo.Composto
                SalvaComposti()
        End Select

    End Sub

#End Region

#Region "Composti"
    Public Property Composti() As ClsComposti()
        Get
            Return _Composti
        End Get
        Set(ByVal value() As ClsComposti)
            _Composti = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the article's components from the "Art_Composti" query into a fresh array sized to the
    ''' row count; with no rows _Composti is left untouched.
    ''' </summary>
    Private Sub CaricaComposti()
        Dim tb As DataTable
        Dim drow As DataRow
        Dim i As Short
        Dim Query As New QueryGest("Art_Composti")
        Query(0).Valore = _ID
        tb = Query.Dtable
        If tb.Rows.Count = 0 Then Exit Sub
        ReDim _Composti(0 To tb.Rows.Count - 1)
        i = 0
        For Each drow In tb.Rows
            With _Composti(i)
                .ID = CInt(drow.Item("ID"))
                .IDArt = CInt(drow.Item("IDArt"))
                .IDDose = CInt(drow.Item("IDDose"))
                .IDArtIntero = CInt(drow.Item("IDArtIntero"))
                ' Falls back to DescArt when the component row has no description of its own.
                If drow.Item("Descrizione") Is DBNull.Value Then
                    .Descrizione = drow.Item("DescArt").ToString.Trim
                Else
                    .Descrizione = drow.Item("Descrizione").ToString.Trim
                End If
                ' A null dose counts as 1 unit.
                If drow.Item("Dose") Is DBNull.Value Then
                    .QuDose = 1
                Else
                    .QuDose = CDbl(drow.Item("Dose"))
                End If
            End With
            i += 1
        Next
        Query.Kill()
    End Sub

    ''' <summary>
    ''' Adds or replaces a component keyed by IDDose. A match is replaced by the argument but keeps
    ''' the stored ID, so SalvaComposti updates that row instead of inserting. A new entry is
    ''' appended with IDArt forced to this article, and its ID taken from the argument: 0 means
    ''' insert on save.
    ''' </summary>
    Public Sub composti_Add(ByVal Composto As ClsComposti)
        Dim Aggiunto As Boolean
        Dim ID As Integer
        Dim i, t As Short
        If _Composti Is Nothing Then
            ReDim _Composti(0)
            t = 0
            With _Composti(t)
                .ID = Composto.ID
                .IDArt = _ID
                .IDDose = Composto.IDDose
                .IDArtIntero = Composto.IDArtIntero
            End With
        Else
            Aggiunto = False
            ID = 0
            For i = 0 To _Composti.Length - 1
                If _Composti(i).IDDose = Composto.IDDose Then
                    ID = _Composti(i).ID
                    _Composti(i) = Composto
                    _Composti(i).ID = ID
                    Aggiunto = True
                    Exit For
                End If
            Next
            If Not Aggiunto Then
                ReDim Preserve _Composti(_Composti.Length)
                t = _Composti.Length - 1
                With _Composti(t)
                    .ID = Composto.ID
                    .IDArt = _ID
                    .IDDose = Composto.IDDose
                    .IDArtIntero = Composto.IDArtIntero
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the entry with the same ID and removes it through the Integer overload.
    ''' </summary>
    Public Sub composti_Del(ByVal composto As ClsComposti)
        Dim Ctrl As Short
        For Ctrl = 0 To _Composti.Length - 1
            If _Composti(Ctrl).ID = composto.ID Then

                Call composti_Del(_Composti(Ctrl).ID)

                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns a position into that entry's ID and removes it through the Integer overload, so every
    ''' entry sharing that ID is treated alike.
    ''' </summary>
    Public Sub composti_Del(ByVal Index As Short)
        Dim Ctrl As Short
        For Ctrl = 0 To _Composti.Length - 1
            If Ctrl = Index Then

                Call composti_Del(_Composti(Ctrl).ID)

                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The new array is one shorter than the current one, so only the first entry carrying ID is removed.
    ''' Removing the last entry leaves an empty array, not Nothing, which SalvaComposti treats as
    ''' delete-all.
    ''' </summary>
    Public Sub composti_Del(ByVal ID As Integer)
        If _Composti.Length = 0 Then Exit Sub
        Dim i As Short
        Dim c As Short
        Dim TmpBarComp(0 To _Composti.Length - 2) As ClsComposti
        i = 0
        For c = 0 To _Composti.Length - 1
            If _Composti(c).ID <> ID OrElse i < c Then
                TmpBarComp(i) = _Composti(c)
                i += 1
            End If
        Next
        _Composti = TmpBarComp
    End Sub

    ''' <summary>
    ''' Reconciles the component list with the database and is reached from Save only through
    ''' SalvaAccessori. Deletions happen only when the Art_Composti table is already in the shared
    ''' dataset (it is loaded by CaricaComposti). An empty list deletes every Bar_Composti row of
    ''' this article; otherwise each stored row whose ID is missing from the list is deleted.
    ''' </summary>
    Private Sub SalvaComposti()
        Dim tb As DataTable
        Dim Query As QueryGest
        Dim _Exist As Boolean
        Dim drow As DataRow
        Dim Ctrl As Short

        If _Composti Is Nothing Then Exit Sub
        If Not Generale.Dbase.myDataSet.Tables("Art_Composti") Is Nothing Then
            If _Composti.Length = 0 Then
                Generale.Dbase.SQLDelRecord("Bar_Composti", "IDArt = " & _ID)
                Exit Sub
            Else
                Query = New QueryGest("Art_Composti")
                Query(0).Valore = _ID
                tb = Query.Dtable
                For Each drow In tb.Rows
                    _Exist = False
                    For Ctrl = 0 To _Composti.Length - 1
                        If drow.Item("ID") = _Composti(Ctrl).ID Then
                            _Exist = True
                            Exit For
                        End If
                    Next
                    If Not _Exist Then
                        Generale.Dbase.SQLDelRecord("Bar_Composti", "ID = " & drow.Item("ID"))
                    End If
                Next
            End If
        End If

        ' Entries with ID 0 are inserted with this article's ID; the rest update their existing
        ' row by ID, writing only IDDose and IDArtIntero.
        For Each comp As ClsComposti In _Composti

            If comp.ID = 0 Then
                Generale.Dbase.SQLField("IDArt") = _ID
                Generale.Dbase.SQLField("IDDose") = comp.IDDose
                Generale.Dbase.SQLField("IDArtIntero") = comp.IDArtIntero
                Generale.Dbase.SQLAddrecord("Bar_Composti")
            Else
                Generale.Dbase.SQLField("IDDose") = comp.IDDose
                Generale.Dbase.SQLField("IDArtIntero") = comp.IDArtIntero
                Generale.Dbase.SQLUpdateRecord("Bar_Composti", "ID = " & comp.ID)
            End If
        Next
    End Sub

#End Region

#Region "Articolo database function"
    ''' <summary>
    ''' Writes the article and its related records in a fixed order. The Articolo row comes first so
    ''' that a new article gets its ID from LastID. Touch_Img, Qu_Ordinario, pack sizes and
    ''' components then use that ID, so moving this block later would link them to ID 0.
    ''' </summary>
    Public Sub Save()
        Dim campo As Campo = New Campo

        Generale.Dbase.SQLField(campo.CodiceArticolo) = _CodiceArticolo
        ' Keeps the description within 99 characters: a 120-character text is cut to its first 98.
        If _Descrizione.Length > 99 Then
            _Descrizione = _Descrizione.Substring(0, 98)
        End If
        Generale.Dbase.SQLField(campo.Descrizione) = _Descrizione
        Generale.Dbase.SQLField(campo.IDCatego) = _IDCatego
        Generale.Dbase.SQLField(campo.IDSottoCatego) = _IDSottocatego
        Generale.Dbase.SQLField(campo.UM) = _UM
        Generale.Dbase.SQLField(campo.IDTipologia) = _IDTipologia
        Generale.Dbase.SQLField(campo.IDTipoProduzione) = _IDTipoProduzione
        Generale.Dbase.SQLField(campo.IDTipoVendita) = _IDTipoVendita
        Generale.Dbase.SQLField(campo.IDTipoArticolo) = _IDTipoArticolo
        Generale.Dbase.SQLField(campo.IDGaranzia) = _IDGaranzia
        Generale.Dbase.SQLField(campo.FuoriProduzione) = _FuoriProduzione
        Generale.Dbase.SQLField(campo.Sospeso) = _Sospeso
        Generale.Dbase.SQLField(campo.Attivo) = _Attivo
        Generale.Dbase.SQLField(campo.NumSerie) = _NumSerie
        Generale.Dbase.SQLField(campo.IDUbicazione) = _IDUbicazione
        Generale.Dbase.SQLField(campo.Rapporto) = _rapporto
        Generale.Dbase.SQLField(campo.Visibile) = _visibile

        ' Verify Exist CodDir
        If _ID = 0 Then ' New Article
            ' For a new article, a direct code already in the cached list is saved as "0" and the
            ' user is warned; an update writes the code unchanged without checking.
            If Not verifyExistCodDir(_codDir) Then
                Generale.Dbase.SQLField(campo.CodDir) = _codDir
            Else
                Generale.Dbase.SQLField(campo.CodDir) = "0"
                MsgBox("Codice Diretto già esistente, non salvato!", MsgBoxStyle.Exclamation)
            End If
        Else ' Update Article
            Generale.Dbase.SQLField(campo.CodDir) = _codDir
        End If

        Generale.Dbase.SQLField(campo.IDIva) = _IDIva

        Generale.Dbase.SQLField(campo.PrzAcquistoNoDoc) = _PrzA

        Dim isModify As Boolean = False
        If _ID = 0 Then
            Generale.Dbase.SQLAddrecord("Articolo")
            _ID = Generale.Dbase.LastID("Articolo")
        Else
            isModify = True
            Generale.Dbase.SQLUpdateRecord("Articolo", "ID=" & _ID)
        End If

        ' Fields set after the Articolo write belong to the Touch_Img row: image, label, position
        ' and IDArt.
        Generale.Dbase.SQLField(campo.Img) = _Img


        ' A label over 50 characters is cut to its first 49, so 60 characters become 49.
        If _etichetta.Length > 50 Then
            Generale.Dbase.SQLField(campo.Etichetta) = _etichetta.Substring(0, 49)
        Else
            Generale.Dbase.SQLField(campo.Etichetta) = _etichetta
        End If

        Generale.Dbase.SQLField(campo.Posizione) = _posizione
        Generale.Dbase.SQLField(campo.IDArtImg) = _ID

        ' A new article always gets a fresh Touch_Img row; an existing one is updated, or gets a
        ' row if none exists yet for its ID.
        If Not isModify Then
            Generale.Dbase.SQLAddrecord("Touch_Img")
        Else
            If VerificaExistRecord("Touch_Img") = False Then
                Generale.Dbase.SQLAddrecord("Touch_Img")
            Else
                Generale.Dbase.SQLUpdateRecord("Touch_Img", "IDArt=" & _ID)
            End If
        End If

        'Salvataggio quantitativo
        Generale.Dbase.SQLField(campo.Quantita) = _Quantita
        ' Stock goes to Qu_Ordinario keyed by IDArt, using the same insert-or-update rule as
        ' Touch_Img.
        Generale.Dbase.SQLField("IDArt") = _ID
        If Not isModify Then
            Generale.Dbase.SQLAddrecord("Qu_Ordinario")
        Else
            If VerificaExistRecord("Qu_Ordinario") = True Then
                Generale.Dbase.SQLUpdateRecord("Qu_Ordinario", "IDArt=" & _ID)
            Else
                Generale.Dbase.SQLAddrecord("Qu_Ordinario")
            End If
        End If

        Call Save_Confezioni()

        Call SalvaAccessori()

    End Sub

    ''' <summary>
    ''' Returns True when the named table has at least one row whose IDArt equals _ID; the reader is
    ''' closed on both paths.
    ''' </summary>
    Private Function VerificaExistRecord(ByVal Tabella As String)
        Dim dr As SqlClient.SqlDataReader = Generale.Dbase.EseguiQuery("select IDArt from " & Tabella & " where IDArt = " & _ID)
        If Not dr.HasRows Then
            dr.Close()
            Return False
        Else
            dr.Close()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Deletes the Articolo row by ID; the other tables that Save writes are not touched here.
    ''' </summary>
    Public Sub Kill()
        Generale.Dbase.SQLDelRecord("Articolo", "ID = " & _ID)
    End Sub

    ''' <summary>
    ''' Looks up the code as an integer in the cached Generale.AllCodDirDT table, so "007" and "7"
    ''' count as the same code; a non-numeric code makes CInt throw.
    ''' </summary>
    Private Function verifyExistCodDir(ByVal CodDir As String) As Boolean
        Dim drows() As DataRow = Generale.AllCodDirDT.Select("coddir = " & CInt(CodDir))
        If drows.Length = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
#End Region


#Region "Confezioni"

    ''' <summary>
    ''' Reads the article's pack sizes from the "Art_Confezioni" query. The shared dataset's
    ''' Art_Confezioni table is cleared first if it exists. With no rows _Conf keeps its previous
    ''' value.
    ''' </summary>
    Private Sub CaricaConfezioni()
        Dim drow As DataRow
        Dim Tabella As DataTable
        Dim Query As QueryGest
        Dim Conf As Confezioni
        Dim i As Short
        If Not Generale.Dbase.myDataSet.Tables("Art_Confezioni") Is Nothing Then
            Generale.Dbase.myDataSet.Tables("Art_Confezioni").Clear()
        End If

        Query = New QueryGest("Art_Confezioni")
        Query(0).Valore = _ID

        Tabella = Query.Dtable

        If Tabella.Rows.Count > 0 Then
            ReDim _Conf(0 To Tabella.Rows.Count - 1)
            i = 0
            For Each drow In Tabella.Rows
                Conf = New Confezioni
                Conf.Confezione = drow.Item("confezione")
                Conf.IDConf = drow.Item("ID")
                If Not drow.Item("IDCodBar") Is Nothing Then
                    ' A null barcode ID becomes 0 through NullNum.
                    Conf.IDCodBar = CInt(NullNum(drow.Item("IDCodBar"), 0))
                    Conf.Codbar = NullStr(drow.Item("CodBar").ToString.Trim)
                End If
                _Conf(i) = Conf
                i += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds a pack size, or replaces the one with the same quantity while keeping its stored
    ''' IDConf, so Save_Confezioni updates that row instead of inserting. Entries are compacted in
    ''' place first: _NuConf points to the same array as _Conf, and only entries with a barcode and
    ''' a quantity other than 0 or 1 are kept.
    ''' </summary>
    Public Sub add_Confezione(ByVal confezione As Confezioni)
        Dim Index As Short
        If _Conf Is Nothing Then
            Index = 0
            ReDim _Conf(Index)
        Else
            Dim _NuConf() As Confezioni = _Conf
            Dim c As Short = 0

            Dim i As Short
            For i = 0 To _Conf.Length - 1
                If Not (_Conf(i).Confezione = 0) AndAlso _
                        Not (_Conf(i).Codbar = "") And Not (_Conf(i).Confezione = 1) Then
                    _NuConf(c) = _Conf(i)
                    c += 1
                End If
            Next
            If c > 0 Then
                ReDim Preserve _NuConf(c - 1)
            End If
            _Conf = _NuConf
            ' A single placeholder entry (quantity 1, no barcode, as Confezioni_Items returns) is
            ' overwritten by the new pack size rather than kept beside it.
            If _Conf.Length = 1 AndAlso _Conf(0).Codbar = "" And _Conf(0).Confezione = 1 Then
                _Conf(0) = confezione
                Exit Sub
            End If


            Dim Aggiunto As Boolean = False
            c = 0
            ' Because Confezioni is a structure, conf is a copy; changes reach the array only
            ' through the writes into _NuConf.
            For Each conf As Confezioni In _Conf
                If Not conf.Confezione = 0 Then
                    If conf.Confezione = confezione.Confezione Then
                        confezione.IDConf = conf.IDConf
                        _NuConf(c) = confezione
                        Aggiunto = True
                    Else
                        _NuConf(c) = conf
                    End If
                    c += 1
                End If
            Next

            _Conf = _NuConf

            If Aggiunto Then Exit Sub

            Index = _Conf.Length
            ReDim Preserve _Conf(0 To Index)

        End If
        _Conf(Index) = confezione

    End Sub

    ''' <summary>
    ''' Returns the pack size at Index, or Nothing past the end; for a structure, Nothing gives a
    ''' default value with quantity 0 and no barcode.
    ''' </summary>
    Public Function Item_Confezione(ByVal Index As Short) As Confezioni
        If _Conf Is Nothing OrElse Index > _Conf.Length - 1 Then Return Nothing
        Return _Conf(Index)
    End Function

    ''' <summary>
    ''' Writes the pack sizes for _ID. Stored rows whose ID is not in _Conf are deleted, entries
    ''' with IDConf 0 are inserted, and the rest update their quantity; barcode fields are not
    ''' written here.
    ''' </summary>
    Private Sub Save_Confezioni()
        Dim Query As QueryGest
        Dim Tabella As DataTable
        Dim t As Short
        Dim IDConf As Integer
        Dim _Exist As Boolean
        Dim drow As DataRow
        If _Conf Is Nothing Then Exit Sub
        If Not Generale.Dbase.myDataSet.Tables("Art_Confezioni") Is Nothing Then
            Generale.Dbase.myDataSet.Tables("Art_Confezioni").Clear()
        End If
        Query = New QueryGest("Art_Confezioni")
        Query(0).Valore = _ID
        Tabella = Query.Dtable
        If Not Generale.Dbase.myDataSet.Tables("Art_Confezioni") Is Nothing Then
            _Exist = False
            For Each drow In Tabella.Rows
                IDConf = CInt(drow.Item("ID"))
                _Exist = False
                For Each c As Confezioni In _Conf
                    If IDConf = c.IDConf Then
                        _Exist = True
                        Exit For
                    End If
                Next
                If _Exist = False Then
                    Generale.Dbase.SQLDelRecord("Art_Confezioni", "ID = " & IDConf)
                End If
            Next
        End If
        ' The loop variable is a copy of each structure, so the new IDConf from LastID would be
        ' lost. The copies are therefore collected in sv and replace _Conf, and a later Save
        ' updates instead of inserting again.
        Dim sv(0 To _Conf.Length - 1) As Confezioni
        Dim t_sv As New Confezioni
        t = 0
        For Each c As Confezioni In _Conf
            If c.IDConf = 0 Then
                Generale.Dbase.SQLField("Confezione") = c.Confezione
                Generale.Dbase.SQLField("IDArt") = _ID
                Generale.Dbase.SQLAddrecord("Art_Confezioni")
                c.IDConf = Generale.Dbase.LastID("Art_Confezioni")
            Else
                Generale.Dbase.SQLField("Confezione") = c.Confezione
                Generale.Dbase.SQLUpdateRecord("Art_Confezioni", "ID = " & c.IDConf)
            End If
            t_sv = c
            sv(t) = t_sv
            t += 1
        Next
        _Conf = sv
    End Sub

    ''' <summary>
    ''' Removes entries whose quantity equals the value given; the result is one entry shorter than
    ''' _Conf, so a single-entry list becomes an empty array.
    ''' </summary>
    Public Sub Del_Confezione(ByVal Confezione As Double)
        Dim TDB() As Confezioni
        Dim i As Short
        Dim t As Short = 0
        i = 0
        ReDim TDB(0 To _Conf.Length - 2)
        For Each conf As Confezioni In _Conf
            If Not Confezione = conf.Confezione Then
                TDB(i) = conf
                i += 1
            End If
            t += 1
        Next
        If i <= _Conf.Length - 1 Then _Conf = TDB
    End Sub

    ''' <summary>
    ''' Same as the Double overload, matching on the quantity of the structure passed in.
    ''' </summary>
    Public Sub Del_Confezione(ByVal Confezione As Confezioni)
        Dim TDB() As Confezioni
        Dim i As Short
        Dim t As Short = 0
        i = 0
        ReDim TDB(0 To _Conf.Length - 2)
        For Each conf As Confezioni In _Conf
            If Not Confezione.Confezione = conf.Confezione Then
                TDB(i) = conf
                i += 1
            End If
            t += 1
        Next
        If i <= _Conf.Length - 1 Then _Conf = TDB
    End Sub

    ''' <summary>
    ''' Compares barcodes trimmed and case-insensitively, with a Nothing barcode treated as empty;
    ''' _Conf is replaced only when exactly one entry was dropped.
    ''' </summary>
    Public Sub Del_Confezione(ByVal CodBar As String)
        Dim TDB() As Confezioni
        Dim i As Short
        Dim t As Short = 0
        i = 0
        ReDim TDB(0 To _Conf.Length - 2)
        For Each conf As Confezioni In _Conf
            If Not CodBar.Trim.ToUpper = (conf.Codbar & "").Trim.ToUpper Then
                TDB(i) = conf
                i += 1
            End If
            t += 1
        Next
        If i = _Conf.Length - 1 Then _Conf = TDB
    End Sub

    ''' <summary>
    ''' Removes the entry at that position; an index at or past the end leaves the list unchanged.
    ''' </summary>
    Public Sub Del_Confezione(ByVal Index As Short)
        If Index >= _Conf.Length Then Exit Sub
        Dim ConfTmp(0 To _Conf.Length - 2) As Confezioni
        Dim i As Short
        Dim c As Short
        c = 0 : i = 0
        For Each conf As Confezioni In _Conf
            If Not c = Index Then
                ConfTmp(i) = conf
                i += 1
            End If
            c += 1
        Next
        If i <= _Conf.Length - 1 Then _Conf = ConfTmp
    End Sub

    ''' <summary>
    ''' Returns Nothing instead of 0 when no pack sizes are held.
    ''' </summary>
    Public Function Count_Confezione()
        If _Conf Is Nothing Then Return Nothing
        Return _Conf.Length
    End Function

    ''' <summary>
    ''' With no pack sizes, returns a one-element default of quantity 1 with no barcode; this is not
    ''' stored in _Conf.
    ''' </summary>
    Public Function Confezioni_Items() As Confezioni()
        If _Conf Is Nothing Then
            Dim Conf(0) As Confezioni
            Conf(0).Confezione = 1
            Conf(0).Codbar = ""
            Conf(0).IDCodBar = 0
            Return Conf
        End If
        Return _Conf
    End Function

#End Region

    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal Value As Integer)
            _ID = Value
        End Set
    End Property

    Public Property CodiceArticolo() As String
        Get
            Return _CodiceArticolo
        End Get
        Set(ByVal Value As String)
            _CodiceArticolo = Value
        End Set
    End Property

    Public Property Descrizione() As String
        Get
            Return _Descrizione
        End Get
        Set(ByVal Value As String)
            _Descrizione = Value
        End Set
    End Property

    Public Property IDCatego() As Integer
        Get
            Return _IDCatego
        End Get
        Set(ByVal Value As Integer)
            _IDCatego = Value
        End Set
    End Property

    Public Property IDSottocatego() As Integer
        Get
            Return _IDSottocatego
        End Get
        Set(ByVal Value As Integer)
            _IDSottocatego = Value
        End Set
    End Property

    Public Property UM() As String
        Get
            Return _UM
        End Get
        Set(ByVal Value As String)
            _UM = Value
        End Set
    End Property

    Public Property IDTipologia() As Integer
        Get
            ' A zero ID is filled in from the enum: with the default _Tipologia (Ordinario) the
            ' getter stores and returns 1.
            If _IDTipologia = 0 Then _IDTipologia = ReturnIDTipologia(_Tipologia)
            Return _IDTipologia
        End Get
        Set(ByVal Value As Integer)
            ' The setter keeps the enum in step, so for example 3 sets Bar.
            _Tipologia = ReturnTipology(Value)
            _IDTipologia = Value
        End Set
    End Property

    Public Property IDTipoProduzione() As Integer
        Get
            Return _IDTipoProduzione
        End Get
        Set(ByVal Value As Integer)
            _IDTipoProduzione = Value
        End Set
    End Property

    Public Property IDTipoVendita() As Integer
        Get
            Return _IDTipoVendita
        End Get
        Set(ByVal Value As Integer)
            _IDTipoVendita = Value
        End Set
    End Property

    Public Property IDTipoArticolo() As Integer
        Get
            Return _IDTipoArticolo
        End Get
        Set(ByVal Value As Integer)
            ' Keeps the enum in step: setting 4 makes _TipoArticolo Composto, which decides
            ' whether components are loaded and saved.
            _TipoArticolo = ReturnTipoArt(Value)
            _IDTipoArticolo = Value
        End Set
    End Property

    Public Property IDGaranzia() As Integer
        Get
            Return _IDGaranzia
        End Get
        Set(ByVal Value As Integer)
            _IDGaranzia = Value
        End Set
    End Property

    Public Property FuoriProduzione() As Boolean
        Get
            Return _FuoriProduzione
        End Get
        Set(ByVal Value As Boolean)
            _FuoriProduzione = Value
        End Set
    End Property

    Public Property Sospeso() As Boolean
        Get
            Return _Sospeso
        End Get
        Set(ByVal Value As Boolean)
            _Sospeso = Value
        End Set
    End Property

    Public Property Attivo() As Boolean
        Get
            Return _Attivo
        End Get
        Set(ByVal Value As Boolean)
            _Attivo = Value
        End Set
    End Property

    Public Property NumSerie() As String
        Get
            Return _NumSerie
        End Get
        Set(ByVal Value As String)
            _NumSerie = Value
        End Set
    End Property

    Public Property IDUbicazione() As Integer
        Get
            Return _IDUbicazione
        End Get
        Set(ByVal Value As Integer)
            _IDUbicazione = Value
        End Set
    End Property

    Public Property rapporto() As Double
        Get
            Return _rapporto
        End Get
        Set(ByVal Value As Double)
            _rapporto = Value
        End Set
    End Property

    Public Property visibile() As Boolean
        Get
            Return _visibile
        End Get
        Set(ByVal Value As Boolean)
            _visibile = Value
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
        Set(ByVal Value As String)
            _Img = Value
        End Set
    End Property

    Public Property etichetta() As String
        Get
            Return _etichetta
        End Get
        Set(ByVal Value As String)
            _etichetta = Value
        End Set
    End Property

    Public Property posizione() As Integer
        Get
            Return _posizione
        End Get
        Set(ByVal Value As Integer)
            _posizione = Value
        End Set
    End Property

    Public Property IDIva() As Integer
        Get
            Return _IDIva
        End Get
        Set(ByVal Value As Integer)
            _IDIva = Value
        End Set
    End Property

    Public Property Quantita() As Double
        Get
            Return _Quantita
        End Get
        Set(ByVal Value As Double)
            _Quantita = Value
        End Set
    End Property


    Public Property IvaAcquisto() As Double
        Get
            Return _IvaAcquisto
        End Get
        Set(ByVal Value As Double)
            _IvaAcquisto = Value
        End Set
    End Property

    Public ReadOnly Property categoria() As String
        Get
            Return _categoria
        End Get
    End Property

    Public Property sottocategoria() As String
        Get
            Return _sottocategoria
        End Get
        Set(ByVal Value As String)
            _sottocategoria = Value
        End Set
    End Property

    ''' <summary>
    ''' The price is stored as Double and exposed as Decimal, so values pass through CDec on read.
    ''' </summary>
    Public Property PrezzoAcquisto() As Decimal
        Get
            Return CDec(_PrzA)
        End Get
        Set(ByVal Value As Decimal)
            _PrzA = Value
        End Set
    End Property

    Public Property PrezzoVendita() As Decimal
        Get
            Return CDec(_PrzV)
        End Get
        Set(ByVal Value As Decimal)
            _PrzV = Value
        End Set
    End Property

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

    Public Property Tipologia() As CatTipology
        Get
            Return _Tipologia
        End Get
        Set(ByVal Value As CatTipology)
            _Tipologia = Value
            ' Setting the enum also updates the numeric ID that Save writes, for example Bar gives
            ' 3.
            _IDTipologia = ReturnIDTipologia(Value)
        End Set
    End Property

    Public Property TipoVendita() As String
        Get
            Return _TipoVendita
        End Get
        Set(ByVal Value As String)
            _TipoVendita = Value
        End Set
    End Property

    Public Property TipoArticolo() As ArtTipo
        Get
            Return _TipoArticolo
        End Get
        Set(ByVal Value As ArtTipo)
            ' Setting the enum updates the stored ID: Composto gives 4.
            _IDTipoArticolo = ReturnIDTipoArt(Value)
            _TipoArticolo = Value
        End Set
    End Property

    Public Property Ubicazione() As String
        Get
            Return _Ubicazione
        End Get
        Set(ByVal Value As String)
            _Ubicazione = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the first pack size's quantity, or 1 when there is none. Writing adds a new pack size
    ''' with IDConf 0 through add_Confezione, which replaces an existing entry of the same quantity.
    ''' </summary>
    Public Property Confezione() As Double
        Get
            If _Conf Is Nothing OrElse _Conf.Length = 0 Then Return 1
            Return _Conf(0).Confezione
        End Get
        Set(ByVal Value As Double)
            Dim Conf As Confezioni
            Conf = New Confezioni
            Conf.IDConf = 0
            Conf.Confezione = Value
            Call add_Confezione(Conf)
        End Set
    End Property


    Public Property IDCollegato() As Integer
        Get
            Return _IDCollega
        End Get
        Set(ByVal Value As Integer)
            _IDCollega = Value
        End Set
    End Property


    ''' <summary>
    ''' Matches a type name, trimmed and upper-cased, against fixed names; an unmatched name leaves
    ''' the enum default, Ordinario.
    ''' </summary>
    Private Function ReturnTipology(ByVal TipologiaChiave As String)
        Dim Tipologia As CatTipology
        Dim ChiaveT As String = TipologiaChiave.Trim.ToUpper
        If ChiaveT = "ORDINARIO" Then Tipologia = CatTipology.Ordinario
        If ChiaveT = "TABACCHI" Then Tipologia = CatTipology.Tabacchi
        If ChiaveT = "BAR" Then Tipologia = CatTipology.Bar
        If ChiaveT = "EDICOLA" Then Tipologia = CatTipology.Edicola
        If ChiaveT = "LIBERIA" Then Tipologia = CatTipology.Libreria
        If ChiaveT = "RISTORANTE" Then Tipologia = CatTipology.Ristorante
        If ChiaveT = "PIZZERIA" Then Tipologia = CatTipology.Pizzeria
        If ChiaveT = "ALIMENTARI" Then Tipologia = CatTipology.Alimentari
        If ChiaveT = "PESO" Then Tipologia = CatTipology.Peso
        If ChiaveT = "ABBIGLIAMENTO" Then Tipologia = CatTipology.TColor
        If ChiaveT = "FERRAMENTA" Then Tipologia = CatTipology.Ferramenta
        If ChiaveT = "LOTTERIE" Then Tipologia = CatTipology.Lotterie
        If ChiaveT = "AGGIO" Then Tipologia = CatTipology.Aggio
        If ChiaveT = "POSTALI" Then Tipologia = CatTipology.Postali
        If ChiaveT = "COMPLESSO" Then Tipologia = CatTipology.Complesso
        Return Tipologia
    End Function

    ''' <summary>
    ''' Maps a database type ID to the enum, where IDs and enum values differ: 3 gives Bar (value 2)
    ''' and 15 gives TColor (value 8). Unknown IDs give Ordinario.
    ''' </summary>
    Public Function ReturnTipology(ByVal IDTipologia As Integer)
        Dim Tipologia As CatTipology
        Select Case IDTipologia
            Case 1
                Tipologia = CatTipology.Ordinario
            Case 2
                Tipologia = CatTipology.Tabacchi
            Case 3
                Tipologia = CatTipology.Bar
            Case 4
                Tipologia = CatTipology.Edicola
            Case 5
                Tipologia = CatTipology.Libreria
            Case 6
                Tipologia = CatTipology.Ristorante
            Case 7
                Tipologia = CatTipology.Pizzeria
            Case 8
                Tipologia = CatTipology.Alimentari
            Case 9
                Tipologia = CatTipology.Peso
            Case 10
                Tipologia = CatTipology.Ferramenta
            Case 11
                Tipologia = CatTipology.Lotterie
            Case 12
                Tipologia = CatTipology.Aggio
            Case 13
                Tipologia = CatTipology.Postali
            Case 14
                Tipologia = CatTipology.Complesso
            Case 15
                Tipologia = CatTipology.TColor
            Case Else
                Tipologia = CatTipology.Ordinario
        End Select
        Return Tipologia
    End Function

    ''' <summary>
    ''' Inverse of the Integer ReturnTipology: Peso (value 13) gives 9 and TColor gives 15. A value
    ''' outside the listed cases returns 0.
    ''' </summary>
    Public Function ReturnIDTipologia(ByVal Tipo As CatTipology)
        Dim IDTipologia As Integer = 0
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

    ''' <summary>
    ''' Each database ID is one more than the enum value, for example Composto (3) gives 4; an
    ''' unlisted value gives 0.
    ''' </summary>
    Private Function ReturnIDTipoArt(ByVal TipoArt As ArtTipo)
        Dim IDTipoArt As Integer = 0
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

    ''' <summary>
    ''' Inverse of ReturnIDTipoArt: 4 gives Composto; 0 or any unknown ID gives Normale.
    ''' </summary>
    Public Function ReturnTipoArt(ByVal IDTipoArticolo As Integer)
        Dim TipoArt As ArtTipo
        Select Case IDTipoArticolo
            Case 1
                TipoArt = ArtTipo.Normale
            Case 2
                TipoArt = ArtTipo.Dosi
            Case 3
                TipoArt = ArtTipo.Peso
            Case 4
                TipoArt = ArtTipo.Composto
            Case 5
                TipoArt = ArtTipo.Distinta
            Case 6
                TipoArt = ArtTipo.Aggio
            Case 7
                TipoArt = ArtTipo.Misura
            Case 8
                TipoArt = ArtTipo.Origine
            Case 9
                TipoArt = ArtTipo.Seriale
            Case 10
                TipoArt = ArtTipo.NumUscita
            Case 11
                TipoArt = ArtTipo.CDeposito
            Case Else
                TipoArt = ArtTipo.Normale
        End Select
        Return TipoArt
    End Function

    ''' <summary>
    ''' Holds the column names used with Generale.Dbase.SQLField in Save, so column names are
    ''' spelled in one place.
    ''' </summary>
    Private Class Campo
        Public ID As String
        Public CodiceArticolo As String
        Public Descrizione As String
        Public IDCatego As String
        Public IDSottoCatego As String
        Public UM As String
        Public IDTipologia As String
        Public IDTipoProduzione As String
        Public IDTipoVendita As String
        Public IDTipoArticolo As String
        Public IDGaranzia As String
        Public FuoriProduzione As String
        Public Sospeso As String
        Public NumSerie As String
        Public IDUbicazione As String
        Public Attivo As String
        Public Rapporto As String
        Public CodDir As String
        Public Visibile As String
        Public IDIva As String
        Public Img As String
        Public IDArtImg As String
        Public Etichetta As String
        Public Posizione As String
        Public SottoCategoria As String
        Public Categoria As String
        Public Quantita As String
        Public PrzAcquisto As String
        Public PrzVendita As String
        Public PrzAcquistoNoDoc As String
        Public Sub New()
            ID = "ID"
            CodiceArticolo = "CodiceArticolo"
            Descrizione = "Descrizione"
            IDCatego = "IDCatego"
            IDSottoCatego = "IDSottoCatego"
            UM = "UM"
            IDTipologia = "IDTipologia"
            IDTipoProduzione = "IDTipoProduzione"
            IDTipoVendita = "IDTipoVendita"
            IDTipoArticolo = "IDTipoArticolo"
            IDGaranzia = "IDGaranzia"
            FuoriProduzione = "FuoriProduzione"
            Sospeso = "Sospeso"
            NumSerie = "NumSerie"
            IDUbicazione = "IDUbicazione"
            Attivo = "Attivo"
            Rapporto = "Rapporto"
            CodDir = "CodDir"
            Visibile = "Visibile"
            IDIva = "IDIva"
            Img = "Img"
            ' Used as the key column of Touch_Img, which points back to the article.
            IDArtImg = "IDArt"
            Etichetta = "Etichetta"
            ' The property is named Posizione but the column is "Position", the same name the
            ' loaders read.
            Posizione = "Position"
            SottoCategoria = "SottoCategoria"
            Categoria = "Categoria"
            Quantita = "Quantita"
            PrzAcquisto = "PrzA"
            PrzVendita = "PrzV"
            PrzAcquistoNoDoc = "PrzAcquistoNoDoc"
        End Sub
    End Class

    ''' <summary>
    ''' Enum values are not the database IDs; ReturnTipology and ReturnIDTipologia convert between
    ''' them.
    ''' </summary>
    Enum CatTipology As Integer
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
    End Enum

    ''' <summary>
    ''' Each database ID is the enum value plus one; ReturnTipoArt and ReturnIDTipoArt convert
    ''' between them.
    ''' </summary>
    Enum ArtTipo As Integer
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
    ''' A structure, so assigning or iterating copies it; changes must be written back into the
    ''' array to persist.
    ''' </summary>
    Structure Confezioni
        Public Confezione As Double
        ''' <summary>
        ''' Zero means a pack size not yet in Art_Confezioni; Save_Confezioni inserts it and stores
        ''' the new ID.
        ''' </summary>
        Public IDConf As Integer
        Public Codbar As String
        Public IDCodBar As Integer
    End Structure

End Class
