''' <summary>
''' A dialog that lets the operator pick an article shown under the LOTTERIE tab, either by tapping
''' its photo or by scanning a barcode, and build up an amount with fixed-value buttons. The public
''' fields Vincita and IDArt hold that amount and article when the dialog closes with OK or Cancel.
''' On load it fills the photo list from the first subcategory of category 6, loads the operators
''' and fills the movements grid. The grid merges sold and paid amounts per article for the calendar
''' date, optionally for one operator, and reloads when the date or operator changes. Button12
''' prints the grid with its totals and balance.
''' </summary>
Public Class FrmVincite

    ''' <summary>
    ''' Running total from the amount buttons; Cancel and Button11 reset it to 0.
    ''' </summary>
    Public Vincita As Double = 0
    ''' <summary>
    ''' Set by a photo click or a barcode scan, whichever happened last.
    ''' </summary>
    Public IDArt As Integer = 0

    ''' <summary>
    ''' Article list loaded once in Load and shared by the photo list, the barcode lookup and
    ''' CaricaMovimenti.
    ''' </summary>
    Private MyArtsVincite As New ArtVendita
    ''' <summary>
    ''' Filled by CaricaOperatori in the same order as ComboBox1's items, so a combo index also
    ''' indexes this collection.
    ''' </summary>
    Private COperatori As clsOperatori

    Private Sub FrmVincite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ListaFoto() As FotoList
        Dim Tg As Integer = 16
        Dim TitoloTab As String = "LOTTERIE"

        ' Only the first row is used and it always replaces the default 16; Rows(0) needs the
        ' query to return at least one row.
        Dim DTGrp As DataTable = Dbase.DatasetOpen("Select top 1 ID from Sottocatego where IDCatego = 6")
        Tg = DTGrp.Rows(0).Item(0)


        Dim PathImg As String = AppLocal & TouchForm.Default.PathImg
        MyArtsVincite.OpenSottoCatego(Tg, 1)

        Dim Xc, indx As Short

        indx = MyArtsVincite.STCount

        ' With no articles this is ReDim (0 To -1), an empty array, and the loop below does not
        ' run.
        ReDim ListaFoto(0 To indx - 1)
        For Xc = 0 To indx - 1
            ListaFoto(Xc) = New FotoList
            With MyArtsVincite
                ListaFoto(Xc).Path = .STField(Xc, ArtVendita.Campo.Img)
                ListaFoto(Xc).Etichetta = .STField(Xc, ArtVendita.Campo.Etichetta)
                ListaFoto(Xc).Posizione = .STField(Xc, ArtVendita.Campo.Posizione)
                ListaFoto(Xc).Nome = .STField(Xc, ArtVendita.Campo.Descrizione)
                ListaFoto(Xc).IDArt = .STField(Xc, ArtVendita.Campo.ID)
                ' Keeps the article's position in MyArtsVincite next to its ID.
                ListaFoto(Xc).IndexArt = Xc
            End With
        Next

        PhotoListView1.CaricaListaArticoli(ListaFoto, TitoloTab, PathImg)

        CaricaOperatori()

        CaricaMovimenti()
    End Sub

    Private Sub PhotoListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PhotoListView1.Click
        Dim Index As Integer
        Dim IndexPhoto As Integer
        Dim IndexView As Short

        If PhotoListView1.SelectedItems.Count = 0 Then Exit Sub

        ' The selected item's Tag is read as a Photo; its IDArt becomes the chosen article, and
        ' focus goes back to the scan box for the next entry.
        With CType(PhotoListView1.SelectedItems.Item(0).Tag, Photo)
            Index = .IndexArt
            IndexPhoto = .IDArt
            IndexView = PhotoListView1.SelectedIndices(0)

            Label2.Text = .Description
            Label3.Text = "Numero Seriale"
            IDArt = .IDArt

            TxtFocus()

        End With
    End Sub

    ''' <summary>
    ''' Clears Vincita before closing, so a cancelled dialog reports 0.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Vincita = 0
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Buttons 1 to 8 add 1, 2, 5, 10, 50, 100, 500 and 1000; pressing 10, 5 and 5 gives 20 and
    ''' shows €.20.00, with the decimal mark following the current culture.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Vincita += 1
        VedoVincita()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Vincita += 2
        VedoVincita()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Vincita += 5
        VedoVincita()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Vincita += 10
        VedoVincita()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Vincita += 50
        VedoVincita()
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Vincita += 100
        VedoVincita()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Vincita += 500
        VedoVincita()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Vincita += 1000
        VedoVincita()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Vincita = 0
        VedoVincita()
    End Sub

    Private Sub VedoVincita()
        ' No thousands grouping: 1250 is shown as €.1250.00.
        Label4.Text = "€." & Format(Vincita, "####0.00")
        TxtFocus()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim Indx As Short
        If e.KeyChar = ChrW(13) Then
            ' Only Enter on numeric text of at least 14 characters is handled; the first 14
            ' characters are shown as the serial, and the article ID comes from CodbarIDArt on the
            ' full text.
            If IsNumeric(sender.text) And sender.text.tostring.length >= 14 Then
                Label3.Text = sender.text.tostring.substring(0, 14)
                IDArt = CodbarIDArt(sender.text)

                ' Linear search for the description; if the ID is not in the list, Label2 keeps
                ' its previous text.
                For Indx = 0 To MyArtsVincite.STCount - 1
                    If MyArtsVincite.STField(Indx, Talnevel.ArtVendita.Campo.ID) = IDArt Then
                        Label2.Text = MyArtsVincite.STField(Indx, Talnevel.ArtVendita.Campo.Descrizione)
                        Exit For
                    End If
                Next
            End If
            ' The box is cleared after every Enter, valid or not.
            sender.text = ""
        End If
    End Sub


    Private Sub PhotoListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PhotoListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Selecting and focusing the box puts the next keyboard or scanner input there.
    ''' </summary>
    Private Sub TxtFocus()
        TextBox1.SelectAll()
        TextBox1.Focus()
    End Sub

    Private Sub FrmVincite_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TxtFocus()
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        CaricaMovimenti()
    End Sub

    Private Sub CaricaOperatori()

        COperatori = New clsOperatori

        ComboBox1.Items.Clear()

        For Tg As Short = 0 To COperatori.Count - 1
            ComboBox1.Items.Add(COperatori(Tg).Nome)
        Next

        ' Starts with no operator selected, which CaricaMovimenti treats as all operators.
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = -1

    End Sub

    Private Sub CaricaMovimenti()
        Dim Righe As DataRow()
        Dim MyDtVinte As DataTable
        Dim MyDtVendi As DataTable
        Dim Indx As Short
        Dim ListViewItm As ListViewItem
        Dim myArrInt(0) As Integer
        Dim MyQueryVinte As QueryGest
        Dim MyQueryVendi As QueryGest
        Dim arr(2) As String
        Dim MyRow As DataRow

        ListView1.Items.Clear()

        ' Without articles the grid is left empty and no queries run.
        If MyArtsVincite.STCount = 0 Then Exit Sub

        ' The _02 queries take only the date; the _03 queries also filter by operator, by ID for
        ' wins but by the trimmed combo text for sales.
        If ComboBox1.SelectedIndex = -1 Then
            MyQueryVinte = New QueryGest("Lotterie_Vincite_02")
            MyQueryVinte(0).Valore = MonthCalendar1.SelectionStart
        Else
            MyQueryVinte = New QueryGest("Lotterie_Vincite_03")
            MyQueryVinte(0).Valore = MonthCalendar1.SelectionStart
            MyQueryVinte(1).Valore = COperatori(ComboBox1.SelectedIndex).ID
        End If

        MyDtVinte = MyQueryVinte.Dtable



        If ComboBox1.SelectedIndex = -1 Then
            MyQueryVendi = New QueryGest("Lotterie_Vendite_02")
            MyQueryVendi(0).Valore = MonthCalendar1.SelectionStart
        Else
            MyQueryVendi = New QueryGest("Lotterie_Vendite_03")
            MyQueryVendi(0).Valore = MonthCalendar1.SelectionStart
            MyQueryVendi(1).Valore = ComboBox1.Text.Trim

        End If

        MyDtVendi = MyQueryVendi.Dtable

        Dim Count As Short = 0

        ' Each sales row gives one grid line: description, sold amount, and the paid amount of the
        ' first win row with the same IDArt, or "0,00". Sold IDs go into myArrInt for the second
        ' pass.
        If MyDtVendi.Rows.Count > 0 Then
            ReDim myArrInt(0 To MyDtVendi.Rows.Count - 1)

            For Each MyRow In MyDtVendi.Rows
                arr(0) = MyRow.Item("Descrizione").ToString.Trim
                arr(1) = MyRow.Item("Impo")
                Righe = MyDtVinte.Select("IDArt = " & MyRow.Item("IDArt"))
                If Righe.Length > 0 Then
                    arr(2) = Righe(0).Item("Impo")
                Else
                    arr(2) = "0,00"
                End If
                ListViewItm = New ListViewItem(arr)
                ListView1.Items.Add(ListViewItm)

                myArrInt(Count) = MyRow.Item("IDArt")

                Count += 1
            Next
        End If

        ' Win rows whose IDArt has no sales line get their own line with "0,00" sold. With sales A
        ' 20 and B 10 and wins A 5 and C 50, the grid shows A 20/5, B 10/0,00 and C 0,00/50.
        If MyDtVinte.Rows.Count > 0 Then

            For Each MyRow In MyDtVinte.Rows
                Dim Trovato As Boolean = False
                For Xc As Short = 0 To myArrInt.Length - 1
                    If myArrInt(Xc) = MyRow.Item("IDArt") Then
                        Trovato = True
                    End If
                Next
                If Not Trovato Then
                    arr(0) = MyRow.Item("Descrizione").ToString.Trim
                    arr(1) = "0,00"
                    arr(2) = MyRow.Item("Impo")

                    ListViewItm = New ListViewItem(arr)
                    ListView1.Items.Add(ListViewItm)
                End If
            Next
        End If

        ' Both query objects are released once their tables have been read.
        MyQueryVendi.Kill()
        MyQueryVinte.Kill()

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim MyRowStampa As DataRow
        Dim MydtStampa As New Talnevel.DsVincite.DtVinciteDataTable

        If ListView1.Items.Count = 0 Then Exit Sub

        Dim Imposto As Double = 0
        Dim Pagamenti As Double = 0

        ' Copies each grid line into the report table and sums the sold column (Imposto) and the
        ' paid column (Pagamenti) from the cell text with CDbl.
        For Indx As Short = 0 To ListView1.Items.Count - 1
            MyRowStampa = MydtStampa.NewRow
            With ListView1.Items(Indx)
                MyRowStampa(0) = .SubItems(0).Text
                MyRowStampa(1) = .SubItems(1).Text
                Imposto += CDbl(.SubItems(1).Text)
                MyRowStampa(2) = .SubItems(2).Text
                Pagamenti += CDbl(.SubItems(2).Text)
            End With
            MydtStampa.Rows.Add(MyRowStampa)
        Next

        Dim Rpt As New Talnevel.RepStampaVincite

        ' String formulas are wrapped in double quotes so the report reads them as literals; the
        ' numbers use InvariantCulture so the formula always gets a dot as decimal mark.
        Rpt.DataDefinition.FormulaFields("UnboundString1").Text = """Stampa del " & MonthCalendar1.SelectionStart & """"
        Rpt.DataDefinition.FormulaFields("UnboundNumber1").Text = Pagamenti.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Rpt.DataDefinition.FormulaFields("UnboundNumber2").Text = Imposto.ToString(System.Globalization.CultureInfo.InvariantCulture)
        ' The balance is sold minus paid: 30 sold and 55 paid prints Saldo: -25.00.
        Rpt.DataDefinition.FormulaFields("UnboundString2").Text = """Saldo: " & Format(Imposto - Pagamenti, "###0.00") & """"

        Rpt.SetDataSource(MydtStampa)
        FormReport.CrystalReportViewer1.ReportSource = Rpt
        FormReport.ShowDialog()

    End Sub

    Private Sub ComboBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Click

    End Sub

    Private Sub ComboBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.LostFocus

    End Sub

    ''' <summary>
    ''' A change of operator reloads the grid, just as a date change does.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        CaricaMovimenti()
    End Sub

End Class
