''' <summary>
''' One document (TipoDoc, Modalita) kept in a ClsDocumenti (DocClass): its number, date, holder
''' (a customer for sales, a supplier for purchases), its lines (ListviewAddArticolo) and totals;
''' Salva writes it through ClsDocumenti.save.
''' </summary>
Public Class FrmSchedaDocumento

    Private _TipoDoc As ClsDocumenti.TypeDocumento
    Private _Modalita As ClsDocumenti.TypeDocModalita
    ''' <summary>
    ''' The document every handler reads and changes; Load creates an empty one of the chosen type
    ''' and mode when the caller set none.
    ''' </summary>
    Private _DocClass As ClsDocumenti
    ''' <summary>
    ''' Loaded in Load and listed in ComboBox1 in the same order, so a combo index is also an index
    ''' into this list (MostraDocumento and ButtonSalva_Click rely on that).
    ''' </summary>
    Private _Intestatari As ClsIntestatario

    ''' <summary>
    ''' A supplier's order (Ordine, Acquisto) takes its lines from the order sheet of a category (Scheda ordine):
    ''' the one chosen first; a saved order's is its first article's.
    ''' </summary>
    Public IDCategoriaOrdine As Integer

    ''' <summary>
    ''' TipoDoc and Modalita must be set before the form loads, because Load uses them to create the
    ''' document and to choose between customers and suppliers.
    ''' </summary>
    Public Property TipoDoc() As ClsDocumenti.TypeDocumento
        Get
            Return _TipoDoc
        End Get
        Set(ByVal value As ClsDocumenti.TypeDocumento)
            _TipoDoc = value
        End Set
    End Property

    Public Property Modalita() As ClsDocumenti.TypeDocModalita
        Get
            Return _Modalita
        End Get
        Set(ByVal value As ClsDocumenti.TypeDocModalita)
            _Modalita = value
        End Set
    End Property

    ''' <summary>
    ''' The document shown; set it once its lines have been added.
    ''' </summary>
    Public Property DocClass() As ClsDocumenti
        Get
            Return _DocClass
        End Get
        Set(ByVal value As ClsDocumenti)
            _DocClass = value
            ' Before the handle exists, Load shows the document; afterwards the new document is
            ' shown at once.
            If IsHandleCreated Then MostraDocumento()
        End Set
    End Property

    ''' <summary>
    ''' One line of the list per line of the document.
    ''' </summary>
    Public Sub ListviewAddArticolo(ByVal Art As ClsDocumenti.StructArtDocumento)
        ' A sale shows the selling VAT rate; a purchase shows the buying rate.
        Dim iva As Double = If(_Modalita = ClsDocumenti.TypeDocModalita.Vendita, Art.IvaVendita.Iva, Art.IvaAcquisto.Iva)
        ' The columns are code, description, quantity, price and amount (both with two decimals),
        ' and the rate.
        ListView1.Items.Add(New ListViewItem(New String() {Art.Codice, Art.Descrizione, CStr(Art.Quantita), Format(Art.Prezzo, "0.00"), Format(Art.Importo, "0.00"), CStr(iva)}))
    End Sub

    Private Sub FrmSchedaDocumento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If _DocClass Is Nothing Then _DocClass = New ClsDocumenti(_TipoDoc, _Modalita)
        ' Customers are listed for sales and suppliers for purchases; the choice is stored in the
        ' document's Fornitore either way.
        _Intestatari = New ClsIntestatario(If(_Modalita = ClsDocumenti.TypeDocModalita.Vendita, ClsIntestatario.EnuTipology.Clienti, ClsIntestatario.EnuTipology.Fornitori))
        _Intestatari.Load()
        _Intestatari.CaricaCombo(ComboBox1)
        ' Only a purchase order gets the category combo and the order-sheet button.
        ComboBox2.Visible = _TipoDoc = ClsDocumenti.TypeDocumento.Ordine And _Modalita = ClsDocumenti.TypeDocModalita.Acquisto
        ButtonOrdine.Visible = ComboBox2.Visible
        ' A saved order takes its category from its first line, and only when that line has an
        ' article; otherwise the value set by the caller stays.
        If _DocClass.CountArts > 0 AndAlso _DocClass.ArticoloDoc(0).Articolo IsNot Nothing Then IDCategoriaOrdine = _DocClass.ArticoloDoc(0).Articolo.IDCatego
        ' Categories are added in ListCatego order, so ButtonOrdine_Click can map a combo index
        ' back through ListCatego. If no category matches IDCategoriaOrdine, nothing is selected.
        For i As Short = 0 To CShort(Generale.ListCatego.count - 1)
            ComboBox2.Items.Add(Generale.ListCatego.CategoField(i, RoutForm.CategoSys.campo.Categoria))
            If Generale.ListCatego(i) = IDCategoriaOrdine Then ComboBox2.SelectedIndex = i
        Next
        ' This runs after _Intestatari is loaded, so the document's holder can be selected in
        ' ComboBox1.
        MostraDocumento()
    End Sub

    ''' <summary>
    ''' The order sheet of the category chosen: the tobacco one (category 1) or the various articles' one, showing
    ''' a saved order's quantities to change them (ClsOrdArticoli.CaricaArticoli, Query\Ordini_Open). The articles
    ''' ordered in the sheet confirmed become the document's lines.
    ''' </summary>
    Private Sub ButtonOrdine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOrdine.Click
        If ComboBox2.SelectedIndex = -1 Then
            MsgBox("Scegliere la categoria dell'ordine", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim IDCatego As Integer = Generale.ListCatego(CShort(ComboBox2.SelectedIndex))
        ' The variable is declared Object, so both sheet forms are used through late binding.
        ' InModifica aside, every member called below must exist on both of them.
        Dim scheda As Object
        If IDCatego = 1 Then
            scheda = New FrmSchedaOrdineTabacchi With {.InModifica = _DocClass.ID <> 0, .OrdineTmpForModifica = New ClsDocumenti.clsOrdArticoliTabacchi}
        Else
            scheda = New FrmSchedaOrdineArticoliVari With {.IDCategoria = IDCatego, .OrdineTmpForModifica = New ClsDocumenti.ClsOrdArticoli}
        End If
        ' For a saved document (ID not 0), the sheet is loaded with the stored quantities before
        ' it is shown.
        If _DocClass.ID <> 0 Then scheda.OrdineTmpForModifica.CaricaArticoli(_DocClass.ID)
        scheda.ShowDialog(Me)
        ' If the sheet is cancelled, the document and its lines are left unchanged.
        If scheda.Confermato Then
            ' Confirming replaces all the lines instead of adding to them.
            _DocClass.clear()
            ListView1.Items.Clear()
            For i As Integer = 0 To scheda.OrdArticoli.Count - 1
                Dim ordinato As Object = scheda.OrdArticoli(i)
                ' Only articles with an ordered quantity above 0 become lines. For example, a
                ' sheet of 12 articles with 3 ordered gives 3 lines.
                If ordinato.Ordine > 0 Then
                    Dim riga As New ClsDocumenti.StructArtDocumento
                    riga.Articolo = New ClsArticolo(ordinato.ID)
                    riga.Codice = ordinato.Codice
                    riga.Descrizione = ordinato.Descrizione
                    riga.Quantita = ordinato.Ordine
                    riga.Prezzo = ordinato.Prezzo
                    riga.Confezione = ordinato.Confezione
                    ' Only the buying VAT is filled, from the article's own record. This matches
                    ' the buying rate that the list shows for purchases.
                    riga.IvaAcquisto = New ClsDocumenti.StrIva With {.ID = riga.Articolo.IDIva, .Iva = riga.Articolo.IvaAcquisto}
                    _DocClass.addArticolo(riga)
                    ' The line is shown as the document stores it: the last one added.
                    ListviewAddArticolo(_DocClass.ArticoloDoc(CShort(_DocClass.CountArts - 1)))
                End If
            Next
            MostraTotali()
        End If
        ' The sheet is closed only after its confirmation and articles have been read.
        scheda.Close()
    End Sub

    Private Sub MostraDocumento()
        LabTipo.Text = _TipoDoc.ToString & If(_Modalita = ClsDocumenti.TypeDocModalita.Vendita, " di vendita", " di acquisto")
        TextBox1.Text = CStr(_DocClass.Num.Numero)
        TextBox2.Text = _DocClass.Num.Lettera
        ' An invalid or missing date shows today's date.
        If Funzioni.DataValida(_DocClass.data) Then DateTimePicker1.Value = _DocClass.data Else DateTimePicker1.Value = Date.Today
        ComboBox1.SelectedIndex = -1
        ' This is skipped while the list of holders has not been loaded yet.
        If _Intestatari IsNot Nothing Then
            For i As Short = 0 To CShort(_Intestatari.Count - 1)
                ' An ID of 0 means no holder, so nothing is selected.
                If _Intestatari.Item(i).ID = _DocClass.Fornitore.ID And _DocClass.Fornitore.ID <> 0 Then ComboBox1.SelectedIndex = i
            Next
        End If
        MostraTotali()
    End Sub

    Private Sub MostraTotali()
        ' Totals are always recomputed from the current lines.
        Dim tot As ClsDocumenti.StrTotValori = _DocClass.ReturnTotaliDoc()
        LabImponibile.Text = "Imponibile: " & Format(tot.Imponibile, "0.00")
        LabImposta.Text = "Imposta: " & Format(tot.Imposta, "0.00")
        LabTotale.Text = "Totale: " & Format(tot.Totale, "0.00")
    End Sub

    Private Sub ButtonSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalva.Click
        If ComboBox1.SelectedIndex = -1 Then
            MsgBox("Scegliere l'intestatario del documento", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not IsNumeric(TextBox1.Text) Then
            MsgBox("Il numero del documento non è valido", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The combo index is used directly on _Intestatari, which shares its order.
        _DocClass.Fornitore = _Intestatari.Item(CShort(ComboBox1.SelectedIndex))
        Dim num As ClsDocumenti.StrNumDoc
        num.Numero = CInt(TextBox1.Text)
        num.Lettera = TextBox2.Text.Trim
        _DocClass.Num = num
        ' Only the date part is kept; the time is dropped.
        _DocClass.data = DateTimePicker1.Value.Date
        ' The stored totals are recomputed just before saving, so they match the lines being
        ' written.
        Dim tot As ClsDocumenti.StrTotValori = _DocClass.ReturnTotaliDoc()
        _DocClass.Imponibile = tot.Imponibile
        _DocClass.Imposta = tot.Imposta
        _DocClass.Totale = tot.Totale
        _DocClass.save()
        ' The form closes only when the save succeeded; otherwise it stays open with its data, so
        ' the user can try again.
        If _DocClass.SaveEsito Then
            MsgBox("Documento salvato", MsgBoxStyle.Information)
            Me.Close()
        Else
            MsgBox("Il documento non è stato salvato", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub
End Class
