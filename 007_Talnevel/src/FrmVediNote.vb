''' <summary>
''' The cash-book operations that still use a category or subcategory about to be deleted (the
''' caller fills ListView1, column 0 the operation's ID). Sposta tutte moves them all to another
''' category (or subcategory of the same category) through ClsPrimaNota; modificato is then True
''' and the caller may delete the old one.
''' </summary>
Public Class FrmVediNote

    Public Enum EnuTipoRicerca
        Categoria
        SottoCategoria
    End Enum

    Private _PrimaNota As ClsPrimaNota
    Private _ID As Integer
    Private _Tipo As EnuTipoRicerca
    Private _IDDestinazione As New List(Of Integer)
    Private _modificato As Boolean = False

    Public Sub New(ByVal PrimaNota As ClsPrimaNota, ByVal ID As Integer, ByVal Tipo As EnuTipoRicerca)
        _PrimaNota = PrimaNota
        _ID = ID
        _Tipo = Tipo
        InitializeComponent()
    End Sub

    Public ReadOnly Property modificato() As Boolean
        Get
            Return _modificato
        End Get
    End Property

    Private Sub FrmVediNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboBox1.Items.Clear()
        _IDDestinazione.Clear()
        If _Tipo = EnuTipoRicerca.Categoria Then
            For i As Short = 0 To CShort(_PrimaNota.Categorie_Count - 1)
                With _PrimaNota.Categorie_Item(i)
                    If .ID <> _ID Then
                        ComboBox1.Items.Add(.Descrizione)
                        _IDDestinazione.Add(.ID)
                    End If
                End With
            Next
        Else
            ' Only the subcategories of the same category, that of the first operation listed.
            Dim IDCatego As Integer = -1
            If ListView1.Items.Count > 0 Then IDCatego = _PrimaNota(CInt(ListView1.Items(0).Text)).Item.IDCategoria
            For i As Short = 0 To CShort(_PrimaNota.SottoCategorie_Count - 1)
                With _PrimaNota.SottoCategorie_Item(i)
                    If .ID <> _ID And .IDCatego = IDCatego Then
                        ComboBox1.Items.Add(.Descrizione)
                        _IDDestinazione.Add(.ID)
                    End If
                End With
            Next
        End If
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ButtonSposta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSposta.Click
        If ComboBox1.SelectedIndex = -1 Or ListView1.Items.Count = 0 Then Exit Sub
        Dim nuovo As Integer = _IDDestinazione(ComboBox1.SelectedIndex)
        For Each itm As ListViewItem In ListView1.Items
            Dim nota As ClsPrimaNota.StrPrimaNota = _PrimaNota(CInt(itm.Text)).Item
            If _Tipo = EnuTipoRicerca.Categoria Then
                nota.IDCategoria = nuovo
                nota.IDSottoCategoria = 0
            Else
                nota.IDSottoCategoria = nuovo
            End If
            _PrimaNota.Add = nota
        Next
        ListView1.Items.Clear()
        _modificato = True
        Me.Close()
    End Sub
End Class
