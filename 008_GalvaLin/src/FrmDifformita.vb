''' <summary>
''' Shows the delivery discrepancies from Edicola_Difformita in a list view and lets the user
''' settle, delete, clear or print them. Every handler that changes the database sends SQL through
''' Dbase.EseguiComando and then calls CaricaListview, so the list matches the table after each
''' change. The handlers read values back by fixed subitem position, so they depend on the column
''' order set in CaricaListview. Printing copies the listed rows into a report table.
''' </summary>
Public Class FrmDifformita

    Private Sub FrmDifformita_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaListview()
    End Sub
    Private Sub CaricaListview()
        Dim itm As ListViewItem

        ' Empties any earlier DtDifformita table in the shared data set before the query runs
        ' again.
        If Not (Dbase.myDataSet.Tables("DtDifformita") Is Nothing) Then
            Dbase.myDataSet.Tables("DtDifformita").Clear()
        End If

        Dim queryDati As New QueryGest("Edicola_Difformita", "DtDifformita")
        ' Nine slots, one per subitem; slots 7 and 8 carry the record and article IDs that the
        ' handlers read back.
        Dim ItmX(8) As String

        ListView1.Items.Clear()
        For Each dw As DataRow In queryDati.Dtable.Rows
            ItmX(0) = dw("Descrizione").ToString().Trim()
            ItmX(1) = dw("Uscita").ToString().Trim()
            ItmX(2) = dw("NumBolla")
            ItmX(3) = dw("DataBolla")
            ItmX(4) = dw("QB")
            ItmX(5) = dw("QC")
            ItmX(6) = dw("QM")
            ItmX(7) = dw("IDEdicArtBol")
            ItmX(8) = dw("IDArt")
            itm = New ListViewItem(ItmX)
            ListView1.Items.Add(itm)

        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.ListView1.Items.Count() = 0 Then Return

        If Me.ListView1.SelectedIndices.Count = 0 Then Return

        Dim index As Int16
        Dim i As Int16
        Dim j, Qm, Qc, IDArtBol, IDArt As Integer
        ' Only the first selected row is handled, even if several are selected.
        index = Me.ListView1.SelectedIndices(0)
        IDArtBol = ListView1.Items(index).SubItems(7).Text
        IDArt = ListView1.Items(index).SubItems(8).Text
        Qm = ListView1.Items(index).SubItems(6).Text
        Qc = ListView1.Items(index).SubItems(5).Text
        j = ListView1.Items(index).SubItems(4).Text
        ' The gap is QB minus QC. For example, QB 10 and QC 12 give i = -2, so QB rises by 2; QB
        ' 10 and QC 7 give i = 3, so QM rises by 3.
        i = j - Qc
        If i < 0 Then
            'vi è un eccesso di consegna
            j = j + Math.Abs(i)
            Dbase.EseguiComando("update Edicola_Artbol set QB = QB + " & Math.Abs(i) & " where ID = " & IDArtBol)
            ' Both branches remove the settled discrepancy so it drops out of the reloaded list.
            Dbase.EseguiComando("delete from Edicola_Difformita where  IDEdicArtBol = " & IDArtBol)
        Else
            'vi è una consegna incompleta
            Qm = Qm + i
            Dbase.EseguiComando("update Edicola_Artbol set QM = QM + " & i & " where ID = " & IDArtBol)
            Dbase.EseguiComando("delete from Edicola_Difformita where  IDEdicArtBol = " & IDArtBol)
            ' Only in this branch is the article's Qu_Ordinario quantity reset, to the sum of QM
            ' over all its Edicola_ArtBol rows.
            Dbase.EseguiComando("UPDATE dbo.Qu_Ordinario SET  Quantita = (SELECT SUM(QM) AS QuArts FROM  dbo.Edicola_ArtBol GROUP BY IDArt HAVING (IDArt = " & IDArt & ")) WHERE (IDArt = " & IDArt & ")")
        End If
        CaricaListview()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Only after a Yes is every row in the table deleted, with no quantity changes.
        If MsgBox("Sei Sicuro di eliminare tutte le difformità presenti nell'elenco?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
            Dbase.EseguiComando("delete  from Edicola_Difformita")
            CaricaListview()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Me.ListView1.Items.Count() = 0 Then Return

        If Me.ListView1.SelectedIndices.Count = 0 Then Return

        Dim index As Int16
        Dim ID As Integer
        index = Me.ListView1.SelectedIndices(0)
        ID = ListView1.Items(index).SubItems(7).Text
        ' Deletes only the discrepancy record for the selected row's subitem 7; quantities stay as
        ' they are.
        Dbase.EseguiComando("delete  from Edicola_Difformita where IDEdicArtBol = " & ID)
        CaricaListview()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim row As DataRow

        If Me.ListView1.Items.Count() = 0 Then
            MsgBox("Nessun Dato da Stampare", MsgBoxStyle.Information)
            Return
        End If

        Dim dtStampa As DataTable = New DSEdicola.DTDifformitaDataTable
        Dim index As Int16


        ' Report columns take a different order: description, issue, QB, QC, then document number
        ' and date.
        For index = 0 To Me.ListView1.Items.Count() - 1
            row = dtStampa.NewRow

            row(0) = Me.ListView1.Items(index).SubItems(0).Text
            row(1) = Me.ListView1.Items(index).SubItems(1).Text
            row(2) = Me.ListView1.Items(index).SubItems(4).Text
            row(3) = Me.ListView1.Items(index).SubItems(5).Text
            row(4) = Me.ListView1.Items(index).SubItems(2).Text
            row(5) = Me.ListView1.Items(index).SubItems(3).Text

            dtStampa.Rows.Add(row)

        Next
        Dim oRep As New RPTDifformita()
        oRep.SetDataSource(dtStampa)
        ' The viewer is set on the shared FormReport instance, which is then shown.
        FormReport.CrystalReportViewer1.ReportSource = oRep
        FormReport.Show()

    End Sub

End Class
