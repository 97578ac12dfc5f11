''' <summary>
''' The article card: a new article (ID 0) or the one of that ID, loaded as ClsArticolo, with what the till reads of
''' it: description, code, direct code (the till's three-digit code), barcode, category and subcategory (department
''' and VAT as the category gives them), the price of each price list, the stock and the touch label. Salva writes
''' the article (ClsArticolo.Save), its prices (Prezzi) and its barcode (CodBar) and closes with OK; Articolo is
''' then the article saved. For a BAR category ButtonBar opens the category's formats (FrmFormati), extras
''' (FrmSupplementi) and, for each format, the article's composition (FrmComposizio), which Salva stores.
''' </summary>
Public Class FrmSchedaArticolo

    Public Articolo As ClsArticolo
    Private _Prezzi As New List(Of TextBox)
    Private _Y As Integer = 12

    Public Sub New(ByVal IDArticolo As Integer)
        InitializeComponent()
        For i As Short = 0 To Listini.count - 1
            _Prezzi.Add(New TextBox)
            Riga("Prezzo " & Listini.Item(i).Listino, _Prezzi(i))
        Next
        ButtonBar.Location = New Point(12, _Y + 10)
        ButtonSalva.Location = New Point(225, _Y + 10)
        ButtonAnnulla.Location = New Point(330, _Y + 10)
        ClientSize = New Size(440, _Y + 50)
        Articolo = New ClsArticolo(IDArticolo)
    End Sub

    ' One field under the one before, with its label.
    Private Sub Riga(ByVal Testo As String, ByVal c As Control)
        Controls.Add(New Label With {.Text = Testo, .Location = New Point(12, _Y + 3), .Size = New Size(110, 20)})
        c.Location = New Point(125, _Y)
        c.Size = New Size(300, 21)
        Controls.Add(c)
        _Y += 30
    End Sub

    Private Function IDCatego() As Integer
        Return ListCatego(CShort(ComboCategoria.SelectedIndex))
    End Function

    Private Sub FrmSchedaArticolo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ListCatego.count = 0 Then
            MsgBox("Creare prima le categorie e le sottocategorie!", MsgBoxStyle.Exclamation)
            Close()
            Exit Sub
        End If
        ListCatego.comboCatego(ComboCategoria)
        With Articolo
            If .ID = 0 Then Exit Sub
            TextDescrizione.Text = .Descrizione
            TextCodice.Text = .CodiceArticolo
            TextCodDir.Text = .codDir
            For i As Short = 0 To ListCatego.count - 1
                If ListCatego(i) = .IDCatego Then ComboCategoria.SelectedIndex = i
            Next
            For i As Short = 0 To ComboSottocategoria.Items.Count - 1
                If ListCatego.SottoCategoIDAll(i) = .IDSottocatego Then ComboSottocategoria.SelectedIndex = i
            Next
            TextQuantita.Text = .Quantita
            TextEtichetta.Text = .etichetta
            Dim cb As New CodBar(.ID)
            If cb.Count > 0 Then TextCodBar.Text = cb.Item(0).CodiceBarre
            If .PrezziVendita Is Nothing Then Exit Sub
            For Each p As Prezzi._PrzV In .PrezziVendita
                For i As Short = 0 To Listini.count - 1
                    If Listini.Item(i).IDListino = p.IDListino Then _Prezzi(i).Text = p.PrezzoVendita
                Next
            Next
        End With
    End Sub

    ' The category gives the subcategories, the department and its VAT; formats, extras and composition are a bar's
    ' (the till offers formats and extras for a restaurant's and a pizzeria's categories).
    Private Sub ComboCategoria_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboCategoria.SelectedIndexChanged
        Dim id As Integer = IDCatego()
        ListCatego.comboSottoCatego(ComboSottocategoria, id)
        LabelReparto.Text = ListCatego.CategoField(id, RoutForm.CategoSys.campo.Reparto) & " " & ListCatego.CategoField(id, RoutForm.CategoSys.campo.Desc_Reparto) &
            ", IVA " & FIvaVendita(id) & "%"
        Select Case ListCatego.Tipologia(id)
            Case ClsArticolo.CatTipology.Bar, ClsArticolo.CatTipology.Ristorante, ClsArticolo.CatTipology.Pizzeria
                ButtonBar.Enabled = True
            Case Else
                ButtonBar.Enabled = False
        End Select
    End Sub

    Private Sub ButtonBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBar.Click
        Dim id As Integer = IDCatego()
        Using f As New FrmFormati With {.IDCatego = id, .Text = "Formati"}
            f.ShowDialog(Me)
        End Using
        Using f As New FrmSupplementi With {.IDCatego = id, .Text = "Supplementi"}
            f.ShowDialog(Me)
        End Using
        Dim formati As New DataTable
        Using cmd As New SqlClient.SqlCommand("select ID, Descrizione from Ristora_Formato where IDCatego = @IDCatego order by Descrizione", Dbase.ConnDB)
            cmd.Parameters.AddWithValue("@IDCatego", id)
            Call New SqlClient.SqlDataAdapter(cmd).Fill(formati)
        End Using
        For Each r As DataRow In formati.Rows
            Using f As New FrmComposizio With {.IDCatego = id, .IDFormato = r("ID"), .Composizio = Articolo.Composti, .Text = "Composizione: " & r("Descrizione").ToString.Trim}
                If f.ShowDialog(Me) = DialogResult.OK Then Articolo.Composti = f.Composizio
            End Using
        Next
        If Articolo.Composti IsNot Nothing AndAlso Articolo.Composti.Length > 0 Then Articolo.TipoArticolo = ClsArticolo.ArtTipo.Composto
    End Sub

    Private Sub ButtonSalva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSalva.Click
        If TextDescrizione.Text.Trim = "" Or ComboSottocategoria.SelectedIndex = -1 Or _Prezzi.Exists(Function(t) Not IsNumeric(t.Text)) Then
            MsgBox("Inserire descrizione, categoria, sottocategoria e i prezzi!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim id As Integer = IDCatego()
        With Articolo
            .Descrizione = TextDescrizione.Text.Trim
            .CodiceArticolo = TextCodice.Text.Trim
            ' no direct code: 0, as the other articles store it (the till's direct codes leave 0 out)
            .codDir = If(IsNumeric(TextCodDir.Text), TextCodDir.Text.Trim, "0")
            .IDCatego = id
            .IDSottocatego = ListCatego.SottoCategoIDAll(ComboSottocategoria.SelectedIndex)
            .IDTipologia = ListCatego.IDTipologia(id)
            .IDIva = IvaClasse.ReturnIDIva(FIvaVendita(id))
            .Quantita = If(IsNumeric(TextQuantita.Text), CDbl(TextQuantita.Text), 0)
            .etichetta = TextEtichetta.Text.Trim
            ' Save writes the article's packs and wants one: a single piece
            If .Count_Confezione = 0 Then .Confezione = 1
            .Save()
        End With
        Dim prz As New Prezzi(Articolo.ID)
        For i As Short = 0 To Listini.count - 1
            prz.Add_PrzV(New Prezzi._PrzV With {.IDListino = Listini.Item(i).IDListino, .Listino = Listini.Item(i).Listino,
                         .PrezzoVendita = CDec(_Prezzi(i).Text)})
        Next
        prz.Save_PrzV()
        Dim cb As New CodBar(Articolo.ID)
        If cb.Count > 0 Then
            cb.Item(0).CodiceBarre = TextCodBar.Text.Trim
        ElseIf TextCodBar.Text.Trim <> "" Then
            cb.Add(TextCodBar.Text.Trim, CodBar.TypeCod.Singolo)
        End If
        cb.save(Articolo.ID)
        ' the till finds a barcode that it does not know by reloading, a direct code only here
        AllCodDirDT = Dbase.DatasetOpen("SELECT ID, codDir FROM Articolo WHERE codDir <> 0", "AllCodDir")
        DialogResult = DialogResult.OK
    End Sub
End Class
