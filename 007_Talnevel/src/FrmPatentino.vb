' Builds sale receipts from articles looked up by barcode or article code. Quantities are entered
' in grams and turned into packs, cartons, kilos and amounts, and a percent discount applies to
' the total. Each receipt is saved as an XML file holding a DocPatentino header row and
' DocElements rows. Saved receipts can then be listed, printed through a Crystal report, reloaded
' for editing, deleted, taken off stock or turned into a purchase order. The editing state is the
' last looked-up article in art and the receipt lines in _Articoli, which stay in step with
' ListView1 rows. Every action on a saved receipt finds its file by rebuilding the name from the
' receipt number and date.
Imports System.Math
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine

Public Class FrmPatentino

    ''' <summary>
    ''' Client list filled by CaricaClienti. Its item indexes match ComboBox1 entries, and
    ''' StampaRicevuta also asks it for the party details printed on a receipt.
    ''' </summary>
    Private clienti As ClsIntestatario
    ''' <summary>
    ''' Article from the latest lookup in Button6_Click. CaricaInLista reads its ID, grams per pack
    ''' (rapporto), packs per carton (Confezione) and pack price, so a lookup has to come before an
    ''' article can be added.
    ''' </summary>
    Private art As ClsArticolo
    ''' <summary>
    ''' Receipt lines, kept in the same order as ListView1 rows because CaricaInLista and
    ''' Button7_Click address both by one shared index. It is Nothing when the receipt has no lines.
    ''' </summary>
    Private _Articoli() As StrArticoli

    ''' <summary>
    ''' One receipt line: quantita in kilos to three decimals, pacchetti and stecche as whole packs
    ''' and cartons, PrzVenditaKg as the price per kilo, and importo as pack price times packs.
    ''' </summary>
    Private Structure StrArticoli
        Dim ID As Integer
        Dim codice As String
        Dim descrizione As String
        Dim quantita As Double
        Dim pacchetti As Integer
        Dim stecche As Integer
        Dim PrzVenditaKg As Double
        Dim importo As Double
    End Structure

    ''' <summary>
    ''' Warehouses. ComboBox2 lists them in the same order, so its selected index picks the
    ''' warehouse in Button11_Click and Button12_Click.
    ''' </summary>
    Private maga As New ClsDocumenti.Magazzini
    ''' <summary>
    ''' Suppliers offered in ComboBox3, from which Button12_Click takes the supplier of the purchase
    ''' order.
    ''' </summary>
    Private Forniord As New ClsIntestatario
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Restores the saved options, fills the client, saved-receipt and warehouse lists, then the
    ''' supplier combo. Focus goes to the code field, ready for scanning.
    ''' </summary>
    Private Sub FrmPatentino_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Proposes the next receipt number. A saved counter of 6 shows 7.
        TextBox1.Text = SetPatentino.Default.NumRicevuta + 1
        TextBox4.Text = SetPatentino.Default.sconto
        CheckBox1.Checked = SetPatentino.Default.CaricaStecche
        CheckBox2.Checked = SetPatentino.Default.ScaricaDaMagazzino
        CheckBox3.Checked = SetPatentino.Default.CaricoAutomatico
        CaricaClienti()
        caricaDocumenti()
        caricaMagazzini()
        TextBox2.SelectAll()
        TextBox2.Focus()
        Forniord.TipoIntestatario = ClsIntestatario.EnuTipology.Fornitori
        Forniord.Load()
        Forniord.CaricaCombo(Me.ComboBox3)
        If SetUte.Default.IDFornTabacchi <> 0 Then
            For I As Int16 = 0 To ComboBox3.Items.Count - 1
                Dim v As ClsIntestatario.StrIntestatario
                v = Forniord.Item(I)
                If v.ID = SetUte.Default.IDFornTabacchi Then
                    ComboBox3.SelectedIndex = I
                    Exit For
                End If
            Next
        Else
            If ComboBox3.Items.Count > 0 Then ComboBox3.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBox2 in maga order and selects the first warehouse; with no warehouses the combo
    ''' stays empty.
    ''' </summary>
    Private Sub caricaMagazzini()
        Me.ComboBox2.Items.Clear()
        If maga.count = 0 Then Exit Sub
        For I As Short = 0 To maga.count - 1
            Me.ComboBox2.Items.Add(maga.Item(I).Descrizione)
        Next
        ComboBox2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Refills the saved-receipt list from every file in the Patentini folder, creating the folder
    ''' first if needed. Sorting and then reversing the paths puts higher leading receipt numbers
    ''' first, so "012..." is listed above "007...". Each row's number, date and totals are read
    ''' from the file's DocPatentino row, not from its name.
    ''' </summary>
    Private Sub caricaDocumenti()
        Dim f() As String
        Dim altrat As String
        Dim data1 As String
        Dim ft As String
        Dim ianno As Integer

        If Not Directory.Exists(Generale.DatiPath & "Patentini\") Then Directory.CreateDirectory(Generale.DatiPath & "Patentini\")

        f = Directory.GetFiles(Generale.DatiPath & "Patentini\")
        ' An empty folder just leaves the list cleared.
        If f Is Nothing Or f.Length = 0 Then ListView2.Items.Clear() : Exit Sub
        Array.Sort(f)
        Array.Reverse(f)
        ListView2.Items.Clear()
        For J As Int16 = 0 To f.Length - 1

            ft = IO.Path.GetFileNameWithoutExtension(f(J))

            ianno = ft.Substring(0, 3)
            altrat = ft.Substring(3, 2)
            data1 = ft.Substring(5, 2)
            ft = ft.Substring(7, 2)

            Dim lbl(3) As String
            Dim viList As ListViewItem
            Dim dt As New DataSet
            dt.ReadXml(f(J))
            lbl(0) = dt.Tables("DocPatentino").Rows(0).Item("Numero")
            Dim data As Date
            data = dt.Tables("DocPatentino").Rows(0).Item("Data")
            ' Column 1 keeps only the date. Column 0 (number) and column 1 (date) are parsed back
            ' by the handlers below to rebuild the file name.
            lbl(1) = data.Date
            ' Saved totals are read back through Rpl, then shown with two decimals for the amount
            ' and three for the kilos.
            lbl(2) = Format(Rpl(dt.Tables("DocPatentino").Rows(0).Item("TotImporto")), "###0.00")
            lbl(3) = Format(Rpl(dt.Tables("DocPatentino").Rows(0).Item("TotKg")), "###0.000")
            viList = New ListViewItem(lbl)
            ListView2.Items.Add(viList)

        Next
    End Sub

    Private Sub CaricaClienti()
        clienti = New ClsIntestatario(ClsIntestatario.EnuTipology.Clienti)
        clienti.Load()
        clienti.CaricaCombo(ComboBox1)
        ' Restores the last chosen client, when the saved index still fits the client list.
        If SetPatentino.Default.ClientiSelectIndex < ComboBox1.Items.Count Then ComboBox1.SelectedIndex = SetPatentino.Default.ClientiSelectIndex
    End Sub

    ''' <summary>
    ''' Shows the chosen client's address and saves the index, so CaricaClienti can restore it at
    ''' the next opening.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex > -1 Then
            Label4.Text = clienti.Item(ComboBox1.SelectedIndex).Indirizzo
            Label5.Text = clienti.Item(ComboBox1.SelectedIndex).Cap
            Label6.Text = clienti.Item(ComboBox1.SelectedIndex).Citta
            Label7.Text = clienti.Item(ComboBox1.SelectedIndex).Prov
            SetPatentino.Default.ClientiSelectIndex = ComboBox1.SelectedIndex
            SetPatentino.Default.Save()
        End If
        TextBox2.SelectAll()
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' The setting controls whether a lookup proposes the grams of one carton or of one pack, and
    ''' it is saved at once.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        SetPatentino.Default.CaricaStecche = CheckBox1.Checked
        SetPatentino.Default.Save()
    End Sub

    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        SetPatentino.Default.ScaricaDaMagazzino = CheckBox2.Checked
        SetPatentino.Default.Save()
    End Sub

    Private Sub TextBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Click
        TextBox2.SelectAll()
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Enter runs the lookup. With automatic loading on, the lookup itself adds the article.
    ''' Otherwise focus moves to the grams box so the quantity can be changed before Enter there or
    ''' Button1 adds it.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            If CheckBox3.Checked Then
                Button6_Click(Button6, Nothing)
            Else
                Button6_Click(Button6, Nothing)
                TextBox3.SelectAll()
                TextBox3.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the article for the typed code, fills the proposed grams and the description, and adds
    ''' the line at once when automatic loading is on.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim IDart As Integer = 0
        ' Only digits are accepted. More than four characters are searched as a barcode, fewer as
        ' an article code: "12345" is a barcode and "1234" a code. The first matching row's IDArt
        ' is taken.
        If IsNumeric(TextBox2.Text) Then
            If TextBox2.Text.Length > 4 Then
                Dim v() As Data.DataRow
                v = Generale.AllCodBarDT.Select("codbar = '" & TextBox2.Text & "'")
                If v.Length > 0 Then
                    IDart = v(0)("IDArt")
                Else
                    MsgBox("Articolo non trovato!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Else
                Dim v() As Data.DataRow
                v = Generale.AllCodBarDT.Select("CodiceArticolo = '" & TextBox2.Text & "'")
                If v.Length > 0 Then
                    IDart = v(0)("IDArt")
                Else
                    MsgBox("Articolo non trovato!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
        Else
            MsgBox("Inserire il Codice di Monopolio o il codice a barre per continuare!", MsgBoxStyle.Information)
            Exit Sub
        End If

        art = New ClsArticolo(IDart)

        ' With cartons on, 10 packs per carton at 20 g per pack proposes 200 g. With cartons off
        ' it proposes 20 g.
        If CheckBox1.Checked Then
            TextBox3.Text = art.Confezione * art.rapporto
        Else
            TextBox3.Text = art.rapporto
        End If

        Label10.Text = art.Descrizione
        If CheckBox3.Checked Then
            CaricaInLista()
        End If
    End Sub

    ''' <summary>
    ''' Adds the grams in TextBox3 for art as a receipt line. An article already on the receipt is
    ''' merged into its row instead of getting a second one. Totals are recalculated afterwards.
    ''' </summary>
    Private Sub CaricaInLista()
        If _Articoli IsNot Nothing Then
            ' Looks for a line with the same article ID.
            For I As Short = 0 To _Articoli.Length - 1
                Dim i1 As Integer
                i1 = I
                If art.ID = _Articoli(I).ID Then
                    ' Merges a repeated item into its existing row. TextBox3 is in grams and
                    ' quantita in kilos, rounded to three decimals (whole grams) through Format. For
                    ' example, 0.500 kg plus 200 g gives 0.700.
                    _Articoli(i1).quantita = Format(_Articoli(i1).quantita + CDbl(TextBox3.Text) / 1000, "###0.000")
                    ' Packs and cartons are recomputed from the merged kilos. Assigning a Double
                    ' to an Integer rounds to the nearest value, with halves going to the even
                    ' number.
                    _Articoli(i1).pacchetti = _Articoli(i1).quantita * 1000 / art.rapporto
                    _Articoli(i1).stecche = _Articoli(i1).pacchetti / art.Confezione
                    _Articoli(i1).importo = _Articoli(i1).pacchetti * art.PrezzoVendita
                    _Articoli(i1).PrzVenditaKg = 1000 / art.rapporto * art.PrezzoVendita
                    Dim vi As ListViewItem
                    Dim n(5) As String
                    n(0) = _Articoli(i1).codice
                    n(1) = _Articoli(i1).descrizione
                    n(2) = Format(_Articoli(i1).quantita, "####0.000")
                    n(3) = _Articoli(i1).pacchetti
                    n(4) = _Articoli(i1).stecche
                    n(5) = Format(_Articoli(i1).importo, "####0.00")
                    vi = New ListViewItem(n)
                    ' Replaces the ListView1 row at the same index as the array entry. This relies
                    ' on the two lists keeping the same order.
                    ListView1.Items(I) = vi
                    CalcolaTotali()
                    TextBox2.SelectAll()
                    TextBox2.Focus()
                    Exit Sub
                End If
            Next
        End If
        Dim st As New StrArticoli
        ' Without a looked-up article nothing is added.
        If art Is Nothing Then Exit Sub
        st.ID = art.ID
        st.descrizione = art.Descrizione
        st.codice = art.CodiceArticolo
        ' Kilos are kept to three decimals; 1234 g becomes 1.234 kg and is shown as "1,234".
        st.quantita = Format(CDbl(TextBox3.Text) / 1000, "###0.000")
        ' For 300 g at 20 g per pack this gives 15 packs. 15 packs over 10 per carton gives 1.5
        ' cartons, which rounds to 2 (halves go to even). The amount is the pack price times 15.
        st.pacchetti = CDbl(TextBox3.Text) / art.rapporto
        st.stecche = CDbl(TextBox3.Text) / art.rapporto / art.Confezione
        ' Price per kilo is packs per kilo times the pack price. At 20 g per pack that is 1000 /
        ' 20 = 50 packs.
        st.PrzVenditaKg = Format(1000 / art.rapporto * art.PrezzoVendita, "###0.00")
        st.importo = art.PrezzoVendita * st.pacchetti
        If _Articoli Is Nothing Then
            ReDim _Articoli(0)
            _Articoli(0) = st
        Else
            ' ReDim Preserve with the old length as the new upper bound adds exactly one slot at
            ' the end.
            ReDim Preserve _Articoli(_Articoli.Length)
            _Articoli(_Articoli.Length - 1) = st
        End If
        Dim n1(5) As String
        n1(0) = st.codice
        n1(1) = st.descrizione
        n1(2) = Format(st.quantita, "####0.000")
        n1(3) = st.pacchetti
        n1(4) = st.stecche
        n1(5) = Format(st.importo, "####0.00")
        Dim vi1 As ListViewItem
        vi1 = New ListViewItem(n1)
        ListView1.Items.Add(vi1)
        TextBox2.SelectAll()
        TextBox2.Focus()
        CalcolaTotali()
    End Sub

    Private Sub CheckBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        SetPatentino.Default.CaricoAutomatico = CheckBox3.Checked
        SetPatentino.Default.Save()
    End Sub

    ''' <summary>
    ''' Adds the looked-up article with the grams currently in TextBox3.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CaricaInLista()
    End Sub

    ''' <summary>
    ''' Any non-numeric text, including an empty box, becomes a selected "0", so the next keystroke
    ''' replaces it.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Not IsNumeric(sender.text) Then
            sender.text = "0"
            TextBox2.SelectAll()
            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected line from both _Articoli and ListView1 at the same index.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim i1 As Int16 = 0

        If ListView1.SelectedIndices.Count = 0 Then
            MsgBox("Selezionare un articolo dalla lista da eliminare", MsgBoxStyle.Information)
        Else
            i1 = ListView1.SelectedIndices(0)

            ' Removing the only line resets the array to Nothing and clears the list.
            If _Articoli.Length = 1 Then
                _Articoli = Nothing
                ListView1.Items.Clear()
            Else
                ' Copies every line except index i1 into an array one slot shorter, keeping their
                ' order. ListView1.RemoveAt on the same index then keeps both lists in step.
                Dim s(_Articoli.Length - 2) As StrArticoli
                Dim J As Int16 = 0
                For I As Short = 0 To _Articoli.Length - 1
                    If I = i1 Then
                    Else
                        s(J) = _Articoli(I)
                        J += 1
                    End If
                Next
                _Articoli = s
                ListView1.Items.RemoveAt(i1)
                Button7.Enabled = False
                CalcolaTotali()
                TextBox2.SelectAll()
                TextBox2.Focus()
            End If
        End If
    End Sub

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        If ListView1.SelectedIndices.Count > 0 Then
            Button7.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds up amounts, kilos and cartons over all lines, then applies TextBox4 as a percent. A
    ''' gross of 250 with 4 gives a discount of 10 and a net of 240. Button2_Click saves these label
    ''' values, so they must reflect the current lines and discount.
    ''' </summary>
    Private Sub CalcolaTotali()
        If _Articoli Is Nothing Then Exit Sub
        If _Articoli.Length = 0 Then Exit Sub
        Dim Tot, Tkg, TSt As Double
        Dim ts As Double
        Dim sconto As Double
        Tot = 0 : Tkg = 0 : TSt = 0

        For I As Short = 0 To _Articoli.Length - 1
            Tot += _Articoli(I).importo
            Tkg += _Articoli(I).quantita
            TSt += _Articoli(I).stecche
        Next

        Me.Label17.Text = Format(Tot, "###0.00")
        Label18.Text = Format(Tkg, "###0.000")
        Label19.Text = TSt

        ' CDbl throws on a non-numeric discount. TextBox4_KeyPress catches this; the other callers
        ' do not.
        sconto = Tot / 100 * CDbl(TextBox4.Text)

        ts = Tot - sconto
        Label20.Text = Format(ts, "###0.00")
        Label21.Text = Format(sconto, "###0.00")
    End Sub

    Private Sub TextBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Click
        TextBox4.SelectAll()
        TextBox4.Focus()
    End Sub

    ''' <summary>
    ''' A typed dot becomes a comma, the separator Rpl also produces. Enter recalculates, and a
    ''' failed conversion leaves the earlier totals showing.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = Chr(13) Then
            Try
                CalcolaTotali()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Non-numeric text is reset to "0" without recalculating. Totals change at the next Enter or
    ''' line change.
    ''' </summary>
    Private Sub TextBox4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        If Not IsNumeric(TextBox4.Text) Then
            TextBox4.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Saves the receipt as XML with one header row and one row per line, then refreshes the
    ''' saved-receipt list. With no lines it does nothing. Header totals are copied from the labels
    ''' CalcolaTotali filled.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If _Articoli Is Nothing Then Exit Sub

        Dim ds As New DataSet
        Dim dtdoc As New DataTable("DocPatentino")
        dtdoc.Columns.Add("Numero", Type.GetType("System.Int32"))
        dtdoc.Columns.Add("data", Type.GetType("System.DateTime"))
        dtdoc.Columns.Add("NumEsercente", Type.GetType("System.String"))
        dtdoc.Columns.Add("TotImporto", Type.GetType("System.Double"))
        dtdoc.Columns.Add("TotKg", Type.GetType("System.Double"))
        dtdoc.Columns.Add("TotStecche", Type.GetType("System.Double"))
        dtdoc.Columns.Add("sconto", Type.GetType("System.Double"))
        dtdoc.Columns.Add("Netto", Type.GetType("System.Double"))
        dtdoc.Columns.Add("TotSconto", Type.GetType("System.Double"))
        dtdoc.Columns.Add("Ditta", Type.GetType("System.String"))
        dtdoc.Columns.Add("IDDitta", Type.GetType("System.Double"))
        dtdoc.Columns.Add("scaricato", Type.GetType("System.Boolean"))

        Dim dr As DataRow
        dr = dtdoc.NewRow
        dr.Item(0) = TextBox1.Text
        dr.Item(1) = DateTimePicker1.Value
        dr.Item(2) = TextBox5.Text
        dr.Item(3) = Label17.Text
        dr.Item(4) = Label18.Text
        dr.Item(5) = Label19.Text
        dr.Item(6) = TextBox4.Text
        dr.Item(7) = Label20.Text
        dr.Item(8) = Label21.Text
        dr.Item(9) = ComboBox1.Text
        ' Stores the selected client's ID, so a client must be selected before saving.
        dr.Item(10) = clienti.Item(ComboBox1.SelectedIndex).ID
        ' Stays False until Button11_Click takes the receipt off stock.
        dr.Item(11) = False

        dtdoc.Rows.Add(dr)
        ds.Tables.Add(dtdoc)

        dtdoc = New DataTable("DocElements")
        dtdoc.Columns.Add("ID", Type.GetType("System.Int32"))
        dtdoc.Columns.Add("CodiceArticolo", Type.GetType("System.String"))
        dtdoc.Columns.Add("Descrizione", Type.GetType("System.String"))
        dtdoc.Columns.Add("Quantita", Type.GetType("System.Double"))
        dtdoc.Columns.Add("pacchetti", Type.GetType("System.Double"))
        dtdoc.Columns.Add("stecche", Type.GetType("System.Double"))
        dtdoc.Columns.Add("PrzVenditaKilo", Type.GetType("System.Double"))
        dtdoc.Columns.Add("Importo", Type.GetType("System.Double"))
        For i As Int16 = 0 To _Articoli.Length - 1
            Dim I1 As Integer
            I1 = i
            dr = dtdoc.NewRow
            dr.Item(0) = _Articoli(I1).ID
            dr.Item(1) = _Articoli(I1).codice
            dr.Item(2) = _Articoli(I1).descrizione
            dr.Item(3) = _Articoli(I1).quantita
            dr.Item(4) = _Articoli(I1).pacchetti
            dr.Item(5) = _Articoli(I1).stecche
            dr.Item(6) = Format(_Articoli(I1).PrzVenditaKg, "###0.00")
            dr.Item(7) = _Articoli(I1).importo
            dtdoc.Rows.Add(dr)
        Next
        ds.Tables.Add(dtdoc)
        Dim d1 As Date
        d1 = DateTimePicker1.Value
        ' File name layout is three-digit receipt number, two-digit year, month and day. Receipt 7
        ' gives "007" followed by six date digits. Every reader below rebuilds this name from
        ' number and date. Saving again with the same number and date overwrites the file, which
        ' is how a receipt reloaded by Button10 replaces its earlier version; only a new file moves the
        ' receipts' counter on.
        Dim ft As String = Format(CInt(TextBox1.Text), "000") & d1.Year.ToString.Substring(2, 2) & Format(d1.Month, "00") & Format(d1.Day, "00")

        If Not Directory.Exists(Generale.DatiPath & "Patentini\") Then Directory.CreateDirectory(Generale.DatiPath & "Patentini\")
        ' Checked before writing, since the write itself creates the file.
        Dim Nuova As Boolean = Not File.Exists(Generale.DatiPath & "Patentini\" & ft & ".xml")
        ds.WriteXml(Generale.DatiPath & "Patentini\" & ft & ".xml")

        MsgBox("Documento Salvato!", MsgBoxStyle.Information)
        ' The counter advances only for a new file. Discount and NumEsercente are kept as defaults
        ' for the next receipt.
        If Nuova Then SetPatentino.Default.NumRicevuta = CInt(TextBox1.Text)
        SetPatentino.Default.sconto = CDbl(TextBox4.Text)
        SetPatentino.Default.NumEsercente = TextBox5.Text
        SetPatentino.Default.Save()
        ' Printing is possible only now that the file exists.
        Button3.Enabled = True
        Button4.Enabled = True
        caricaDocumenti()
    End Sub

    ''' <summary>
    ''' Prints the receipt shown in the editor. Its file is rebuilt from the current number and
    ''' date, so it must have been saved with them.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim d1 As Date
        d1 = DateTimePicker1.Value
        Dim tnum As Integer = CInt(TextBox1.Text)
        StampaRicevuta(d1, tnum)
    End Sub

    ''' <summary>
    ''' Loads a saved receipt, fills the report's formula fields from its header and its detail
    ''' table from its lines, and opens the report form.
    ''' </summary>
    Private Sub StampaRicevuta(ByVal DataRic As Date, ByVal NumRic As Integer)
        Dim ds As New DataSet
        Dim ft As String = Format(NumRic, "000") & DataRic.Year.ToString.Substring(2, 2) & Format(DataRic.Month, "00") & Format(DataRic.Day, "00")
        ds.ReadXml(Generale.DatiPath & "Patentini\" & ft & ".xml")

        Dim dtEle As New DsPatent.DtElementsDataTable
        Dim drNew As Data.DataRow

        ' Line values are read back through Rpl and formatted as text, with three decimals for
        ' kilos and two for prices and amounts.
        For Each di As Data.DataRow In ds.Tables("DocElements").Rows
            drNew = dtEle.NewRow

            drNew.Item("ID") = di.Item("ID")
            drNew.Item("Codice") = di.Item("CodiceArticolo")
            drNew.Item("Descrizione") = di.Item("Descrizione")
            drNew.Item("Kg") = Format(Rpl(di.Item("Quantita")), "###0.000")
            drNew.Item("PrzVendita") = Format(Rpl(di.Item("PrzVenditaKilo")), "###0.00")
            drNew.Item("Importo") = Format(Rpl(di.Item("Importo")), "###0.00")

            dtEle.Rows.Add(drNew)
        Next
        Dim dtdoc As DataTable
        dtdoc = ds.Tables("DocPatentino")

        Dim RpPat As New RptPatentino

        ' String formulas are wrapped in single quotes, and embedded quotes are doubled, so each
        ' value stays one string literal in the formula.
        RpPat.DataDefinition.FormulaFields("UnboundNumber5").Text = SetUte.Default.RivNum
        RpPat.DataDefinition.FormulaFields("UnboundString2").Text = "'" & Replace(SetUte.Default.Citta, "'", "''") & "'"
        RpPat.DataDefinition.FormulaFields("UnboundString3").Text = "'" & Replace(SetUte.Default.indirizzo, "'", "''") & "'"
        RpPat.DataDefinition.FormulaFields("UnboundString4").Text = "'" & dtdoc.Rows(0).Item("Numero") & "'"
        Dim data As Date
        data = dtdoc.Rows(0).Item("data")
        RpPat.DataDefinition.FormulaFields("UnboundString5").Text = "'" & data.Date & "'"
        RpPat.DataDefinition.FormulaFields("UnboundString6").Text = "'" & Replace(dtdoc.Rows(0).Item("Ditta"), "'", "''") & "'"
        RpPat.DataDefinition.FormulaFields("UnboundString7").Text = "'" & dtdoc.Rows(0).Item("NumEsercente") & "'"

        Dim strF As ClsIntestatario.StrIntestatario
        ' Party city, address and VAT number are looked up by the ID saved with the receipt.
        strF = clienti.ReturnFornitore(dtdoc.Rows(0).Item("IDDitta"))
        RpPat.DataDefinition.FormulaFields("UnboundString8").Text = "'" & Replace(strF.Citta, "'", "''") & "'"
        RpPat.DataDefinition.FormulaFields("UnboundString9").Text = "'" & Replace(strF.Indirizzo, "'", "''") & "'"
        RpPat.DataDefinition.FormulaFields("UnboundString15").Text = "'" & strF.PartitaIva & "'"

        ' Str always writes a period as decimal separator, so numeric formulas get
        ' period-separated values whatever the culture.
        RpPat.DataDefinition.FormulaFields("UnboundNumber1").Text = Str(Rpl(dtdoc.Rows(0).Item("TotKg")))
        RpPat.DataDefinition.FormulaFields("UnboundNumber2").Text = Str(Rpl(dtdoc.Rows(0).Item("TotImporto")))
        RpPat.DataDefinition.FormulaFields("UnboundString12").Text = "'" & Rpl(dtdoc.Rows(0).Item("Sconto")) & "'"
        RpPat.DataDefinition.FormulaFields("UnboundNumber3").Text = Str(Rpl(dtdoc.Rows(0).Item("TotSconto")))
        Dim dblTot As Double
        ' Net is the gross minus the discount amount: 250 − 10 gives 240.
        dblTot = Rpl(dtdoc.Rows(0).Item("TotImporto")) - Rpl(dtdoc.Rows(0).Item("TotSconto"))
        RpPat.DataDefinition.FormulaFields("UnboundNumber4").Text = Str(Rpl(dblTot))

        RpPat.SetDataSource(dtEle)

        With FormReport
            .Icon = Me.Icon
            .Text = "Stampa del Documento"
            .CrystalReportViewer1.ReportSource = RpPat
            .Size = New Size(1024, 768)
            .WindowState = FormWindowState.Maximized
        End With
        ' The cast requires this form to have an FrmTraspare as Owner.
        CType(Owner, FrmTraspare).CreazioneForms(FormReport, FormReport.Text, False)
    End Sub

    ''' <summary>
    ''' Replaces dots with commas, then converts the text to Double by the current culture. With a
    ''' comma-decimal culture, text saved as "0.700" reads as 0.7.
    ''' </summary>
    Private Function Rpl(ByVal value As String) As Double
        Return Replace(value, ".", ",")
    End Function

    ''' <summary>
    ''' Prints the receipt selected in the saved list.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim i As Int16 = ListView2.SelectedIndices(0)
        Dim d1 As Date
        d1 = ListView2.Items(i).SubItems(1).Text
        Dim tnum As Integer = ListView2.Items(i).SubItems(0).Text
        StampaRicevuta(d1, tnum)
    End Sub

    ''' <summary>
    ''' Deletes the selected receipt's file after confirmation; Cancel keeps it. A failed delete is
    ''' ignored, and the list is reloaded either way.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim i As Int16 = ListView2.SelectedIndices(0)

        Dim d1 As Date
        d1 = ListView2.Items(i).SubItems(1).Text
        Dim tnum As Integer = ListView2.Items(i).SubItems(0).Text
        Dim ft As String = Format(tnum, "000") & d1.Year.ToString.Substring(2, 2) & Format(d1.Month, "00") & Format(d1.Day, "00")

        Dim tst As Int16
        tst = MsgBox("Sei sicuro di eliminare la ricevuta selezionata?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical)
        If tst = MsgBoxResult.Cancel Then Exit Sub
        Try
            IO.File.Delete(Generale.DatiPath & "Patentini\" & ft & ".xml")
        Catch ex As Exception

        End Try
        caricaDocumenti()
    End Sub

    ''' <summary>
    ''' Loads the selected receipt back into the editor: client, number, date, NumEsercente,
    ''' discount and lines. Saving again with the same number and date then overwrites its file.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim i As Int16 = ListView2.SelectedIndices(0)

        Dim d1 As Date
        d1 = ListView2.Items(i).SubItems(1).Text
        Dim tnum As Integer = ListView2.Items(i).SubItems(0).Text
        Dim ft As String = Format(tnum, "000") & d1.Year.ToString.Substring(2, 2) & Format(d1.Month, "00") & Format(d1.Day, "00")

        Dim ds As New DataSet
        ds.ReadXml(Generale.DatiPath & "Patentini\" & ft & ".xml")

        Dim IDFor As Integer
        IDFor = ds.Tables("DocPatentino").Rows(0).Item("IDDitta")

        ' Indexes are shared between ComboBox1 and clienti. If no client matches IDDitta, the
        ' current selection stays, and only with no selection at all is the first client taken.
        For J As Int16 = 0 To ComboBox1.Items.Count - 1
            Dim strF As ClsIntestatario.StrIntestatario
            strF = clienti.Item(J)
            If strF.ID = IDFor Then
                ComboBox1.SelectedIndex = J
                Exit For
            End If
        Next


        If ComboBox1.SelectedIndex = -1 Then ComboBox1.SelectedIndex = 0
        Me.TextBox1.Text = ds.Tables("DocPatentino").Rows(0).Item("Numero")

        Dim data1 As Date
        data1 = ds.Tables("DocPatentino").Rows(0).Item("Data")
        DateTimePicker1.Value = data1.Date

        Me.TextBox5.Text = ds.Tables("DocPatentino").Rows(0).Item("NumEsercente")
        ' The saved discount is converted through Rpl and written back as text in the current
        ' culture.
        Me.TextBox4.Text = Rpl(ds.Tables("DocPatentino").Rows(0).Item("sconto"))

        ' The editor's lines are replaced entirely by the file's lines, sized to the row count.
        ReDim _Articoli(ds.Tables("DocElements").Rows.Count - 1)
        Dim I1 As Int16 = 0
        For Each dr As DataRow In ds.Tables("DocElements").Rows
            Dim v1 As StrArticoli
            v1.ID = dr.Item("ID")
            v1.codice = dr.Item("CodiceArticolo")
            v1.descrizione = dr.Item("Descrizione")
            v1.quantita = Rpl(dr.Item("Quantita"))
            v1.pacchetti = Rpl(dr.Item("pacchetti"))
            v1.PrzVenditaKg = Rpl(dr.Item("PrzVenditaKilo"))
            v1.stecche = Rpl(dr.Item("Stecche"))
            v1.importo = Rpl(dr.Item("Importo"))
            _Articoli(I1) = v1
            I1 += 1
        Next

        CaricaTutti()

        ' Button4 is available only for a receipt not yet taken off stock.
        If ds.Tables("DocPatentino").Rows(0).Item("scaricato") = False Then
            Button4.Enabled = True
        Else
            Button4.Enabled = False
        End If

        TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from _Articoli in array order, restoring the shared-index rule, then
    ''' refreshes totals.
    ''' </summary>
    Private Sub CaricaTutti()
        Dim vi As ListViewItem
        Dim n(5) As String
        If _Articoli IsNot Nothing Then
            ListView1.Items.Clear()
            For I As Short = 0 To _Articoli.Length - 1
                Dim I1 As Integer
                I1 = I
                n(0) = _Articoli(I1).codice
                n(1) = _Articoli(I1).descrizione
                n(2) = Format(_Articoli(I1).quantita, "####0.000")
                n(3) = _Articoli(I1).pacchetti
                n(4) = _Articoli(I1).stecche
                n(5) = Format(_Articoli(I1).importo, "####0.00")
                vi = New ListViewItem(n)
                Me.ListView1.Items.Add(vi)
            Next
        End If
        CalcolaTotali()
        TextBox2.SelectAll()
        TextBox2.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

    End Sub

    ''' <summary>
    ''' Takes the selected receipt off stock by subtracting each line's packs from qu_ordinario and
    ''' from Magazzini_Qu for the warehouse chosen in ComboBox2. It then marks the file as done.
    ''' Running it twice would subtract twice, so the flag and the disabled buttons guard against
    ''' repeats.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If Me.ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim i As Int16 = Me.ListView2.SelectedIndices(0)

        Dim d1 As Date
        d1 = ListView2.Items(i).SubItems(1).Text
        Dim tnum As Integer = ListView2.Items(i).SubItems(0).Text
        Dim ft As String = Format(tnum, "000") & d1.Year.ToString.Substring(2, 2) & Format(d1.Month, "00") & Format(d1.Day, "00")

        Dim dtDoc As New DataSet
        dtDoc.ReadXml(Generale.DatiPath & "Patentini\" & ft & ".xml")
        Dim st As Int16
        Dim t As Integer
        For Each dr As Data.DataRow In dtDoc.Tables("DocElements").Rows

            ' Stock is reduced by whole packs, not kilos.
            st = dr.Item("pacchetti")
            t = dr.Item("ID")
            ' A failed update of the general quantity shows a message. A failed warehouse update
            ' below shows none.
            If Not Generale.Dbase.CommandBool("update qu_ordinario set quantita = quantita - " & st & " where IDArt = " & t) Then
                MsgBox("Articolo " & dr.Item("Descrizione") & " non modificato!", MsgBoxStyle.Exclamation)
            End If
            Dim IDMagaz As Integer
            Dim m As ClsDocumenti.Magazzini.Magazzino
            m = maga.Item(ComboBox2.SelectedIndex)
            IDMagaz = m.ID
            If Not Generale.Dbase.CommandBool("update Magazzini_Qu set quantita = quantita - " & st _
                                              & " where IDArt = " & t _
                                              & " and IDMaga = " & IDMagaz) Then

            End If
        Next
        ' The flag is set after the loop, whatever the individual update results. The file is
        ' rewritten so ListView2_Click sees it.
        dtDoc.Tables("DocPatentino").Rows(0).Item("scaricato") = True
        dtDoc.WriteXml(Generale.DatiPath & "Patentini\" & ft & ".xml")
        Button11.Enabled = False
        Button10.Enabled = False
        MsgBox("Ordine Scaricato", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Reads the selected receipt's file and enables stock unloading and reloading only while it is
    ''' not yet off stock.
    ''' </summary>
    Private Sub ListView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.Click
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim i As Int16 = ListView2.SelectedIndices(0)

        Dim d1 As Date
        d1 = ListView2.Items(i).SubItems(1).Text
        Dim tnum As Integer = ListView2.Items(i).SubItems(0).Text
        Dim ft As String = Format(tnum, "000") & d1.Year.ToString.Substring(2, 2) & Format(d1.Month, "00") & Format(d1.Day, "00")

        Dim dtDoc As New DataSet
        dtDoc.ReadXml(Generale.DatiPath & "Patentini\" & ft & ".xml")
        If dtDoc.Tables("DocPatentino").Rows(0).Item("scaricato") = True Then
            Button11.Enabled = False
            Button10.Enabled = False
        Else
            Button11.Enabled = True
            Button10.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds and saves a purchase order from the selected receipt for the supplier in ComboBox3.
    ''' Each line is entered into the warehouse in ComboBox2.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        If ComboBox3.SelectedIndex = -1 Then
            MsgBox("Selezionare prima un fornitore....", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim i As Int16 = ListView2.SelectedIndices(0)

        Dim d1 As Date
        d1 = ListView2.Items(i).SubItems(1).Text
        Dim tnum As Integer = ListView2.Items(i).SubItems(0).Text
        Dim ft As String = Format(tnum, "000") & d1.Year.ToString.Substring(2, 2) & Format(d1.Month, "00") & Format(d1.Day, "00")

        Dim dsDoc As New DataSet
        dsDoc.ReadXml(Generale.DatiPath & "Patentini\" & ft & ".xml")


        Dim doc As New ClsDocumenti(ClsDocumenti.TypeDocumento.Ordine, ClsDocumenti.TypeDocModalita.Acquisto)

        Dim n As ClsDocumenti.StrNumDoc
        n.Numero = dsDoc.Tables("DocPatentino").Rows(0).Item("Numero")
        ' The order takes the receipt's number and date, with letter "Pat".
        n.Lettera = "Pat"
        doc.Num = n
        Dim doc1 As Date
        doc1 = dsDoc.Tables("DocPatentino").Rows(0).Item("data")
        doc.data = doc1
        doc.Fornitore = Forniord.Item(ComboBox3.SelectedIndex)

        ' The first supplier used becomes the default that the form's Load handler preselects.
        If SetUte.Default.IDFornTabacchi = 0 Then
            SetUte.Default.IDFornTabacchi = doc.Fornitore.ID
            SetUte.Default.Save()
        End If


        Dim ArtDoc As ClsDocumenti.StructArtDocumento

        For Each di As DataRow In dsDoc.Tables("DocElements").Rows

            Dim st As Short = di.Item("pacchetti")
            Dim IDA As Integer = di.Item("ID")
            Dim m As Integer

            Dim a As ClsDocumenti.Magazzini.Magazzino
            a = maga.Item(ComboBox2.SelectedIndex)
            m = a.ID
            Dim i1, i2 As Double
            Dim artic As New ClsArticolo
            With artic
                .CodiceArticolo = di.Item("CodiceArticolo")
                ' Packs per carton is recovered from the saved totals: 40 packs over 4 cartons
                ' gives 10. A line of less than half a carton is saved with zero cartons, so then
                ' the article's own packaging is taken.
                If Rpl(di.Item("stecche")) = 0 Then
                    .Confezione = New ClsArticolo(IDA).Confezione
                Else
                    .Confezione = Rpl(di.Item("pacchetti")) / Rpl(di.Item("stecche"))
                End If
                .Descrizione = di.Item("Descrizione")
                .ID = IDA
                .IDTipoArticolo = 6
                .IvaAcquisto = 0
                .IDTipologia = 2
                ' Price per pack is the line amount over its packs: 50 over 10 packs gives 5. The
                ' same value is set as purchase and sale price.
                i1 = Rpl(di.Item("Importo")) / Rpl(di.Item("pacchetti"))
                .PrezzoAcquisto = CDec(i1)
                .PrezzoVendita = CDec(i1)
                .Quantita = di.Item("pacchetti")
                ' Grams per pack come back from the saved kilos: 0.2 kg × 1000 / 10 packs gives
                ' 20.
                i2 = Rpl(di.Item("quantita")) * 1000 / Rpl(di.Item("pacchetti"))
                .rapporto = i2
            End With

            ' Reset for each line so no field carries over from the previous article.
            ArtDoc = Nothing
            ArtDoc.ID = 0
            ArtDoc.Codice = artic.CodiceArticolo
            ArtDoc.Descrizione = artic.Descrizione
            ArtDoc.Articolo = artic
            ArtDoc.Confezione = artic.Confezione
            ArtDoc.Prezzo = artic.PrezzoVendita
            ArtDoc.Quantita = artic.Quantita
            ArtDoc.Integrativo = False
            a = maga.Item(ComboBox2.SelectedIndex)
            ArtDoc.IDMagazzino = a.ID


            doc.addArticolo(ArtDoc)
        Next
        ' The order total is the receipt's gross before discount, with no tax, so the taxable
        ' amount equals the total.
        doc.Totale = Rpl(dsDoc.Tables("DocPatentino").Rows(0).Item("TotImporto"))
        doc.Imposta = 0
        doc.Imponibile = doc.Totale
        Dim Iesito As Boolean
        ' ItemValue is set before Testo is read. The save result picks text 1 or 2.
        Iesito = doc.SaveEsito()
        Generale.msg.ItemValue = "Ordine"
        If Iesito Then
            MsgBox(Generale.msg.Testo(1), MsgBoxStyle.Information)
        Else
            MsgBox(Generale.msg.Testo(2), MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Enter adds the article with the grams typed, then returns focus to the code field for the
    ''' next scan.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            CaricaInLista()
            TextBox2.SelectAll()
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub
End Class
