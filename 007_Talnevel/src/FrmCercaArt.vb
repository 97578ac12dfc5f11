''' <summary>
''' Lets the user pick an article, or choose the Edicola or Libreria option instead. On load it
''' fills a category combo with only the allowed category types, and keeps their IDs in a parallel
''' array at the same index. Pressing Enter in the text box, or the search button, queries the
''' chosen category under the current price list and lists the matches. Confirming a selected row
''' stores its article ID and barcode in the public properties. The dialog then closes with OK. The
''' two optional buttons also close with OK, but set the Edicola or Libreria flag instead of an
''' article.
''' </summary>
Public Class FrmCercaArt
    ''' <summary>
    ''' Category IDs aligned with ComboCatego.Items: the ID for combo entry n sits at index n, and
    ''' the search reads it through SelectedIndex.
    ''' </summary>
    Dim _categoSearchArt() As Integer
    ''' <summary>
    ''' Category to preselect when the combo is filled; 0 means select the first entry.
    ''' </summary>
    Dim _IDCategoria As Integer = 0
    ''' <summary>
    ''' Set to True only by Button1; with DialogResult OK it marks the Edicola choice rather than an
    ''' article pick.
    ''' </summary>
    Private _Edicola As Boolean = False
    Private _IDArticolo As Integer = 0
    Private _codbar As String
    Private _Libreria As Boolean

    Public Property IDArticolo() As Integer
        Get
            Return _IDArticolo
        End Get
        Set(ByVal Value As Integer)
            _IDArticolo = Value
        End Set
    End Property
    Public Property Edicola() As Boolean
        Get
            Return _Edicola
        End Get
        Set(ByVal Value As Boolean)
            _Edicola = Value
        End Set
    End Property
    Public Property Libreria() As Boolean
        Get
            Return _Libreria
        End Get
        Set(ByVal Value As Boolean)
            _Libreria = Value
        End Set
    End Property
    Public Property codbar() As String
        Get
            Return _codbar
        End Get
        Set(ByVal Value As String)
            _codbar = Value
        End Set
    End Property
    ''' <summary>
    ''' Each shortcut button is shown only when its matching setting is on; categories are loaded
    ''' afterwards.
    ''' </summary>
    Private Sub FrmCercaArt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If SetConfig.Default.Edicola = True Then
            Button1.Visible = True
        Else
            Button1.Visible = False
        End If

        If SetConfig.Default.Libreria = True Then
            Button3.Visible = True
        Else
            Button3.Visible = False
        End If
        CaricacategoSearchArt()
    End Sub
    ''' <summary>
    ''' Sizes the ID array for every category, fills it only for allowed types, then trims it to the
    ''' count kept. Example: 10 categories with 4 allowed leaves a 4-slot array, indexes 0 to 3,
    ''' matching combo items 0 to 3.
    ''' </summary>
    Sub CaricacategoSearchArt()
        Dim nx As Short = 0
        Dim ok As Boolean = False
        ComboCatego.Items.Clear()
        ReDim _categoSearchArt(ListCatego.count - 1)

        For xx As Short = 0 To ListCatego.count - 1
            ' Cases with no assignment leave ok False, so ChiusaVedo, Eventi, Omaggi, Ricariche,
            ' ClienteFido, Ricevitoria and any unlisted type stay out of the combo.
            ok = False
            Select Case ListCatego.Tipologia(ListCatego(xx))
                Case ClsArticolo.CatTipology.Ordinario
                    ok = True
                Case ClsArticolo.CatTipology.ChiusaVedo
                Case ClsArticolo.CatTipology.Ecologia
                    ok = True
                Case ClsArticolo.CatTipology.Corriere
                    ok = True
                Case ClsArticolo.CatTipology.Eventi
                Case ClsArticolo.CatTipology.LineaCredito
                    ok = True
                Case ClsArticolo.CatTipology.Omaggi
                Case ClsArticolo.CatTipology.vetrina
                    ok = True
                Case ClsArticolo.CatTipology.StockAgenzia
                    ok = True
                Case ClsArticolo.CatTipology.Fattura
                    ok = True
                Case ClsArticolo.CatTipology.Ricariche
                Case ClsArticolo.CatTipology.ClienteFido

                Case ClsArticolo.CatTipology.Talnevel
                    ok = True
                Case ClsArticolo.CatTipology.Ricevitoria
            End Select
            If ok = True Then
                ComboCatego.Items.Add(ListCatego.CategoField(xx, CategoSys.campo.Categoria))
                _categoSearchArt(nx) = ListCatego.CategoField(xx, CategoSys.campo.ID)
                nx = nx + 1
            End If
        Next

        ' Trimmed only when at least one category was kept; otherwise the array keeps its original
        ' length.
        If nx > 0 Then
            ReDim Preserve _categoSearchArt(nx - 1)
        End If
        If _IDCategoria = 0 Then
            If ComboCatego.Items.Count > 0 Then
                ComboCatego.SelectedIndex = 0
            End If
        Else
            ' The index of the preset ID in the aligned array is also its combo index; if the ID
            ' is absent, the first entry is chosen.
            For yy As Short = 0 To _categoSearchArt.Length - 1
                If _categoSearchArt(yy) = _IDCategoria Then
                    ComboCatego.SelectedIndex = yy
                    Exit For
                End If
            Next
            If ComboCatego.SelectedIndex = -1 Then ComboCatego.SelectedIndex = 0
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        _Edicola = True
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        _Libreria = True
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim IDlistino As Integer = Stato.IDListino
        ' Only Enter, character 13, runs the search; other keys reach the text box unchanged.
        If e.KeyChar = ChrW(13) Then
            ' Single quotes are doubled so the typed text can sit inside SQL string literals.
            Dim testo As String = TextBox1.Text.Replace("'", "''")
            ' The inner join on Qu_Ordinario keeps only articles that have a quantity row, and the
            ' WHERE clause also requires the current price list and CodBar.Conf = 0.
            Dim condizione As String = "SELECT Articolo.ID, Articolo.CodiceArticolo, Articolo.Descrizione, PrzVendita.PrzVendita, CodBar.CodBar, Qu_Ordinario.Quantita " & _
            " FROM Articolo INNER JOIN Qu_Ordinario ON Articolo.ID = Qu_Ordinario.IDArt " & _
            "LEFT OUTER JOIN PrzVendita ON Articolo.ID = PrzVendita.IDArt LEFT OUTER JOIN CodBar ON Articolo.ID = CodBar.IDArt " & _
            "WHERE     (Articolo.IDCatego = " & _categoSearchArt(ComboCatego.SelectedIndex) & ") AND (PrzVendita.IDListino = " & IDlistino & ") AND " & _
            "(CodBar.Conf = 0) AND "
            ' Text such as abc matches descriptions containing it or an exact article code; text
            ' such as 12345 matches an exact barcode or article code.
            If Not IsNumeric(TextBox1.Text) Then
                condizione &= "((Articolo.Descrizione LIKE '%" & testo & "%') or Articolo.CodiceArticolo = '" & testo & "')"
            Else
                condizione &= "((CodBar.CodBar = '" & testo & "') or Articolo.CodiceArticolo = '" & testo & "')"
            End If
            Dim TblDb As DataTable = Dbase.DatasetOpen(condizione, "SelArtCerca")
            Dim ecellitem(5) As String
            Dim lvi As ListViewItem
            ListView1.Items.Clear()

            For Each tRow As DataRow In TblDb.Rows
                ' Column order must match the SubItems indexes read by Button2_Click: 0 is the ID
                ' and 5 is the barcode.
                ecellitem(0) = tRow.Item("ID")
                ecellitem(1) = tRow.Item("CodiceArticolo").ToString.Trim
                ecellitem(2) = tRow.Item("Descrizione").ToString.Trim
                ecellitem(3) = tRow.Item("PrzVendita")
                ecellitem(4) = tRow.Item("Quantita")
                ecellitem(5) = tRow.Item("CodBar").ToString.Trim
                lvi = New ListViewItem(ecellitem)
                ListView1.Items.Add(lvi)
            Next
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim ok As Integer = 0
        ' Uses the first selected row; subitem 0 is converted to the integer ID and subitem 5
        ' gives the barcode.
        If ListView1.Items.Count = 0 Then Exit Sub
        If ListView1.SelectedIndices.Count = 0 Then
            MsgBox("Selezionare una voce dall'elenco ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        _IDArticolo = ListView1.Items.Item(ListView1.SelectedIndices(0)).SubItems(0).Text
        _codbar = ListView1.Items.Item(ListView1.SelectedIndices(0)).SubItems(5).Text
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        ' Runs the same search as pressing Enter by passing a built Enter keypress to the handler.
        Dim e1 As System.Windows.Forms.KeyPressEventArgs = New System.Windows.Forms.KeyPressEventArgs(ChrW(13))
        TextBox1_KeyPress(TextBox1, e1)
    End Sub
End Class
