''' <summary>
''' The kinds of expense that documents carry (table Spese, through ClsSpeseDocumento): the check
''' of each row is its Attivo; Aggiungi adds a kind, Elimina deletes the chosen one, Salva writes
''' them all.
''' </summary>
Public Class FrmSpese

    ''' <summary>
    ''' The caller sets this before Load; it is passed to ClsSpeseDocumento.
    ''' </summary>
    Public _modalita As ClsDocumenti.TypeDocModalita
    Private _Spese As ClsDocumenti.ClsSpeseDocumento
    Private _Iva As Iva
    ''' <summary>
    ''' This is true while CaricaTipi fills the list, so the ItemChecked events raised by setting
    ''' Checked are not written back.
    ''' </summary>
    Private _Caricamento As Boolean

    Private Sub FrmSpese_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Iva = New Iva
        _Iva.CaricaCombo(ComboBox1)
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
        _Spese = New ClsDocumenti.ClsSpeseDocumento(_modalita, True)
        CaricaTipi()
    End Sub

    Private Sub CaricaTipi()
        _Caricamento = True
        ListView1.Items.Clear()
        For i As Integer = 0 To _Spese.TipoSpesaCount - 1
            With _Spese.TipoSpesaItem(i)
                ' The columns are description, invoice description, the VAT rate looked up by
                ' IDIva, and two "Sì" flags.
                Dim itm As New ListViewItem(New String() {.Descrizione, .DescrizioneInFattura, CStr(_Iva.Iva(.IDIva)), If(.esenteIva, "Sì", ""), If(.VisualizzaInTabella, "Sì", "")})
                itm.Checked = .Attivo
                ListView1.Items.Add(itm)
            End With
        Next
        _Caricamento = False
    End Sub

    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        If _Caricamento Then Exit Sub
        ' The entry is read, changed and assigned back by index. The change stays in memory until
        ' a save.
        Dim t As ClsDocumenti.ClsSpeseDocumento.StrTipoSpesa = _Spese.TipoSpesaItem(e.Item.Index)
        t.Attivo = e.Item.Checked
        _Spese.TipoSpesaItem(e.Item.Index) = t
    End Sub

    Private Sub ButtonAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAggiungi.Click
        If TextBox1.Text.Trim = "" Then Exit Sub
        Dim t As New ClsDocumenti.ClsSpeseDocumento.StrTipoSpesa
        ' An ID of 0 marks a row that has not been stored yet.
        t.ID = 0
        t.Descrizione = TextBox1.Text.Trim
        ' When left blank, the invoice text defaults to the description.
        t.DescrizioneInFattura = If(TextBox2.Text.Trim = "", t.Descrizione, TextBox2.Text.Trim)
        t.esenteIva = CheckBox1.Checked
        If ComboBox1.SelectedIndex > -1 Then
            t.IDIva = _Iva.Item(ComboBox1.SelectedIndex).ID
            t.Iva = _Iva.Item(ComboBox1.SelectedIndex).Iva
        End If
        t.VisualizzaInTabella = CheckBox2.Checked
        t.Attivo = True
        _Spese.TipoSpesaAdd(t)
        ' This saves at once, including any pending check changes, and then rebuilds the list.
        _Spese.SaveTipoSpesa()
        TextBox1.Text = "" : TextBox2.Text = ""
        CaricaTipi()
    End Sub

    Private Sub ButtonElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina.Click
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        ' List indexes match the entries because CaricaTipi builds the list in entry order.
        Dim t As ClsDocumenti.ClsSpeseDocumento.StrTipoSpesa = _Spese.TipoSpesaItem(ListView1.SelectedIndices(0))
        If MsgBox("Eliminare la voce " & t.Descrizione & "?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' Only an entry with a stored ID is removed.
        If t.ID <> 0 Then _Spese.TipoRemove(t.ID)
        CaricaTipi()
    End Sub

    Private Sub ButtonSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalva.Click
        _Spese.SaveTipoSpesa()
        CaricaTipi()
    End Sub
End Class
