''' <summary>
''' The prima nota's movements (the desktop sets primanota): the account chosen lists its movements (openConto);
''' a new income or expense (Tab) takes its date, payee, category/subcategory and amount, or its splits through
''' FrmSuddividi, and is saved through Add; Elimina deletes the movement selected. The "+" beside the payee, the
''' category and the subcategory adds what is typed in its box (the payees to PrimaNota\Beneficiari.csb, which
''' FrmBeneficiari lists; a category as an income or an expense one, as the Tab chosen).
''' </summary>
Public Class FrmPrimaNota

    Public primanota As ClsPrimaNota
    Private _IDConti As New List(Of Integer)
    Private _IDCategorie As New List(Of Integer)
    Private _IDSottoCategorie As New List(Of Integer)
    Private _Suddivisioni() As ClsPrimaNota.StrSuddivisione

    Private ReadOnly Property Tab() As ClsPrimaNota.EnuTab
        Get
            If RadioButton1.Checked Then Return ClsPrimaNota.EnuTab.Entrata
            Return ClsPrimaNota.EnuTab.Uscita
        End Get
    End Property

    Private Sub FrmPrimaNota_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        For i As Short = 0 To CShort(primanota.Conti_Count - 1)
            ComboBox1.Items.Add(primanota.Conti_Item(i).Descrizione)
            _IDConti.Add(primanota.Conti_Item(i).ID)
        Next
        CaricaBeneficiari()
        CaricaCategorie()
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex = -1 Then Exit Sub
        primanota.openConto(_IDConti(ComboBox1.SelectedIndex))
        CaricaMovimenti()
    End Sub

    ''' <summary>
    ''' The movements that openConto (then Add and Delete) left in primanota; a split one shows its splits'
    ''' categories.
    ''' </summary>
    Private Sub CaricaMovimenti()
        ListView1.Items.Clear()
        For i As Short = 0 To CShort(primanota.Count - 1)
            With primanota(i)
                Dim SubLItems(6) As String
                SubLItems(0) = CStr(.Item.ID)
                SubLItems(1) = .Item.DataOperazione.ToShortDateString
                SubLItems(2) = .Item.Beneficiario
                SubLItems(3) = .Categoria
                SubLItems(4) = .SottoCategoria
                If .Item.Suddivisione And .Item.Suddivisioni IsNot Nothing Then
                    Dim righe As New List(Of String)
                    For Each s As ClsPrimaNota.StrSuddivisione In .Item.Suddivisioni
                        righe.Add(s.Categoria & " " & s.SottoCategoria & " " & CtrlNUEuro(CStr(s.Importo)))
                    Next
                    SubLItems(3) = String.Join(" / ", righe.ToArray)
                End If
                If .Tab = ClsPrimaNota.EnuTab.Entrata Then
                    SubLItems(5) = CtrlNUEuro(CStr(.Item.Importo))
                Else
                    SubLItems(6) = CtrlNUEuro(CStr(.Item.Importo))
                End If
                ListView1.Items.Add(New ListViewItem(SubLItems))
            End With
        Next
    End Sub

    Private Sub CaricaBeneficiari()
        ComboBox2.Items.Clear()
        Dim Beneficiari() As String = System.IO.File.ReadAllLines(AppPath & "\PrimaNota\Beneficiari.csb", System.Text.Encoding.UTF8)
        Array.Sort(Beneficiari)
        For Each b As String In Beneficiari
            If b.Trim <> "" Then ComboBox2.Items.Add(b.Trim)
        Next
    End Sub

    ''' <summary>
    ''' The categories of the Tab chosen (income or expense), as FrmSuddividi lists them.
    ''' </summary>
    Private Sub CaricaCategorie()
        ComboBox3.Items.Clear()
        ComboBox3.Text = ""
        _IDCategorie.Clear()
        For i As Short = 0 To CShort(primanota.Categorie_Count - 1)
            If primanota.Categorie_Item(i).Entrata = (Tab = ClsPrimaNota.EnuTab.Entrata) Then
                ComboBox3.Items.Add(primanota.Categorie_Item(i).Descrizione)
                _IDCategorie.Add(primanota.Categorie_Item(i).ID)
            End If
        Next
        CaricaSottoCategorie()
    End Sub

    Private Sub CaricaSottoCategorie()
        ComboBox4.Items.Clear()
        ComboBox4.Text = ""
        _IDSottoCategorie.Clear()
        Dim IDCatego As Integer = IDScelto(ComboBox3, _IDCategorie)
        If IDCatego = 0 Then Exit Sub
        For i As Short = 0 To CShort(primanota.SottoCategorie_Count - 1)
            If primanota.SottoCategorie_Item(i).IDCatego = IDCatego Then
                ComboBox4.Items.Add(primanota.SottoCategorie_Item(i).Descrizione)
                _IDSottoCategorie.Add(primanota.SottoCategorie_Item(i).ID)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The ID of the item that the box's text names (chosen or typed), 0 when it names none.
    ''' </summary>
    Private Function IDScelto(ByVal combo As ComboBox, ByVal IDs As List(Of Integer)) As Integer
        Dim i As Integer = combo.FindStringExact(combo.Text.Trim)
        If i = -1 Then Return 0
        Return IDs(i)
    End Function

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' the splits' categories are the old Tab's
        _Suddivisioni = Nothing
        CaricaCategorie()
    End Sub

    ''' <summary>
    ''' Chosen or typed: the subcategories are always the category's that the box names.
    ''' </summary>
    Private Sub ComboBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.TextChanged
        CaricaSottoCategorie()
    End Sub

    Private Sub ButtonBeneficiario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBeneficiario.Click
        Dim nome As String = ComboBox2.Text.Trim
        If nome = "" Or ComboBox2.FindStringExact(nome) <> -1 Then Exit Sub
        System.IO.File.AppendAllText(AppPath & "\PrimaNota\Beneficiari.csb", nome & vbCrLf, System.Text.Encoding.UTF8)
        CaricaBeneficiari()
        ComboBox2.SelectedIndex = ComboBox2.FindStringExact(nome)
    End Sub

    Private Sub ButtonCategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCategoria.Click
        Dim nuova As ClsPrimaNota.StrCategorie
        nuova.Descrizione = ComboBox3.Text.Trim
        If nuova.Descrizione = "" Or ComboBox3.FindStringExact(nuova.Descrizione) <> -1 Then Exit Sub
        nuova.Entrata = (Tab = ClsPrimaNota.EnuTab.Entrata)
        primanota.Categorie_Add = nuova
        CaricaCategorie()
        ComboBox3.SelectedIndex = ComboBox3.FindStringExact(nuova.Descrizione)
    End Sub

    Private Sub ButtonSottoCategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSottoCategoria.Click
        Dim nuova As ClsPrimaNota.StrSottoCategorie
        nuova.Descrizione = ComboBox4.Text.Trim
        nuova.IDCatego = IDScelto(ComboBox3, _IDCategorie)
        If nuova.Descrizione = "" Or nuova.IDCatego = 0 Or ComboBox4.FindStringExact(nuova.Descrizione) <> -1 Then Exit Sub
        primanota.SottoCategorie_Add = nuova
        CaricaSottoCategorie()
        ComboBox4.SelectedIndex = ComboBox4.FindStringExact(nuova.Descrizione)
    End Sub

    ''' <summary>
    ''' FrmSuddividi as its header asks: primanota, Tab and the splits so far; the splits read back once it hides,
    ''' their total the movement's amount.
    ''' </summary>
    Private Sub ButtonSuddividi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSuddividi.Click
        Dim frm As New FrmSuddividi
        frm.primanota = primanota
        frm.Tab = Tab
        frm.suddivisioni = _Suddivisioni
        frm.Text = "Suddivisioni"
        frm.ShowDialog(Me)
        _Suddivisioni = frm.suddivisioni
        frm.Dispose()
        Dim totale As Double = 0
        If _Suddivisioni IsNot Nothing Then
            For Each s As ClsPrimaNota.StrSuddivisione In _Suddivisioni
                totale += s.Importo
            Next
        End If
        If totale <> 0 Then TextBox1.Text = CtrlNUEuro(CStr(totale))
    End Sub

    Private Sub ButtonSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalva.Click
        If ComboBox1.SelectedIndex = -1 Or Not IsNumeric(TextBox1.Text) Then Exit Sub
        Dim nota As New ClsPrimaNota.StrPrimaNota
        nota.IDConto = _IDConti(ComboBox1.SelectedIndex)
        nota.numero = primanota.NewNumero + 1
        nota.DataOperazione = DateTimePicker1.Value.Date
        nota.Beneficiario = ComboBox2.Text.Trim
        nota.IDCategoria = IDScelto(ComboBox3, _IDCategorie)
        nota.IDSottoCategoria = IDScelto(ComboBox4, _IDSottoCategorie)
        nota.Importo = CDbl(TextBox1.Text)
        nota.IDTipoOperazione = Tab
        nota.Entrata = (Tab = ClsPrimaNota.EnuTab.Entrata)
        nota.Uscita = Not nota.Entrata
        nota.Suddivisione = _Suddivisioni IsNot Nothing AndAlso _Suddivisioni.Length > 0
        nota.Suddivisioni = _Suddivisioni
        nota.Note = ""
        primanota.Add = nota

        _Suddivisioni = Nothing
        ComboBox2.Text = ""
        TextBox1.Text = "0,00"
        CaricaCategorie()
        CaricaMovimenti()
    End Sub

    Private Sub ButtonElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina.Click
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        primanota.Delete(CInt(ListView1.SelectedItems(0).Text))
        CaricaMovimenti()
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub
End Class
