Partial Public Class FrmClientiFornitori

    Private _TipoPagamento As FileText
    Private _Cadenza As FileText
    ''' <summary>
    ''' True while the form adds a new party for a document: clicking the list then loads nothing.
    ''' </summary>
    Private _NuovoDaDocumento As Boolean = False

    ''' <summary>
    ''' Chooses customers or suppliers: the table (Clienti, Fornitori), the document mode and the
    ''' word used in the messages. Set it before the form is shown.
    ''' </summary>
    Public WriteOnly Property ImpostaAgente() As EnumIntestatario
        Set(ByVal value As EnumIntestatario)
            TipoIntestatario = value
            If value = EnumIntestatario.Cliente Then
                _Tabella = "Clienti"
                _Modalita = ClsDocumenti.TypeDocModalita.Vendita
                Intestatario = "Cliente"
            Else
                _Tabella = "Fornitori"
                _Modalita = ClsDocumenti.TypeDocModalita.Acquisto
                Intestatario = "Fornitore"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fills the lists that the card's combos and check lists read, then the list of parties.
    ''' </summary>
    Private Sub FrmClientiFornitori_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If _Tabella = "" Then ImpostaAgente = TipoIntestatario
        CaricaAgenti()
        caricaZone()
        CaricaListini()
        CaricaVettori()
        CaricaSchedaPagamenti(PagamentiCaricaSezioneChecklist.Tutti)
        FrmNewComune.CaricaProvince(ComboBox2)
        _ClsDestinazioni = New ClsDocumenti.Destinazioni(0)
        Carica_Intestatari()
    End Sub

    Private Sub ToolBar3_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar3.ButtonClick
        ' The cases are positions in ToolBar3.Buttons, separators (1 and 7) included.
        Select Case ToolBar3.Buttons.IndexOf(e.Button)
            Case 0
                Me.Close()
            Case 2
                AddFornitore()
            Case 3
                If ListView2.Items.Count = 0 Then Exit Sub
                deleteFornitore()
            Case 4
                UpdateFornitore()
            Case 5
                PanelSearch.Visible = True
                TxtSearch.Focus()
            Case 6
                SvuotaCampi()
            Case 8
                StampaElenco()
            Case 9
                Dim Frm As New FrmNewComune
                Frm.Text = "Nuovo Comune"
                Frm.Icon = Me.Icon
                Frm.ShowDialog()
                FrmNewComune.CaricaProvince(ComboBox2)
        End Select
    End Sub

    ''' <summary>
    ''' The towns of the chosen province in ComboBox3, their IDs in MIDComune at the same positions.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ComboBox3.Items.Clear()
        If ComboBox2.SelectedIndex = -1 Then Exit Sub
        Dim Comuni As DataTable = Dbase.DatasetOpen("select ID, DESCRIZIONE, COMUPROV from COMUNI order by DESCRIZIONE", "ComuniProvincia")
        Dim Righe() As DataRow = Comuni.Select("COMUPROV = '" & ComboBox2.Text.Replace("'", "''") & "'")
        ReDim MIDComune(Righe.Length - 1)
        For i As Integer = 0 To Righe.Length - 1
            MIDComune(i) = Righe(i)("ID")
            ComboBox3.Items.Add(Righe(i)("DESCRIZIONE").ToString.Trim)
        Next
    End Sub

    ''' <summary>
    ''' All parties of the table, ordered by name.
    ''' </summary>
    Private Sub Carica_Intestatari()
        Dim Gestione As New QueryGest("Intestatario_Visualizzazione")
        Gestione(0).Valore = _Tabella
        Gestione(1).Valore = "RagioneSoc"
        PopolaListView(Gestione)
    End Sub

    ''' <summary>
    ''' One row per party in the columns of ListView2: ID, name, town, province, telephone, fax,
    ''' mobile, e-mail.
    ''' </summary>
    Private Sub PopolaListView(ByVal Gestione As QueryGest)
        ListView2.Items.Clear()
        For Each R As DataRow In Gestione.Dtable.Rows
            Dim Item As New ListViewItem(R("ID").ToString)
            For Each Campo As String In New String() {"RagioneSoc", "DESCRIZIONE", "COMUPROV", "Telefono", "fax", "cell", "email"}
                If R.Table.Columns.Contains(Campo) Then Item.SubItems.Add(R(Campo).ToString.Trim) Else Item.SubItems.Add("")
            Next
            ListView2.Items.Add(Item)
        Next
    End Sub
End Class
