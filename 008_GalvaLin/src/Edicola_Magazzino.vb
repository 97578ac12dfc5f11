''' <summary>
''' The newsagent's stock: the delivered articles not yet returned (Edicola_ArtBol), filtered by
''' the text typed in TextBox1. With CercaVendita set, a double click picks the row for a sale:
''' IDArtBolReturn, IDArtReturn and Uscita are handed back and the form closes.
''' </summary>
Public Class Edicola_Magazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CercaVendita must be True before the form is shown, or a double click does nothing.
    ''' </summary>
    Public CercaVendita As Boolean = False
    ''' <summary>
    ''' The three results keep 0 unless a row is picked and DialogResult becomes OK.
    ''' </summary>
    Public IDArtBolReturn As Integer = 0
    Public IDArtReturn As Integer = 0
    Public Uscita As Integer = 0

    Friend WithEvents TextBox1 As New System.Windows.Forms.TextBox()
    Friend WithEvents ListView1 As New System.Windows.Forms.ListView()
    ''' <summary>
    ''' The table is loaded once in Load. Every keystroke then filters it in memory without a new
    ''' query.
    ''' </summary>
    Private DtMagazzino As DataTable

    Public Sub New()
        TextBox1.Location = New Point(10, 10)
        TextBox1.Size = New Size(400, 21)
        ListView1.Location = New Point(10, 40)
        ListView1.Size = New Size(760, 400)
        ListView1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        ListView1.View = System.Windows.Forms.View.Details
        ListView1.FullRowSelect = True
        ListView1.HideSelection = False
        For Each c As String In New String() {"Descrizione", "Uscita", "Q.Bolla", "Q.Magazzino", "Prezzo", "ID", "IDArt"}
            ' The ID columns are 0 wide, so they are hidden. Their text in subitems 5 and 6 is
            ' still read back on a double click. Descrizione is 300 wide and every other column
            ' 90.
            ListView1.Columns.Add(c, If(c.StartsWith("ID"), 0, If(c = "Descrizione", 300, 90)))
        Next
        Me.Controls.Add(TextBox1)
        Me.Controls.Add(ListView1)
        Me.ClientSize = New Size(780, 450)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Magazzino Edicola"
    End Sub

    Private Sub Edicola_Magazzino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Generale.Dbase Is Nothing Then
            Generale.Inizio()
        End If
        ' Any rows already in the shared table of that name are cleared before it is filled again.
        If Dbase.myDataSet.Tables("DTMagazzinoEdicola") IsNot Nothing Then Dbase.myDataSet.Tables("DTMagazzinoEdicola").Clear()
        ' Reso = 0 keeps only unreturned articles, ordered by description and then by Uscita.
        DtMagazzino = Dbase.DatasetOpen("select ab.ID, ab.IDArt, ab.Descrizione, ab.Uscita, ab.QB, ab.QM, ab.PrzVendita from Edicola_ArtBol ab where ab.Reso = 0 order by ab.Descrizione, ab.Uscita", "DTMagazzinoEdicola")
        CaricaLista()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        CaricaLista()
    End Sub

    Private Sub CaricaLista()
        ListView1.Items.Clear()
        If DtMagazzino Is Nothing Then Exit Sub
        ' The match is a case-insensitive substring test on the trimmed text. An empty box lists
        ' every row.
        Dim testo As String = TextBox1.Text.Trim.ToUpper
        For Each r As DataRow In DtMagazzino.Rows
            If testo = "" OrElse r("Descrizione").ToString.ToUpper.Contains(testo) Then
                ' Uscita is zero-padded to five digits, so 42 gives "00042", and the price gets
                ' two decimals, so 1.5 gives "1.50". NullNum shows null values as 0.
                ListView1.Items.Add(New ListViewItem(New String() {r("Descrizione").ToString.Trim, Format(NullNum(r("Uscita")), "00000"), _
                    NullNum(r("QB")), NullNum(r("QM")), Format(NullNum(r("PrzVendita")), "###0.00"), r("ID").ToString, r("IDArt").ToString}))
            End If
        Next
    End Sub

    Private Function NullNum(ByVal v As Object) As Double
        If v Is DBNull.Value Then Return 0
        Return CDbl(v)
    End Function

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If Not CercaVendita Or ListView1.SelectedItems.Count = 0 Then Exit Sub
        With ListView1.SelectedItems(0)
            IDArtBolReturn = .SubItems(5).Text
            IDArtReturn = .SubItems(6).Text
            ' CInt reads the padded text back, so "00042" gives 42.
            Uscita = CInt(.SubItems(1).Text)
        End With
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the
        ' caller.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
