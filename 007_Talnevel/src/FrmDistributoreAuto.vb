' Builds a list of articles for loading the vending machine, saves it as an XML document made of a
' header table and a line table, and manages the saved documents. Articles are looked up by
' barcode or code and collected in the _Articoli array, which matches ListView1 row for row; their
' totals go into three labels. Saving writes those totals and lines to a file named from a
' progressive number and the date. The third tab lists the saved files, and each can be printed,
' deleted, reloaded for editing or unloaded from stock. Unloading subtracts the document's packets
' in the database, records movements and flags the file so its unload and reload buttons stay
' disabled. File names are rebuilt from the list's number and date columns each time, so both must
' match how Button2_Click names the file.
Imports System.IO

Public Class FrmDistributoreAuto
    ''' <summary>
    ''' Article last found by Button6_Click. CaricaInLista reads it, so a lookup must happen before
    ''' a line can be added.
    ''' </summary>
    Dim art As ClsArticolo
    ''' <summary>
    ''' One line of the document. For tobacco (Tabacchi) quantita is in kilograms and PrzVenditaKg
    ''' is the price per kilogram. For other articles quantita counts units and PrzVenditaKg stays
    ''' 0, which CalcolaTotali uses to leave them out of the kilogram total.
    ''' </summary>
    Private Structure StrArticoli
        Public ID As Integer
        Public codice As String
        Public descrizione As String
        Public quantita As Double
        Public pacchetti As Integer
        Public stecche As Integer
        Public PrzVenditaKg As Double
        Public importo As Double
    End Structure
    ''' <summary>
    ''' Warehouses shown in ComboBox2 in the same order, so the combo's selected index picks the
    ''' warehouse used in Button11_Click.
    ''' </summary>
    Dim maga As New ClsDocumenti.Magazzini
    ''' <summary>
    ''' Lines of the document being built, or Nothing when there are none. Entry i matches row i of
    ''' ListView1, since rows are replaced, removed and rebuilt by the same index.
    ''' </summary>
    Dim _Articoli() As StrArticoli
    ''' <summary>
    ''' Subfolder of Generale.DatiPath that holds the saved documents, one XML file each.
    ''' </summary>
    Dim PathCarichi As String = "Distributore"
#Region " Form "
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Restores the two options from the settings before filling the document list and the
    ''' warehouse combo, then puts the cursor in the code box ready for scanning.
    ''' </summary>
    Private Sub FrmPatentino_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'elementi di set
        CheckBox1.Checked = SetPatentino.Default.CaricaStecche
        CheckBox3.Checked = SetPatentino.Default.CaricoAutomatico
        'carica le cose
        caricaDocumenti()
        caricaMagazzini()
        TextBox2.SelectAll()
        TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' With no warehouses the combo stays empty and has no selection.
    ''' </summary>
    Private Sub caricaMagazzini()
        ComboBox2.Items.Clear()
        If maga.count = 0 Then Exit Sub
        Dim i As Short
        For i = 0 To maga.count - 1
            ComboBox2.Items.Add(maga(i).Descrizione)
        Next
        ComboBox2.SelectedIndex = 0
    End Sub
#End Region

#Region " Tab Pag 1"
    ''' <summary>
    ''' Creates the folder if it is missing, then lists every file in it.
    ''' </summary>
    Private Sub caricaDocumenti()
        If Not Directory.Exists(Generale.DatiPath & PathCarichi & "\") Then Directory.CreateDirectory(Generale.DatiPath & PathCarichi & "\")
        Dim ele() As String = Directory.GetFiles(Generale.DatiPath & PathCarichi & "\")
        ListView2.Items.Clear()
        If ele Is Nothing Or ele.Length = 0 Then Exit Sub
        Dim i As Short
        For i = 0 To ele.Length - 1
            Dim nomeSenzaEstensione As String = Path.GetFileNameWithoutExtension(ele(i))
            ' The first three characters of the name are parsed as the document number, so a file
            ' whose name does not start that way throws here.
            Dim iD As Integer = CInt(nomeSenzaEstensione.Substring(0, 3))
            Dim meseS As String = nomeSenzaEstensione.Substring(3, 2)
            Dim annoS As String = nomeSenzaEstensione.Substring(5, 2)
            Dim giornoS As String = nomeSenzaEstensione.Substring(7, 2)
            Dim valori() As String = {Nothing, Nothing, Nothing, Nothing}
            Dim dt As New DataSet
            dt.ReadXml(ele(i))
            ' The columns shown (number, date, total amount, total kg) come from the header row
            ' inside the file, not from its name. Number and date are later read back from this
            ' list to rebuild the file name.
            valori(0) = dt.Tables("DocDistributore").Rows(0)("Numero")
            Dim dataRic As Date = dt.Tables("DocDistributore").Rows(0)("Data")
            valori(1) = dataRic.Date
            ' Totals are passed through Rpl so that a dot written in the XML is read as the
            ' decimal separator.
            valori(2) = Format(Rpl(dt.Tables("DocDistributore").Rows(0)("TotImporto")), "###0.00")
            valori(3) = Format(Rpl(dt.Tables("DocDistributore").Rows(0)("TotKg")), "###0.000")
            Dim obj As New ListViewItem(valori)
            ListView2.Items.Add(obj)
        Next
    End Sub
#End Region

#Region " Tab Pag 2 Inserisci Articoli "
    ''' <summary>
    ''' Saves the "load by cartons" option at once, so the next opening of the form starts with it.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        SetPatentino.Default.CaricaStecche = CheckBox1.Checked
        SetPatentino.Default.Save()
    End Sub
    Private Sub TextBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Click
        TextBox2.SelectAll()
        TextBox2.Focus()
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter in the code box runs the same lookup as Button6.
        If e.KeyChar = (Chr(Keys.Enter)) Then
            Button6_Click(Button6, Nothing)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Numeric input longer than four characters is taken as a barcode and searched in codbar;
    ''' shorter input is searched as the article code. For example, "8000123" goes to codbar and
    ''' "123" to CodiceArticolo. In both cases the IDArt of the first match loads the article.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim Codice As Integer = 0
        If IsNumeric(TextBox2.Text) Then
            If TextBox2.Text.Length > 4 Then
                Dim found() As DataRow = AllCodBarDT.Select("codbar = '" & TextBox2.Text & "'")
                If found.Length > 0 Then Codice = CInt(found(0)("IDArt")) Else MsgBox("Articolo non trovato!", MsgBoxStyle.Exclamation) : Exit Sub
            Else
                Dim found() As DataRow = AllCodBarDT.Select("CodiceArticolo = '" & TextBox2.Text & "'")
                If found.Length > 0 Then Codice = CInt(found(0)("IDArt")) Else MsgBox("Articolo non trovato!", MsgBoxStyle.Exclamation) : Exit Sub
            End If
        Else
            MsgBox("Inserire il Codice di Monopolio o il codice a barre per continuare!", MsgBoxStyle.Information)
            Exit Sub
        End If
        art = New ClsArticolo(Codice)
        ' The proposed quantity goes in TextBox3. For Aggio articles it is rapporto, multiplied by
        ' Confezione when loading by cartons (rapporto 20 and Confezione 10 give 200). Other
        ' articles propose Confezione or 1.
        If art.TipoArticolo = ClsArticolo.ArtTipo.Aggio Then
            If CheckBox1.Checked Then TextBox3.Text = art.Confezione * art.rapporto Else TextBox3.Text = art.rapporto
        Else
            If CheckBox1.Checked Then TextBox3.Text = art.Confezione Else TextBox3.Text = 1
        End If
        Label10.Text = art.Descrizione
        ' With automatic loading on, the line is added without pressing Button1.
        If CheckBox3.Checked Then CaricaInLista()
    End Sub
    ''' <summary>
    ''' Adds art to the document using the quantity in TextBox3. If the article already has a line,
    ''' the quantity is summed into it and that line and its ListView1 row are rewritten; otherwise
    ''' a new line is appended. Either way the totals are recalculated and focus returns to the code
    ''' box.
    ''' </summary>
    Private Sub CaricaInLista()
        Dim valori(5) As String
        'controlla se l'articolo e presente gia nella griglia
        If Not _Articoli Is Nothing Then
            Dim i As Short
            For i = 0 To _Articoli.Length - 1
                Dim ii As Integer = i
                If art.ID = _Articoli(ii).ID Then
                    ' For tobacco, TextBox3 is divided by 1000 to get kilograms, rounded to two
                    ' decimals by Format and stored back as Double. Packets are derived from the
                    ' total kilograms: 0.2 kg with rapporto 20 gives 0.2*1000/20 = 10 packets, and
                    ' with Confezione 10 that is 1 carton. Packets and cartons are Integer fields,
                    ' so any fraction is rounded on assignment.
                    If art.Tipologia = ClsArticolo.CatTipology.Tabacchi Then
                        _Articoli(ii).quantita = Format(_Articoli(ii).quantita + (CDbl(TextBox3.Text) / 1000), "###0.00")
                        _Articoli(ii).pacchetti = _Articoli(ii).quantita * 1000 / art.rapporto
                        _Articoli(ii).stecche = _Articoli(ii).pacchetti / art.Confezione
                        _Articoli(ii).importo = _Articoli(ii).pacchetti * art.PrezzoVendita
                        ' Price per kilogram is the number of packets in a kilogram times the
                        ' packet price.
                        _Articoli(ii).PrzVenditaKg = (1000 / art.rapporto) * art.PrezzoVendita
                        valori(2) = Format(_Articoli(ii).quantita, "####0.000")
                    Else
                        ' Other articles count units directly, so packets equal the quantity and
                        ' no price per kilogram is kept.
                        _Articoli(ii).quantita = _Articoli(ii).quantita + CDbl(TextBox3.Text)
                        _Articoli(ii).pacchetti = _Articoli(ii).quantita
                        _Articoli(ii).stecche = _Articoli(ii).pacchetti / art.Confezione
                        _Articoli(ii).importo = _Articoli(ii).pacchetti * art.PrezzoVendita
                        _Articoli(ii).PrzVenditaKg = 0
                        valori(2) = _Articoli(ii).quantita
                    End If
                    valori(0) = _Articoli(ii).codice
                    valori(1) = _Articoli(ii).descrizione
                    valori(3) = _Articoli(ii).pacchetti
                    valori(4) = _Articoli(ii).stecche
                    valori(5) = Format(_Articoli(ii).importo, "####0.00")
                    Dim obj As New ListViewItem(valori)
                    ' Replaces row i, which relies on row i of ListView1 matching _Articoli(i).
                    ListView1.Items.Item(i) = obj
                    CalcolaTotali()
                    TextBox2.SelectAll()
                    TextBox2.Focus()
                    Exit Sub
                End If
            Next
        End If
        Dim strutt As StrArticoli
        strutt.ID = art.ID
        strutt.descrizione = art.Descrizione
        strutt.codice = art.CodiceArticolo
        ' A new line follows the same rules as the merge above, but uses TextBox3 alone. For
        ' example, 200 with rapporto 20 gives 0.2 kg and 10 packets, and with Confezione 10 that
        ' is 1 carton.
        If art.Tipologia = ClsArticolo.CatTipology.Tabacchi Then
            strutt.quantita = Format(CDbl(TextBox3.Text) / 1000, "###0.00")
            strutt.pacchetti = CDbl(TextBox3.Text) / art.rapporto
            strutt.stecche = CDbl(TextBox3.Text) / art.rapporto / art.Confezione
            strutt.PrzVenditaKg = Format((1000 / art.rapporto) * art.PrezzoVendita, "###0.00")
        Else
            strutt.quantita = CDbl(TextBox3.Text)
            strutt.pacchetti = CDbl(TextBox3.Text)
            strutt.stecche = CDbl(TextBox3.Text) / art.Confezione
            strutt.PrzVenditaKg = 0
        End If
        strutt.importo = art.PrezzoVendita * strutt.pacchetti
        If _Articoli Is Nothing Then
            ReDim _Articoli(0)
            _Articoli(0) = strutt
        Else
            ' ReDim Preserve grows the array by one and keeps the existing lines. The new line
            ' therefore lands at the end, just as ListView1.Items.Add puts its row last.
            ReDim Preserve _Articoli(_Articoli.Length)
            _Articoli(_Articoli.Length - 1) = strutt
        End If
        valori(0) = strutt.codice
        valori(1) = strutt.descrizione
        valori(2) = Format(strutt.quantita, "####0.000")
        valori(3) = strutt.pacchetti
        valori(4) = strutt.stecche
        valori(5) = Format(strutt.importo, "####0.00")
        Dim obj1 As New ListViewItem(valori)
        ListView1.Items.Add(obj1)
        TextBox2.SelectAll()
        TextBox2.Focus()
        CalcolaTotali()
    End Sub
    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        ' Saves the automatic loading option at once.
        SetPatentino.Default.CaricoAutomatico = CheckBox3.Checked
        SetPatentino.Default.Save()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CaricaInLista()
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Any non-numeric text, including an emptied box, is replaced with "0" and selected, so
        ' the next keystroke overwrites it.
        If Not IsNumeric(sender.text) Then
            sender.text = "0"
            TextBox2.SelectAll()
            TextBox2.Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Removes the selected line from both _Articoli and ListView1 at the same index.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim i As Short
        Dim selItem As Short = 0
        If ListView1.SelectedIndices.Count = 0 Then MsgBox("Selezionare un articolo dalla lista da eliminare", MsgBoxStyle.Information) : Exit Sub
        selItem = ListView1.SelectedIndices(0)
        ' When the last line is removed, the array becomes Nothing and the labels are zeroed here,
        ' because CalcolaTotali returns without touching the labels when there are no lines.
        If _Articoli.Length = 1 Then _Articoli = Nothing : ListView1.Items.Clear() : Label17.Text = Format(0, "###0.00") : Label18.Text = Format(0, "###0.000") : Label19.Text = 0 : Exit Sub
        ' Copies every line except the selected one into an array one element shorter. Order is
        ' kept, so indices still match the rows after RemoveAt.
        Dim Articoli(_Articoli.Length - 2) As StrArticoli
        Dim ii As Short = 0
        For i = 0 To _Articoli.Length - 1
            If i = selItem Then Continue For
            Articoli(ii) = _Articoli(i)
            ii = ii + 1
        Next
        _Articoli = Articoli
        ListView1.Items.RemoveAt(selItem)
        ' The selection is gone, so the delete button waits for the next click on the list.
        Button7.Enabled = False
        CalcolaTotali()
        TextBox2.SelectAll()
        TextBox2.Focus()
    End Sub
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        If ListView1.SelectedIndices.Count > 0 Then Button7.Enabled = True
    End Sub
    ''' <summary>
    ''' Sums the amount, kilograms and cartons of all lines into Label17, Label18 and Label19. Only
    ''' lines with a price per kilogram (tobacco) add to the kilogram total. With no lines it
    ''' returns and leaves the labels as they are.
    ''' </summary>
    Private Sub CalcolaTotali()
        If _Articoli Is Nothing Then Exit Sub
        If _Articoli.Length = 0 Then Exit Sub
        Dim Totimporto As Double = 0
        Dim TotKg As Double = 0
        Dim TotStecche As Double = 0
        Dim i As Short
        For i = 0 To _Articoli.Length - 1
            TotImporto = TotImporto + _Articoli(i).importo
            If _Articoli(i).PrzVenditaKg > 0 Then TotKg = TotKg + _Articoli(i).quantita
            TotStecche = TotStecche + _Articoli(i).stecche
        Next
        Label17.Text = Format(TotImporto, "###0.00")
        Label18.Text = Format(TotKg, "###0.000")
        Label19.Text = TotStecche
    End Sub
    Private Sub TextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    ''' <summary>
    ''' Saves the current lines as a new document. The header gets the next progressive number from
    ''' the settings, today's date, the totals shown in the labels and scaricato set to False; the
    ''' lines table copies each entry of _Articoli. A reloaded document saved again also gets a new
    ''' number and a new file.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If _Articoli Is Nothing Then MsgBox("Nessun articolo da salvare!", MsgBoxStyle.Information) : Exit Sub
        Dim ds As New DataSet
        Dim DtH As New DataTable("DocDistributore")
        DtH.Columns.Add("Numero", Type.GetType("System.Int32"))
        DtH.Columns.Add("data", Type.GetType("System.DateTime"))
        DtH.Columns.Add("TotImporto", Type.GetType("System.Double"))
        DtH.Columns.Add("TotKg", Type.GetType("System.Double"))
        DtH.Columns.Add("TotStecche", Type.GetType("System.Double"))
        DtH.Columns.Add("scaricato", Type.GetType("System.Boolean"))
        Dim dr As DataRow = DtH.NewRow
        SetDistributore.Default.NumRic = SetDistributore.Default.NumRic + 1
        dr(0) = SetDistributore.Default.NumRic
        dr(1) = Date.Today
        ' Label text is converted on assignment into Double columns, so the saved totals are the
        ' values the user saw, rounded as displayed.
        dr(2) = Label17.Text
        dr(3) = Label18.Text
        dr(4) = Label19.Text
        dr(5) = False
        DtH.Rows.Add(dr)
        ds.Tables.Add(DtH)
        Dim DtE As New DataTable("DocElements")
        DtE.Columns.Add("ID", Type.GetType("System.Int32"))
        DtE.Columns.Add("CodiceArticolo", Type.GetType("System.String"))
        DtE.Columns.Add("Descrizione", Type.GetType("System.String"))
        DtE.Columns.Add("Quantita", Type.GetType("System.Double"))
        DtE.Columns.Add("pacchetti", Type.GetType("System.Double"))
        DtE.Columns.Add("stecche", Type.GetType("System.Double"))
        DtE.Columns.Add("PrzVenditaKilo", Type.GetType("System.Double"))
        DtE.Columns.Add("Importo", Type.GetType("System.Double"))
        For i As Short = 0 To _Articoli.Length - 1
            Dim ii As Integer = i
            dr = DtE.NewRow
            dr(0) = _Articoli(ii).ID
            dr(1) = _Articoli(ii).codice
            dr(2) = _Articoli(ii).descrizione
            dr(3) = _Articoli(ii).quantita
            dr(4) = _Articoli(ii).pacchetti
            dr(5) = _Articoli(ii).stecche
            dr(6) = Format(_Articoli(ii).PrzVenditaKg, "###0.00")
            dr(7) = _Articoli(ii).importo
            DtE.Rows.Add(dr)
        Next
        ds.Tables.Add(DtE)
        Dim dataspedizione As DateTime = Date.Today

        ' The name is the number as three digits followed by a two-digit year, month and day;
        ' number 7 gives "007" followed by those six digits.
        Dim nomefile As Object = Format(SetDistributore.Default.NumRic, "000") & dataspedizione.Year.ToString.Substring(2, 2) & Format(dataspedizione.Month, "00") & Format(dataspedizione.Day, "00")
        If Not Directory.Exists(Generale.DatiPath & PathCarichi & "\") Then Directory.CreateDirectory(Generale.DatiPath & PathCarichi & "\")
        ds.WriteXml(Generale.DatiPath & PathCarichi & "\" & nomefile & ".xml")
        MsgBox("Documento Salvato!", MsgBoxStyle.Information)
        ' The incremented number is stored in the settings only after the file has been written.
        SetDistributore.Default.Save()
        ' Printing and unloading become available for the document just saved.
        Button3.Enabled = True
        Button4.Enabled = True
        caricaDocumenti()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Prints today's document with the current progressive number, which is the one just saved
        ' by Button2_Click.
        Dim datariferimento As Date = Date.Today
        Dim numriferimento As Integer = SetDistributore.Default.NumRic
        StampaRicevuta(datariferimento, numriferimento)
    End Sub
    ''' <summary>
    ''' Rebuilds the file name from number and date exactly as Button2_Click builds it and reads the
    ''' file. It copies the lines into the typed table the report is bound to and passes the date,
    ''' total kg and total amount through three formula fields.
    ''' </summary>
    Private Sub StampaRicevuta(ByVal DataRic As Date, ByVal NumRic As Integer)
        Dim ds As New DataSet
        Dim nomefile As Object = Format(NumRic, "000") & DataRic.Year.ToString.Substring(2, 2) & Format(DataRic.Month, "00") & Format(DataRic.Day, "00")
        ds.ReadXml(Generale.DatiPath & PathCarichi & "\" & nomefile & ".xml")
        Dim DtAllArtTab As New DsPatent.DtElementsDataTable
        Dim dr As DataRow
        For Each row As DataRow In ds.Tables("DocElements").Rows
            dr = DtAllArtTab.NewRow
            dr("ID") = row("ID")
            dr("Codice") = row("CodiceArticolo")
            dr("Descrizione") = row("Descrizione")
            dr("Kg") = Format(Rpl(row("Quantita")), "###0.000")
            dr("PrzVendita") = Format(Rpl(row("PrzVenditaKilo")), "###0.00")
            dr("Importo") = Format(Rpl(row("Importo")), "###0.00")
            DtAllArtTab.Rows.Add(dr)
        Next
        Dim dtRiceviti As DataTable
        dtRiceviti = ds.Tables("DocDistributore")
        Dim rpt As New RptDistributore
        Dim datarice As Date = CDate(dtRiceviti.Rows(0)("data"))
        ' The text is wrapped in single quotes so the report reads it as a string literal.
        rpt.DataDefinition.FormulaFields("UnboundString1").Text = "'" & datarice.Date & "'"
        Dim TotKg As String = Format(Rpl(dtRiceviti.Rows(0)("TotKg")), "###0.000")
        rpt.DataDefinition.FormulaFields("UnboundString2").Text = "'" & TotKg & "'"
        ' Str writes a dot as the decimal separator whatever the current culture, so the amount
        ' reaches the formula as a number.
        rpt.DataDefinition.FormulaFields("UnboundString3").Text = Str(Rpl(dtRiceviti.Rows(0)("TotImporto")))
        rpt.SetDataSource(DtAllArtTab)
        With FormReport
            .Icon = Me.Icon
            .Text = "Stampa del Documento"
            .CrystalReportViewer1.ReportSource = rpt
            .Size = New System.Drawing.Size(1024, 768)
            .WindowState = FormWindowState.Maximized
        End With
        ' The report form is opened through the owner, which must be a FrmTraspare for the cast to
        ' succeed.
        DirectCast(Me.Owner, FrmTraspare).CreazioneForms(FormReport, FormReport.Text, False)
    End Sub
#End Region

#Region " Tab Pag 3 Elenco Ricevute "
    ''' <summary>
    ''' Replaces each dot with a comma, and the implicit conversion to Double then uses the current
    ''' culture. Where the comma is the decimal separator, "12.5" becomes 12.5. This lets values a
    ''' DataSet writes to XML with a dot be read correctly.
    ''' </summary>
    Private Function Rpl(ByVal value As String) As Double
        Return Replace(value, ".", ",")
    End Function
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Prints the selected saved document, taking its number and date from columns 0 and 1 of
        ' the list.
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim selItem As Short = ListView2.SelectedIndices(0)
        Dim datariferimento As Date = CDate(ListView2.Items(selItem).SubItems(1).Text)
        Dim numriferimento As Integer = CInt(ListView2.Items(selItem).SubItems(0).Text)
        StampaRicevuta(datariferimento, numriferimento)
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim selItem As Short = ListView2.SelectedIndices(0)
        Dim datariferimento As Date = CDate(ListView2.Items(selItem).SubItems(1).Text)
        Dim numriferimento As Integer = CInt(ListView2.Items(selItem).SubItems(0).Text)
        Dim nomefile As Object = Format(numriferimento, "000") & datariferimento.Year.ToString.Substring(2, 2) & Format(datariferimento.Month, "00") & Format(datariferimento.Day, "00")

        ' Asks for confirmation before deleting the file.
        Dim result As Short = MsgBox("Sei sicuro di eliminare la ricevuta selezionata?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question)
        If result = MsgBoxResult.Cancel Then Exit Sub
        ' A failed delete is ignored silently, and the list is reloaded either way.
        Try
            File.Delete(Generale.DatiPath & PathCarichi & "\" & nomefile & ".xml")
        Catch ex As Exception

        End Try
        caricaDocumenti()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Reloads the selected document into the editing tab. _Articoli is replaced by the file's
        ' lines and ListView1 is rebuilt from them, so any lines being edited are discarded.
        ' Unloading is allowed only if the document has not been unloaded yet, and the first tab
        ' is shown.
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim selItem As Short = ListView2.SelectedIndices(0)
        Dim datariferimento As Date = CDate(ListView2.Items(selItem).SubItems(1).Text)
        Dim numriferimento As Integer = CInt(ListView2.Items(selItem).SubItems(0).Text)
        Dim nomefile As Object = Format(numriferimento, "000") & datariferimento.Year.ToString.Substring(2, 2) & Format(datariferimento.Month, "00") & Format(datariferimento.Day, "00")

        Dim Ds As New DataSet
        Ds.ReadXml(Generale.DatiPath & PathCarichi & "\" & nomefile & ".xml")

        Dim dataricevute As Date = CDate(Ds.Tables("DocDistributore").Rows(0)("Data"))

        ' The array is sized to the number of lines; a document with no lines gives an empty array
        ' rather than Nothing.
        ReDim _Articoli(Ds.Tables("DocElements").Rows.Count - 1)
        Dim i As Short = 0
        Dim articolol As StrArticoli
        For Each row As DataRow In Ds.Tables("DocElements").Rows
            ' Resets every field so nothing carries over from the previous row.
            articolol = Nothing
            articolol.ID = CInt(row("ID"))
            articolol.codice = row("CodiceArticolo")
            articolol.descrizione = row("Descrizione")
            articolol.quantita = Rpl(row("Quantita"))
            articolol.pacchetti = Rpl(row("pacchetti"))
            articolol.PrzVenditaKg = Rpl(row("PrzVenditaKilo"))
            articolol.stecche = Rpl(row("Stecche"))
            articolol.importo = Rpl(row("Importo"))
            _Articoli(i) = articolol
            i = i + 1
        Next
        CaricaTutti()
        If Ds.Tables("DocDistributore").Rows(0)("scaricato") = False Then Button4.Enabled = True Else Button4.Enabled = False
        TabControl1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Clears and refills ListView1 in _Articoli order, then recalculates the totals. When
    ''' _Articoli is Nothing the list is left untouched.
    ''' </summary>
    Private Sub CaricaTutti()
        Dim valori(5) As String
        If Not _Articoli Is Nothing Then
            ListView1.Items.Clear()
            Dim i As Short
            For i = 0 To _Articoli.Length - 1
                Dim ii As Integer = i
                valori(0) = _Articoli(ii).codice
                valori(1) = _Articoli(ii).descrizione
                valori(2) = Format(_Articoli(ii).quantita, "####0.000")
                valori(3) = _Articoli(ii).pacchetti
                valori(4) = _Articoli(ii).stecche
                valori(5) = Format(_Articoli(ii).importo, "####0.00")
                Dim obj1 As New ListViewItem(valori)
                ListView1.Items.Add(obj1)
            Next
        End If
        CalcolaTotali()
        TextBox2.SelectAll()
        TextBox2.Focus()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
    End Sub
    ''' <summary>
    ''' Unloads the selected document from stock. For each line, its packets are subtracted from the
    ''' general quantity table and from the warehouse selected in ComboBox2, then a movement is
    ''' recorded. A failed update only shows a message and the loop goes on. Afterwards the document
    ''' is marked scaricato and rewritten, and the unload and reload buttons are disabled.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        'carico le ricevute da magazzio
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim i As Short = ListView2.SelectedIndices(0)
        Dim datariferimento As Date = CDate(ListView2.Items(i).SubItems(1).Text)
        Dim numriferimento As Integer = CInt(ListView2.Items(i).SubItems(0).Text)
        Dim nomefile As Object = Format(numriferimento, "000") & datariferimento.Year.ToString.Substring(2, 2) & Format(datariferimento.Month, "00") & Format(datariferimento.Day, "00")
        'carico i dati
        Dim ds As New DataSet
        ds.ReadXml(Generale.DatiPath & PathCarichi & "\" & nomefile & ".xml")
        'scarico dal magazzino fisico
        For Each row As DataRow In ds.Tables("DocElements").Rows
            ' Packets are converted to Short, so the value is rounded and must fit that range.
            Dim quantita As Short = CShort(row("pacchetti"))
            Dim ID As Integer = CInt(row("ID"))
            'aggiorno il fisico
            If Not dbase.CommandBool("update qu_ordinario set quantita = quantita - " & quantita & " where IDArt = " & ID) Then MsgBox("Articolo " & row("Descrizione") & " non modificato!", MsgBoxStyle.Exclamation)

            'aggiorno il virtuale
            Dim maga1 As Object = maga(ComboBox2.SelectedIndex).ID
            If Not dbase.CommandBool("update Magazzini_Qu set quantita = quantita - " & quantita & " where IDArt = " & ID & " and IDMaga = " & maga1) Then
                MsgBox("Articolo " & row("Descrizione") & " non modificato nel magazzino!", MsgBoxStyle.Exclamation)

            End If

            'aggiorno il movimento
            Dim queryMov As New QueryGest("UpdateMov")
            Dim importo As Double = row("Importo")
            Dim descrizione As String = row("Descrizione")
            ' The amount is sent with a dot as the decimal separator, replacing the comma the
            ' current culture may produce.
            queryMov(0).Valore = Replace(CStr(importo), ",", ".")
            queryMov(1).Valore = Replace(quantita, ",", ".")
            queryMov(2).Valore = ID
            Dim Operatore As String
            ' When the operator cannot be read, "Non Attivo" is recorded instead.
            Try
                Operatore = Stato.Operatore
            Catch ex As Exception
                Operatore = "Non Attivo"
            End Try
            queryMov(3).Valore = Operatore
            queryMov(4).Valore = Now.Date
            queryMov(5).Valore = 0
            queryMov(6).Valore = 0
            ' If the UpdateMov query reports failure, the same values go into a new Movimenti
            ' record, with conto and ConsInt set to 0.
            If Not queryMov.commandbool Then
                Dbase.SQLField("IDArt") = ID
                Dbase.SQLField("Articolo") = descrizione
                Dbase.SQLField("Qu") = Replace(quantita, ",", ".")
                Dbase.SQLField("DataMov") = Now.Date
                Dbase.SQLField("Importo") = importo
                Dbase.SQLField("Operatore") = Operatore
                Dbase.SQLField("conto") = 0
                Dbase.SQLField("ConsInt") = 0
                Dbase.SQLAddrecord("Movimenti")
                If Not Dbase.SQLCommandResult Then MsgBox("Attenzione!! Articolo " & descrizione & "  non inserito nei Movimenti!", MsgBoxStyle.Exclamation)
            End If
        Next
        ' ListView2_Click checks this flag, read back from the file, to keep the document from
        ' being unloaded or reloaded again.
        ds.Tables("DocDistributore").Rows(0)("scaricato") = True
        ds.WriteXml(Generale.DatiPath & PathCarichi & "\" & nomefile & ".xml")
        Button11.Enabled = False
        Button10.Enabled = False
    End Sub
    Private Sub ListView2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Click
        ' Reads the selected file on each click and enables unload and reload only for documents
        ' not yet unloaded.
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim i As Short = ListView2.SelectedIndices(0)
        Dim datariferimento As Date = CDate(ListView2.Items(i).SubItems(1).Text)
        Dim numriferimento As Integer = CInt(ListView2.Items(i).SubItems(0).Text)
        Dim nomefile As Object = Format(numriferimento, "000") & datariferimento.Year.ToString.Substring(2, 2) & Format(datariferimento.Month, "00") & Format(datariferimento.Day, "00")
        'carico i dati
        Dim ds As New DataSet
        ds.ReadXml(Generale.DatiPath & PathCarichi & "\" & nomefile & ".xml")
        If ds.Tables("DocDistributore").Rows(0)("scaricato") = True Then
            Button11.Enabled = False
            Button10.Enabled = False
        Else
            Button11.Enabled = True
            Button10.Enabled = True
        End If
    End Sub
#End Region


End Class
