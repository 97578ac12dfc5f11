''' <summary>
''' The tables of each room (rooms from clsDbaseRistora, Ristora_Tav_Sale) with their state in
''' Generale._Tavoli: a free table is green, an open one red with its waiting time; choosing one
''' shows the lines of its sale, and hands sales between the tables and the till (Tavolo_Click).
''' </summary>
Public Class FrmTavoli

    Private _Sale As clsDbaseRistora

    Private Sub FrmTavoli_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If CBase Is Nothing Then CBase = New clsDbaseRistora
        _Sale = CBase
        ComboBox1.Items.Clear()
        If _Sale.Sale IsNot Nothing Then
            For i As Short = 0 To CShort(Math.Min(_Sale.Sale.Length - 1, MAXNUMSALE))
                ComboBox1.Items.Add(_Sale.Sales(i).Nome)
            Next
        End If
        If ComboBox1.Items.Count = 0 Then ComboBox1.Items.Add("Sala 1")
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        CaricaTavoli()
    End Sub

    Private Sub CaricaTavoli()
        FlowLayoutPanel1.SuspendLayout()
        FlowLayoutPanel1.Controls.Clear()
        Dim sala As Integer = ComboBox1.SelectedIndex
        For t As Integer = 0 To MaxTav
            Dim b As New Button
            b.Size = New Size(80, 60)
            b.Tag = t
            b.Font = New Font("Arial", 9.75!, FontStyle.Bold)
            b.FlatStyle = FlatStyle.Flat
            With _Tavoli(sala, t)
                If .Stato = 0 Then
                    b.Text = "Tavolo " & (t + 1)
                    b.BackColor = Color.PaleGreen
                Else
                    b.Text = "Tavolo " & (t + 1) & vbCrLf & CInt(Now.Subtract(.attesa).TotalMinutes) & " min"
                    b.BackColor = Color.LightCoral
                End If
            End With
            AddHandler b.Click, AddressOf Tavolo_Click
            FlowLayoutPanel1.Controls.Add(b)
        Next
        FlowLayoutPanel1.ResumeLayout()
        Label2.Text = ""
        ListBox1.Items.Clear()
    End Sub

    Private Sub Tavolo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim t As Integer = CInt(CType(sender, Button).Tag)
        ' The till that opened the tables (Owner): its open sale is left on a free table and it starts a new one;
        ' an open table's sale goes back to an empty till, where it goes on or closes as any sale.
        Dim cassa As FrmTouch = TryCast(Owner, FrmTouch)
        If cassa IsNot Nothing Then
            With _Tavoli(ComboBox1.SelectedIndex, t)
                If .Stato = 0 And cassa.TransazioneInCorso.count > 0 Then
                    .Stato = 1
                    .attesa = Now
                    ._Transazione = cassa.TransazioneInCorso
                    cassa.RiprendiTransazione(New Transazioni)
                    CaricaTavoli()
                ElseIf .Stato <> 0 And cassa.TransazioneInCorso.count = 0 Then
                    cassa.RiprendiTransazione(._Transazione)
                    .Stato = 0
                    ._Transazione = Nothing
                    CaricaTavoli()
                End If
            End With
        End If
        ListBox1.Items.Clear()
        With _Tavoli(ComboBox1.SelectedIndex, t)
            If .Stato = 0 Or ._Transazione Is Nothing Then
                Label2.Text = "Tavolo " & (t + 1) & ": libero"
                Exit Sub
            End If
            Label2.Text = "Tavolo " & (t + 1) & ": " & Format(._Transazione.Totale, "0.00")
            For i As Short = 0 To CShort(._Transazione.count - 1)
                With ._Transazione(i)
                    ListBox1.Items.Add(.Quantita & " x " & .Articolo.Descrizione)
                End With
            Next
        End With
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub
End Class
