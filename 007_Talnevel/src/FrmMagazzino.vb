''' <summary>
''' The stock of each warehouse (ClsDocumenti.Magazzini): the quantity of every article in the
''' chosen one.
''' </summary>
Public Class FrmMagazzino

    ''' <summary>
    ''' Warehouses at the same positions as ComboBox1's items; recreated after each save.
    ''' </summary>
    Private _Magazzini As ClsDocumenti.Magazzini

    Private Sub FrmMagazzino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Magazzini = New ClsDocumenti.Magazzini
        ComboBox1.Items.Clear()
        For i As Short = 0 To CShort(_Magazzini.count - 1)
            ComboBox1.Items.Add(_Magazzini(i).Descrizione)
            ' Selecting an item fires the change handler, which loads that warehouse's stock.
            If _Magazzini(i).ID = SetVendita.Default.IDMagazzino Then ComboBox1.SelectedIndex = i
        Next
        ' If the sale warehouse isn't found, the first one is shown.
        If ComboBox1.SelectedIndex = -1 And ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ListView1.Items.Clear()
        LabTotale.Text = ""
        If ComboBox1.SelectedIndex = -1 Then Exit Sub
        Dim righe() As ClsDocumenti.Magazzini.MagazzinoQuantita = _Magazzini.ReturnMagazzinoQu(_Magazzini(CShort(ComboBox1.SelectedIndex)).ID, ClsDocumenti.Magazzini.TipoRicerca.IDMagazzino)
        ' Nothing here means the warehouse holds no articles.
        If righe Is Nothing Then
            LabTotale.Text = "Nessun articolo in magazzino"
            Exit Sub
        End If
        For Each r As ClsDocumenti.Magazzini.MagazzinoQuantita In righe
            ' Columns are description, quantity, and Sì for the default entry.
            ListView1.Items.Add(New ListViewItem(New String() {r.DescMagazzino, CStr(r.Quantita), If(r.Predefinito, "Sì", "")}))
        Next
        LabTotale.Text = "Articoli: " & righe.Length
    End Sub

    ' The article card: Nuovo articolo for a new one, Scheda articolo (or a double click) for the chosen one; the
    ' article saved is in the chosen warehouse with the card's stock.
    Private Sub ApriScheda(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuovo.Click, ButtonScheda.Click, ListView1.DoubleClick
        If ComboBox1.SelectedIndex = -1 Then Exit Sub
        Dim maga As Integer = _Magazzini(CShort(ComboBox1.SelectedIndex)).ID
        ' A new article starts from an empty row marked as default.
        Dim riga As New ClsDocumenti.Magazzini.MagazzinoQuantita With {.Predefinito = True}
        ' The sender's identity tells Nuovo apart from Scheda and the double click.
        If sender IsNot ButtonNuovo Then
            If ListView1.SelectedIndices.Count = 0 Then Exit Sub
            ' Queries the stock again and picks it by list position, which relies on the same
            ' order as the rows shown.
            riga = _Magazzini.ReturnMagazzinoQu(maga, ClsDocumenti.Magazzini.TipoRicerca.IDMagazzino)(ListView1.SelectedIndices(0))
        End If
        Using f As New FrmSchedaArticolo(riga.IDArt)
            If f.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            ' The quantity comes from the card, and the row is saved under the article ID the card
            ' returns, so a new article gets its own.
            riga.Quantita = f.Articolo.Quantita
            _Magazzini.SaveMagaQu(f.Articolo.ID, maga, {riga})
        End Using
        ' Reloads the warehouses and calls the handler directly to refresh the list.
        _Magazzini = New ClsDocumenti.Magazzini
        ComboBox1_SelectedIndexChanged(ComboBox1, EventArgs.Empty)
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub
End Class
