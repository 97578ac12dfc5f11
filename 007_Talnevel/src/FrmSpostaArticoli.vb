''' <summary>
''' Moves the checked articles of one subcategory into another (category and subcategory chosen on
''' each side), writing IDCatego and IDSottoCatego of each article.
''' </summary>
Public Class FrmSpostaArticoli

    Private _Categorie As DataTable
    Private _SottoCategorie As DataTable
    ''' <summary>
    ''' This maps an index of ComboBox1 or ComboBox3 to a category ID; both combos are filled in the
    ''' same order.
    ''' </summary>
    Private _IDCat As New List(Of Integer)
    ''' <summary>
    ''' This holds the subcategory IDs of ComboBox2 (source), in combo order.
    ''' </summary>
    Private _IDDa As New List(Of Integer)
    ''' <summary>
    ''' This holds the subcategory IDs of ComboBox4 (destination), in combo order.
    ''' </summary>
    Private _IDA As New List(Of Integer)

    Private Sub FrmSpostaArticoli_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Categorie = Dbase.DatasetOpen("select ID, Categoria from Categorie order by Posizione, ID", "SpostaCategorie")
        ' All subcategories are read once and then filtered in memory for each category chosen.
        _SottoCategorie = Dbase.DatasetOpen("select ID, IDCatego, Sottocategoria from Sottocatego order by Posizione, ID", "SpostaSottoCategorie")
        ComboBox1.Items.Clear() : ComboBox3.Items.Clear() : _IDCat.Clear()
        For Each r As DataRow In _Categorie.Rows
            ComboBox1.Items.Add(r("Categoria").ToString.Trim)
            ComboBox3.Items.Add(r("Categoria").ToString.Trim)
            _IDCat.Add(CInt(r("ID")))
        Next
    End Sub

    ''' <summary>
    ''' This refills one subcategory combo together with its parallel ID list, so their indexes stay
    ''' aligned. With no category chosen, both are left empty.
    ''' </summary>
    Private Sub CaricaSottoCategorie(ByVal Categoria As ComboBox, ByVal Combo As ComboBox, ByVal ID As List(Of Integer))
        Combo.Items.Clear()
        ID.Clear()
        If Categoria.SelectedIndex = -1 Then Exit Sub
        For Each r As DataRow In _SottoCategorie.Select("IDCatego = " & _IDCat(Categoria.SelectedIndex))
            Combo.Items.Add(r("Sottocategoria").ToString.Trim)
            ID.Add(CInt(r("ID")))
        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        CaricaSottoCategorie(ComboBox1, ComboBox2, _IDDa)
        ' A new source category empties the article list until a subcategory is chosen.
        ListView1.Items.Clear()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        CaricaSottoCategorie(ComboBox3, ComboBox4, _IDA)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        CaricaArticoli()
    End Sub

    Private Sub CaricaArticoli()
        ListView1.Items.Clear()
        If ComboBox2.SelectedIndex = -1 Then Exit Sub
        ' The whole Articolo table is read each time and filtered in memory by the source
        ' subcategory.
        Dim dt As DataTable = Dbase.DatasetOpen("select ID, CodiceArticolo, Descrizione, IDSottoCatego from Articolo order by Descrizione", "SpostaArticoli")
        For Each r As DataRow In dt.Select("IDSottoCatego = " & _IDDa(ComboBox2.SelectedIndex))
            ' The first column is the article ID, which ButtonSposta_Click reads from itm.Text.
            ListView1.Items.Add(New ListViewItem(New String() {r("ID").ToString, r("CodiceArticolo").ToString.Trim, r("Descrizione").ToString.Trim}))
        Next
    End Sub

    Private Sub ButtonSposta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSposta.Click
        ' With no destination subcategory there is no target. ComboBox4 is only filled after a
        ' destination category is chosen.
        If ComboBox4.SelectedIndex = -1 Then
            MsgBox("Scegliere la sottocategoria di destinazione", MsgBoxStyle.Information)
            Exit Sub
        End If
        If ListView1.CheckedItems.Count = 0 Then Exit Sub
        For Each itm As ListViewItem In ListView1.CheckedItems
            ' Category and subcategory are written together, so the article's two fields agree
            ' with the destination.
            Dbase.SQLField("IDCatego") = _IDCat(ComboBox3.SelectedIndex)
            Dbase.SQLField("IDSottoCatego") = _IDA(ComboBox4.SelectedIndex)
            Dbase.SQLUpdateRecord("Articolo", "ID=" & CInt(itm.Text))
        Next
        ' Reloading the list removes the moved articles from the source subcategory's list.
        CaricaArticoli()
    End Sub
End Class
