''' <summary>
''' The order of the subcategories of one category (IDCatego) on the till: Su and Giù move the
''' chosen one, Salva writes each one's place into Sottocatego.Posizione.
''' </summary>
Public Class FrmRiorganizzaST

    Private _IDCatego As Integer
    Private _IDSottoCatego As New List(Of Integer)

    Public Property IDCatego() As Integer
        Get
            Return _IDCatego
        End Get
        Set(ByVal value As Integer)
            _IDCatego = value
        End Set
    End Property

    ''' <summary>
    ''' Every subcategory is read and then filtered in memory; the list box and _IDSottoCatego are
    ''' filled together, so index i names the same subcategory in both.
    ''' </summary>
    Private Sub FrmRiorganizzaST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' ID breaks ties, so equal positions keep a fixed order.
        Dim dt As DataTable = Dbase.DatasetOpen("select ID, IDCatego, Sottocategoria, Posizione from Sottocatego order by Posizione, ID", "RiorganizzaST")
        ListBox1.Items.Clear()
        _IDSottoCatego.Clear()
        For Each r As DataRow In dt.Select("IDCatego = " & CInt(_IDCatego))
            ListBox1.Items.Add(r("Sottocategoria").ToString.Trim)
            _IDSottoCatego.Add(CInt(r("ID")))
        Next
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Sposta swaps the chosen item with the one passo places away, in both lists; with nothing
    ''' chosen, or at index 0 with passo -1 (j = -1), nothing moves.
    ''' </summary>
    Private Sub Sposta(ByVal passo As Integer)
        Dim i As Integer = ListBox1.SelectedIndex
        Dim j As Integer = i + passo
        If i = -1 Or j < 0 Or j > ListBox1.Items.Count - 1 Then Exit Sub
        Dim testo As Object = ListBox1.Items(i)
        ListBox1.Items(i) = ListBox1.Items(j)
        ListBox1.Items(j) = testo
        Dim id As Integer = _IDSottoCatego(i)
        _IDSottoCatego(i) = _IDSottoCatego(j)
        _IDSottoCatego(j) = id
        ListBox1.SelectedIndex = j
    End Sub

    Private Sub ButtonSu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSu.Click
        Sposta(-1)
    End Sub

    Private Sub ButtonGiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGiu.Click
        Sposta(1)
    End Sub

    Private Sub ButtonSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalva.Click
        ' Each position is rewritten as the list index, so the category is renumbered 0..n-1 on
        ' every save.
        For i As Integer = 0 To _IDSottoCatego.Count - 1
            Dbase.SQLField("Posizione") = i
            Dbase.SQLUpdateRecord("Sottocatego", "ID=" & _IDSottoCatego(i))
        Next
        Me.Close()
    End Sub
End Class
