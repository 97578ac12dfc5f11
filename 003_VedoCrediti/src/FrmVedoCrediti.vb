''' <summary>
''' The credits that the till records (FrmSubtotale, payment CREDITO) in
''' movimenti\subtotale\XMLDebiti.xml: one credit is the rows of one ID, an item row per article
''' (Causale, Quantita, Importo 0) and the amount row (Quantita 0). Shows the unpaid total of each
''' debtor, the credits of the chosen debtor and the rows of the chosen credit; Salda marks a credit
''' paid.
''' </summary>
Public Class FrmVedoCrediti

    Private _Debiti As DataTable
    ' The credit whose rows the detail shows: the one Salda marks paid.
    Private _NomeScelto As String
    Private _IDScelto As Integer = -1

    ''' <summary>
    ''' The program's folder under the application data, cut at the company name as Talnevel does.
    ''' </summary>
    Public Shared ReadOnly Property FileDebiti() As String
        Get
            Dim dati As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
            Dim pos As Integer = InStr(dati, "Lanlara Software")
            If pos > 1 Then dati = dati.Substring(0, pos - 2)
            Return dati & "\Lanlara\Talnevel\movimenti\subtotale\XMLDebiti.xml"
        End Get
    End Property

    Private Shared Function NuovaTabella() As DataTable
        Dim dt As New DataTable("Debiti")
        dt.Columns.Add("ID", Type.GetType("System.Int32"))
        dt.Columns.Add("Nome", Type.GetType("System.String"))
        dt.Columns.Add("DataCredito", Type.GetType("System.DateTime"))
        dt.Columns.Add("Importo", Type.GetType("System.Double"))
        dt.Columns.Add("Causale", Type.GetType("System.String"))
        dt.Columns.Add("Quantita", Type.GetType("System.Double"))
        dt.Columns.Add("Pagato", Type.GetType("System.Boolean"))
        Return dt
    End Function

    Private Sub FrmVedoCrediti_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CaricaCrediti()
    End Sub

    Private Function NonPagato(ByVal r As DataRow) As Boolean
        Return r("Pagato") Is DBNull.Value OrElse CBool(r("Pagato")) = False
    End Function

    ''' <summary>
    ''' Reads the file again and fills the debtors' totals of the unpaid credits.
    ''' </summary>
    Private Sub CaricaCrediti()
        _Debiti = NuovaTabella()
        If IO.File.Exists(FileDebiti) Then _Debiti.ReadXml(FileDebiti)
        DSCrediti1.DTCreditiDebitore.Clear()
        DSCrediti1.DtCreditiDettaglio.Clear()
        DSCrediti1.DTCreditiAll.Clear()
        Dim totali As New Dictionary(Of String, Double)
        Dim ordine As New List(Of String)
        Dim totale As Double = 0
        For Each r As DataRow In _Debiti.Rows
            If NonPagato(r) Then
                Dim nome As String = r("Nome").ToString
                If Not totali.ContainsKey(nome) Then
                    totali(nome) = 0
                    ordine.Add(nome)
                End If
                Dim imp As Double = If(r("Importo") Is DBNull.Value, 0, CDbl(r("Importo")))
                totali(nome) += imp
                totale += imp
            End If
        Next
        For i As Integer = 0 To ordine.Count - 1
            ' the sum rounded to cents: 1,20 + 2,40 adds up to 3,5999999999999996 in a Double
            DSCrediti1.DTCreditiAll.AddDTCreditiAllRow(i + 1, ordine(i), Math.Round(totali(ordine(i)), 2))
        Next
        LabTotale.Text = "Totale crediti: " & Format(totale, "0.00")
        If ordine.Count > 0 Then DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        If ordine.Count > 0 Then CaricaDebitore(ordine(0))
    End Sub

    Private Function DebitoreScelto() As String
        If DataGridView1.CurrentRow Is Nothing Then Return Nothing
        Return DataGridView1.CurrentRow.Cells("Debitore").Value.ToString
    End Function

    ''' <summary>
    ''' The unpaid credits of the chosen debtor, one row per credit ID with its amount.
    ''' </summary>
    Private Sub CaricaDebitore(ByVal nome As String)
        DSCrediti1.DTCreditiDebitore.Clear()
        CaricaDettaglio(Nothing, -1)
        If nome Is Nothing Then Exit Sub
        Dim importi As New Dictionary(Of Integer, Double)
        Dim dataCredito As New Dictionary(Of Integer, Date)
        Dim ordine As New List(Of Integer)
        For Each r As DataRow In _Debiti.Rows
            If r("Nome").ToString = nome And NonPagato(r) Then
                Dim id As Integer = CInt(r("ID"))
                If Not importi.ContainsKey(id) Then
                    importi(id) = 0
                    dataCredito(id) = If(r("DataCredito") Is DBNull.Value, Date.MinValue, CDate(r("DataCredito")))
                    ordine.Add(id)
                End If
                If r("Importo") IsNot DBNull.Value Then importi(id) += CDbl(r("Importo"))
            End If
        Next
        For Each id As Integer In ordine
            DSCrediti1.DTCreditiDebitore.AddDTCreditiDebitoreRow(id, dataCredito(id), importi(id))
        Next
        If ordine.Count > 0 Then CaricaDettaglio(nome, ordine(0))
    End Sub

    Private Function CreditoScelto() As Integer
        If DataGridView2.CurrentRow Is Nothing Then Return -1
        Return CInt(DataGridView2.CurrentRow.Cells("ID").Value)
    End Function

    ''' <summary>
    ''' The rows of the chosen credit: the articles with their quantities, then the amount.
    ''' </summary>
    Private Sub CaricaDettaglio(ByVal nome As String, ByVal id As Integer)
        DSCrediti1.DtCreditiDettaglio.Clear()
        _NomeScelto = nome
        _IDScelto = id
        If nome Is Nothing Or id = -1 Then Exit Sub
        For Each r As DataRow In _Debiti.Rows
            If CInt(r("ID")) = id And r("Nome").ToString = nome Then
                DSCrediti1.DtCreditiDettaglio.AddDtCreditiDettaglioRow(r("DataCredito").ToString, r("Importo").ToString, r("Causale").ToString, r("Quantita").ToString)
            End If
        Next
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        If _Debiti IsNot Nothing And DataGridView1.Focused Then CaricaDebitore(DebitoreScelto())
    End Sub

    Private Sub DataGridView2_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.SelectionChanged
        If _Debiti IsNot Nothing And DataGridView2.Focused Then CaricaDettaglio(DebitoreScelto(), CreditoScelto())
    End Sub

    Private Sub ButtonSalda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSalda.Click
        Dim id As Integer = _IDScelto
        Dim nome As String = _NomeScelto
        If id = -1 Or nome Is Nothing Then Exit Sub
        If MsgBox("Segnare come saldato il credito di " & nome & "?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        For Each r As DataRow In _Debiti.Rows
            If CInt(r("ID")) = id And r("Nome").ToString = nome Then r("Pagato") = True
        Next
        _Debiti.WriteXml(FileDebiti)
        CaricaCrediti()
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub
End Class
