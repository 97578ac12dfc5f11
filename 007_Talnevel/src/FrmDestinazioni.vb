''' <summary>
''' New delivery addresses of a customer (Intestatario, its ID): each Aggiungi puts one in the list;
''' OK hands them on in Destinazioni (Nothing when the dialog is cancelled), which the caller adds
''' to its ClsDocumenti.Destinazioni and saves.
''' </summary>
Public Class FrmDestinazioni

    ''' <summary>
    ''' Customer ID written into every address added.
    ''' </summary>
    Private _Intestatario As Integer
    ''' <summary>
    ''' Set only by OK or Annulla, and Nothing until one of them is pressed.
    ''' </summary>
    Private _Destinazioni() As ClsDocumenti.Destinazioni.StrAddDestinazione
    ''' <summary>
    ''' Grows with each Aggiungi and is copied out only on OK.
    ''' </summary>
    Private _Nuove As New List(Of ClsDocumenti.Destinazioni.StrAddDestinazione)
    ''' <summary>
    ''' Parallel to ComboBox2's items: the town at position i has ID MIDComune(i).
    ''' </summary>
    Private MIDComune() As Integer

    Public Property Intestatario() As Integer
        Get
            Return _Intestatario
        End Get
        Set(ByVal value As Integer)
            _Intestatario = value
        End Set
    End Property

    Public ReadOnly Property Destinazioni() As ClsDocumenti.Destinazioni.StrAddDestinazione()
        Get
            Return _Destinazioni
        End Get
    End Property

    Private Sub FrmDestinazioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FrmNewComune.CaricaProvince(ComboBox1)
    End Sub

    ''' <summary>
    ''' The towns of the chosen province, their IDs in MIDComune at the same positions.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ComboBox2.Items.Clear()
        If ComboBox1.SelectedIndex = -1 Then Exit Sub
        ' All towns are read, then filtered in memory. The quote in the province name is doubled
        ' so that an apostrophe doesn't break the Select filter expression.
        Dim Comuni As DataTable = Dbase.DatasetOpen("select ID, DESCRIZIONE, COMUPROV from COMUNI order by DESCRIZIONE", "ComuniProvincia")
        Dim Righe() As DataRow = Comuni.Select("COMUPROV = '" & ComboBox1.Text.Replace("'", "''") & "'")
        ' With no matching towns this makes an empty array, and ComboBox2 stays empty.
        ReDim MIDComune(Righe.Length - 1)
        For i As Integer = 0 To Righe.Length - 1
            MIDComune(i) = Righe(i)("ID")
            ComboBox2.Items.Add(Righe(i)("DESCRIZIONE").ToString.Trim)
        Next
    End Sub

    Private Sub ButtonAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAggiungi.Click
        ' Only the description and the town are required; the other fields may be left empty.
        If TextBox1.Text.Trim = "" Then
            MsgBox("Inserire la descrizione della destinazione", MsgBoxStyle.Information)
            Exit Sub
        End If
        If ComboBox2.SelectedIndex = -1 Then
            MsgBox("Scegliere il comune della destinazione", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim d As New ClsDocumenti.Destinazioni.StrAddDestinazione
        ' ID stays 0 here, because the record is saved by the caller.
        d.ID = 0
        d.IDCliente = _Intestatario
        d.Descrizione = TextBox1.Text.Trim
        d.indirizzo = TextBox2.Text.Trim
        ' ComboBox2's index reads MIDComune directly, because both were filled in the same loop.
        d.IDComune = MIDComune(ComboBox2.SelectedIndex)
        d.CAP = TextBox3.Text.Trim
        d.telefono = TextBox4.Text.Trim
        d.fax = TextBox5.Text.Trim
        d.note = TextBox6.Text.Trim
        _Nuove.Add(d)
        ListView1.Items.Add(New ListViewItem(New String() {d.Descrizione, d.indirizzo, d.CAP, d.telefono}))
        ' Only the text boxes are cleared; province and town stay chosen for the next address.
        For Each t As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6}
            t.Text = ""
        Next
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Setting DialogResult closes the modal dialog, and the caller reads this snapshot of the
        ' added addresses.
        _Destinazioni = _Nuove.ToArray
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub ButtonAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAnnulla.Click
        ' Addresses already added are dropped when the dialog is cancelled.
        _Destinazioni = Nothing
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
