''' <summary>
''' The values of a small table file (FileTabella, rows &lt;ID&gt;&lt;Nome&gt;&lt;attivo&gt; such as
''' Documenti\TipoPagamento.csb): shows the active ones, adds a value with the next ID, and
''' Elimina sets a value inactive (the row stays, as the documents refer to its ID).
''' </summary>
Public Class FrmNewValue

    Private _FileTabella As String = ""
    Private _Tabella As FileText
    Private _Righe As New List(Of Short)

    Public Property FileTabella() As String
        Get
            Return _FileTabella
        End Get
        Set(ByVal value As String)
            _FileTabella = value
        End Set
    End Property

    Private Sub FrmNewValue_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CaricaValori()
    End Sub

    Private Sub CaricaValori()
        _Tabella = New FileText(_FileTabella)
        _Tabella.CharOpen = "<"
        _Tabella.CharClose = ">"
        _Tabella.Open()
        ListBox1.Items.Clear()
        _Righe.Clear()
        For i As Short = 0 To CShort(_Tabella.numeroRighe - 1)
            If _Tabella.Riga(i, 2) <> "0" Then
                ListBox1.Items.Add(_Tabella.Riga(i, 1))
                _Righe.Add(i)
            End If
        Next
    End Sub

    Private Sub ButtonAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAggiungi.Click
        If TextBox1.Text.Trim = "" Then Exit Sub
        Dim nuovoID As Integer = 0
        For i As Short = 0 To CShort(_Tabella.numeroRighe - 1)
            If IsNumeric(_Tabella.Riga(i, 0)) AndAlso CInt(_Tabella.Riga(i, 0)) > nuovoID Then nuovoID = CInt(_Tabella.Riga(i, 0))
        Next
        _Tabella.Append(New String() {CStr(nuovoID + 1), TextBox1.Text.Trim, "1"})
        TextBox1.Text = ""
        CaricaValori()
    End Sub

    Private Sub ButtonElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina.Click
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        _Tabella.Riga(_Righe(ListBox1.SelectedIndex), 2) = "0"
        _Tabella.save()
        CaricaValori()
    End Sub
End Class
