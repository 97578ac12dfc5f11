''' <summary>
''' Loads the articles of one subcategory into an array and finds articles from a scanned barcode.
''' The constructor reads a table of barcode prefixes for weighed articles from a text file.
''' OpenSottoCatego fills Articoli and _Count from queries and sorts them by position. STField,
''' STCount and OpenArticolo(Index) then read that array by index, so OpenSottoCatego must run
''' before them. OpenArticolo(CodBar) tries three things in turn: the weighed-prefix table for
''' 13-character codes, then the loaded array, then a new article built from the ID found for the
''' barcode.
''' </summary>
Public Class ArtVendita
    Private objCampiArt As Hashtable
    Private objParam As Hashtable

    Private Articoli() As ClsArticolo
    Private DTCodbarAll As DataTable
    ''' <summary>
    ''' Number of articles loaded by the last OpenSottoCatego call. OpenArticolo(CodBar) returns
    ''' Nothing early when this is zero and the barcode has no ID.
    ''' </summary>
    Private _Count As Integer = 0

    'struttura articoli a peso con codice a barre
    Private Structure StrCbarArtPeso
        Public Descrizione As String
        Public codice As String
        Public categoria As String
    End Structure
    'array art peso codice a barre
    Private _CbarArtPeso() As StrCbarArtPeso

    Public Sub New()
        objCampiArt = New Hashtable
        objParam = New Hashtable
        DTCodbarAll = AllCodBarDT

        'carica array codice a barre peso
        Dim ftCbPeso As New FileText(DatiPath & "codbarpeso.csb")
        ftCbPeso.CharOpen = "<"c
        ftCbPeso.CharClose = ">"c
        ftCbPeso.Open()
        If ftCbPeso.numeroRighe > 0 Then
            Dim struct As StrCbarArtPeso
            For i As Short = 0 To ftCbPeso.numeroRighe - 1
                struct = New StrCbarArtPeso
                ' Each row is read as three columns: column 0 is the description, 1 is the code
                ' compared with the first two barcode characters, and 2 is the category.
                struct.Descrizione = ftCbPeso.Riga(i, 0)
                struct.codice = ftCbPeso.Riga(i, 1)
                struct.categoria = ftCbPeso.Riga(i, 2)
                If _CbarArtPeso Is Nothing Then
                    ReDim _CbarArtPeso(0)
                    _CbarArtPeso(0) = struct
                Else
                    ' Grows the array by one element per row. The first row instead creates an
                    ' array of length 1.
                    ReDim Preserve _CbarArtPeso(_CbarArtPeso.Length)
                    _CbarArtPeso(_CbarArtPeso.Length - 1) = struct
                End If
            Next
        End If
        ftCbPeso = Nothing
    End Sub

    Public Sub OpenSottoCatego(ByVal IDSottoCatego As Integer, ByVal IDListino As Integer)
        Dim qSototcatArticoli As QueryGest
        Dim ArtDaInvertire() As ClsArticolo

        Dim IDCatego As Integer = ListCatego.IDCategoriaBySottoCat(IDSottoCatego)

        ' Empties the rows left in the dataset table of this name before the query below fills it
        ' for the new subcategory.
        If Dbase.myDataSet.Tables("Articolo_Tutti") IsNot Nothing Then
            Dbase.myDataSet.Tables("Articolo_Tutti").Clear()
        End If

        Dim TDescr As DataTable
        Dim objart As ClsArticolo
        Dim qTouch As New QueryGest("Articolo_Tutti")

        qTouch(0).Valore = IDSottoCatego
        TDescr = qTouch.Dtable

        'leggo quanti tasti costruire da imm touch sottocatego
        '-----------------
        Dim numRowSottoCat As Short = 0
        ' Extra slots are counted only for categories whose type is "BAR". They only enlarge the
        ' array, and the ReDim after the loop trims it back. Example: 5 rows and a count of 2 give
        ' indexes 0..7, of which 0..4 are filled and kept.
        If ListCatego.CategoField(IDCatego, RoutForm.CategoSys.campo.Tipologia) = "BAR" Then
            'conto quante img prevedono il taglio sopra sottocategoria
            Dim qtCount As New QueryGest("CountIDST")
            qtCount(0).Valore = IDSottoCatego
            If qtCount.Dtable.Rows.Count > 0 Then
                numRowSottoCat = qtCount.Dtable.Rows(0)(0)
            End If
        End If
        '----------------

        Dim OArt As New ClsArticolo
        qSototcatArticoli = New QueryGest("Articoli_SottoCategoria")
        qSototcatArticoli(0).Valore = IDSottoCatego
        ' Parameter 1 is an SQL fragment that keeps only visible articles. Parameter 2 is the
        ' ordering column.
        qSototcatArticoli(1).Valore = "AND (dbo.Articolo.visibile = 1)"
        qSototcatArticoli(2).Valore = "dbo.Touch_Img.Position"
        Dim myTableSottoCatego As DataTable = qSototcatArticoli.Dtable
        ReDim Articoli(myTableSottoCatego.Rows.Count + numRowSottoCat)
        Dim i2 As Short = 0
        _Count = myTableSottoCatego.Rows.Count

        For Each rowSottoCat As DataRow In myTableSottoCatego.Rows
            Dim ArtType As Object = OArt.ReturnTipoArt(CInt(rowSottoCat("IDTipoArticolo")))
            ' Each article is built from the description rows whose ID matches, plus that ID.
            objart = New ClsArticolo(TDescr.Select("ID = " & rowSottoCat("ID")), CInt(rowSottoCat("ID")))
            Articoli(i2) = objart
            i2 += 1
        Next

        ' With no rows, i2 is 0, so this leaves an empty array rather than Nothing.
        ReDim Preserve Articoli(i2 - 1)

        ' SortArray swaps elements inside Articoli itself. The returned array is the same object,
        ' so Articoli ends up ordered by posizione.
        ArtDaInvertire = SortArray(Articoli)


        _Count = i2
    End Sub

    ''' <summary>
    ''' Bubble sort, ascending by posizione. It repeats passes until a full pass makes no swap.
    ''' Equal positions keep their relative order. An empty or one-element array makes no pass
    ''' iterations.
    ''' </summary>
    Public Function SortArray(ByRef TheArray() As ClsArticolo)
        Dim Finished As Boolean = False
        Dim i As Short
        Dim sTemp As ClsArticolo
        Do Until Finished = True
            Finished = True
            For i = 0 To UBound(TheArray) - 1
                If TheArray(i).posizione > TheArray(i + 1).posizione Then
                    sTemp = TheArray(i + 1)
                    TheArray(i + 1) = TheArray(i)
                    TheArray(i) = sTemp
                    Finished = False
                End If
            Next
        Loop
        Return TheArray
    End Function

    Public ReadOnly Property STCount()
        Get
            STCount = _Count
        End Get
    End Property

    Public Enum Campo
        ID
        CodArt
        Descrizione
        Dosato
        Composito
        Confezione
        Rapporto
        UM
        CodDir
        Posizione
        IvaAcquisto
        IDCatego
        Img
        Etichetta
        Quantita
        Prz_Vendita
        Visibile
    End Enum

    ''' <summary>
    ''' The result is returned as Object. Index is not checked, so it must lie between 0 and STCount
    ''' - 1. Composito is True for IDTipoArticolo 4 or 5, and Dosato is True for 2.
    ''' </summary>
    Public Function STField(ByVal Index As Short, ByVal Campo As Campo)
        If Campo = Campo.Etichetta Then
            Dim Etich As String
            ' An empty label falls back to the description.
            If Articoli(Index).etichetta = "" Then
                Etich = Articoli(Index).Descrizione
            Else
                Etich = Articoli(Index).etichetta
            End If
            Return Etich
        End If
        Select Case Campo
            Case Campo.CodArt
                Return Articoli(Index).CodiceArticolo
            Case Campo.CodDir
                Return Articoli(Index).codDir
            Case Campo.Composito
                If (Articoli(Index).IDTipoArticolo = 4 Or Articoli(Index).IDTipoArticolo = 5) Then
                    Return True
                Else
                    Return False
                End If
            Case Campo.Confezione
                Return Articoli(Index).Confezioni_Items
            Case Campo.Descrizione
                Return Articoli(Index).Descrizione
            Case Campo.Dosato
                If (Articoli(Index).IDTipoArticolo = 2) Then
                    Return True
                Else
                    Return False
                End If
            Case Campo.ID
                Return Articoli(Index).ID
            Case Campo.IDCatego
                Return Articoli(Index).IDCatego
            Case Campo.Img
                Return Articoli(Index).Img
            Case Campo.IvaAcquisto
                Return Articoli(Index).IvaAcquisto
            Case Campo.Posizione
                Return Articoli(Index).posizione
            Case Campo.Prz_Vendita
                Return Articoli(Index).PrezziVendita
            Case Campo.Quantita
                Return Articoli(Index).Quantita
            Case Campo.Rapporto
                Return Articoli(Index).rapporto
            Case Campo.UM
                Return Articoli(Index).UM
            Case Campo.Visibile
                Return Articoli(Index).visibile
            Case Else
                Return System.DBNull.Value
        End Select
    End Function

    ''' <summary>
    ''' Returns the stored instance, so callers that change it change the loaded array too.
    ''' </summary>
    Public Function OpenArticolo(ByVal Index As Short) As ClsArticolo
        Return Me.Articoli(Index)
    End Function

    Public Function OpenArticolo(ByVal CodBar As String) As ClsArticolo
        Dim IDArt As Integer
        Dim artettaEd As ClsArticolo
        Dim NewCLart As Boolean

#Region " Controllo se articolo con peso "
        ' A 13-character code whose first two characters match a weighed-article code yields a new
        ' article priced from the code. It is not looked up by ID.
        If (CodBar.Length = 13) Then
            If _CbarArtPeso Is Nothing = False Then
                For i2 As Short = 0 To _CbarArtPeso.Length - 1
                    If _CbarArtPeso(i2).codice = CodBar.Substring(0, 2) Then
                        Dim newObj As New ClsArticolo
                        With newObj
                            .Confezione = 1
                            .Descrizione = _CbarArtPeso(i2).Descrizione
                            .ID = 0
                            .IDCatego = ListCatego.CategoField(_CbarArtPeso(i2).categoria, RoutForm.CategoSys.campo.ID)
                            ' Price digits are the four characters before the last one, with a
                            ' comma inserted before the final two. Example: "2112345012346" gives
                            ' "12346", then "1234", then "12,34". CDec parses this with the
                            ' current culture's decimal separator.
                            Dim Prz As String = Right(CodBar, 5)
                            Prz = Left(Prz, 4)
                            Prz = Left(Prz, 2) & "," & Right(Prz, 2)
                            .PrezzoVendita = CDec(Prz)
                            .Quantita = 1
                            .IDSottocatego = 0
                        End With
                        Return newObj
                    End If
                Next
            End If
        End If
#End Region
        'ricerca codice a barre in tabella codbar
        IDArt = Generale.CodbarIDArt(CodBar)

        '--azzero controllo per art nuovo
        NewCLart = False


        'se è a zero ed == 0 (inesistente) e se non è articolo nuovo cercalo...
        'altrimento ritorna composito presente in listino
        If _Count = 0 And IDArt = 0 Then Return Nothing


        ' A Nothing array gives an upper bound of -1, so the loop is skipped.
        For i As Short = 0 To If(Me.Articoli Is Nothing, -1, Me.Articoli.Length - 1)
            If Articoli(i).ID = IDArt Then
                ' The scanned code is written into the stored article before it is returned.
                Me.Articoli(i).NumSerie = CodBar
                Return Me.Articoli(i)
            End If
        Next


        'prendi articolo per ID
        If (Not NewCLart) And (Not IDArt = 0) Then
            ' Reached when the ID is not among the loaded articles. The article is built fresh
            ' from its ID, so it need not belong to the open subcategory.
            artettaEd = New ClsArticolo(IDArt)
            Select Case artettaEd.Tipologia
                Case ClsArticolo.CatTipology.Edicola

            End Select
            ' For tipology 11 with a 24-character code, only the first 14 characters are kept as
            ' the serial number.
            If artettaEd.IDTipologia = 11 And CodBar.Length = 24 Then
                artettaEd.NumSerie = CodBar.Substring(0, 14)
            End If
            Return artettaEd
        End If

        ' Reached when the barcode maps to no ID (0) while articles are loaded, and none of them
        ' has ID 0.
        Return Nothing
    End Function

End Class
