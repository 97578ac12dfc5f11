''' <summary>
''' The stock of each warehouse (ClsDocumenti.Magazzini): the quantity of every article in the
''' chosen one.
''' </summary>
Public Class FrmMagazzino

    Private _Magazzini As ClsDocumenti.Magazzini

    Private Sub FrmMagazzino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Magazzini = New ClsDocumenti.Magazzini
        ComboBox1.Items.Clear()
        For i As Short = 0 To CShort(_Magazzini.count - 1)
            ComboBox1.Items.Add(_Magazzini(i).Descrizione)
            If _Magazzini(i).ID = SetVendita.Default.IDMagazzino Then ComboBox1.SelectedIndex = i
        Next
        If ComboBox1.SelectedIndex = -1 And ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ListView1.Items.Clear()
        LabTotale.Text = ""
        If ComboBox1.SelectedIndex = -1 Then Exit Sub
        Dim righe() As ClsDocumenti.Magazzini.MagazzinoQuantita = _Magazzini.ReturnMagazzinoQu(_Magazzini(CShort(ComboBox1.SelectedIndex)).ID, ClsDocumenti.Magazzini.TipoRicerca.IDMagazzino)
        If righe Is Nothing Then
            LabTotale.Text = "Nessun articolo in magazzino"
            Exit Sub
        End If
        For Each r As ClsDocumenti.Magazzini.MagazzinoQuantita In righe
            ListView1.Items.Add(New ListViewItem(New String() {r.DescMagazzino, CStr(r.Quantita), If(r.Predefinito, "Sì", "")}))
        Next
        LabTotale.Text = "Articoli: " & righe.Length
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub
End Class
