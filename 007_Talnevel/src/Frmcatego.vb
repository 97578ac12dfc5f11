' Windows Forms screen for maintaining product categories, their subcategories, departments and
' typologies. On load it fills the category list (ListView2) from the CategoAll query into DT, the
' departments into ListRepart and ComboBox1 in the same order, and the active typologies into
' _TipoCatego and ComboTipologia in the same order. Clicking a category copies its row into the
' edit controls and loads its subcategories into ListView3. Label18 carries the ID of the category
' being edited, or "0" for add mode, and both save buttons build the row with Dbase.SQLField
' before adding or updating. Panel2 lets the user switch system categories on and off through
' SetConfig settings and the abilita column, and that filter decides which rows CaricaCategorie
' shows.
Imports RoutForm

Public Class FrmCatego
    ''' <summary>
    ''' Used only by the delete handler to refuse deleting a system category; the other checks in
    ''' this form go through the shared ListCatego instead.
    ''' </summary>
    Private CatSys As New CategoSys
    ''' <summary>
    ''' Category rows from the last CaricaCategorie call; ListView2_Click looks up IDTipologia here
    ''' and visualizzaCategoSistema iterates it, so it must be loaded before either runs.
    ''' </summary>
    Private DT As DataTable
    Private Structure StrTipology
        Dim ID As Integer
        Dim Descrizione As String
        Dim Chiave As String
    End Structure
    ''' <summary>
    ''' Active typologies, kept in the same order as ComboTipologia items so that
    ''' ComboTipologia.SelectedIndex indexes this array directly when saving.
    ''' </summary>
    Private _TipoCatego() As StrTipology

    Public Sub New()
        InitializeComponent()
        ' Button4 is attached here rather than with Handles, so New is the only place the save
        ' routine gets wired.
        AddHandler Button4.Click, AddressOf SALVA_CATEGORIA_Click
    End Sub

    ''' <summary>
    ''' Closes the icon picker and applies the chosen icon; the selected position equals the image
    ''' index because Button5_Click adds exactly one item per image, in order.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        Panel1.Visible = False
        Button5.ImageIndex = ListView1.SelectedIndices(0)
    End Sub

    ''' <summary>
    ''' Opens the icon picker, rebuilding ListView1 with one blank-text item per image in ImgCatego,
    ''' item i showing image i.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        Panel1.Left = 9
        Panel1.Visible = True
        ListView1.Items.Clear()

        Dim X As Short
        For X = 0 To ImgCatego.Images.Count - 1
            ListView1.Items.Add("", X)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the shared ListCatego with a new CategoSys instance when the form closes.
    ''' </summary>
    Private Sub FrmCatego_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ListCatego = New CategoSys
    End Sub

    ''' <summary>
    ''' Categories load first, then departments, then typologies; _TipoCatego must be filled before
    ''' any category click looks up a typology description.
    ''' </summary>
    Private Sub FrmCatego_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaCategorie()
        caricaReparti()
        CaricaTipologie()
    End Sub
    ''' <summary>
    ''' The array is sized for every Tipologia row but filled only with rows whose Attiva is True,
    ''' then trimmed. Example: 5 rows of which 3 are active give indices 0-4, entries 0-2 filled, I
    ''' = 3, and ReDim Preserve to 2 keeps just the three.
    ''' </summary>
    Private Sub CaricaTipologie()
        Dim Qr As New QueryGest("Tipologia")
        ReDim _TipoCatego(Qr.Dtable.Rows.Count - 1)
        Dim Row As DataRow
        Dim I As Short = 0
        For Each Row In Qr.Dtable.Rows
            If Row("Attiva") = True Then
                Dim S As New StrTipology
                S.ID = Row("ID")
                S.Descrizione = Row("tipologia").ToString.Trim
                S.Chiave = Row("chiave").ToString.Trim
                _TipoCatego(I) = S
                I += 1
            End If
        Next
        ComboTipologia.Items.Clear()
        ReDim Preserve _TipoCatego(I - 1)
        For X As Short = 0 To _TipoCatego.Length - 1
            ComboTipologia.Items.Add(_TipoCatego(X).Descrizione)
        Next
        ' The first active typology is preselected so a new category always has one when saved.
        ComboTipologia.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Each department becomes a ListRepart row (ID, "Rep. " + name, sales VAT) and the same label
    ''' is added to ComboBox1, so position X in one list is position X in the other; ListView3_Click
    ''' and the subcategory save rely on that.
    ''' </summary>
    Private Sub caricaReparti()
        Dim strsql As String
        Dim dr As SqlClient.SqlDataReader
        strsql = "select * from Reparti"
        dr = Dbase.EseguiQuery(strsql)
        ListRepart.Items.Clear()
        ComboBox1.Items.Clear()
        Dim item As System.Windows.Forms.ListViewItem
        Dim subitem(3) As String
        If dr.HasRows = False Then
            dr.Close()
        Else
            Do While dr.Read()

                subitem(0) = dr("ID")
                subitem(1) = "Rep. " & RTrim(dr("Reparto"))
                subitem(2) = dr("IVAVendita")
                item = New System.Windows.Forms.ListViewItem(subitem)
                ListRepart.Items.Add(item)
                ComboBox1.Items.Add("Rep. " & dr("Reparto").ToString.Trim)
            Loop
            ' The first department is preselected so a new category gets an IDReparto on save.
            ListRepart.Items(0).Selected = True
            dr.Close()
        End If
    End Sub
    ''' <summary>
    ''' Empties the CategoAll table of the shared dataset, if it exists, before a new QueryGest is
    ''' built for it; the returned table becomes DT.
    ''' </summary>
    Private Function ReturnDtableCatego() As DataTable
        If Dbase.myDataSet.Tables("CategoAll") Is Nothing = False Then Dbase.myDataSet.Tables("CategoAll").Clear()
        Dim Qr As New QueryGest("CategoAll")
        Return Qr.Dtable
    End Function
    ''' <summary>
    ''' Sub-item layout, read back by position in ListView2_Click: 0 ID, 1 name, 2 Reparto, 3 sales
    ''' VAT, 4 Aggio (blank when null), 5 Nofiscale, 6 invisibile, 7 ImgIndex, 8 Posizione. An empty
    ''' table leaves the list cleared.
    ''' </summary>
    Private Sub CaricaCategorie()
        DT = ReturnDtableCatego()
        Dim item As System.Windows.Forms.ListViewItem
        Dim subitem(9) As String
        ListView2.Items.Clear()
        If DT.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim Visibile As Boolean = True
        For Each Row As DataRow In DT.Rows
            subitem(0) = Row("ID")
            subitem(1) = RTrim(Row("Categoria"))
            subitem(2) = RTrim(Row("Reparto"))
            subitem(3) = Row("IVAVendita")
            If Row("Aggio") Is DBNull.Value Then
                subitem(4) = ""
            Else
                subitem(4) = Row("Aggio")
            End If
            subitem(5) = Row("Nofiscale")
            subitem(6) = Row("invisibile")

            If Row("ImgIndex") Is DBNull.Value Then
                ' A null image index falls back to image 23, the same default ListView2_Click uses
                ' for negative values.
                subitem(7) = 23
            Else
                subitem(7) = Row("ImgIndex")
            End If

            subitem(8) = Row("Posizione")
            item = New System.Windows.Forms.ListViewItem(subitem)
            'les categories systemes
            If ListCatego.CategoSistema(RTrim(Row("Categoria"))) Then
                item.ForeColor = Color.DarkGray
            End If
            ' The ten named categories are hidden when their SetConfig switch is False; any other
            ' name is always shown. Example: with SetConfig.Default.Bar False the BAR row is built
            ' but never added.
            Select Case RTrim(Row("Categoria"))
                Case "ABBIGLIAMENTO"
                    If SetConfig.Default.Abbigliamento = False Then Visibile = False
                Case "TABACCHI"
                    If SetConfig.Default.Tabacchi = False Then Visibile = False
                Case "ALIMENTARI"
                    If SetConfig.Default.Alimentari = False Then Visibile = False
                Case "BAR"
                    If SetConfig.Default.Bar = False Then Visibile = False
                Case "EDICOLA"
                    If SetConfig.Default.Edicola = False Then Visibile = False
                Case "FERRAMENTA"
                    If SetConfig.Default.Ferramenta = False Then Visibile = False
                Case "LIBRERIA"
                    If SetConfig.Default.Libreria = False Then Visibile = False
                Case "LOTTERIE"
                    If SetConfig.Default.Lotterie = False Then Visibile = False
                Case "PIZZERIA"
                    If SetConfig.Default.Pizzeria = False Then Visibile = False
                Case "RISTORANTE"
                    If SetConfig.Default.Ristorante = False Then Visibile = False
                Case Else
                    Visibile = True
            End Select
            If Visibile = True Then
                ListView2.Items.Add(item)
            End If
            ' Reset for the next row, since a hidden category only sets the flag to False and
            ' never back.
            Visibile = True
        Next
    End Sub

    ''' <summary>
    ''' The item text is sub-item 0, the category ID, and it goes into Label18 so later saves update
    ''' this row. Checkbox states come from the "True"/"False" text of sub-items 5 and 6, converted
    ''' implicitly.
    ''' </summary>
    Private Sub ListView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.Click
        Dim ID As Integer = ListView2.Items(ListView2.SelectedIndices(0)).Text
        Label18.Text = ID
        Dim SelectCatego As Short = ListView2.SelectedIndices(0)
        TextBox1.Text = ListView2.Items(SelectCatego).SubItems(1).Text
        CheckBox2.Checked = ListView2.Items(SelectCatego).SubItems(6).Text
        CheckBox1.Checked = ListView2.Items(SelectCatego).SubItems(5).Text
        ' Enabled is always ticked on selection, so saving writes abilita = True.
        CheckBox3.Checked = True
        Dim IDTipo As Integer = 0
        ' The typology is resolved in three steps: IDTipologia from DT by category ID, its
        ' description from _TipoCatego, then the combo entry with that text; if no match is found
        ' the combo keeps its previous selection.
        For Each Ro As DataRow In DT.Rows
            If ID = Ro("ID") Then
                IDTipo = Ro("IDTipologia")
            End If
        Next
        Dim Des As String = ""
        For J As Short = 0 To _TipoCatego.Length - 1
            If IDTipo = _TipoCatego(J).ID Then
                Des = _TipoCatego(J).Descrizione
                Exit For
            End If
        Next
        For X As Short = 0 To ComboTipologia.Items.Count - 1
            If ComboTipologia.Items(X) = Des Then
                ComboTipologia.SelectedIndex = X
                Exit For
            End If
        Next
        ' Sub-item 7 text is compared with 0 by implicit conversion; negative values fall back to
        ' image 23.
        If ListView2.Items(SelectCatego).SubItems(7).Text >= 0 Then
            Button5.ImageIndex = ListView2.Items(SelectCatego).SubItems(7).Text
        Else
            Button5.ImageIndex = 23
        End If
        TextBox1.Enabled = True
        ComboTipologia.Enabled = True
        ' System categories keep their name and typology locked, while flags, commission, image
        ' and department stay editable.
        If ListCatego.CategoSistema(TextBox1.Text.ToUpper) Then
            TextBox1.Enabled = False
            ComboTipologia.Enabled = False
        End If

        TxtAggio.Text = ListView2.Items(SelectCatego).SubItems(4).Text
        LabPos.Text = ListView2.Items(SelectCatego).SubItems(8).Text
        ' A blank commission is shown as "0".
        If TxtAggio.Text = "" Then TxtAggio.Text = "0"
        Dim Rep As Short = ListView2.Items(SelectCatego).SubItems(2).Text

        ' The Reparto text is converted to a number and used as a 1-based position in ListRepart;
        ' for example 3 selects ListRepart.Items(2), the third department row loaded.
        ListRepart.Items(Rep - 1).Selected = True
        CaricaSottoCatego(ID)
        ' The pencil image and tooltip signal edit mode; Button9 becomes visible to return to add
        ' mode.
        Button4.Image = My.Resources.Symbol_Pencil_2
        ToolTip1.Show("Modifica Categoria esistente", Button4, 1000)
        Button9.Visible = True
    End Sub


    ''' <summary>
    ''' System categories are refused before asking for confirmation; after deletion the form
    ''' returns to add mode with Label18 "0" and an empty subcategory list.
    ''' </summary>
    Private Sub DEL_CATEGORIA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim Catego As String = ListView2.Items(ListView2.SelectedIndices(0)).SubItems(1).Text
        If CatSys.CategoSistema(Catego) Then
            MsgBox("Impossibile eliminare la Categoria selezionata, Categoria di sistema!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Risp As Short = MsgBox("Sei sicuro di eliminare la categoria " & ListView2.Items(ListView2.SelectedIndices(0)).SubItems(1).Text & " selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Risp = MsgBoxResult.No Then Exit Sub
        ' Subcategories of the category are deleted before the category row itself, so none remain
        ' pointing at a removed IDCatego.
        Dbase.SQLDelRecord("SottoCatego", "IDCatego = " & CInt(ListView2.Items(ListView2.SelectedIndices(0)).SubItems(0).Text))
        Dbase.SQLDelRecord("Categorie", "ID = " & CInt(ListView2.Items(ListView2.SelectedIndices(0)).SubItems(0).Text))
        CaricaCategorie()
        Button4.Image = Button3.Image
        Button9.Visible = False
        ListView3.Items.Clear()
        Label18.Text = "0"
    End Sub

    ''' <summary>
    ''' Buttons are identified by position: 0 closes, 2 opens departments, 4 opens the article
    ''' mover, 5 opens subcategory reordering for the selected category, 9 shows the system-category
    ''' panel; other positions do nothing.
    ''' </summary>
    Private Sub ToolBar3_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar3.ButtonClick
        Select Case ToolBar3.Buttons.IndexOf(e.Button)
            Case 0

                Me.Close()
            Case 2
                Dim Rep As New FrmReparti
                Rep.Text = "Gestione Reparti"
                Rep.Icon = Me.Icon
                Rep.WindowState = FormWindowState.Normal
                Rep.TopMost = True
                Rep.ShowDialog()
            Case 4
                Dim Sp As New FrmSpostaArticoli
                Sp.Text = "Sposta Articoli"
                Sp.Icon = Me.Icon
                Sp.WindowState = FormWindowState.Normal
                Sp.TopMost = True
                Sp.ShowDialog()
            Case 5
                Dim IDCatego As Integer
                If ListView2.Items.Count = 0 Then Exit Sub
                If ListView2.SelectedIndices.Count = 0 Then
                    MsgBox("Selezionare una Categoria per spostare l'ordine delle Sottocategorie", MsgBoxStyle.Information)
                    Exit Sub
                Else
                    ' The selected item's text is the category ID passed to FrmRiorganizzaST.
                    IDCatego = ListView2.Items(ListView2.SelectedIndices(0)).Text
                End If
                Dim New_RiorganizzaST As New FrmRiorganizzaST
                With New_RiorganizzaST
                    .Owner = Me
                    .IDCatego = IDCatego
                    .ShowDialog(Me)
                End With
            Case 9
                visualizzaCategoSistema()
        End Select
    End Sub

    ''' <summary>
    ''' The commission box and its label are shown only while CheckBox1, saved as Nofiscale, is
    ''' ticked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            TxtAggio.Visible = True
            Label3.Visible = True
        Else
            TxtAggio.Visible = False
            Label3.Visible = False
        End If
    End Sub


    Private Sub TxtAggio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAggio.Click
        TxtAggio.SelectAll()
    End Sub

    ''' <summary>
    ''' When focus leaves, the commission text is replaced by whatever CtrlNU returns for it.
    ''' </summary>
    Private Sub TxtAggio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAggio.LostFocus
        TxtAggio.Text = CtrlNU(TxtAggio.Text)
    End Sub

    ''' <summary>
    ''' Typed characters are upper-cased; the save also calls ToUpper, which covers pasted text.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

    ''' <summary>
    ''' Late-bound call on sender, which is TextBox2 here.
    ''' </summary>
    Private Sub TextBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Click
        sender.selectall()

    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        e.KeyChar = e.KeyChar.ToString.ToUpper

    End Sub

    ''' <summary>
    ''' ID here is the clicked row's position in ListView3, not a database ID. CheckBox4 is the
    ''' inverse of the stored visibile flag, matching the save, which writes visibile 0 when
    ''' CheckBox4 is ticked.
    ''' </summary>
    Private Sub ListView3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView3.Click
        Dim ID As Short
        If sender.Items.Count = 0 Then Exit Sub
        ID = sender.SelectedIndices(0)
        TextBox2.Text = sender.items(ID).SubItems(1).Text

        If sender.items(ID).subitems(2).text = True Then
            CheckBox4.Checked = False
        Else
            CheckBox4.Checked = True
        End If

        ' An IDReparto of "0" means no department of its own; otherwise the ComboBox1 entry at the
        ' position of the ListRepart row with that ID is selected, which works because both lists
        ' share one order.
        If sender.items(ID).subitems(3).text <> "0" Then
            CheckBox5.Checked = True
            For X As Short = 0 To ListRepart.Items.Count - 1
                Dim RepChekc As String = ListRepart.Items(X).SubItems(0).Text
                If RepChekc = sender.items(ID).subitems(3).text Then
                    ComboBox1.SelectedIndex = X
                    Exit For
                End If
            Next
        Else
            CheckBox5.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Sub-items are 0 ID, 1 name, 2 visibile, 3 IDReparto, which ListView3_Click and the
    ''' subcategory save read by position; rows come sorted by name.
    ''' </summary>
    Private Sub CaricaSottoCatego(ByVal IDCatego As Integer)
        Dim strsql = "select * from sottocatego where IDCatego = " & IDCatego & " order by sottocategoria Asc"
        Dim dr As SqlClient.SqlDataReader = Dbase.EseguiQuery(strsql)
        ListView3.Items.Clear()
        Dim item As System.Windows.Forms.ListViewItem
        Dim subitem(3) As String
        If dr.HasRows = False Then
            dr.Close()
        Else
            Do While dr.Read()
                subitem(0) = dr("ID")
                subitem(1) = RTrim(dr("Sottocategoria"))
                subitem(2) = dr("visibile")
                subitem(3) = dr("IDReparto")
                item = New System.Windows.Forms.ListViewItem(subitem)
                ListView3.Items.Add(item)
            Loop
            dr.Close()
            ' The first subcategory is preselected; a save that finds an existing name updates the
            ' matching row.
            If ListView3.Items.Count > 0 Then ListView3.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Button4 (wired in New): saves the category in TextBox1 with its department, typology, flags,
    ''' commission and image. Label18 holds the ID of the category being edited; "0" adds a new one.
    ''' </summary>
    Private Sub SALVA_CATEGORIA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' An empty name saves nothing.
        If TextBox1.Text = "" Then Exit Sub
        Dbase.SQLField("Categoria") = TextBox1.Text.ToUpper
        ' IDReparto and IDTipologia are only set when a selection exists; otherwise this save sets
        ' no value for them.
        If ListRepart.SelectedItems.Count > 0 Then Dbase.SQLField("IDReparto") = ListRepart.SelectedItems(0).SubItems(0).Text
        If ComboTipologia.SelectedIndex >= 0 Then Dbase.SQLField("IDTipologia") = _TipoCatego(ComboTipologia.SelectedIndex).ID
        Dbase.SQLField("Nofiscale") = CheckBox1.Checked
        ' Aggio is written only when the text is numeric; otherwise this save sets no value for
        ' it.
        If IsNumeric(TxtAggio.Text) Then Dbase.SQLField("Aggio") = TxtAggio.Text
        Dbase.SQLField("invisibile") = CheckBox2.Checked
        Dbase.SQLField("abilita") = CheckBox3.Checked
        ' The image index chosen in the icon picker, or the one loaded from the clicked category.
        Dbase.SQLField("ImgIndex") = Button5.ImageIndex
        If Label18.Text = "0" Then
            ' a new category's till button shows its name until the till renames it (Rinomina Etichetta)
            Dbase.SQLField("etichetta") = TextBox1.Text.ToUpper
            Dbase.SQLAddrecord("Categorie")
        Else
            Dbase.SQLUpdateRecord("Categorie", "ID = " & CInt(Label18.Text))
        End If
        ' Label18 is not reset, so after an insert the form stays in add mode and after an update
        ' it keeps editing the same ID.
        CaricaCategorie()
    End Sub

    ''' <summary>
    ''' Saves the name in TextBox2 under the selected category. CheckBox4 ticked stores visibile 0,
    ''' and CheckBox5 decides between the department picked in ComboBox1 and 0.
    ''' </summary>
    Private Sub SALVA_SOTTOCATEGORIA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If TextBox2.Text = "" Then
            Exit Sub
        End If
        Dim Since As Boolean = False
        Dim X As Short
        If ListView2.SelectedIndices.Count = 0 Then
            MsgBox("Selezionare una Categoria per salvare la Sottocategoria", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim IDCatego As Integer = ListView2.Items(ListView2.SelectedIndices(0)).SubItems(0).Text
        Dbase.SQLField("IDCatego") = IDCatego
        Dbase.SQLField("Sottocategoria") = TextBox2.Text.ToUpper
        ' Posizione 900 is written on every save, both for a new row and for an updated one.
        Dbase.SQLField("Posizione") = 900
        If CheckBox4.Checked = True Then
            Dbase.SQLField("visibile") = 0
        Else
            Dbase.SQLField("visibile") = 1
        End If
        If CheckBox5.Checked = True Then
            If ComboBox1.SelectedIndex >= 0 Then
                Dbase.SQLField("IDReparto") = ListRepart.Items(ComboBox1.SelectedIndex).SubItems(0).Text
            End If
        Else
            Dbase.SQLField("IDReparto") = 0
        End If
        ' The comparison ignores case; after Exit For, X still holds the matching row's position,
        ' and the ID on that row is the one updated.
        For X = 0 To ListView3.Items.Count - 1
            If ListView3.Items(X).SubItems(1).Text.ToUpper = TextBox2.Text.ToUpper Then
                Since = True
                Exit For
            End If
        Next
        Dim ID As Integer
        If Since = True Then
            ID = ListView3.Items(X).SubItems(0).Text
            Dbase.SQLUpdateRecord("SottoCatego", "ID = " & ID)

        Else
            Dbase.SQLAddrecord("SottoCatego")
        End If
        CaricaSottoCatego(IDCatego)
        ' Clears the subcategory inputs so the next entry starts blank.
        Azzera_sottocategoria()
    End Sub

    ''' <summary>
    ''' Two checks block deletion: the name in TextBox2 being QUOTIDIANI, and the selected row's ID
    ''' being 16. After deletion the list reloads and ListCatego is replaced with a new CategoSys.
    ''' </summary>
    Private Sub ELIMINA_SOTTOCATEGORIA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView3.Items.Count = 0 Then Exit Sub
        If TextBox2.Text = "QUOTIDIANI" Then
            MsgBox("Attenzione, sottocategoria di sistema, impossibile eliminare!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim ID As Integer = ListView3.Items(ListView3.SelectedIndices(0)).SubItems(0).Text
        If ID = 16 Then
            MsgBox("Impossibile eliminare la sottocategoria selezionata! Sottocategoria di Sistema.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Risp As Short = MsgBox("Sei sicuro di eliminare la Sottocategoria Selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Risp = MsgBoxResult.No Then Exit Sub
        Dbase.SQLDelRecord("Sottocatego", "ID = " & ID)
        ' Label18 holds the category ID set by the last ListView2_Click, and the subcategory list
        ' is reloaded for that ID.
        Dim IDCat As Integer = Label18.Text
        CaricaSottoCatego(IDCat)
        Azzera_sottocategoria()
        ListCatego = New CategoSys
    End Sub
    Private Sub Azzera_sottocategoria()
        TextBox2.Text = ""
        CheckBox4.Checked = False
        CheckBox5.Checked = False
    End Sub

    ''' <summary>
    ''' The department combo shows only while CheckBox5 is ticked; the save writes IDReparto 0 when
    ''' it is not.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If sender.checked = True Then
            ComboBox1.Visible = True
        Else
            ComboBox1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only system categories from DT are listed, each with its name and ID; unlike
    ''' CaricaCategorie, disabled ones are included, shown unchecked, so they can be switched back
    ''' on.
    ''' </summary>
    Private Sub visualizzaCategoSistema()
        Dim item As System.Windows.Forms.ListViewItem
        Dim subitem(1) As String
        Dim Visibile As Boolean = True
        ListView4.Items.Clear()
        For Each Row As DataRow In DT.Rows

            If ListCatego.CategoSistema(RTrim(Row("Categoria"))) Then
                Select Case RTrim(Row("Categoria"))
                    Case "ABBIGLIAMENTO"
                        If SetConfig.Default.Abbigliamento = False Then Visibile = False
                    Case "TABACCHI"
                        If SetConfig.Default.Tabacchi = False Then Visibile = False
                    Case "ALIMENTARI"
                        If SetConfig.Default.Alimentari = False Then Visibile = False
                    Case "BAR"
                        If SetConfig.Default.Bar = False Then Visibile = False
                    Case "EDICOLA"
                        If SetConfig.Default.Edicola = False Then Visibile = False
                    Case "FERRAMENTA"
                        If SetConfig.Default.Ferramenta = False Then Visibile = False
                    Case "LIBRERIA"
                        If SetConfig.Default.Libreria = False Then Visibile = False
                    Case "LOTTERIE"
                        If SetConfig.Default.Lotterie = False Then Visibile = False
                    Case "PIZZERIA"
                        If SetConfig.Default.Pizzeria = False Then Visibile = False
                    Case "RISTORANTE"
                        If SetConfig.Default.Ristorante = False Then Visibile = False
                End Select
                subitem(0) = RTrim(Row("Categoria"))
                subitem(1) = RTrim(Row("ID"))
                item = New System.Windows.Forms.ListViewItem(subitem)
                If Visibile = True Then
                    item.Checked = True
                Else
                    item.Checked = False
                End If
                Visibile = True
                ListView4.Items.Add(item)
            End If

        Next
        Panel2.Left = 3
        Panel2.Visible = True
    End Sub
    ''' <summary>
    ''' Each checked row stores 1 and each unchecked row 0, both into the matching SetConfig switch
    ''' (converted to Boolean) and into that category's abilita column. Example: unchecking BAR
    ''' makes Bar False and abilita 0, so the reload below drops BAR from ListView2.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim X As Short = 0
        For Each Item As ListViewItem In ListView4.Items
            If Item.Checked = True Then
                X = 1
            Else
                X = 0
            End If
            Select Case Item.SubItems(0).Text
                Case "ABBIGLIAMENTO"
                    SetConfig.Default.Abbigliamento = X
                Case "TABACCHI"
                    SetConfig.Default.Tabacchi = X
                Case "ALIMENTARI"
                    SetConfig.Default.Alimentari = X
                Case "BAR"
                    SetConfig.Default.Bar = X
                Case "EDICOLA"
                    SetConfig.Default.Edicola = X
                Case "FERRAMENTA"
                    SetConfig.Default.Ferramenta = X
                Case "LIBRERIA"
                    SetConfig.Default.Libreria = X
                Case "LOTTERIE"
                    SetConfig.Default.Lotterie = X
                Case "PIZZERIA"
                    SetConfig.Default.Pizzeria = X
                Case "RISTORANTE"
                    SetConfig.Default.Ristorante = X
            End Select
            Dbase.EseguiComando("update Categorie set abilita = " & X & " where ID = " & CInt(Item.SubItems(1).Text))
        Next
        ' Settings are saved once after the loop, then categories reload so the new switches take
        ' effect.
        SetConfig.Default.Save()
        CaricaCategorie()
        Panel2.Visible = False
    End Sub

    ''' <summary>
    ''' Closes the panel without writing anything; the checks are rebuilt the next time
    ''' visualizzaCategoSistema runs.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Panel2.Visible = False
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Returns to add mode: Label18 "0" makes the next save insert, and the subcategory list is
    ''' cleared, while TextBox1 and the other edit fields keep their text.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Button4.Image = Button3.Image
        ToolTip1.Show("Aggiungi Categoria", Button4, 2000)
        Button9.Visible = False
        ListView3.Items.Clear()
        Label18.Text = "0"
    End Sub
End Class
