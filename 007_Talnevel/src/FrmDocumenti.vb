''' <summary>
''' The documents of one kind (sale or purchase, and type) through ClsDocumenti.CaricaDocs: Nuovo
''' and Apri show one in FrmSchedaDocumento, Elimina deletes it.
''' </summary>
Public Class FrmDocumenti

    ''' <summary>
    ''' Rebuilt on every reload and also used by Elimina to delete.
    ''' </summary>
    Private _Documenti As ClsDocumenti

    Private Sub FrmDocumenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboBox1.Items.Clear()
        ' Order matters: Modalita treats index 1 as Acquisto and anything else as Vendita.
        ComboBox1.Items.AddRange(New Object() {"Vendita", "Acquisto"})
        ComboBox2.Items.Clear()
        ' The names are added in declaration order, and TipoDoc casts the index back to the enum,
        ' so positions must match the enum's values.
        For Each nome As String In [Enum].GetNames(GetType(ClsDocumenti.TypeDocumento))
            ComboBox2.Items.Add(nome)
        Next
        ' This fires the change handler, but ComboBox1 is still -1, so nothing loads until the
        ' next line selects the mode.
        ComboBox2.SelectedIndex = ClsDocumenti.TypeDocumento.Fattura
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Function Modalita() As ClsDocumenti.TypeDocModalita
        Return If(ComboBox1.SelectedIndex = 1, ClsDocumenti.TypeDocModalita.Acquisto, ClsDocumenti.TypeDocModalita.Vendita)
    End Function

    Private Function TipoDoc() As ClsDocumenti.TypeDocumento
        ' With nothing selected, the index -1 is raised to 0, the first type.
        Return CType(Math.Max(0, ComboBox2.SelectedIndex), ClsDocumenti.TypeDocumento)
    End Function

    Private Sub Combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged
        If ComboBox1.SelectedIndex = -1 Or ComboBox2.SelectedIndex = -1 Then Exit Sub
        CaricaDocumenti()
    End Sub

    Private Sub CaricaDocumenti()
        ListView1.Items.Clear()
        _Documenti = New ClsDocumenti(TipoDoc(), Modalita())
        _Documenti.CaricaDocs()
        ' With no documents the loop runs from 0 to -1 and adds nothing.
        For i As Short = 0 To CShort(_Documenti.CountDocs - 1)
            With _Documenti.ItemDoc(i)
                ' The number shows its letter after a slash when there is one, for example 12/A;
                ' Tag keeps the document ID for Apri and Elimina.
                Dim itm As New ListViewItem(New String() {.Num.Numero & If(.Num.Lettera = "", "", "/" & .Num.Lettera), .data.ToShortDateString, .fornitore.RagioneSociale, _
                                                          Format(.Imponibile, "0.00"), Format(.Imposta, "0.00"), Format(.Totale, "0.00")})
                itm.Tag = .ID
                ListView1.Items.Add(itm)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Doc is Nothing for a new document. The articles are put into the form's list before the
    ''' document is handed over, and the list reloads after the dialog closes, whatever its result.
    ''' </summary>
    Private Sub Apri(ByVal Doc As ClsDocumenti)
        Dim frm As New FrmSchedaDocumento
        frm.TipoDoc = TipoDoc()
        frm.Modalita = Modalita()
        If Doc IsNot Nothing AndAlso Doc.ArticoliDocs IsNot Nothing Then
            For Each art As ClsDocumenti.StructArtDocumento In Doc.ArticoliDocs
                frm.ListviewAddArticolo(art)
            Next
        End If
        frm.DocClass = Doc
        frm.ShowDialog(Me)
        CaricaDocumenti()
    End Sub

    Private Sub ButtonNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuovo.Click
        Apri(Nothing)
    End Sub

    Private Sub ButtonApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApri.Click, ListView1.DoubleClick
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        ' The document is built from the selected row's ID and the current mode.
        Apri(New ClsDocumenti(CInt(ListView1.SelectedItems(0).Tag), Modalita()))
    End Sub

    Private Sub ButtonElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina.Click
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("Eliminare il documento " & ListView1.SelectedItems(0).Text & "?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' Deletes through the object that loaded the list, then reloads it.
        _Documenti.DeleteDoc(CInt(ListView1.SelectedItems(0).Tag))
        CaricaDocumenti()
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub
End Class
