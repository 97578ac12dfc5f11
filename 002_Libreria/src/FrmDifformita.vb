''' <summary>
''' Shows the records of Edicola_Difformita in a ListView and lets the user reconcile one, discard
''' one or discard all. Loading and every action that changes the table end with CaricaListview,
''' which rebuilds the list from a fresh query. The button handlers read IDs and quantities back
''' from the selected item's sub-item text by column position, so the column order set in
''' CaricaListview must match the indices they read.
''' </summary>
Public Class FrmDifformita

    Private Sub FrmDifformita_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaListview()
    End Sub


    'CARICA LISTVIEW
    Private Sub CaricaListview()
        Dim Counter2 As IEnumerator
        Dim myItem As ListViewItem
        ' Nine slots, indices 0 to 8, one per column; the button handlers depend on this order.
        Dim Rows(8) As String
        Dim ArrRec As DataRow

        ' Empties any cached DtDifformita table in the shared data set before the query object is
        ' built for it.
        If Not Dbase.myDataSet.Tables("DtDifformita") Is Nothing Then Dbase.myDataSet.Tables("DtDifformita").Clear()
        Dim MyQueryView As New QueryGest("Edicola_Difformita", "DtDifformita")

        ListView1.Items.Clear()

        Try
            Counter2 = MyQueryView.Dtable.Rows.GetEnumerator
            While Counter2.MoveNext

                ArrRec = CType(Counter2.Current, DataRow)

                Rows(0) = ArrRec.Item("Descrizione").ToString.Trim '0
                Rows(1) = ArrRec.Item("Uscita").ToString.Trim '1
                Rows(2) = ArrRec.Item("NumBolla") '2
                Rows(3) = ArrRec.Item("DataBolla") '3
                Rows(4) = ArrRec.Item("QB") '4
                Rows(5) = ArrRec.Item("QC") '5
                Rows(6) = ArrRec.Item("QM") '6
                Rows(7) = ArrRec.Item("IDEdicArtBol") '7
                Rows(8) = ArrRec.Item("IDArt") '8

                myItem = New ListViewItem(Rows)
                ListView1.Items.Add(myItem)
            End While
        Finally
            ' The Finally disposes the enumerator when it implements IDisposable, even if filling
            ' the list fails.
            If TypeOf Counter2 Is IDisposable Then
                CType(Counter2, IDisposable).Dispose()
            End If
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Indice As Short, IDArt As Integer, IDEdicArtBol As Integer, QB As Integer, QC As Integer, QM As Integer
        Dim Dif As Short

        If ListView1.Items.Count = 0 Then Exit Sub
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        ' Only the first selected item is handled.
        Indice = CType(ListView1.SelectedIndices(0), Short)

        IDEdicArtBol = ListView1.Items(Indice).SubItems(7).Text
        IDArt = ListView1.Items(Indice).SubItems(8).Text
        QM = ListView1.Items(Indice).SubItems(6).Text
        QC = ListView1.Items(Indice).SubItems(5).Text

        QB = ListView1.Items(Indice).SubItems(4).Text

        ' Dif is the bolla quantity minus the counted one, e.g. QB 10 and QC 12 give -2, while QB
        ' 12 and QC 10 give 2; zero takes the second branch.
        Dif = QB - QC

        If Dif < 0 Then 'maggiori sulla linguetta

            QB = QB + Math.Abs(Dif)
            ' A negative Dif raises QB in Edicola_Artbol by its absolute value, e.g. 2, then
            ' deletes the discrepancy.
            Dbase.EseguiComando("update Edicola_Artbol set QB = QB + " & Math.Abs(Dif) & " where ID = " & IDEdicArtBol)
            Dbase.EseguiComando("delete from Edicola_Difformita where  IDEdicArtBol = " & IDEdicArtBol)
        Else 'riresso

            QM = QM + Dif
            ' Otherwise Dif is added to QM, the discrepancy is deleted and Qu_Ordinario.Quantita
            ' for the article is set to the sum of QM across its Edicola_ArtBol rows.
            Dbase.EseguiComando("update Edicola_Artbol set QM = QM + " & Dif & " where ID = " & IDEdicArtBol)
            Dbase.EseguiComando("delete from Edicola_Difformita where  IDEdicArtBol = " & IDEdicArtBol)

            ' aggiorno la tabella per i titoli ordinari
            'Dalla versione 3.87 la aggiorno dalla tabella Edocola_ArtBol
            Dbase.EseguiComando("UPDATE dbo.Qu_Ordinario SET " & _
                    " Quantita = (SELECT SUM(QM) AS QuArts" & _
                                    " FROM  dbo.Edicola_ArtBol" & _
                                   " GROUP BY IDArt" & _
                                  " HAVING (IDArt = " & IDArt & ")) WHERE (IDArt = " & IDArt & ")")
        End If
        ' Reloads so the resolved row disappears from the list.
        CaricaListview()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MsgBox("Sei Sicuro di eliminare tutte le difformità presenti nell'elenco?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
            ' No filter, so every row of Edicola_Difformita goes once the user confirms.
            Dbase.EseguiComando("delete  from Edicola_Difformita")
            CaricaListview()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim IDEdicArtBol As Integer, Indice As Short

        If ListView1.Items.Count = 0 Then Exit Sub
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        Indice = CType(ListView1.SelectedIndices(0), Short)

        ' Column 7 holds IDEdicArtBol, and deleting by it discards the discrepancy without
        ' changing any quantity.
        IDEdicArtBol = ListView1.Items(Indice).SubItems(7).Text
        Dbase.EseguiComando("delete  from Edicola_Difformita where IDEdicArtBol = " & IDEdicArtBol)
        CaricaListview()
    End Sub

End Class
