''' <summary>
''' Groups a form-colouring helper with several lookup classes for a till/shop program. The lookup
''' classes cover VAT rates, storage locations, categories and subcategories, markup percentages,
''' price lists and departments. Each class loads its data once in its constructor, either as a
''' database table through Dbase or QueryGest or from a text file, and answers lookups by scanning
''' those cached rows. CLListini writes back to the database through Dbase and then reloads.
''' Ricarico reads and rewrites its text file. In CategoSys, the subcategory accessors that take an
''' index read the arrays built by comboSottoCatego or CaricaSottoCatego, so one of those must have
''' run first for the chosen category.
''' </summary>
Module RoutForm


    ''' <summary>
    ''' Only the form's direct children are visited, so controls nested inside a panel are not
    ''' recoloured. The checks run in sequence, so a name that matches both "Panel" and "listview"
    ''' ends with the ListView colour.
    ''' </summary>
    Public Sub ColorStyle(ByVal CtrlForm As Form)
        For Each ctrl As Control In CtrlForm.Controls
            If ctrl.Name.Contains("basePane") Then
                ctrl.BackColor = SetStyle.Default.ColorPanel
            End If
            If ctrl.Name.Contains("Panel") Then
                ctrl.BackColor = SetStyle.Default.ColorPanel
            End If
            ' This check is case-insensitive, unlike the two above, so a control named
            ' "lstListView1" matches.
            If ctrl.Name.ToLower.Contains("listview") Then
                ctrl.BackColor = SetStyle.Default.ColorListView
            End If
        Next

    End Sub

    Public Class ClsIva

        ''' <summary>
        ''' Rows of the Iva table ordered by ID, read once in the constructor and never refreshed by
        ''' this class.
        ''' </summary>
        Private _DtIva As DataTable

        Sub New()
            caricaAliquote()
        End Sub

        Private Sub caricaAliquote()
            _DtIva = Dbase.DatasetOpen("select * from Iva order by ID", "DtClsIva")
        End Sub

        ''' <summary>
        ''' Items are added in ID order, so a combo index is a row position, not an ID.
        ''' </summary>
        Public Sub ComboCtrl(ByRef ComboControl As ComboBox)
            ComboControl.Items.Clear()
            For Each DtRow As DataRow In _DtIva.Rows
                ComboControl.Items.Add(DtRow("Iva"))
            Next
            ComboControl.SelectedIndex = 0
        End Sub

        ''' <summary>
        ''' Linear scan that returns the first matching rate. It returns 0 when no ID matches, which
        ''' cannot be told apart from a stored rate of 0.
        ''' </summary>
        Public Function ReturnIva(ByVal IDIva As Integer) As Double
            For Each DtRow As DataRow In _DtIva.Rows
                If DtRow("ID") = IDIva Then
                    Return DtRow("Iva")
                End If
            Next
            Return 0
        End Function

        ''' <summary>
        ''' Reverse lookup that uses exact Double equality, so 22 matches only a stored value that
        ''' converts to exactly 22. The first matching row wins, and 0 is returned when none match.
        ''' </summary>
        Public Function ReturnIDIva(ByVal Iva As Double) As Integer
            For Each DtRow As DataRow In _DtIva.Rows
                If DtRow("Iva") = Iva Then
                    Return DtRow("ID")
                End If
            Next
            Return 0
        End Function
    End Class

    Public Class Ubicazione

        Private DSUbicazione As DataTable

        Sub New()
            Dim QG As New QueryGest("Ubicazione")
            DSUbicazione = QG.Dtable

        End Sub

        ''' <summary>
        ''' -1, the usual "no selection" index, is mapped to the first row. Any other index outside
        ''' the table throws from Rows().
        ''' </summary>
        Public Function Items(ByVal Index As Int16) As _Ubico
            If Index = -1 Then Index = 0

            Dim Row As DataRow = DSUbicazione.Rows(Index)
            Return New _Ubico With {.ID = Row("ID"), .Descrizione = Row("Descrizione")}

        End Function

        ''' <summary>
        ''' Has no declared type, so the row count is returned boxed as Object.
        ''' </summary>
        Public Function Count()
            Return DSUbicazione.Rows.Count

        End Function

        ''' <summary>
        ''' Returns the description of the first row with this ID, or an empty string when none
        ''' matches.
        ''' </summary>
        Public Function Descrizione(ByVal ID As Integer) As String

            Dim ReturnSTR As String = ""
            For Each Row As DataRow In DSUbicazione.Rows
                If Row("ID") = ID Then
                    Return Row("Descrizione")
                End If
            Next

            Return ReturnSTR

        End Function

        ''' <summary>
        ''' Comparison ignores case and surrounding spaces, so " Magazzino " finds "magazzino".
        ''' Returns 0 when no row matches.
        ''' </summary>
        Public Function ID(ByVal Descrizione As String) As Integer
            Dim ReturnInt As Integer = 0
            For Each Row As DataRow In DSUbicazione.Rows
                If Row("Descrizione").ToString.Trim.ToLower = Descrizione.Trim.ToLower Then
                    Return Row("ID")
                End If
            Next
            Return ReturnInt
        End Function

        Public Structure _Ubico
            Dim ID As Integer
            Dim Descrizione As String
        End Structure

    End Class

    Public Class CategoSys

        Const CNumSottoCatego As Int16 = 100

        ''' <summary>
        ''' Starts with 101 slots (0 to 100). The subcategory loaders later re-create it sized to
        ''' the whole subcategory table, with the matched IDs filled from the front and the
        ''' remaining slots left at 0.
        ''' </summary>
        Private MSottoCategoID(CNumSottoCatego) As Integer

        Private dsCatego As DataTable
        Private DsSottoCatego As DataTable

        ''' <summary>
        ''' Each value is turned into a column name by NomeField, so the order of the members is
        ''' never used as a column position.
        ''' </summary>
        Public Enum campo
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

        ''' <summary>
        ''' Empties any existing Categorie and Sottocategoria tables in the shared Dbase.myDataSet
        ''' before new QueryGest loads. RicaricaDatatableST repeats this step for subcategories.
        ''' </summary>
        Private Sub caricaCatego()
            If Not Dbase.myDataSet.Tables("Categorie") Is Nothing Then Dbase.myDataSet.Tables("Categorie").Clear()
            If Not Dbase.myDataSet.Tables("Sottocategoria") Is Nothing Then Dbase.myDataSet.Tables("Sottocategoria").Clear()

            Dim QG As New QueryGest("Categorie")
            dsCatego = QG.Dtable
            Dim QGSub As New QueryGest("Sottocategoria")
            DsSottoCatego = QGSub.Dtable
        End Sub

        ''' <summary>
        ''' Each category row becomes one ListView item, with values in column order. The first
        ''' column becomes the item Text and the rest become subitems. DBNull becomes "" and other
        ''' values are right-trimmed.
        ''' </summary>
        Public Sub ListVCatego(ByVal CtrlListview As ListView)
            Dim _ltv As ListViewItem
            CtrlListview.Items.Clear()

            ' One buffer is reused for every row. Each column slot is overwritten on each pass, so
            ' values from the previous row never carry over.
            Dim StrValue(dsCatego.Columns.Count) As String

            Dim _CountCol As Int16 = dsCatego.Columns.Count - 1

            For Each _row As DataRow In dsCatego.Rows

                For Idrw As Integer = 0 To _CountCol
                    If IsDBNull(_row(Idrw)) Then StrValue(Idrw) = "" Else StrValue(Idrw) = RTrim(_row(Idrw).ToString)
                Next

                _ltv = New ListViewItem(StrValue)
                CtrlListview.Items.Add(_ltv)
            Next

            If CtrlListview.Items.Count = 0 Then Exit Sub
            CtrlListview.Items(0).Selected = True
        End Sub

        Public Sub comboCatego(ByVal Combo As ComboBox)
            Combo.Items.Clear()
            For Each row As DataRow In dsCatego.Rows
                Combo.Items.Add(row("Categoria").ToString.Trim)
            Next
            If Combo.Items.Count = 0 Then Exit Sub
            Combo.SelectedIndex = 0
        End Sub

        Public ReadOnly Property count() As Integer
            Get
                Return dsCatego.Rows.Count
            End Get
        End Property


        ''' <summary>
        ''' Untyped, so the name is returned as Object. An unlisted value yields "".
        ''' </summary>
        Private Function NomeField(ByVal campo As campo)
            Dim ReturnField As String = ""
            Select Case campo
                Case campo.abilita
                    ReturnField = "abilita"
                Case campo.Categoria
                    ReturnField = "Categoria"
                Case campo.chiaveTipologia
                    ReturnField = "chiaveTipologia"
                Case campo.Desc_Reparto
                    ReturnField = "Desc_Reparto"
                Case campo.Etichetta
                    ReturnField = "Etichetta"
                Case campo.ID
                    ReturnField = "ID"
                Case campo.IDReparto
                    ReturnField = "IDReparto"
                Case campo.IDTipologia
                    ReturnField = "IDTipologia"
                Case campo.ImgIndex
                    ReturnField = "ImgIndex"
                Case campo.invisibile
                    ReturnField = "invisibile"
                Case campo.IvaVendita
                    ReturnField = "IvaVendita"
                Case campo.NoFiscale
                    ReturnField = "NoFiscale"
                Case campo.Posizione
                    ReturnField = "Posizione"
                Case campo.Reparto
                    ReturnField = "Reparto"
                Case campo.Tipologia
                    ReturnField = "Tipologia"
                Case campo.TipologiaAttiva
                    ReturnField = "TipologiaAttiva"
            End Select
            Return ReturnField
        End Function


        ''' <summary>
        ''' Default property, so catego(i) returns the ID of row i. The Int16 argument selects the
        ''' CategoField overload that works by row position.
        ''' </summary>
        Default Public ReadOnly Property IDCatego(ByVal index As Int16) As Integer
            Get
                Return CategoField(index, campo.ID)
            End Get

        End Property

        ''' <summary>
        ''' Passing an Integer selects the CategoField overload that searches by category ID, not by
        ''' position. Compare CategoField(CShort(2), campo.ID), which reads the third row, with
        ''' CategoField(2, campo.ID), which finds the row whose ID is 2. A new ClsArticolo is
        ''' created on every read.
        ''' </summary>
        Public ReadOnly Property Tipologia(ByVal IDCatego As Integer) As ClsArticolo.CatTipology
            Get
                Dim IDTipologia As Integer = CategoField(IDCatego, campo.IDTipologia)


                Dim ART As New ClsArticolo
                Dim CLSTipology As ClsArticolo.CatTipology = ART.ReturnTipology(IDTipologia)
                Return CLSTipology
            End Get

        End Property

        ''' <summary>
        ''' Looks the category up by name and returns an untyped Object.
        ''' </summary>
        Public ReadOnly Property Tipologia(ByVal Categoria As String)
            Get
                Dim IDTipologia As Integer = CategoField(Categoria, campo.IDTipologia)
                Dim ART As New ClsArticolo
                Dim CLSTipology As ClsArticolo.CatTipology = ART.ReturnTipology(IDTipologia)
                Return CLSTipology
            End Get

        End Property

        Public ReadOnly Property IDTipologia(ByVal Tipologia As ClsArticolo.CatTipology)
            Get
                Dim Art As New ClsArticolo
                Dim RIDTipo As Integer = Art.ReturnIDTipologia(Tipologia)
                Return RIDTipo
            End Get
        End Property

        ''' <summary>
        ''' An Integer argument means a search by category ID. The string that CategoField returns
        ''' is converted to Integer on assignment.
        ''' </summary>
        Public ReadOnly Property IDTipologia(ByVal IDCatego As Integer)

            Get
                Dim RIDTipo As Integer = CategoField(IDCatego, CategoSys.campo.IDTipologia)
                Return RIDTipo
            End Get
        End Property

        Public ReadOnly Property IDTipologia(ByVal Categoria As String)
            Get
                Dim RIDTipo As Integer = CategoField(Categoria, campo.IDTipologia)
                Return RIDTipo
            End Get
        End Property

        ''' <summary>
        ''' Index is a row position. String values are trimmed, and other values, including DBNull,
        ''' are returned as stored.
        ''' </summary>
        Public ReadOnly Property CategoField(ByVal Index As Int16, ByVal campo As campo)
            Get
                If dsCatego.Rows(Index).Item(NomeField(campo)).GetType.Name = "String" Then
                    Return dsCatego.Rows(Index).Item(NomeField(campo)).ToString.Trim
                Else
                    Return dsCatego.Rows(Index).Item(NomeField(campo))
                End If
            End Get
        End Property

        ''' <summary>
        ''' Name match ignores case and outer spaces, so "bar " finds "BAR", and the first match
        ''' wins. Value is a String, so an ID of 7 comes back as "7". DBNull.Value.ToString is the
        ''' empty string, so an empty table, a missing name or a null field all give "".
        ''' </summary>
        Public ReadOnly Property CategoField(ByVal Categoria As String, ByVal campo As campo)
            Get
                Dim Value As String = System.DBNull.Value.ToString
                'Cerca il record
                If dsCatego.Rows.Count = 0 Then Return System.DBNull.Value.ToString

                For Each _Row As DataRow In dsCatego.Rows
                    If _Row("Categoria").ToString.ToUpper.Trim = Categoria.ToUpper.Trim Then
                        If IsDBNull(_Row.Item(NomeField(campo))) Then Value = "" Else Value = _Row.Item(NomeField(campo))
                        Value = Value.Trim
                        Exit For
                    End If
                Next
                Return Value
            End Get

        End Property

        ''' <summary>
        ''' Searches by the ID column. The result is always a String: a null field gives "" for
        ''' string columns and "0" otherwise. For example, a null IDTipologia yields "0", which
        ''' IDTipologia(Integer) converts to 0. A missing ID gives "".
        ''' </summary>
        Public ReadOnly Property CategoField(ByVal IDCatego As Integer, ByVal campo As campo)
            Get
                Dim Value As String = System.DBNull.Value.ToString
                'Cerca il record
                If dsCatego.Rows.Count = 0 Then Return System.DBNull.Value.ToString

                For Each row As DataRow In dsCatego.Rows
                    If row("ID") = IDCatego Then
                        ' Controlla se il campo è una stringa
                        If row.Item(NomeField(campo)).GetType().Name = "String" Then
                            Value = row.Item(NomeField(campo)).ToString.Trim
                        ElseIf IsDBNull(row.Item(NomeField(campo))) Then
                            ' A null field has the type name "DBNull", so it fails the "String"
                            ' test above and is handled here using the column's declared type.
                            Value = If(row.Table.Columns(NomeField(campo)).DataType Is GetType(String), "", "0")
                        Else
                            Value = row.Item(NomeField(campo))
                        End If


                        Exit For
                    End If
                Next
                Return Value
            End Get
        End Property

        Public ReadOnly Property CategoIDListV(ByVal ListV As ListView) As String
            Get
                Dim value As String = System.DBNull.Value.ToString
                ' Returns the Text of the first selected item, which ListVCatego fills from the
                ' table's first column. There must be a selection, or SelectedIndices.Item(0)
                ' throws.
                value = ListV.Items.Item(ListV.SelectedIndices.Item(0)).Text
                Return value
            End Get
        End Property

        '------------------------------------------------I dati per la sottocategoria sono instanziati qui------------------------------------------------



        'Proprieta della sottocategoria insieme
        Public Structure SottocategoSingle
            Dim Sottocategoria As String
            Dim IDSottoCatego As Integer
            Dim PosizioneST As Int16
            Dim VisibileST As Boolean
            Dim Reparto As Int16
        End Structure

        'Matrice di sottocategorie
        Private _MSCat() As SottocategoSingle


        Public ReadOnly Property CountST As Int16
            Get
                ' Returns 0 before any subcategory loader has run.
                If _MSCat Is Nothing Then Return 0
                Return _MSCat.Length
            End Get
        End Property

        Public ReadOnly Property IDSottoCat(ByVal index As Int16) As Integer
            Get
                ' Index is a position within the currently loaded category, not within the whole
                ' subcategory table.
                Return _MSCat(index).IDSottoCatego
            End Get

        End Property

        Public ReadOnly Property SottoCategoria(ByVal index As Int16) As String
            Get
                Return _MSCat(index).Sottocategoria
            End Get

        End Property

        Public ReadOnly Property SottoCategoriaByID(ByVal IDSottoCategoria As Integer) As String
            Get
                ' If no ID matches, the getter ends without a Return and the property yields
                ' Nothing.
                For Idcat As Int16 = 0 To _MSCat.Length - 1
                    If _MSCat(Idcat).IDSottoCatego = IDSottoCategoria Then
                        Return _MSCat(Idcat).Sottocategoria
                    End If
                Next
            End Get

        End Property

        Public Property PosizioST(ByVal index As Int16) As Int16
            Get
                Return _MSCat(index).PosizioneST
            End Get

            Set(ByVal value As Int16)
                ' Changes only the in-memory copy. Nothing here writes back to the database.
                _MSCat(index).PosizioneST = value
            End Set
        End Property

        Public ReadOnly Property VisibileST(ByVal Index As Int16) As Boolean
            Get
                Return _MSCat(Index).VisibileST
            End Get
        End Property

        '----------------------------------Anagrafica articolo mette incasso instanziamo un oggetto categoSys per usare la property di ritorno della categoria-----------------------------------------
        '----------------------------------non ricarichiamo 
        Public Function IDCategoriaBySottoCat(ByVal IDSottoCat As Integer) As Integer
            Dim ReturnIDCatego As Integer = 0
            ' The filter is built by concatenation, so 12 becomes "ID = 12". The result is 0 when
            ' no row is found.
            Dim RowsFound() As DataRow = DsSottoCatego.Select("ID = " & IDSottoCat)
            If RowsFound.Length > 0 Then ReturnIDCatego = RowsFound(0).Item("IDCatego")
            Return ReturnIDCatego
        End Function

        ''' <summary>
        ''' Cerca tutte le sottocategorie all'interno del sistema
        ''' </summary>
        Public Sub RicaricaDatatableST()
            ' Reloads only the table. _MSCat and MSottoCategoID keep their old contents until a
            ' loader runs again.
            If Not Dbase.myDataSet.Tables("Sottocategoria") Is Nothing Then Dbase.myDataSet.Tables("Sottocategoria").Clear()
            Dim QGSub As New QueryGest("Sottocategoria")
            DsSottoCatego = QGSub.Dtable
        End Sub

        Public Function DTSottoCatego() As DataTable
            ' Hands out the cached table itself, not a copy made here.
            Return DsSottoCatego
        End Function

        'Carica sottocategorie per ID categoria
        Public Sub CaricaSottoCatego(ByVal IDCatego As Integer)

            ' Builds the array in two passes. It is sized to the whole table, filled with matches
            ' from the front, then shrunk to the match count. For example, 20 rows with 3 in the
            ' category gives 20 slots, trimmed to 3. With 0 matches, ReDim to -1 gives an empty
            ' array, so CountST is 0.
            Dim _MSCat0() As SottocategoSingle


            Dim _NSottoCatego As Int16 = 0

            ReDim _MSCat0(DsSottoCatego.Rows.Count - 1)
            ReDim MSottoCategoID(DsSottoCatego.Rows.Count - 1)

            For Each Row As DataRow In DsSottoCatego.Rows
                If Row("IDCatego") = IDCatego Then
                    'aggiornato per IDSottoCat (non più nome)
                    Dim _SingleCat As SottocategoSingle
                    _SingleCat.IDSottoCatego = Row("ID")
                    MSottoCategoID(_NSottoCatego) = _SingleCat.IDSottoCatego 'costruisce matrice con ID delle sottocategorie
                    _SingleCat.Sottocategoria = Row("Sottocategoria").ToString.Trim
                    ' A null position becomes 99 and a null visibility becomes True.
                    If Row("Posizione") IsNot System.DBNull.Value Then _SingleCat.PosizioneST = Row("Posizione") Else _SingleCat.PosizioneST = 99
                    If Row("visibile") IsNot System.DBNull.Value Then _SingleCat.VisibileST = Row("visibile") Else _SingleCat.VisibileST = True
                    _MSCat0(_NSottoCatego) = _SingleCat
                    _NSottoCatego += 1
                End If
            Next

            ReDim Preserve _MSCat0(_NSottoCatego - 1)
            ' _MSCat is replaced only after the new array is complete.
            _MSCat = _MSCat0



        End Sub

        'Ergo con modifica matrice _Mascat che contiene tutte le proprietà delle sottocategoe di una catego.
        Public Sub comboSottoCatego(ByVal Combo As ComboBox, ByVal IDCatego As Integer)



            ' --------------- Nuovo system che non cambia più nome delle sottocategorie
            Combo.Items.Clear()
            ' Combo items and MSottoCategoID are filled in the same row order, so combo index i
            ' maps to SottoCategoIDAll(i). CaricaSottoCatego then refills both arrays in that same
            ' order, so IDSottoCat(i) lines up as well.
            Dim _NSottoCatego As Int16 = 0 'normale
            ReDim MSottoCategoID(DsSottoCatego.Rows.Count - 1)
            For Each Row As DataRow In DsSottoCatego.Rows
                If Row("IDCatego") = IDCatego Then

                    Combo.Items.Add(Row("SottoCategoria").ToString.Trim)
                    MSottoCategoID(_NSottoCatego) = Row("ID")
                    _NSottoCatego += 1

                End If
            Next
            CaricaSottoCatego(IDCatego)


            If Combo.Items.Count = 0 Then Exit Sub
            Combo.SelectedIndex = 0
        End Sub

        'Carica sottocategorie su combo usando stringa nome categoria
        Public Sub comboSottoCatego(ByVal Combo As ComboBox, ByVal Categoria As String)

            'Cerca con il nome della categoria il suo codice
            Dim IDCategos As String = CategoField(Categoria, campo.ID)

            ' IDCategos is the category ID as text from the name lookup. "" means the name was not
            ' found: _MSCat is emptied and the combo stays empty, while MSottoCategoID keeps its
            ' previous contents.
            Combo.Items.Clear()
            If IDCategos = "" Then
                _MSCat = New SottocategoSingle() {}
                Exit Sub
            End If

            Dim _NSottoCatego As Int16 = 0
            ReDim MSottoCategoID(DsSottoCatego.Rows.Count - 1)
            For Each Row As DataRow In DsSottoCatego.Rows
                ' Compares an Integer column with the text ID through late-bound conversion, so
                ' "7" equals 7.
                If Row("IDCatego") = IDCategos Then

                    Combo.Items.Add(Row("SottoCategoria").ToString.Trim)

                    MSottoCategoID(_NSottoCatego) = Row("ID")

                    _NSottoCatego += 1

                End If

            Next

            ' The text ID is converted implicitly to the Integer parameter.
            CaricaSottoCatego(IDCategos)


            If Combo.Items.Count = 0 Then Exit Sub
            Combo.SelectedIndex = 0


        End Sub


        Public ReadOnly Property SottoCategoIDAll(ByVal IndiceAllSottoCatgo As Int16) As Object
            Get
                ' A negative index such as -1 returns 0. Slots past the filled part also hold 0.
                If IndiceAllSottoCatgo < 0 Then Return 0
                Return MSottoCategoID(IndiceAllSottoCatgo)
            End Get

        End Property


        Public Function SottoCategobyID(ByVal IDSottoCatego As Integer) As SottocategoSingle
            Dim SubCatego As SottocategoSingle
            ' Returns a default structure (ID 0, name Nothing) when no loaded subcategory has this
            ' ID.
            For Idsub As Int16 = 0 To _MSCat.Length - 1
                If _MSCat(Idsub).IDSottoCatego = IDSottoCatego Then Return _MSCat(Idsub)
            Next
            Return SubCatego
        End Function

        Public ReadOnly Property CategoSistema(ByVal Categoria As String) As Boolean
            Get
                Return VerificaCategoriaSistema(Categoria)
            End Get
        End Property

        Public ReadOnly Property CategoSistema(ByVal IDCatego As Integer) As Boolean
            Get
                ' A missing ID gives "" from CategoField, which is not in the fixed list, so the
                ' result is False.
                Dim NomeCatego As String = CategoField(IDCatego, campo.Categoria)
                Return VerificaCategoriaSistema(NomeCatego)
            End Get
        End Property

        ' Controllo categoria è inserita nelle categorie predefinite del programma

        Private Function VerificaCategoriaSistema(ByVal Categoria As String) As Boolean
            ' Compares against eleven fixed names, ignoring case but not spaces, so "Bar" is True
            ' and " bar" is False.
            Dim ResultOK As Boolean = False
            Dim TmpCategoria As String = Categoria.ToUpper
            If TmpCategoria = "BAR" Then
                ResultOK = True
            ElseIf TmpCategoria = "TABACCHI" Then
                ResultOK = True
            ElseIf TmpCategoria = "LOTTERIE" Then
                ResultOK = True
            ElseIf TmpCategoria = "EDICOLA" Then
                ResultOK = True
            ElseIf TmpCategoria = "LIBRERIA" Then
                ResultOK = True
            ElseIf TmpCategoria = "FERRAMENTA" Then
                ResultOK = True
            ElseIf TmpCategoria = "RISTORANTE" Then
                ResultOK = True
            ElseIf TmpCategoria = "PIZZERIA" Then
                ResultOK = True
            ElseIf TmpCategoria = "ABBIGLIAMENTO" Then
                ResultOK = True
            ElseIf TmpCategoria = "ALIMENTARI" Then
                ResultOK = True
            ElseIf TmpCategoria = "VARIE" Then
                ResultOK = True
            End If
            Return ResultOK
        End Function

    End Class

    'costruisce matrice percentuali ricarico aliquote
    Public Class Ricarico

        Private Mric() As Double
        Private _Count As Int16 = 0
        ''' <summary>
        ''' File of markup values, one per line, in the data folder.
        ''' </summary>
        Private ConstPath As String = DatiPath & "ricarico.csb"

        Sub New()
            Mric = MatRicarico()
        End Sub


        Private Function MatRicarico()

            ' Throws if the file is missing. Each line has "." replaced by "," before the implicit
            ' Double conversion, so "1.5" becomes "1,5", which parses under a comma-decimal
            ' culture.
            Dim _ric As String() = IO.File.ReadAllLines(ConstPath)

            ReDim Mric(_ric.Length - 1)
            For _valTag As Int16 = 0 To _ric.Length - 1
                Mric(_valTag) = Replace(_ric.ElementAt(_valTag), ".", ",")

            Next
            ' _Count is set only here, so Count and Item's bound reflect the list as loaded from
            ' the file.
            _Count = Mric.Length
            Return Mric

        End Function

        Public Function Count()
            Return _Count
        End Function

        Public Sub Add(ByVal valore As Double)
            ' ReDim Preserve to the old Length gives one extra slot, and the new value fills it.
            ReDim Preserve Mric(Mric.Length)
            Mric(Mric.Length - 1) = valore
        End Sub

        Public Sub remove(ByVal valore As Double)

            ' Copies every element not equal to valore, in order, into an array one shorter. For
            ' example, [10, 20, 30] with 20 removed becomes [10, 30].
            Dim ValreturnmRic(Mric.Length - 2) As Double
            Dim _cond As Int16 = 0

            For _remove As Int16 = 0 To Mric.Length - 1
                If Not Mric(_remove) = valore Then
                    ValreturnmRic(_cond) = Mric(_remove)
                    _cond += 1
                End If
            Next

            Mric = ValreturnmRic

        End Sub

        ''' <summary>
        ''' Untyped. Returns DBNull for an index past the loaded count.
        ''' </summary>
        Public Function Item(ByVal index As Int16)

            If index > _Count - 1 Then
                Return System.DBNull.Value
            End If

            Return Mric(index)

        End Function

        Public Sub save()
            ' Each Double is converted to text using the current culture, and the file is
            ' overwritten. MatRicarico's "." to "," substitution means values written with either
            ' separator read back the same.
            Dim nMric(Mric.Length - 1) As String
            For _valTag As Int16 = 0 To Mric.Length - 1
                nMric(_valTag) = Mric(_valTag)

            Next

            IO.File.WriteAllLines(ConstPath, nMric)
        End Sub


    End Class




    Public Class CLListini

        Private _Count As Int16
        Private _Listini() As Listini
        ''' <summary>
        ''' Table name used for inserts and deletes. Reads go through QueryGest("Listini").
        ''' </summary>
        Private Const ConstListini As String = "PrzVendita_Listini"

        Public Structure Listini
            Dim Listino As String
            Dim IDListino As Integer
        End Structure

        Sub New()
            caricaListini()
        End Sub

        ''' <summary>
        ''' Rebuilds the array from scratch on each call. With zero rows, ReDim to -1 gives an empty
        ''' array and the count is 0.
        ''' </summary>
        Private Sub caricaListini()
            Dim _QGListini As New QueryGest("Listini")
            Dim DsListini As DataTable = _QGListini.Dtable
            _Count = DsListini.Rows.Count
            ReDim _Listini(_Count - 1)
            Dim _indexLisD As Int16 = 0
            Dim _ListinoSingle As Listini
            For Each _RW As DataRow In DsListini.Rows
                ' Resets the structure before filling each row.
                _ListinoSingle = Nothing
                _ListinoSingle.IDListino = _RW.Item("ID")
                _ListinoSingle.Listino = _RW.Item("Listino").ToString.Trim
                _Listini(_indexLisD) = _ListinoSingle
                _indexLisD += 1
            Next
            _Count = _indexLisD
        End Sub

        Public Function count() As Int16
            Return _Count
        End Function

        ''' <summary>
        ''' The duplicate check ignores case. Stored names are trimmed but the new name is not. On a
        ''' duplicate, nothing is written.
        ''' </summary>
        Public Sub AddListino(ByVal Listino As String)

            'Verifica se è ripetuto e nel caso esci
            For Each ListVar As Listini In _Listini
                If ListVar.Listino.Trim.ToUpper = Listino.ToUpper Then Exit Sub
            Next

            ' The field value is assigned before SQLAddrecord is called, and the list is then
            ' reloaded so the new row and its ID appear.
            Dbase.SQLField("Listino") = Listino

            Dbase.SQLAddrecord(ConstListini)
            caricaListini()


        End Sub

        Public Function Item(ByVal Index As Int16) As Listini
            ' An index past the count shows a message and returns a default structure. Negative
            ' indexes are not checked here.
            If Index > _Count - 1 Then
                MsgBox("Valore di ingresso superiore al numero di indici!", MsgBoxStyle.Exclamation)
                Return Nothing
            Else
                Return _Listini(Index)
            End If
        End Function

        Public Sub remove(ByVal Index As Int16)
            If Index > _Count - 1 Then
                MsgBox("Valore di ingresso superiore al numero di indici!", MsgBoxStyle.Exclamation)
            Else
                ' Deletes by the ID stored at this position, then reloads, so the positions of
                ' later price lists shift down by one.
                Dbase.SQLDelRecord(ConstListini, "ID=" & _Listini(Index).IDListino)
                caricaListini()
            End If
        End Sub

    End Class

    Public Class Clreparti

        Private _Reparti() As reparto
        Private _Count As Int16 = 0

        Public Structure reparto
            Dim ID As Integer
            Dim Reparto As Int16
            Dim Iva As Double
            Dim Descrizione As String
        End Structure

        Sub New()
            CaricaReparti()
        End Sub

        Public ReadOnly Property Count() As Int16
            Get
                Return _Count
            End Get

        End Property

        ''' <summary>
        ''' Default property. An index past the end returns 0 instead of throwing.
        ''' </summary>
        Default Public ReadOnly Property PropID(ByVal Index As Short) As Integer
            Get
                If Index > _Count - 1 Then Return 0
                Return _Reparti(Index).ID

            End Get
        End Property

        Public ReadOnly Property PropReparto(ByVal Index As Short) As Int16
            Get
                If Index > _Count - 1 Then Return 0
                Return _Reparti(Index).Reparto

            End Get
        End Property

        Public ReadOnly Property PropIva(ByVal Index As Short) As Double
            Get
                If Index > _Count - 1 Then Return 0
                Return _Reparti(Index).Iva

            End Get
        End Property

        Public ReadOnly Property PropDescrizione(ByVal Index As Short) As String
            Get
                If Index > _Count - 1 Then Return ""
                Return _Reparti(Index).Descrizione

            End Get
        End Property

        Private Sub CaricaReparti()

            Dim DsReparto As New QueryGest("Reparti")

            ' With no rows, ReDim to -1 gives an empty array, so Count is 0.
            ReDim _Reparti(DsReparto.Dtable.Rows.Count - 1)


            Dim IndexRep As Int16 = 0
            Dim _SiReparto As reparto
            For Each _RW As DataRow In DsReparto.Dtable.Rows
                _SiReparto.ID = _RW("ID")
                _SiReparto.Reparto = _RW("Reparto")
                ' The IvaVendita and Desc_Reparto columns feed Iva and Descrizione.
                _SiReparto.Iva = _RW("IvaVendita")
                _SiReparto.Descrizione = _RW("Desc_Reparto")
                _Reparti(IndexRep) = _SiReparto
                IndexRep += 1
            Next

            ' The table is disposed after its rows are copied into the array, which is the only
            ' copy this class keeps.
            DsReparto.Dtable.Dispose()
            _Count = _Reparti.Length


        End Sub

        ''' <summary>
        ''' Looks up by department number (Reparto), not by ID. The first match wins, and 0 is
        ''' returned when none is found.
        ''' </summary>
        Public Function Iva(ByVal reparto As Int16) As Double
            For Each OneRepart As reparto In _Reparti
                If OneRepart.Reparto = reparto Then Return OneRepart.Iva
            Next
            Return 0
        End Function

        Public Function descrizione(ByVal reparto As Int16) As String
            For Each OneRepart As reparto In _Reparti
                If OneRepart.Reparto = reparto Then Return OneRepart.Descrizione
            Next
            Return ""
        End Function

        ''' <summary>
        ''' Maps an ID to its department number. With no match, the loop ends without a Return and
        ''' the function yields the Integer default of 0.
        ''' </summary>
        Public Function ReturnReparto(ByVal IDReparto As Integer) As Integer
            If _Reparti.Length = 0 Then Return 0
            For Idr As Int16 = 0 To _Reparti.Length - 1
                If _Reparti(Idr).ID = IDReparto Then Return _Reparti(Idr).Reparto
            Next
        End Function


    End Class

End Module
