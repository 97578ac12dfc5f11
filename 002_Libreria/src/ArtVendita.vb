' Holds the sale articles of one subcategory and resolves scanned barcodes to articles. The
' constructor loads a table of weighed-article barcode prefixes from a text file. OpenSottoCatego
' then queries the database, builds one ClsArticolo per visible article and sorts them by
' position. STField and OpenArticolo(Index) read that loaded array, so OpenSottoCatego must run
' before them. OpenArticolo(CodBar) checks the weighed prefixes first, then the loaded array, and
' finally loads the article from the database by ID.
Imports sd = System.Data.SqlClient

Public Class ArtVendita


    Private objCampiArt As New Hashtable
    Private objParam As New Hashtable

    ''' <summary>
    ''' Filled only by OpenSottoCatego and Nothing until then; the Index arguments of STField and
    ''' OpenArticolo address it directly.
    ''' </summary>
    Private Articoli() As ClsArticolo
    Private DTCodbarAll As DataTable
    ''' <summary>
    ''' Number of articles loaded by the last OpenSottoCatego call; zero before any call.
    ''' </summary>
    Private _Count As Integer = 0

    ''' <summary>
    ''' One row of the weighed-article file: the two-character barcode prefix in codice, the
    ''' description given to the built article, and a category name resolved through ListCatego.
    ''' </summary>
    Private Structure StrCbarArtPeso
        Dim Descrizione As String
        Dim codice As String
        Dim categoria As String
    End Structure
    ''' <summary>
    ''' Stays Nothing when the file has no rows, which OpenArticolo(CodBar) checks before scanning
    ''' it.
    ''' </summary>
    Private _CbarArtPeso() As StrCbarArtPeso

    Public Sub New()
        DTCodbarAll = AllCodBarDT

        'Articoli Pesati 
        Dim MyFile As New FileText(DatiPath & "codbarpeso.csb")
        ' The file is read with '<' and '>' as its open and close characters; column 0 of each row
        ' is the description, 1 the barcode prefix and 2 the category.
        With MyFile
            .CharOpen = "<"c
            .CharClose = ">"c
            .Open()
            If .numeroRighe > 0 Then
                Dim i As Short
                For i = 0 To CShort(.numeroRighe - 1)
                    Dim ArtPeso As New StrCbarArtPeso
                    ArtPeso.Descrizione = .Riga(i, 0)
                    ArtPeso.codice = .Riga(i, 1)
                    ArtPeso.categoria = .Riga(i, 2)

                    If _CbarArtPeso Is Nothing Then
                        ReDim _CbarArtPeso(0)
                        _CbarArtPeso(0) = ArtPeso
                    Else
                        ' The array grows by one slot per row: ReDim Preserve to the old Length
                        ' adds one element, so the new row goes at Length - 1.
                        ReDim Preserve _CbarArtPeso(_CbarArtPeso.Length)
                        _CbarArtPeso(_CbarArtPeso.Length - 1) = ArtPeso
                    End If
                Next
            End If
        End With

    End Sub


    Public Sub OpenSottoCatego(ByVal IDSottoCatego As Integer, ByVal IDListino As Integer)

        Dim IDCategoria As Integer = ListCatego.IDCategoriaBySottoCat(IDSottoCatego)

        Dim dt As DataTable
        ' Clearing the shared Articolo_Tutti table before the query keeps rows from a previous
        ' subcategory out of Alldt.
        If (Not Dbase.myDataSet.Tables("Articolo_Tutti") Is Nothing) Then
            Dbase.myDataSet.Tables("Articolo_Tutti").Clear()
        End If
        Dim Q As New QueryGest("Articolo_Tutti")
        Q(0).Valore = IDSottoCatego
        Dim Alldt As DataTable = Q.Dtable

        Dim Num As Short = 0
        ' Only for categories of type BAR, Num extra slots are reserved from the CountIDST result;
        ' the array is trimmed to the real count after the loop anyway.
        If ListCatego.CategoField(IDCategoria, RoutForm.CategoSys.campo.Tipologia) = "BAR" Then
            Q = New QueryGest("CountIDST")
            Q(0).Valore = IDSottoCatego
            If Q.Dtable.Rows.Count > 0 Then
                Num = CShort(Q.Dtable.Rows(0)(0))
            End If
        End If

        Dim ArtCls As New ClsArticolo
        Q = New QueryGest("Articoli_SottoCategoria")
        Q(0).Valore = IDSottoCatego
        ' The second parameter is a SQL fragment that keeps only visible articles, and the third
        ' is the ordering column.
        Q(1).Valore = "AND (dbo.Articolo.visibile = 1)"
        Q(2).Valore = "dbo.Touch_Img.Position"

        dt = Q.Dtable


        ' ReDim sets the upper bound, so this allocates count + Num + 1 slots.
        ReDim Articoli(dt.Rows.Count + Num)
        Dim n As Short = 0


        _Count = dt.Rows.Count
        For Each dr As DataRow In dt.Rows


            Dim IDTipoArt As Object = ArtCls.ReturnTipoArt(CInt(dr("IDTipoArticolo")))

            ' Each article is built from the Alldt rows with the same ID. The full data comes from
            ' the first query, while this query only decides which articles are included and in
            ' what order.
            Dim objArt As New ClsArticolo(Alldt.Select(CStr("ID = " & dr("ID"))), CInt(dr("ID")))
            Articoli(n) = objArt
            n = CShort(n + 1)
        Next
        ' Trims the unused slots. With no rows n is 0 and the array becomes empty with upper bound
        ' -1, so SortArray and the barcode loop run zero iterations.
        ReDim Preserve Articoli(n - 1)
        ' SortArray reorders the elements of Articoli itself, so the loaded list ends up sorted by
        ' posizione even though the returned array is only kept in a local.
        Dim articoliOrdinati As ClsArticolo() = CType(SortArray(Articoli), ClsArticolo())
        _Count = n
    End Sub
    ''' <summary>
    ''' Bubble sort, ascending by posizione. Each pass swaps adjacent pairs that are out of order,
    ''' and passes repeat until one makes no swap. Equal positions are never swapped, so they keep
    ''' the query order. Example: positions 3,1,2 become 1,3,2 and then 1,2,3 in the first pass, and
    ''' a second pass makes no swaps.
    ''' </summary>
    Public Function SortArray(ByRef TheArray() As ClsArticolo)

        Dim switch As Boolean
        ' Flag to do another iteration
        Dim temp As ClsArticolo

        ' Temporary variable for swap

        switch = False

        Do While Not switch
            switch = True
            Dim i As Short
            For i = 0 To CShort(UBound(TheArray) - 1)
                If TheArray(i).posizione > TheArray(i + 1).posizione Then
                    temp = TheArray(i + 1)
                    TheArray(i + 1) = TheArray(i)
                    TheArray(i) = temp
                    switch = False
                End If
            Next
        Loop

        Return TheArray
    End Function

    ''' <summary>
    ''' Equals the number of articles loaded by the last OpenSottoCatego, which is the count of
    ''' valid Index values for STField.
    ''' </summary>
    Public ReadOnly Property STCount()
        Get
            Return _Count
        End Get
    End Property

    Public Enum Campo
        ID = 0
        CodArt = 1
        Descrizione = 2
        Dosato = 3
        Composito = 4
        Confezione = 5
        Rapporto = 6
        UM = 7
        CodDir = 8
        Posizione = 9
        IvaAcquisto = 10
        IDCatego = 11
        Img = 12
        Etichetta = 13
        Quantita = 14
        Prz_Vendita = 15
        Visibile = 16
    End Enum

    ''' <summary>
    ''' Index is a position in the sorted array, from 0 to STCount - 1; Campo values not listed here
    ''' return DBNull.Value.
    ''' </summary>
    Public Function STField(ByVal Index As Short, ByVal Campo As Campo) As Object

        Select Case Campo
            Case Global.Libreria.ArtVendita.Campo.ID
                Return Articoli(Index).ID

            Case Global.Libreria.ArtVendita.Campo.CodArt
                Return Articoli(Index).CodiceArticolo

            Case Global.Libreria.ArtVendita.Campo.Descrizione
                Return Articoli(Index).Descrizione

            Case Global.Libreria.ArtVendita.Campo.Dosato
                ' Dosato is true only for IDTipoArticolo 2, and Composito is true for 4 or 5.
                If Not Articoli(Index).IDTipoArticolo = 2 Then
                    Return False
                Else
                    Return True
                End If

            Case Global.Libreria.ArtVendita.Campo.Composito
                If Not Articoli(Index).IDTipoArticolo = 4 Then
                    If Not Articoli(Index).IDTipoArticolo = 5 Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If

            Case Global.Libreria.ArtVendita.Campo.Confezione
                Return Articoli(Index).Confezioni_Items()

            Case Global.Libreria.ArtVendita.Campo.Rapporto
                Return Articoli(Index).rapporto


            Case Global.Libreria.ArtVendita.Campo.UM
                Return Articoli(Index).UM

            Case Global.Libreria.ArtVendita.Campo.CodDir
                Return Articoli(Index).codDir

            Case Global.Libreria.ArtVendita.Campo.Posizione
                Return Articoli(Index).posizione

            Case Global.Libreria.ArtVendita.Campo.IvaAcquisto
                Return Articoli(Index).IvaAcquisto

            Case Global.Libreria.ArtVendita.Campo.IDCatego
                Return Articoli(Index).IDCatego
            Case Global.Libreria.ArtVendita.Campo.Img
                Return Articoli(Index).Img

            Case Global.Libreria.ArtVendita.Campo.Etichetta
                ' An empty label falls back to the description.
                If Articoli(Index).etichetta = "" Then
                    Return Articoli(Index).Descrizione
                Else
                    Return Articoli(Index).etichetta
                End If
            Case Global.Libreria.ArtVendita.Campo.Quantita
                Return Articoli(Index).Quantita
            Case Global.Libreria.ArtVendita.Campo.Prz_Vendita
                Return Articoli(Index).PrezziVendita
            Case Global.Libreria.ArtVendita.Campo.Visibile
                Return Articoli(Index).visibile
            Case Else
                Return DBNull.Value
        End Select
    End Function

    Public Function OpenArticolo(ByVal Index As Short) As ClsArticolo
        Dim objArt As New ClsArticolo

        objArt = Articoli(Index)
        Return objArt

    End Function
    Public Function OpenArticolo(ByVal CodBar As String) As ClsArticolo

        ' A 13-character barcode whose first two characters match a prefix from codbarpeso.csb is
        ' a weighed article. A new article with ID 0 is built for it instead of being looked up.
        If CodBar.Length = 13 And Not _CbarArtPeso Is Nothing Then
            'controllo se è pesato
            Dim i As Short
            For i = 0 To CShort(_CbarArtPeso.Length - 1)
                If _CbarArtPeso(i).codice = CodBar.Substring(0, 2) Then
                    Dim ArtPes As New ClsArticolo
                    With ArtPes
                        .Confezione = 1
                        .Descrizione = _CbarArtPeso(i).Descrizione
                        .ID = 0
                        .IDCatego = CInt(ListCatego.CategoField(_CbarArtPeso(i).categoria, RoutForm.CategoSys.campo.ID))
                        ' The price comes from the barcode: the last five characters minus the
                        ' final one give four digits, split into two integer and two decimal
                        ' digits. Example: a code ending in 01234 gives 0123, then 01,23, which
                        ' CDec reads as 1.23 under a culture with a comma decimal separator.
                        Dim Parte As String = Right(CodBar, 5)
                        Parte = Left(Parte, 4)
                        Parte = Left(Parte, 2) & "," & Right(Parte, 2)
                        .PrezzoVendita = CDec(Parte)
                        .Quantita = 1
                        .IDSottocatego = 0
                    End With
                    Return ArtPes
                End If
            Next
        End If

        'EsisteCodbar  
        Dim strID As Integer = CodbarIDArt(CodBar)
        Dim ESC As Boolean = False

        ' With no loaded articles and no ID for the barcode, there is nothing to return.
        If _Count = 0 And strID = 0 Then Return Nothing

        Dim j As Short
        ' When Articoli is Nothing the loop is skipped. On a match the scanned barcode is stored
        ' in NumSerie of the listed article, and that article is returned.
        For j = 0 To CShort(If(Articoli Is Nothing, 0, Articoli.Length) - 1)
            If Articoli(j).ID = strID Then
                Articoli(j).NumSerie = CodBar
                Return Articoli(j)
            End If
        Next


        ' Articles outside the loaded subcategory are loaded directly by ID.
        If Not ESC And Not strID = 0 Then

            Dim objArtTemp As New ClsArticolo(strID)

            Dim cat As ClsArticolo.CatTipology = objArtTemp.Tipologia


            ' For tipologia 11, a 24-character code keeps only its first 14 characters as the
            ' serial number; otherwise NumSerie is not set here.
            If objArtTemp.IDTipologia = 11 And CodBar.Length = 24 Then objArtTemp.NumSerie = CodBar.Substring(0, 14)
            Return objArtTemp

        Else
            Return Nothing

        End If

    End Function

End Class
