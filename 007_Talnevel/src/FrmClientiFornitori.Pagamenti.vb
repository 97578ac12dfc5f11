' Payment handling for the client/supplier form. The add buttons open FrmNewValue on a
' payment-mode or payment-term table file and then reload only that section through
' CaricaSchedaPagamenti. ListView1 lists the Pagamenti entries, and ListView3 pops up beside a
' checked row to show its installments. Check marks are stored in Pagamenti until Button2_Click
' marks the selected items paid, saves them and reloads the list with OpenPagamentiDocumenti.
' StampaElenco uses TipoIntestatario to pick the clients or suppliers table and sends its rows to
' a Crystal report.
Imports Talnevel.ClsDocumenti

Partial Public Class FrmClientiFornitori
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ListView3 As System.Windows.Forms.ListView

    ''' <summary>
    ''' Chooses whether StampaElenco reads the "Clienti" or the "Fornitori" table and which
    ''' TypeDocModalita it sets.
    ''' </summary>
    Dim TipoIntestatario As EnumIntestatario
    Enum EnumIntestatario
        Fornitore = 0
        Cliente = 1
    End Enum
#Region "Funzioni x Tempo e Modalità di Pagamento"
    Private Sub Button26_EliminaTempo_Click(sender As Object, e As EventArgs) Handles Button26.Click
        With CheckedListBox2
            If .Items.Count = 0 Then Exit Sub
            Dim index As Int16 = .SelectedIndex
            If index = -1 Then Exit Sub
            ' Entries whose ID is 2 or 4 cannot be deleted, so a message is shown and nothing
            ' changes.
            If _IDTempoPagamento(index) = 2 Or _IDTempoPagamento(index) = 4 Then
                MsgBox(Generale.msg.Testo(4), MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The row is kept, not removed: field 2 of that entry's row is set to 0, then the
            ' table is saved and only the Tempo checklist is reloaded.
            _TempoPagamento.Riga(_IDTempoPagamento(index), 2) = 0
            _TempoPagamento.save()
            CaricaSchedaPagamenti(PagamentiCaricaSezioneChecklist.Tempo)
        End With
    End Sub

    Private Sub Button24_AddModalita_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Dim FrmVal As New FrmNewValue
        With FrmVal
            .Text = "Scheda Modalità Pagamenti"
            .FileTabella = AppPath & "\documenti\TipoPagamento.csb"
            .Icon = Me.Icon
            ' The section is reloaded after the modal dialog closes, whether or not a value was
            ' added.
            .ShowDialog()
        End With
        CaricaSchedaPagamenti(PagamentiCaricaSezioneChecklist.modalita)
    End Sub
    Private Sub Button25AddTempo_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Dim FrmVal As New FrmNewValue
        With FrmVal
            .Text = "Scheda Tempo Pagamenti"
            .FileTabella = AppPath & "\documenti\TempoPagamento.csb"
            .Icon = Me.Icon
            .ShowDialog()
        End With
        CaricaSchedaPagamenti(PagamentiCaricaSezioneChecklist.Tempo)
    End Sub
#End Region
    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        ' The sender is late-bound, so this reads the Checked property of whichever radio button
        ' raised the event.
        If sender.checked = True Then
            ComboBox1.Enabled = True
        Else
            ComboBox1.Enabled = False
        End If
        ' the new carrier's card (PictureBox5) beside the carriers it adds to
        PictureBox5.Enabled = ComboBox1.Enabled

    End Sub
    ''' <summary>
    ''' Tells CaricaSchedaPagamenti which checklist section to rebuild, so a change to one table
    ''' does not reload the others.
    ''' </summary>
    Enum PagamentiCaricaSezioneChecklist
        Tutti = 0
        Cadenza = 1
        modalita = 2
        Tempo = 3
    End Enum
    Private _Modalita As TypeDocModalita
    Private _TempoPagamento As FileText
    Enum TipoSalva
        Aggiungi = 0
        Update = 1
    End Enum
    Dim Pagamenti As ClsPrimaNota.ClsPagamenti
    ''' <summary>
    ''' The ListView1 row whose installments are currently shown in ListView3, so that
    ''' ListView3_ItemChecked can map its rows back to the right payment.
    ''' </summary>
    Private _indexListV1 As Int16
    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        Dim item As Int16 = e.Item.Index
        With Pagamenti(item)
            ' A payment already marked paid cannot be unchecked, so the check is forced back on.
            If .pagato Then
                ListView1.Items(item).Checked = True
                'imposto il lock
                Exit Sub
            End If
            _indexListV1 = item

            With Pagamenti(item)
                ' Payments split into several installments get the pop-up list, so each
                ' installment can be ticked on its own. For example, three installments give three
                ' rows in ListView3.
                If .ElencoAcconti.Length > 1 Then
                    If ListView1.Items(item).Checked Then
                        Dim pnt As New System.Drawing.Point
                        ' Places ListView3 just right of ListView1's first column, level with the
                        ' clicked row.
                        pnt.X = ListView1.Location.X + ListView1.Columns.Item(0).Width
                        pnt.Y = ListView1.Location.Y + ListView1.Items(item).Position.Y
                        ListView3.Location = pnt

                        Dim DataRowItems(3) As String

                        'Se sono pagamenti dilazionati apro il listview 3
                        ListView3.Items.Clear()
                        Dim ListItem As ListViewItem
                        For Cont As Int16 = 0 To Pagamenti(item).ElencoAcconti.Length - 1
                            With Pagamenti(item).ElencoAcconti(Cont)
                                ' The first column is left blank because it only carries the row's
                                ' check box.
                                DataRowItems(0) = ""
                                DataRowItems(1) = .Data
                                DataRowItems(2) = Format(.Importo, CifreDec)
                                DataRowItems(3) = .Scadenza

                                ListItem = New ListViewItem(DataRowItems)
                                ' Installments already paid appear checked and greyed out.
                                If .Pagato Then
                                    ListItem.Checked = True
                                    ListItem.ForeColor = Color.DarkGray
                                End If
                                ' Restores any pending selection made earlier for this
                                ' installment, so reopening the list keeps the ticks.
                                If Pagamenti.ItemDilazionatiChecked(_indexListV1, Cont) Then ListItem.Checked = True
                                ListView3.Items.Add(ListItem)
                                ListView3.Visible = True
                            End With
                        Next
                    Else
                        ListView3.Visible = False
                    End If
                End If
                ' A single-installment payment needs no pop-up: its check state and the date from
                ' DateTimePicker1 are stored directly on the payment.
                If Pagamenti(item).ElencoAcconti.Length = 1 Then
                    If .pagato = False Then
                        Pagamenti.ItemChecked(item) = ListView1.Items(item).Checked
                        'A seconda della Data 
                        Pagamenti.DataPagamento(item) = DateTimePicker1.Value
                    Else
                        ListView1.Items(item).Checked = True
                    End If
                End If
            End With
        End With
    End Sub
    Private Sub ListView3_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        Dim item As Int16 = e.Item.Index
        ' A paid installment cannot be unticked. Otherwise the tick is stored, and the
        ' installment's date is set to DateTimePicker1's value.
        If Pagamenti(_indexListV1).ElencoAcconti(item).Pagato Then
            ListView3.Items(item).Checked = True
            Exit Sub
        End If
        Pagamenti.ItemDilazionatiChecked(_indexListV1, item) = e.Item.Checked
        Pagamenti(_indexListV1).ElencoAcconti(item).Data = DateTimePicker1.Value
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Dim ElimAllChecked As Boolean
        ' Only payments checked in Pagamenti are processed. Nothing is written until SavePagamenti
        ' runs after the loop.
        For Cont As Int16 = 0 To Pagamenti.Count - 1
            If Pagamenti.ItemChecked(Cont) Then
                'Se sono pagamenti dilazionati li segno come pagati
                If Pagamenti(Cont).ElencoAcconti.Length > 1 Then
                    ElimAllChecked = True
                    For ContSS As Int16 = 0 To Pagamenti(Cont).ElencoAcconti.Length - 1
                        If Pagamenti.ItemDilazionatiChecked(Cont, ContSS) Then
                            Pagamenti(Cont).ElencoAcconti(ContSS).Data = DateTimePicker1.Value
                            ' The due date is overwritten only when the second picker differs from
                            ' the payment date.
                            If DateTimePicker2.Value <> DateTimePicker1.Value Then Pagamenti(Cont).ElencoAcconti(ContSS).Scadenza = DateTimePicker2.Value
                            Pagamenti(Cont).ElencoAcconti(ContSS).Pagato = True
                        Else
                            'Se c'è almeno un pagamento non verificato
                            ElimAllChecked = False
                        End If
                    Next
                    ' The payment gets its own payment date only when every installment was
                    ' ticked. For example, with 3 installments and 2 ticked, those 2 are marked
                    ' paid but the payment stays open.
                    If ElimAllChecked Then
                        Pagamenti.DataPagamento(Cont) = DateTimePicker1.Value
                    End If
                Else
                    Pagamenti.DataPagamento(Cont) = DateTimePicker1.Value
                End If
            End If
        Next
        Pagamenti.SavePagamenti()
        ' Reloads the payment list so that newly paid items appear with their locked state.
        OpenPagamentiDocumenti()
    End Sub
    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        DataGridView1.Refresh()
    End Sub
    Private Sub StampaElenco()
        Select Case TipoIntestatario
            Case EnumIntestatario.Cliente
                _Tabella = "Clienti"
                _Modalita = TypeDocModalita.Vendita
            Case EnumIntestatario.Fornitore
                _Tabella = "Fornitori"
                _Modalita = TypeDocModalita.Acquisto
        End Select
        Dim RsIntest As DataTable
        ' Parameter 0 of the "Intestatario" query receives the table name chosen above.
        Dim Q As New QueryGest("Intestatario")
        Q(0).Valore = _Tabella
        RsIntest = Q.Dtable
        Dim DTAgenti As New DSAgenti.DTAgenteDataTable
        Dim NewRowA As DataRow
        For Each rowT As DataRow In RsIntest.Rows
            ' Columns are copied by position into DTAgenti, so their order must match that table's
            ' column layout.
            NewRowA = DTAgenti.NewRow
            NewRowA(0) = rowT("RagioneSoc")
            NewRowA(1) = rowT("COMUPROV")
            NewRowA(2) = rowT("COMUCAP")
            NewRowA(3) = rowT("DESCRIZIONE")
            NewRowA(4) = rowT("p_iva")
            NewRowA(5) = rowT("CodFisc")
            DTAgenti.Rows.Add(NewRowA)
        Next
        '***Stampo
        Dim rpt As New RptFornitori
        ' The table name is wrapped in double quotes so that the formula field receives it as a
        ' string literal.
        rpt.DataDefinition.FormulaFields("UnboundString2").Text = """" & _Tabella & """"
        rpt.SetDataSource(DTAgenti)
        FormReport.CrystalReportViewer1.ReportSource = rpt
        FormReport.Show()
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub


End Class
