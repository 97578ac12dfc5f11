''' <summary>
''' Lets the user build the composition of an article from doses and whole articles and hand it back
''' to the caller through Composizio. The caller sets Composizio and IDCatego, then shows the form;
''' Load copies the composition into ListView7, whose columns are article, dose, description,
''' quantity and row ID. Choosing an article in ComboArtComposti lists its doses in ListView6, and
''' the category panel lists whole articles in ListView8. Either source adds rows to ListView7, and
''' OK rebuilds Composizio from those rows. ComboDosi runs parallel to ComboArtComposti, so the two
''' must be filled together.
''' </summary>
Public Class FrmComposizio

    Private _IDCatego As Integer
    Public Property IDCatego() As Integer
        Get
            Return _IDCatego
        End Get
        Set(ByVal value As Integer)
            _IDCatego = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the composition passed in and, after OK, the one rebuilt from ListView7; deleting a
    ''' row also drops its entry here.
    ''' </summary>
    Private _Composizio() As ClsComposti
    Public Property Composizio() As ClsComposti()
        Get
            Return _Composizio
        End Get
        Set(ByVal value As ClsComposti())
            _Composizio = value
        End Set
    End Property

    Private Articolo As ClsArticolo

    Private Structure ComboDose
        Dim IDArt As Integer
        Dim Descrizione As String
    End Structure
    ''' <summary>
    ''' Same index as the items of ComboArtComposti; it maps the selected text back to its article
    ''' ID.
    ''' </summary>
    Private ComboDosi() As ComboDose

    Private _IDFormato As Integer = 0
    Public WriteOnly Property IDFormato() As Integer
        Set(ByVal value As Integer)
            _IDFormato = value
        End Set
    End Property

    Private Sub FrmComposizio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Must exist before CaricaComboDosi, because selecting index 0 there runs the combo
        ' handler, which calls Articolo.ReturnDosi.
        Articolo = New ClsArticolo

        CaricaComboDosi(ComboArtComposti)

        ' the composition that the caller hands in, in the layout of the rows added here (ID in column 4)
        If _Composizio Is Nothing Then Exit Sub
        For Each c As ClsComposti In _Composizio
            ListView7.Items.Add(New ListViewItem(New String() {c.IDArtIntero, c.IDDose, c.Descrizione, c.QuDose, c.ID}))
        Next

    End Sub

    Private Sub ComboArtComposti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboArtComposti.SelectedIndexChanged
        Dim Str(2) As String
        Dim R, i As Integer
        Dim Dosi() As ClsDosi
        Dim ListItem As ListViewItem

        ' The selected index is read into ComboDosi, since the combo items hold only descriptions.
        R = ComboDosi(ComboArtComposti.SelectedIndex).IDArt

        ListView6.Items.Clear()

        Dosi = Articolo.ReturnDosi(R)

        ' An article with no doses leaves ListView6 empty, as it was cleared above.
        If Dosi.Length = 0 Then Exit Sub

        For Each D As ClsDosi In Dosi
            Str(0) = D.ID
            Str(1) = D.Descrizione
            Str(2) = D.Quantita
            ListItem = New ListViewItem(Str)
            ListView6.Items.Add(ListItem)
        Next D

    End Sub

    ''' <summary>
    ''' Each click shows or hides the category panel. Only opening it reloads ComboBox1 and
    ''' preselects the caller's category, which in turn fills ListView8.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim i As Short

        If GroupBox9.Visible = False Then
            GroupBox9.Visible = True
        Else
            GroupBox9.Visible = False
            Exit Sub
        End If

        ComboBox1.Items.Clear()
        ListCatego.comboCatego(ComboBox1)

        ' Finds the position of IDCatego in ListCatego; if none matches, nothing is selected and
        ' ListView8 stays as it was.
        For i = 0 To ListCatego.count - 1
            If ListCatego.IDCatego(i) = _IDCatego Then
                ComboBox1.SelectedIndex = i
                Exit For
            End If
        Next i

    End Sub
    Private Sub CaricaComboDosi(ByVal combo As ComboBox)
        Dim Qr As QueryGest
        Dim TbDosi As DataTable
        Dim i As Short

        Qr = New QueryGest("ArtDosi")

        TbDosi = Qr.Dtable

        ' With zero rows this gives an empty array, so an empty query still leaves the combo and
        ' ComboDosi matching in size.
        ReDim ComboDosi(TbDosi.Rows.Count - 1)

        combo.Items.Clear()

        i = 0

        For Each row As DataRow In TbDosi.Rows
            combo.Items.Add(row("Descrizione").ToString().Trim)

            With ComboDosi(i)
                .IDArt = row("ID")
                .Descrizione = row("Descrizione").ToString().Trim
            End With

            i = i + 1

        Next row

        If combo.Items.Count = 0 Then Exit Sub

        ' Setting the index fires ComboArtComposti_SelectedIndexChanged, so ListView6 is filled at
        ' once.
        combo.SelectedIndex = 0

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim D As Short
        Dim ListItem As ListViewItem
        Dim Str(4) As String

        If ListView6.Items.Count = 0 Then Exit Sub

        D = 0

        Try
            ' With no selection, reading index 0 throws, and the click is ignored.
            D = ListView6.SelectedIndices(0)
        Catch ex As Exception
            Exit Sub
        End Try

        Str(0) = ComboDosi(ComboArtComposti.SelectedIndex).IDArt
        Str(1) = ListView6.Items(D).SubItems(0).Text
        Str(2) = ListView6.Items(D).SubItems(1).Text
        Str(3) = ListView6.Items(D).SubItems(2).Text
        ' Row ID 0 marks a row added in this session, not one from the incoming Composizio.
        Str(4) = 0

        ListItem = New ListViewItem(Str)
        ListView7.Items.Add(ListItem)

    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim i As Short
        Dim S As Short

        If ListView7.Items.Count = 0 Then Exit Sub

        S = 0

        Try
            S = ListView7.SelectedIndices(0)
        Catch ex As Exception
            Exit Sub
        End Try

        If Not _Composizio Is Nothing Then
            ' Tmp(n) has n+1 slots, so it can hold every entry before trimming. For example, 3
            ' entries with one matching give T=2, and it is trimmed to Tmp(1).
            Dim Tmp(_Composizio.Length) As ClsComposti

            Dim T, V As Short

            T = 0

            For i = 0 To _Composizio.Length - 1
                ' Matches on the row ID in column 4, so every entry with that ID is dropped. If
                ' all entries go, T=0 and ReDim Preserve Tmp(-1) leaves an empty array.
                If Not _Composizio(i).ID = ListView7.Items(S).SubItems(4).Text Then
                    Tmp(T) = _Composizio(i)
                    T = T + 1
                End If
            Next i

            ReDim Preserve Tmp(T - 1)

            _Composizio = Tmp
        End If

        ListView7.Items(S).Remove()

    End Sub
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click

        If TextBox7.Text = "" Then Exit Sub

        For Each R As ListViewItem In ListView8.Items
            ' Keeps only articles whose description contains the typed text, ignoring case. For
            ' example, "lat" keeps "CIOCCOLATO".
            If InStr(R.SubItems(1).Text.ToUpper, TextBox7.Text.ToUpper) = 0 Then
                ListView8.Items.Remove(R)
            End If
        Next R

        TextBox7.Text = ""

    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        ' Enter runs the filter. Any other key is turned to upper case as it is typed.
        If e.KeyChar = Chr(13) Then
            Button25_Click(sender, e)
        Else
            e.KeyChar = e.KeyChar.ToString.ToUpper
        End If

    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Dim Str(4) As String
        Dim S As Short

        If ListView8.Items.Count = 0 Then Exit Sub

        S = 0

        Try
            S = ListView8.SelectedIndices(0)
        Catch ex As Exception
            Exit Sub
        End Try

        Str(0) = ListView8.Items(S).SubItems(0).Text
        ' A whole article goes in with dose 0, quantity 1 and row ID 0.
        Str(1) = 0
        Str(2) = ListView8.Items(S).SubItems(1).Text
        Str(3) = 1
        Str(4) = 0

        Dim ListItem As ListViewItem

        ListItem = New ListViewItem(Str)

        ListView7.Items.Add(ListItem)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub CaricaCatego()
        Dim Qr As QueryGest
        Dim str(1) As String
        Dim ListItem As ListViewItem

        Qr = New QueryGest("Articoli_Categoria")

        ' The category comes from ListCatego at the index selected in ComboBox1. The other two
        ' parameters are a flag and a column name.
        Qr(0).Valore = ListCatego(ComboBox1.SelectedIndex)
        Qr(1).Valore = True
        Qr(2).Valore = "dbo.Articolo.Descrizione"


        ListView8.Items.Clear()

        For Each row As DataRow In Qr.Dtable.Rows
            str(0) = row("ID")
            str(1) = row("Descrizione").ToString().Trim
            ListItem = New ListViewItem(str)
            ListView8.Items.Add(ListItem)
        Next row

    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        CaricaCatego()
    End Sub

    ''' <summary>
    ''' Builds a new ClsComposti for each ListView7 row, with IDArt set to 0. If ListView7 is empty,
    ''' Composizio is left as it was, already shortened by any deletions.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i As Short
        Dim Comp As ClsComposti

        If ListView7.Items.Count > 0 Then

            ReDim _Composizio(ListView7.Items.Count - 1)

            For i = 0 To ListView7.Items.Count - 1
                Comp = New ClsComposti
                With Comp
                    .ID = ListView7.Items(i).SubItems(4).Text
                    .IDArt = 0
                    .IDArtIntero = ListView7.Items(i).SubItems(0).Text
                    .IDDose = ListView7.Items(i).SubItems(1).Text
                    .QuDose = ListView7.Items(i).SubItems(3).Text
                    .Descrizione = ListView7.Items(i).SubItems(2).Text

                    _Composizio(i) = Comp
                End With

            Next i

        End If

        ' OK ends the caller's ShowDialog (which reads Composizio) and, unlike Hide under Mono, enables the caller again.
        Me.DialogResult = DialogResult.OK

    End Sub
End Class
