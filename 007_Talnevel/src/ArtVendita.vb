''' <summary>
''' Loads the sellable articles of one subcategory into an in-memory array and serves them to
''' callers by index or by scanned barcode. OpenSottoCatego must run first. It queries the database,
''' expands dosed articles into one entry per visible dose through carica_Dosato, sorts the entries
''' by position and sets the count read through STCount. STField and both OpenArticolo overloads
''' then read that shared array. The constructor separately loads a table of two-character barcode
''' prefixes from a text file, and OpenArticolo uses it to build articles whose price is read
''' straight from the digits of a 13-character barcode, without touching the array.
''' </summary>
Public Class ArtVendita
    Dim objCampiArt As Hashtable
    ''' <summary>
    ''' Selects which article property STField returns; every member has a matching case there.
    ''' </summary>
    Enum Campo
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
    Dim objParam As New Hashtable
    ''' <summary>
    ''' Entries loaded by OpenSottoCatego; this stays Nothing until a subcategory is opened, and
    ''' after that its length equals _Count.
    ''' </summary>
    Dim Articoli() As ClsArticolo
    Dim DTCodbarAll As DataTable = Generale.AllCodBarDT
    ''' <summary>
    ''' Number of loaded entries; it stays 0 until a subcategory is opened, which lets OpenArticolo
    ''' return early.
    ''' </summary>
    Dim _Count As Integer = 0

    Private Structure StrCbarArtPeso
        Dim Descrizione As String
        Dim codice As String
        Dim categoria As String
    End Structure
    ''' <summary>
    ''' Prefix table filled by the constructor: each row pairs a two-character barcode prefix
    ''' (codice) with a description and a category name; it stays Nothing when the file has no rows.
    ''' </summary>
    Private _CbarArtPeso() As StrCbarArtPeso
    Public Sub New()
        objCampiArt = New Hashtable
        ' Rows are delimited by the < and > characters, and each row supplies description, code
        ' and category in columns 0, 1 and 2.
        Dim x As New FileText(DatiPath & "codbarpeso.csb")
        Dim y As StrCbarArtPeso
        With x
            .CharOpen = "<"c
            .CharClose = ">"c
            .Open()
            If .numeroRighe > 0 Then
                For i As Short = 0 To .numeroRighe - 1
                    y = New StrCbarArtPeso
                    y.Descrizione = .Riga(i, 0)
                    y.codice = .Riga(i, 1)
                    y.categoria = .Riga(i, 2)
                    If _CbarArtPeso Is Nothing Then
                        ReDim _CbarArtPeso(0)
                        _CbarArtPeso(0) = y
                    Else
                        ' ReDim takes an upper bound, so passing the current Length adds exactly
                        ' one slot, which the next line fills.
                        ReDim Preserve _CbarArtPeso(_CbarArtPeso.Length)
                        _CbarArtPeso(_CbarArtPeso.Length - 1) = y
                    End If
                Next
            End If
        End With
    End Sub
    Public Sub OpenSottoCatego(ByVal IDSottoCatego As Integer, ByVal IDListino As Integer)
        Dim x As New QueryGest("Articolo_Tutti")
        ' The parent category's type decides whether extra slots are reserved below.
        Dim Fatt As Integer = ListCatego.IDCategoriaBySottoCat(IDSottoCatego)
        x(0).Valore = IDSottoCatego
        Dim DTBase As DataTable = x.Dtable
        Dim TmpNUmCodiciBar As Short = 0
        Dim TmpTipoArticolo As String = ListCatego.CategoField(Fatt, RoutForm.CategoSys.campo.Tipologia)
        ' Only BAR and FERRAMENTA categories reserve extra room, using the count that CountIDST
        ' returns for the subcategory; other types start with zero extra slots.
        If TmpTipoArticolo = "BAR" Or TmpTipoArticolo = "FERRAMENTA" Then
            Dim queryGd As New QueryGest("CountIDST")
            queryGd(0).Valore = IDSottoCatego
            If queryGd.Dtable.Rows.Count > 0 Then
                'Conta quanti cod bar ci sono fra le vendite
                TmpNUmCodiciBar = queryGd.Dtable.Rows(0).Item(0)
            End If
        End If
        Dim TmpArtic As New ClsArticolo
        Dim TmpArt As ClsArticolo
        Dim TmpTabella As New QueryGest("Articoli_SottoCategoria")
        ' When not all articles are visible, the query keeps only visibile = 1 and orders by touch
        ' image position; otherwise hidden articles are included and ordered by description. The
        ' SQL fragments are passed as parameter text.
        If SetVendita.Default.ArticoliTuttiVisibili = False Then
            TmpTabella(0).Valore = IDSottoCatego
            TmpTabella(1).Valore = "AND (dbo.Articolo.visibile = 1)"
            TmpTabella(2).Valore = "dbo.Touch_Img.Position"
        Else
            TmpTabella(0).Valore = IDSottoCatego
            TmpTabella(1).Valore = " "
            TmpTabella(2).Valore = "dbo.Articolo.Descrizione"
        End If
        Dim DtAgg As DataTable = TmpTabella.Dtable
        ' Because ReDim takes the upper bound, this allocates rows + extra + 1 slots; dose
        ' expansion can still exceed that, so both append paths grow the array on demand.
        ReDim Articoli(DtAgg.Rows.Count + TmpNUmCodiciBar)
        Dim I As Short = 0
        Dim TipoArtTemp As Object
        _Count = DtAgg.Rows.Count
        For Each rig As DataRow In DtAgg.Rows
            TipoArtTemp = TmpArtic.ReturnTipoArt(rig.Item("IDTipoArticolo"))
            ' Dosed articles are expanded into one entry per visible dose, while other articles
            ' become a single entry built from their rows in DTBase.
            If TipoArtTemp = ClsArticolo.ArtTipo.Dosi Then
                TmpArt = New ClsArticolo(rig.Item("ID"))
                I = carica_Dosato(TmpArt, I)
            Else
                TmpArt = New ClsArticolo(DTBase.Select("ID = " & rig.Item("ID")), rig.Item("ID"))
                If I > UBound(Articoli) Then ReDim Preserve Articoli(I)
                Articoli(I) = TmpArt
                I = I + 1
            End If
        Next
        ReDim Preserve Articoli(I - 1)
        ' SortArray receives the array ByRef and sorts it in place, so Articoli itself ends up
        ' ordered by posizione.
        Dim Nw() As ClsArticolo = SortArray(Articoli)
        ' The final count includes dose entries, so it can differ from the row count stored
        ' earlier.
        _Count = I
    End Sub
    ''' <summary>Metodo per ordinare gli articoli per posizione</summary>
    ''' <remarks>Il metodo pone in ordine di posizionamento i prodotti originari dalla query</remarks>
    Function SortArray(ByRef TheArray() As ClsArticolo)
        ' Bubble sort by ascending posizione, repeating passes until one pass makes no swap. Only
        ' strictly greater neighbours swap, so equal positions keep their query order. For
        ' example, positions 3,1,2 become 1,3,2 and then 1,2,3 in the first pass, and a second
        ' pass with no swaps ends the loop. An empty array skips the inner loop because its bound
        ' is -2.
        Dim SortComplete As Boolean = False
        Dim Temp As ClsArticolo
        Do While (Not SortComplete)
            SortComplete = True

            For I As Short = 0 To UBound(TheArray) - 1
                If TheArray(I).posizione > TheArray(I + 1).posizione Then
                    Temp = TheArray(I + 1)
                    TheArray(I + 1) = TheArray(I)
                    TheArray(I) = Temp
                    SortComplete = False
                End If
            Next I
        Loop
        Return TheArray
    End Function
    ''' <summary>
    ''' Appends entries for ItemTmp's doses starting at slot i and returns the next free slot, which
    ''' the caller adopts as its index.
    ''' </summary>
    Private Function carica_Dosato(ByVal ItemTmp As ClsArticolo, ByVal i As Short)
        For Each Rig As ClsDosi In ItemTmp.Dosi
            If Rig.Visibile Then
                ' A dose without IDAbbinato becomes its own entry; a dose with one updates an
                ' entry that is already loaded instead.
                If Rig.IDAbbinato = 0 Then
                    Dim TmpArt As New ClsArticolo
                    With TmpArt
                        .Descrizione = Rig.Descrizione
                        ' An empty label falls back to the dose description, and an empty dose
                        ' image falls back to the parent article's image.
                        If Rig.Etichetta = "" Then
                            .etichetta = Rig.Descrizione
                        Else
                            .etichetta = Rig.Etichetta
                        End If
                        .IDCollegato = Rig.ID
                        .Attivo = True
                        ' The entry keeps the parent's ID and records the dose both in IDCollegato
                        ' and as its only Dosi element, so several entries can share one ID.
                        .ID = ItemTmp.ID
                        .IDCatego = ItemTmp.IDCatego
                        .IDIva = ItemTmp.IDIva
                        .IDSottocatego = ItemTmp.IDSottocatego
                        If Rig.Img = "" Then
                            .Img = ItemTmp.Img
                        Else
                            .Img = Rig.Img
                        End If
                        .IvaAcquisto = ItemTmp.IvaAcquisto
                        .posizione = Rig.Posizione
                        .Quantita = Funzioni.CtrlNDec(ItemTmp.Quantita, 2)

                        ' Each price list of the dose becomes one sale price, with Ricarico left
                        ' unset.
                        Dim TMPListini(Rig.ArrayListini.Length - 1) As Prezzi._PrzV
                        For y As Short = 0 To Rig.ArrayListini.Length - 1
                            Dim ZT As New Prezzi._PrzV
                            With ZT
                                .IDArt = Rig.ArrayListini(y).ID
                                .IDListino = Rig.ArrayListini(y).IDlistino
                                .Listino = Rig.ArrayListini(y).Listino
                                .PrezzoVendita = Rig.ArrayListini(y).Prezzo
                                .Ricarico = Nothing
                            End With
                            TMPListini(y) = ZT
                        Next
                        .PrezziVendita = TMPListini
                        .visibile = True
                        Dim z(0) As ClsDosi
                        z(0) = Rig
                        .Dosi = z
                        .TipoArticolo = ItemTmp.TipoArticolo
                        .IDTipoArticolo = ItemTmp.IDTipoArticolo
                    End With
                    TmpArt.PrezzoAcquisto = ItemTmp.PrezzoAcquisto
                    ' Grows the array by one slot once the preallocated slots are used up.
                    If i > UBound(Articoli) Then ReDim Preserve Articoli(i)
                    Articoli(i) = TmpArt
                    i = i + 1
                Else
                    ' Searches only the entries appended so far (0 to i-1) for one whose ID is the
                    ' linked article and whose single dose is this dose; the first such entry ends
                    ' the search.
                    For ItemSucc As Short = 0 To i - 1
                        If Articoli(ItemSucc).ID = Rig.IDAbbinato Then
                            If Rig.ID = Articoli(ItemSucc).Dosi(0).ID Then
                                ' If that entry's quantity is not above Nothing (the default)
                                ' while the current article has a quantity, the entry takes the
                                ' current article's ID and quantity, plus this dose's
                                ' QuDoseIntera.
                                If Articoli(ItemSucc).Quantita <= Nothing And ItemTmp.Quantita > Nothing Then
                                    Articoli(ItemSucc).ID = ItemTmp.ID
                                    Articoli(ItemSucc).Quantita = ItemTmp.Quantita
                                    Articoli(ItemSucc).Dosi(0).QuDoseIntera = Rig.QuDoseIntera

                                End If
                                Exit For
                            End If
                        End If
                    Next
                End If
            End If

        Next
        Return i
    End Function
    ''' <summary>
    ''' Valid indexes for STField and OpenArticolo(Index) run from 0 to STCount - 1.
    ''' </summary>
    ReadOnly Property STCount()
        Get
            Return _Count
        End Get

    End Property
    ''' <summary>
    ''' Returns one property of the entry at Index as Object; an Index outside the loaded range
    ''' throws from the array access.
    ''' </summary>
    Function STField(ByVal Index As Short, ByVal Campo As Campo)


        If Campo = Campo.Etichetta Then
            Dim TempStr As String
            If Articoli(Index).etichetta = "" Then
                TempStr = Articoli(Index).Descrizione
            Else
                TempStr = Articoli(Index).etichetta
            End If
            Return TempStr
        Else
            Select Case Campo
                Case Campo.CodArt
                    Return Articoli(Index).CodiceArticolo
                Case Campo.CodDir
                    Return Articoli(Index).codDir
                Case Campo.Composito
                    ' Reports True only for type IDs 4 and 5; the Dosato case below does the same
                    ' for ID 2 alone.
                    If Articoli(Index).IDTipoArticolo = 4 Or Articoli(Index).IDTipoArticolo = 5 Then
                        Return True
                    Else
                        Return False
                    End If
                Case Campo.Confezione
                    Return Articoli(Index).Confezioni_Items
                Case Campo.Descrizione

                    ' For dose entries, the description comes from the entry's single dose.
                    If Articoli(Index).TipoArticolo = ClsArticolo.ArtTipo.Dosi Then
                        Return Articoli(Index).Dosi(0).Descrizione
                    Else
                        Return Articoli(Index).Descrizione
                    End If
                Case Campo.Dosato
                    If Articoli(Index).IDTipoArticolo = 2 Then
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
            End Select
        End If

        ' Reached only for a Campo value outside the enum, because every member has a case above.
        Return DBNull.Value
    End Function
    Public Function OpenArticolo(ByVal Index As Short) As ClsArticolo
        ' Returns the stored instance itself, so changes the caller makes show up in later reads
        ' through STField.
        Return Articoli(Index)
    End Function
    Public Function OpenArticolo(ByVal CodBar As String) As ClsArticolo
        Dim IDarTrv As Integer
        Dim trovato As Boolean
        ' A 13-character barcode whose first two characters match a prefix from the constructor's
        ' table bypasses both the loaded articles and the ID lookup.
        If (CodBar.Length = 13) And Not _CbarArtPeso Is Nothing Then
            For x As Short = 0 To _CbarArtPeso.Length - 1
                If _CbarArtPeso(x).codice = CodBar.Substring(0, 2) Then
                    Dim Pz As New ClsArticolo
                    With Pz
                        .Confezione = 1
                        .Descrizione = _CbarArtPeso(x).Descrizione
                        .ID = 0
                        ' The category ID is resolved from the category name stored in the prefix
                        ' table, and the article's own ID is set to 0.
                        .IDCatego = ListCatego.CategoField(_CbarArtPeso(x).categoria, RoutForm.CategoSys.campo.ID)
                        ' The price is taken from barcode digits. For "2300000001258", Right 5
                        ' gives "01258", Left 4 gives "0125", and the result is the text "01,25".
                        Dim TESTO As String = Microsoft.VisualBasic.Right(CodBar, 5)
                        TESTO = Microsoft.VisualBasic.Left(TESTO, 4)
                        TESTO = Microsoft.VisualBasic.Left(TESTO, 2) & "," & Microsoft.VisualBasic.Right(TESTO, 2)
                        .PrezzoVendita = TESTO
                        .Quantita = "1"
                        .IDSottocatego = Nothing
                    End With
                    Return Pz
                End If
            Next
        End If
        ' For any other barcode, CodbarIDArt supplies the article ID; 0 means it found no match.
        IDarTrv = CodbarIDArt(CodBar)
        trovato = False
        ' With nothing loaded and no ID, nothing is returned.
        If _Count = 0 And IDarTrv = 0 Then
            Return Nothing
        End If
        ' A loaded entry with this ID is returned first, after its NumSerie is set to the barcode;
        ' dose entries share their parent's ID, so the first one in sorted order wins.
        If Not Articoli Is Nothing Then
            For I As Short = 0 To Articoli.Length - 1
                If Articoli(I).ID = IDarTrv Then
                    Articoli(I).NumSerie = CodBar
                    Return Articoli(I)
                End If
            Next
        End If
        ' trovato is still False at this point, so any nonzero ID loads the article from the
        ' database by that ID.
        If trovato = False And Not IDarTrv = 0 Then
            Dim TmpArt As New ClsArticolo(IDarTrv)
            ' For IDTipologia 11 with a 24-character code, the first 14 characters become the
            ' serial number.
            If TmpArt.IDTipologia = 11 And CodBar.Length = 24 Then
                TmpArt.NumSerie = CodBar.Substring(0, 14)
                'Metto un numero di serie all'articolo appena creato che cercano in giro e non c'è
                'Ma che sarà usata
            End If

            Return TmpArt
        Else
            Return Nothing
        End If
    End Function

End Class
