''' <summary>
''' The takings that the till writes into Corrispettivi, between two days: per day, department
''' and VAT rate, with the totals of each rate.
''' </summary>
Public Class FrmCorrispettivi

    Private Sub FrmCorrispettivi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The period opens on the first of the current month and ends today, and the list is
        ' filled at once without waiting for Cerca.
        DateTimePicker1.Value = New Date(Today.Year, Today.Month, 1)
        DateTimePicker2.Value = Today
        Carica()
    End Sub

    Private Sub ButtonCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCerca.Click
        Carica()
    End Sub

    ''' <summary>
    ''' Reads every row of Corrispettivi and filters the period in memory. It sums the amounts per
    ''' day, department and rate into ListView1, per rate into ListView2, and into one grand total.
    ''' </summary>
    Private Sub Carica()
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        Dim dal As Date = DateTimePicker1.Value.Date
        ' The upper bound is exclusive and one day past the second picker, so the whole last day
        ' counts. For 1 to 31 March, al is 1 April, and a row dated 31 March passes. If the first
        ' date is after the second, nothing passes and every list stays empty.
        Dim al As Date = DateTimePicker2.Value.Date.AddDays(1)
        Dim dt As DataTable = Dbase.DatasetOpen("select Datacorri, Reparto, Aliquota, Importo from Corrispettivi order by Datacorri, Reparto", "FrmCorrispettivi")
        ' Grouped in the order read: a day, then its departments and rates.
        Dim chiavi As New List(Of String)
        Dim importi As New Dictionary(Of String, Double)
        Dim conta As New Dictionary(Of String, Integer)
        Dim perAliquota As New SortedDictionary(Of Double, Double)
        Dim totale As Double = 0
        For Each r As DataRow In dt.Rows
            ' Rows without a date can't be placed in the period and are skipped.
            If r("Datacorri") Is DBNull.Value Then Continue For
            Dim giorno As Date = CDate(r("Datacorri")).Date
            If giorno < dal Or giorno >= al Then Continue For
            ' A missing rate or amount counts as 0, so rows without a rate are grouped under 0 %.
            Dim aliquota As Double = If(r("Aliquota") Is DBNull.Value, 0, CDbl(r("Aliquota")))
            Dim importo As Double = If(r("Importo") Is DBNull.Value, 0, CDbl(r("Importo")))
            ' The group key joins day, department and rate with tabs, and the split further down
            ' takes it apart again.
            Dim chiave As String = giorno.ToShortDateString & vbTab & r("Reparto").ToString & vbTab & aliquota
            ' A key is recorded in chiavi the first time it appears, so ListView1 keeps the
            ' query's order by day and department.
            If Not importi.ContainsKey(chiave) Then
                chiavi.Add(chiave) : importi(chiave) = 0 : conta(chiave) = 0
            End If
            importi(chiave) += importo
            conta(chiave) += 1
            ' The SortedDictionary lists the rates in ascending order in ListView2.
            If Not perAliquota.ContainsKey(aliquota) Then perAliquota(aliquota) = 0
            perAliquota(aliquota) += importo
            totale += importo
        Next
        For Each chiave As String In chiavi
            Dim p() As String = chiave.Split(vbTab(0))
            ' Columns are day, department, rate, the summed amount with two decimals, and the
            ' number of rows summed.
            ListView1.Items.Add(New ListViewItem(New String() {p(0), p(1), p(2), Format(importi(chiave), "0.00"), CStr(conta(chiave))}))
        Next
        For Each kv As KeyValuePair(Of Double, Double) In perAliquota
            ListView2.Items.Add(New ListViewItem(New String() {kv.Key & " %", Format(kv.Value, "0.00")}))
        Next
        ' The grand total equals the sum of the rates in ListView2, since each amount went into
        ' both.
        LabTotale.Text = "Totale corrispettivi: " & Format(totale, "0.00")
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub
End Class
