' Loads the category and subcategory tables and answers lookups on them by row position, by ID or
' by name, and fills list views and combo boxes from them. CategoField holds the lookup logic in
' three overloads chosen by argument type: a Short means a row position, an Integer means an ID
' and a String means a category name. CaricaSottoCatego or comboSottoCatego copy the subcategories
' of one category into _MSCat and MSottoCategoID. The ST properties, IDSottoCat, SottoCategoria
' and SottoCategobyID read only that copy, so one of those calls must come first. Article
' typologies are resolved through ClsArticolo.
Partial Module RoutForm
    Public Class CategoSys
        Public Structure SottocategoSingle
            Dim Sottocategoria As String
            Dim IDSottoCatego As Integer
            Dim PosizioneST As Short
            Dim VisibileST As Boolean
            Dim Reparto As Short
        End Structure
        Private Const CNumSottoCatego As Int16 = 100
        ''' <summary>
        ''' Sized 101 at first, then resized to the whole subcategory row count by each load. Only
        ''' the leading positions hold IDs, in the order the matching rows were met, and the rest
        ''' stay 0.
        ''' </summary>
        Private MSottoCategoID(CNumSottoCatego) As Integer
        Dim dsCatego As DataTable
        Private DsSottoCatego As DataTable
        ''' <summary>
        ''' Each member names a column of the category table; NomeField turns it into that column
        ''' name.
        ''' </summary>
        Enum campo
            ID
            Categoria
            invisibile
            abilita
            NoFiscale
            IDReparto
            ImgIndex
            Posizione
            Etichetta
            IDTipologia
            Reparto
            IvaVendita
            Desc_Reparto
            Tipologia
            TipologiaAttiva
            chiaveTipologia
        End Enum

        Sub New()
            caricaCatego()
        End Sub
        Private Sub caricaCatego()
            If Dbase.myDataSet.Tables("Categorie") IsNot Nothing Then
                Dbase.myDataSet.Tables("Categorie").Clear()
            End If
            If Dbase.myDataSet.Tables("Sottocategoria") IsNot Nothing Then
                Dbase.myDataSet.Tables("Sottocategoria").Clear()
            End If
            Dim qq As New QueryGest("Categorie")
            dsCatego = qq.Dtable
            Dim qt = New QueryGest("Sottocategoria")
            DsSottoCatego = qt.Dtable
        End Sub
        Public Sub ListVCatego(ByVal CtrlListview As ListView)
            CtrlListview.Items.Clear()
            Dim ListVItem As ListViewItem
            Dim arrStr() As String
            ' The bound equals the column count, so the array has one slot past the last column
            ' that the loop never writes. The same array is reused for every row, and its first
            ' value becomes the item text.
            ReDim arrStr(dsCatego.Columns.Count)
            Dim lastCol As Short = dsCatego.Columns.Count - 1
            For Each Row As DataRow In dsCatego.Rows
                For i As Integer = 0 To lastCol
                    ' Null cells show as empty text; other values are trimmed on the right only.
                    If IsDBNull(Row(i)) Then
                        arrStr(i) = ""
                    Else
                        arrStr(i) = RTrim(Row(i).ToString)
                    End If
                Next
                ListVItem = New ListViewItem(arrStr)
                CtrlListview.Items.Add(ListVItem)
            Next
            ' When rows are present, the first item is selected, giving CategoIDListV a selection
            ' to read.
            If CtrlListview.Items.Count = 0 Then Exit Sub
            CtrlListview.Items.Item(0).Selected = True
        End Sub
        Public Sub comboCatego(ByVal Combo As ComboBox)
            Combo.Items.Clear()
            For Each Row As DataRow In dsCatego.Rows
                Combo.Items.Add(Row("Categoria").ToString.Trim)
            Next
            ' Like comboSottoCatego, returns early on an empty list.
            If Combo.Items.Count = 0 Then Exit Sub
            Combo.SelectedIndex = 0
        End Sub
        ReadOnly Property count() As Integer
            Get
                Return dsCatego.Rows.Count
            End Get
        End Property
        Private Function NomeField(ByVal campo As campo)
            Dim NomeCampo As String = ""
            ' Every member of campo has a case returning its own name; any other value yields an
            ' empty name.
            Select Case campo
                Case RoutForm.CategoSys.campo.abilita
                    NomeCampo = "abilita"
                Case RoutForm.CategoSys.campo.Categoria
                    NomeCampo = "Categoria"
                Case RoutForm.CategoSys.campo.chiaveTipologia
                    NomeCampo = "chiaveTipologia"
                Case RoutForm.CategoSys.campo.Desc_Reparto
                    NomeCampo = "Desc_Reparto"
                Case RoutForm.CategoSys.campo.Etichetta
                    NomeCampo = "Etichetta"
                Case RoutForm.CategoSys.campo.ID
                    NomeCampo = "ID"
                Case RoutForm.CategoSys.campo.IDReparto
                    NomeCampo = "IDReparto"
                Case RoutForm.CategoSys.campo.IDTipologia
                    NomeCampo = "IDTipologia"
                Case RoutForm.CategoSys.campo.ImgIndex
                    NomeCampo = "ImgIndex"
                Case RoutForm.CategoSys.campo.invisibile
                    NomeCampo = "invisibile"
                Case RoutForm.CategoSys.campo.IvaVendita
                    NomeCampo = "IvaVendita"
                Case RoutForm.CategoSys.campo.NoFiscale
                    NomeCampo = "NoFiscale"
                Case RoutForm.CategoSys.campo.Posizione
                    NomeCampo = "Posizione"
                Case RoutForm.CategoSys.campo.Reparto
                    NomeCampo = "Reparto"
                Case RoutForm.CategoSys.campo.Tipologia
                    NomeCampo = "Tipologia"
                Case RoutForm.CategoSys.campo.TipologiaAttiva
                    NomeCampo = "TipologiaAttiva"
            End Select
            Return NomeCampo
        End Function
        Default ReadOnly Property IDCatego(ByVal index As Short) As Integer
            Get
                ' A Short index binds to the Int16 overload of CategoField, so this is a row
                ' position, not a category ID.
                Return CategoField(index, campo.ID)
            End Get
        End Property
        'Ritorna il Tipologia di Articolo conoscendo il'IDCatego
        Public ReadOnly Property Tipologia(ByVal IDCatego As Integer) As ClsArticolo.CatTipology
            Get
                ' The Integer overload searches by category ID. The text it returns is converted
                ' to Integer here and handed to ClsArticolo.
                Dim IDTipo As Integer = Me.CategoField(IDCatego, campo.IDTipologia)
                Dim cls As New ClsArticolo
                Dim Valuta As ClsArticolo.CatTipology = CInt(cls.ReturnTipology(IDTipo))
                Return Valuta
            End Get
        End Property
        Public ReadOnly Property Tipologia(ByVal Categoria As String)
            Get
                ' Works like the ID version, but the category is found by name, ignoring case and
                ' surrounding spaces.
                Dim IDTipo As Integer = Me.CategoField(Categoria, campo.IDTipologia)
                Dim cls As New ClsArticolo
                Dim Valuta As ClsArticolo.CatTipology = cls.ReturnTipology(IDTipo)
                Return Valuta
            End Get
        End Property
        'Ritorna l'ID della Tipologia conoscendo il nome
        Public ReadOnly Property IDTipologia(ByVal Tipologia As ClsArticolo.CatTipology)
            Get
                Dim ls As New ClsArticolo
                ' Only delegates to ClsArticolo; no category table is read.
                Return ls.ReturnIDTipologia(Tipologia)
            End Get
        End Property
        'Ritorna l'ID della Tipologia conoscendo l'IDCategoria
        Public ReadOnly Property IDTipologia(ByVal IDCatego As Integer)
            Get
                Dim ID As Integer = Me.CategoField(IDCatego, campo.IDTipologia)
                Return ID
            End Get
        End Property
        'Ritorna l'ID della Tipologia conoscendo il nome
        Public ReadOnly Property IDTipologia(ByVal Categoria As String)
            Get
                Dim ID As Integer = Me.CategoField(Categoria, campo.IDTipologia)
                Return ID
            End Get
        End Property
        'ritorna il valore del campo 
        ReadOnly Property CategoField(ByVal index As Int16, ByVal campo As campo)
            Get
                ' The value's runtime type decides trimming: text is trimmed, while any other
                ' value, DBNull included, is returned unchanged. An index outside the rows makes
                ' Rows(index) throw.
                Dim rr As DataRow = dsCatego.Rows(index)
                Dim TypeField As Type = rr.Item(NomeField(campo)).GetType
                If TypeField.Name = "String" Then
                    Dim rd As DataRow = dsCatego.Rows(index)
                    Return rd.Item(NomeField(campo)).ToString.Trim
                Else
                    Dim rf As DataRow = dsCatego.Rows(index)
                    Return rf.Item(NomeField(campo))
                End If

            End Get
        End Property
        'ritorna il valore del campo
        ReadOnly Property CategoField(ByVal Categoria As String, ByVal Campo As campo)
            Get
                ' The result is always text. With no rows or no matching name, the starting value
                ' is returned. A null cell gives empty text, and other values are converted to
                ' String. The first row whose name equals the argument, ignoring case and outer
                ' spaces, wins, so "bar " matches a row named "BAR".
                Dim valore As String = DBNull.Value.ToString
                If dsCatego.Rows.Count = 0 Then
                    Return DBNull.Value.ToString
                End If
                For Each rw As DataRow In dsCatego.Rows
                    If rw("Categoria").ToString.ToUpper.Trim = Categoria.ToUpper.Trim Then
                        If IsDBNull(rw.Item(NomeField(Campo))) Then
                            valore = ""
                        Else
                            valore = rw.Item(NomeField(Campo))
                        End If
                        valore = valore.Trim
                        Exit For
                    End If
                Next
                Return valore
            End Get
        End Property
        'ritorna il valore dell'ID di categoria
        ReadOnly Property CategoField(ByVal IDCatego As Integer, ByVal Campo As campo)
            Get
                Dim Valore As String = DBNull.Value.ToString
                If dsCatego.Rows.Count = 0 Then
                    Return DBNull.Value.ToString
                End If
                For Each rw As DataRow In dsCatego.Rows
                    ' Only the first row with a matching ID is read; with no match, the starting
                    ' value is returned.
                    If rw("ID") = IDCatego Then
                        Dim t As Type = rw.Item(NomeField(Campo)).GetType
                        If t.Name = "String" Then
                            Dim rr As DataRow = rw
                            Valore = rr.Item(NomeField(Campo)).ToString.Trim
                        Else
                            Dim rr As DataRow = rw
                            If IsDBNull(rr.Item(NomeField(Campo))) Then
                                ' A null in a non-text column becomes "0", so callers converting
                                ' the result to a number get 0; for example, an empty IDTipologia
                                ' yields 0.
                                Valore = If(rr.Table.Columns(NomeField(Campo)).DataType Is GetType(String), "", "0")
                            Else
                                Valore = rr.Item(NomeField(Campo))
                            End If
                        End If
                        Exit For
                    End If
                Next
                Return Valore
            End Get
        End Property

        ReadOnly Property CategoIDListV(ByVal ListV As ListView) As String
            Get
                Dim Str As String = DBNull.Value.ToString
                ' Reads the text of the first selected item, which is the row's first column when
                ' ListVCatego filled the list; at least one item must be selected.
                Str = ListV.Items.Item(ListV.SelectedIndices.Item(0)).Text
                Return Str
            End Get
        End Property
        ''' <summary>
        ''' Holds the subcategories of the last loaded category. It is Nothing until the first load,
        ''' which CountST reports as 0 while the index properties need it set.
        ''' </summary>
        Private _MSCat() As SottocategoSingle
        ReadOnly Property CountST() As Short
            Get
                If _MSCat Is Nothing Then Return 0
                Return _MSCat.Length
            End Get
        End Property
        ReadOnly Property IDSottoCat(ByVal index As Short) As Integer
            Get
                Return _MSCat(index).IDSottoCatego
            End Get
        End Property
        ReadOnly Property SottoCategoria(ByVal index As Short) As String
            Get
                Return _MSCat(index).Sottocategoria
            End Get
        End Property
        ReadOnly Property SottoCategoriaByID(ByVal IDSottoCategoria As Integer) As String
            Get
                ' Searches only the loaded category's subcategories and returns Nothing when the
                ' ID is not among them.
                For S As Short = 0 To _MSCat.Length - 1
                    If _MSCat(S).IDSottoCatego = IDSottoCategoria Then
                        Return _MSCat(S).Sottocategoria
                    End If
                Next
                Return Nothing
            End Get
        End Property
        Property PosizioST(ByVal index As Short) As Short
            Get
                Return _MSCat(index).PosizioneST
            End Get
            Set(ByVal value As Short)
                ' _MSCat holds structures, so this writes the field of the array element in place.
                ' The change stays in memory and is not written to the table.
                _MSCat(index).PosizioneST = value
            End Set
        End Property
        ReadOnly Property VisibileST(ByVal Index As Short) As Boolean
            Get
                Return _MSCat(Index).VisibileST
            End Get
        End Property

        'Sottocategoria***********************************************
        Function IDCategoriaBySottoCat(ByVal IDSottoCat As Integer) As Integer
            Dim ID As Integer = 0
            ' Select runs a filter expression on the whole subcategory table, not only the loaded
            ' category. The first match gives IDCatego, and no match gives 0.
            Dim qrr As DataRow() = DsSottoCatego.Select("ID = " & IDSottoCat)
            If qrr.Length > 0 Then
                ID = qrr(0)("IDCatego")
            End If
            Return ID
        End Function
        'Ricarica del datatable
        Sub RicaricaDatatableST()
            ' Only the subcategory table is reloaded; _MSCat and MSottoCategoID keep their old
            ' contents until the next CaricaSottoCatego.
            If Dbase.myDataSet.Tables("Sottocategoria") IsNot Nothing Then
                Dbase.myDataSet.Tables("Sottocategoria").Clear()
            End If
            Dim qq = New QueryGest("Sottocategoria")
            DsSottoCatego = qq.Dtable
        End Sub
        Function DTSottoCatego() As DataTable
            Return DsSottoCatego
        End Function
        Sub CaricaSottoCatego(ByVal IDCatego As Integer)
            Dim El As SottocategoSingle
            ' Both arrays are sized for every row and then cut down to the matches. With 10 rows
            ' of which 3 belong to IDCatego, _Array ends with 3 elements; with none, it ends
            ' empty.
            Dim _Array(DsSottoCatego.Rows.Count - 1) As SottocategoSingle
            Dim In2 As Short
            In2 = 0
            ReDim MSottoCategoID(DsSottoCatego.Rows.Count - 1)
            For Each Row As DataRow In DsSottoCatego.Rows
                If Row("IDCatego") = IDCatego Then
                    El = New SottocategoSingle
                    El.IDSottoCatego = Row("ID")
                    MSottoCategoID(In2) = El.IDSottoCatego
                    El.Sottocategoria = Row("Sottocategoria").ToString.Trim
                    If Row("Posizione") IsNot DBNull.Value Then
                        El.PosizioneST = Row("Posizione")
                    Else
                        El.PosizioneST = 99
                    End If
                    If Row("visibile") IsNot DBNull.Value Then
                        El.VisibileST = Row("visibile")
                    Else
                        El.VisibileST = True
                    End If
                    _Array(In2) = El
                    In2 = In2 + 1
                End If
            Next
            ReDim Preserve _Array(In2 - 1)
            _MSCat = _Array
        End Sub
        'Combo sottoCategoria
        Sub comboSottoCatego(ByVal Combo As ComboBox, ByVal IDCatego As Integer)
            Combo.Items.Clear()
            Dim Int As Int16 = 0
            ' Names go into the combo and IDs into MSottoCategoID in the same order, so combo
            ' index i matches SottoCategoIDAll(i). CaricaSottoCatego then walks the rows in the
            ' same order and rewrites the same IDs.
            ReDim MSottoCategoID(DsSottoCatego.Rows.Count - 1)
            For Each Row As DataRow In DsSottoCatego.Rows
                If Row("IDCatego") = IDCatego Then
                    Combo.Items.Add(Row("SottoCategoria").ToString.Trim)
                    MSottoCategoID(Int) = Row("ID")
                    Int = Int + 1
                End If
            Next
            CaricaSottoCatego(IDCatego)
            If Combo.Items.Count = 0 Then Exit Sub
            Combo.SelectedIndex = 0
        End Sub
        Sub comboSottoCatego(ByVal Combo As ComboBox, ByVal Categoria As String)
            ' The category name is turned into its ID as text. An unknown name, or an empty table,
            ' gives empty text, which empties _MSCat and leaves MSottoCategoID as it was.
            Dim IDCat As String = CategoField(Categoria, campo.ID)
            Combo.Items.Clear()
            If IDCat = "" Then
                _MSCat = New SottocategoSingle() {}
                Exit Sub
            End If
            Dim Int As Short = 0
            ReDim MSottoCategoID(DsSottoCatego.Rows.Count - 1)
            For Each Row As DataRow In DsSottoCatego.Rows
                ' The row's IDCatego is compared with the text ID through late-bound conversion,
                ' and CaricaSottoCatego below converts the same text to Integer.
                If Row("IDCatego") = IDCat Then
                    Combo.Items.Add(Row("SottoCategoria").ToString.Trim)
                    MSottoCategoID(Int) = Row("ID")
                    Int = Int + 1
                End If
            Next
            CaricaSottoCatego(IDCat)
            If Combo.Items.Count = 0 Then Exit Sub
            Combo.SelectedIndex = 0
        End Sub
        'ritorna l'ID della SottoCategoria
        ReadOnly Property SottoCategoIDAll(ByVal IndiceAllSottoCatgo As Short)
            Get
                ' A negative index, such as the -1 of a combo with nothing selected, returns 0.
                ' Positions past the matching subcategories also hold 0, because the array is
                ' sized for all rows.
                If IndiceAllSottoCatgo < 0 Then Return 0
                Return MSottoCategoID(IndiceAllSottoCatgo)
            End Get
        End Property
        'Riporta le informazioni della Sottocategoria specificata
        Function SottoCategobyID(ByVal IDSottoCatego As Integer) As SottocategoSingle
            ' When no element matches, the loop ends and the function returns a default
            ' SottocategoSingle with ID 0.
            For S As Short = 0 To _MSCat.Length - 1
                If _MSCat(S).IDSottoCatego = IDSottoCatego Then
                    Return _MSCat(S)
                End If
            Next
        End Function
        'Ritorna se è Categoria di Sistema
        Public ReadOnly Property CategoSistema(ByVal Categoria As String) As Boolean
            Get
                Return VerificaCategoriaSistema(Categoria)
            End Get
        End Property
        Public ReadOnly Property CategoSistema(ByVal IDCatego As Integer) As Boolean
            Get
                ' The name is looked up from the ID first; an unknown ID gives the lookup's
                ' starting text, which matches no system name.
                Dim Cat As String = Me.CategoField(IDCatego, campo.Categoria)
                Return VerificaCategoriaSistema(Cat)
            End Get
        End Property
        Private Function VerificaCategoriaSistema(ByVal Categoria As String) As Boolean
            Dim stat As Boolean = False
            ' The comparison ignores case but not spaces, so "Bar" matches and "Bar " does not;
            ' eleven names count as system categories.
            Select Case (Categoria.ToUpper)
                Case "BAR"
                    stat = True
                Case "TABACCHI"
                    stat = True
                Case "LOTTERIE"
                    stat = True
                Case "EDICOLA"
                    stat = True
                Case "LIBRERIA"
                    stat = True
                Case "FERRAMENTA"
                    stat = True
                Case "RISTORANTE"
                    stat = True
                Case "PIZZERIA"
                    stat = True
                Case "ABBIGLIAMENTO"
                    stat = True
                Case "ALIMENTARI"
                    stat = True
                Case "VARIE"
                    stat = True
            End Select
            Return stat
        End Function
    End Class
End Module
