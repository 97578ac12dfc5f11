' Loads a saved bolla into the form for editing, starts a new one, prints it and keeps temporary
' text files of its carico and reso articles. An opened bolla fills the number, date and supplier
' controls, rewrites the temporary files and rebuilds ListView1 along with the running quantity in
' Label12 and purchase value in Label13. Edits to the carico list change three things at the same
' position index: ListView1, the CaricoArticoliTmp array of _ClasseArticolo and the row in the
' carico temporary file. Keeping those indices aligned is the main invariant. Printing reopens the
' bolla by its ID, pairs carico and reso rows side by side in one data table and shows them in a
' Crystal Reports viewer.
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmEdicola
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker


    ''' <summary>
    ''' An IDBolla of zero means there is no bolla to open, so the form is left as it is. Otherwise
    ''' ApriBolla returns the header plus its carico and reso article arrays in a single structure.
    ''' </summary>
    Private Sub CaricaBollaModifica(ByVal IDBolla As Integer)

        If IDBolla = 0 Then Exit Sub

        Dim Apriprima As ClsEdicola.StrOpenBolla = _ClasseArticolo.ApriBolla(IDBolla)


        _Bolla = Apriprima.Bolla
        TextBox1.Text = _Bolla.Num
        DateTimePicker1.Value = _Bolla.DataBolla
        ' Whichever supplier combo is visible gets the selection. ReturnIDFornitore reads back
        ' from the combo chosen by the same rule.
        If ComboBox2.Visible = True Then
            ImpostaFornitore(ComboBox2, _Bolla.IDFornitore)
        Else
            ImpostaFornitore(ComboBox1, _Bolla.IDFornitore)
        End If

        'Carico i file TXT Temporanei
        Call CreaFileDiModificaTmp()
        ' CancellaBollaTmp deletes both the carico and the reso temporary files. It runs between
        ' the other two temporary-file calls, so the carico rows written in the loop below go into
        ' the file left after BollaTmpRinomina.
        Call CancellaBollaTmp()

        Call BollaTmpRinomina()


        'CARICO ARTICOLI
        If Apriprima.ArtsCarico.Length > 0 Then
            ' The in-memory carico array and the quantity total are reset so that only this
            ' bolla's articles are counted.
            _ClasseArticolo.Carico_Clear()
            Label12.Text = 0

            Dim i As Short
            For i = 0 To (Apriprima.ArtsCarico.Length - 1)

                ' Each article goes to the temporary file, the in-memory array and ListView1 in
                ' the same order. That keeps index i pointing at the same article in all three,
                ' which ListView1_Click and Button12_Click rely on.
                Call TempSalvainTXTCarico(Apriprima.ArtsCarico(i))
                _ClasseArticolo.CaricoAdd = Apriprima.ArtsCarico(i)

                ' Column 2 pads Uscita to five digits, so 42 shows as 00042. Column 7 is the line
                ' value: PrzAcquisto 1.2 times QBolla 3 gives 3.60000.
                Dim ss(8) As String
                With Apriprima.ArtsCarico(i)
                    ss(0) = .CodiceArticolo
                    ss(1) = .Descrizione
                    ss(2) = Format(.Uscita, "00000")
                    ss(3) = .QBolla
                    ss(4) = .QConsegnata
                    ss(5) = .PrzVendita
                    ss(6) = .PrzAcquisto
                    ss(7) = Format(Apriprima.ArtsCarico(i).PrzAcquisto * Apriprima.ArtsCarico(i).QBolla, "###0.00000")
                    ' The numeric Cadenza is shown by its enum member name.
                    ss(8) = CType(.Cadenza, ClsEdicola.EnuTipoCadenza).ToString
                End With
                Dim Voce As New ListViewItem(ss)
                ListView1.Items.Add(Voce)


                'QCARICO E TOTORDINE
                Label12.Text = CInt(Label12.Text) + Apriprima.ArtsCarico(i).QBolla

                ' Label13 accumulates the same five-decimal line value shown in column 7, so the
                ' total matches the sum of the visible column.
                Label13.Text = CDbl(Label13.Text) + Format(Apriprima.ArtsCarico(i).PrzAcquisto * Apriprima.ArtsCarico(i).QBolla, "###0.00000")

            Next
        End If

        ' The reso list is cleared even when the bolla has no reso articles, so articles from a
        ' previously opened bolla do not stay in _ClasseArticolo.
        _ClasseArticolo.ResoClear()
        If Apriprima.ArtsReso IsNot Nothing Then
            If Apriprima.ArtsReso.Length > 0 Then
                _ClasseArticolo.ResoArticoliTmp = Apriprima.ArtsReso
                Call CaricaArtInreso()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the supplier with this ID, then selects the combo item whose text equals its trimmed
    ''' RagioneSociale. Only the first match of each kind is used. If nothing matches, the combo's
    ''' selection is left unchanged.
    ''' </summary>
    Private Sub ImpostaFornitore(ByVal combo As ComboBox, ByVal IDFornitore As Integer)
        Dim i, c As Short
        For i = 0 To Fornitore.Count - 1
            If Fornitore.Item(i).ID = IDFornitore Then
                For c = 0 To combo.Items.Count - 1
                    If Fornitore.Item(i).RagioneSociale.Trim = combo.Items.Item(c).ToString Then
                        combo.SelectedIndex = c
                        Exit For
                    End If
                Next
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reverse of ImpostaFornitore: compares the trimmed combo text with each trimmed
    ''' RagioneSociale and returns the first matching ID. It returns 0 when no name matches or the
    ''' supplier list is empty.
    ''' </summary>
    Private Function ReturnIDFornitore() As Integer
        Dim i As Short
        Dim riturnID As Integer = 0
        Dim fornitoretmp As ClsIntestatario.StrIntestatario


        Dim ComboTmp As ComboBox
        If ComboBox2.Visible = True Then
            ComboTmp = ComboBox2
        Else
            ComboTmp = ComboBox1
        End If

        For i = 0 To Fornitore.Count - 1
            fornitoretmp = Fornitore.Item(i)
            If fornitoretmp.RagioneSociale.Trim = ComboTmp.Text.Trim Then
                Dim FornitoreTrovato As ClsIntestatario.StrIntestatario = Fornitore.Item(i)
                riturnID = FornitoreTrovato.ID
                Exit For
            End If
        Next

        Return riturnID
    End Function

    ''' <summary>
    ''' Starts a new bolla of the current _TipoBolla. It clears both lists and their input fields,
    ''' builds a fresh ClsBolleEdicole and shows the number it assigns, and TextBox1 becomes
    ''' editable.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Enabled = True
        Button1.Enabled = False
        Call svuotaCampiReso()
        Call svuotaCampiCarico()
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        _ClasseArticolo = New ClsBolleEdicole(_TipoBolla)
        _Bolla = Nothing
        _Bolla = _ClasseArticolo.Bolla
        TextBox1.Text = _Bolla.Num

    End Sub

    Private Sub StampaBolla()

        ' The bolla is reopened from storage by _Bolla.ID, so the report shows the saved state and
        ' not any unsaved edits on the form.
        Dim Apribolla As ClsEdicola.StrOpenBolla = _ClasseArticolo.ApriBolla(_Bolla.ID)
        Dim Fornitore As ClsIntestatario.StrIntestatario
        Fornitore = Nothing
        Dim TotaleMerce As Double = 0
        ' This local Fornitore hides the form's Fornitore collection inside this method. The
        ' supplier is looked up through Generale.Fornitore instead.
        Fornitore = Generale.Fornitore.ReturnFornitore(Apribolla.Bolla.IDFornitore)

        ''*****DICHIARO IL DATA TABLE
        Dim dtbolla As DataTable = New DSEdicola.DTArticoliCaricoDataTable()
        Dim newriga As DataRow
        ' A bolla without a carico array produces no report at all, even if it has reso articles.
        If Apribolla.ArtsCarico Is Nothing Then Exit Sub


        ' Row r holds carico article r in columns 0 to 9 and reso article r in columns 10 to 16.
        ' With 3 carico and 5 reso articles, 5 rows are built and the last two have empty carico
        ' columns.
        Dim r As Short = 0
        Do
            newriga = dtbolla.NewRow
            If r < Apribolla.ArtsCarico.Length Then
                Dim i As Integer = r
                newriga(0) = Apribolla.ArtsCarico(i).CodiceArticolo
                newriga(1) = Apribolla.ArtsCarico(i).Descrizione
                newriga(2) = Apribolla.ArtsCarico(i).Uscita
                newriga(3) = CType(Apribolla.ArtsCarico(i).Cadenza, ClsEdicola.EnuTipoCadenza).ToString
                newriga(4) = Apribolla.ArtsCarico(i).SottoCategoria
                newriga(5) = Apribolla.ArtsCarico(i).QBolla
                newriga(6) = Apribolla.ArtsCarico(i).PrzVendita
                newriga(7) = Format(Apribolla.ArtsCarico(i).PrzAcquisto, "####0.00000")
                newriga(8) = Format(Apribolla.ArtsCarico(i).PrzAcquisto * Apribolla.ArtsCarico(i).QBolla, "####0.00000")
                ' Carico articles count toward TotaleMerce only when they are not ContoDeposito.
                If Apribolla.ArtsCarico(i).ContoDeposito = False Then TotaleMerce += Apribolla.ArtsCarico(i).PrzAcquisto * Apribolla.ArtsCarico(i).QBolla
                newriga(9) = Apribolla.ArtsCarico(i).Scadenza

            End If
            If Apribolla.ArtsReso IsNot Nothing Then
                If r < Apribolla.ArtsReso.Length Then
                    Dim i As Integer = r
                    newriga(10) = Apribolla.ArtsReso(i).CodiceArticolo
                    newriga(11) = Apribolla.ArtsReso(i).Descrizione
                    newriga(12) = Apribolla.ArtsReso(i).Uscita
                    newriga(13) = Apribolla.ArtsReso(i).QResa
                    newriga(14) = Apribolla.ArtsReso(i).PrzVendita
                    newriga(15) = Format(Apribolla.ArtsReso(i).PrzAcquisto, "####0.00000")
                    newriga(16) = Format(Apribolla.ArtsReso(i).PrzAcquisto * Apribolla.ArtsReso(i).QResa, "####0.00000")
                    ' Reso items count toward the total only when ContoDeposito is True. Their
                    ' value uses QResa, as shown in column 13.
                    If Apribolla.ArtsReso(i).ContoDeposito = True Then TotaleMerce += Apribolla.ArtsReso(i).PrzAcquisto * Apribolla.ArtsReso(i).QResa
                End If
            End If

            ' A new row's fields are DBNull until set. The loop ends at the first index where
            ' neither a carico nor a reso description was written, and that empty row is never
            ' added.
            If newriga(1) Is DBNull.Value And newriga(11) Is DBNull.Value Then Exit Do

            dtbolla.Rows.Add(newriga)
            r += 1
        Loop

        Dim rpt As New RptBolla

        Dim tipobolla As String = ""
        Select Case Apribolla.Bolla.TipoBolla
            Case ClsEdicola.EnuTipoBolla.Illustrati
                tipobolla = "Illustrati"
            Case ClsEdicola.EnuTipoBolla.Quotidiani
                tipobolla = "Quotidiani"
            Case ClsEdicola.EnuTipoBolla.Libreria
                tipobolla = "Libreria"
        End Select

        ' The formula text is a Crystal string literal in single quotes. Apostrophes in the
        ' supplier name are doubled so the literal stays intact, turning L'Arte into L''Arte.
        rpt.DataDefinition.FormulaFields("UnboundString2").Text = "'Bolla " & tipobolla & " N." & Apribolla.Bolla.Num & " del " & Apribolla.Bolla.DataBolla & " - " & Replace(Fornitore.RagioneSociale, "'", "''") & "'"
        ' TotaleMerce is turned into text with the default conversion, so its decimal separator
        ' follows the current culture.
        rpt.DataDefinition.FormulaFields("UnboundString3").Text = "'" & TotaleMerce & "'"

        rpt.SetDataSource(dtbolla)

        With FormReport
            .Icon = Me.Icon
            .Text = "Stampa del Documento"
            .CrystalReportViewer1.ReportSource = rpt
            .Size = New Size(1024, 768)
        End With

        ' FormReport is shown modelessly, so this method returns while the report is still open.
        FormReport.Show()

    End Sub

    ''' <summary>
    ''' Opens the collections dialog modally, then refreshes DTCollezioni. It first clears any
    ''' existing table of that name in myDataSet, then reloads the join of article IDs to customer
    ''' names.
    ''' </summary>
    Private Sub Collezioni()
        Dim gest As New FrmCollezione
        gest.Text = "Gestione Collezioni"
        gest.ShowDialog()

        If Dbase.myDataSet.Tables("DTCollezioni") IsNot Nothing Then Dbase.myDataSet.Tables("DTCollezioni").Clear()

        DTCollezioni = Dbase.DatasetOpen("SELECT" & _
  " dbo.Edicola_Collezione.IDArt," & _
  " dbo.Clienti.RagioneSoc" & _
" FROM" & _
  "   dbo.Edicola_Collezione" & _
" INNER JOIN" & _
  "    dbo.Clienti" & _
" ON dbo.Edicola_Collezione.IDCliente = dbo.Clienti.ID", "DTCollezioni")

    End Sub

    ''' <summary>
    ''' When an item is checked, unchecks every other item. Each of those changes raises
    ''' ItemChecked again for that item, which then exits.
    ''' </summary>
    Private Sub ListView2_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView2.ItemChecked
        If ListView2.Items.Count = 0 Then Exit Sub
        If Not e.Item.Checked Then Exit Sub
        Dim i As Short
        For i = 0 To ListView2.Items.Count - 1
            If ListView2.Items(i) IsNot e.Item Then
                ListView2.Items(i).Checked = False
            End If
        Next
    End Sub


    ''' <summary>
    ''' Reuses TextBox9's Enter-key handling by passing it a synthetic Enter key press. An empty
    ''' TextBox9 does nothing.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If TextBox9.Text = "" Then Exit Sub
        Dim tmp As New KeyPressEventArgs(Chr(Keys.Enter))
        TextBox9_KeyPress(TextBox9, tmp)
    End Sub


    ''' <summary>
    ''' The selected row's index is used directly as an index into CaricoArticoliTmp, which is only
    ''' correct while ListView1 and the array stay in the same order.
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click

        If ListView1.Items.Count = 0 Then Exit Sub

        If ListView1.SelectedIndices.Count = 0 Then Exit Sub

        Button12.Enabled = True
        Dim i As Short = ListView1.SelectedIndices.Item(0)

        _Articolo = _ClasseArticolo.CaricoArticoliTmp(i)

        ' Author and publisher are read fresh from the library record on each click and stored
        ' into _Articolo.Libreria before the labels are filled.
        Dim Pub As New ClsLibreria
        Dim Libre As ClsLibreria.StrLibreria = Pub.Open(_Articolo.IDArt)
        Dim LibreSetup As ClsEdicola.StrLibreria
        LibreSetup.Autore = Libre.Autore
        LibreSetup.Editore = Libre.Editore
        LibreSetup.IDAutore = Libre.IDAutore
        LibreSetup.IDEditore = Libre.IDEditore
        _Articolo.Libreria = LibreSetup

        TextBox2.Text = _Articolo.Descrizione
        TextBox6.Text = _Articolo.PrzVendita
        TextBox7.Text = _Articolo.PrzAcquisto
        TextBox4.Text = _Articolo.QBolla
        TextBox5.Text = _Articolo.QConsegnata
        DateTimePicker2.Value = _Articolo.Scadenza
        Label24.Text = _Articolo.CodiceBarre
        Label16.Text = _Articolo.Libreria.Autore
        Label21.Text = _Articolo.Libreria.Editore

        ' When the subcategory lookup throws, ComboBox3 is emptied.
        Try
            ComboBox3.Text = ListCatego.SottoCategoriaByID(_Articolo.IDSottoCategoria)
        Catch ex As Exception
            ComboBox3.Text = ""
        End Try

        TextBox12.Text = _Articolo.SottoTitolo
        ' The cover image is looked up in the temporary image folder by barcode and Uscita.
        Call CaricaImmagine(_Articolo.CodiceBarre, _Articolo.Uscita, PictureBox1)
        ' Toolbar button 8 also controls whether clicking PictureBox1 lets the user attach a
        ' photo.
        ToolBar3.Buttons(8).Enabled = True
    End Sub

    ''' <summary>
    ''' Removes the selected carico article using one index for the temporary file, the labels, the
    ''' in-memory array and ListView1, so all four stay aligned.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If ListView1.Items.Count = 0 Then Exit Sub
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        Button12.Enabled = False
        ' The array is read before CaricoRemove, so the removed article's quantity and price are
        ' still available for updating the labels.
        Dim TempArt() As ClsEdicola.StrArticoloEdicola = _ClasseArticolo.CaricoArticoliTmp
        Dim i As Short = ListView1.SelectedIndices.Item(0)

        'tolgo dal file
        TempRemoveTXTCarico(i)

        Label12.Text = CInt(Label12.Text) - TempArt(i).QBolla
        ' The value is subtracted only for articles that are not ContoDeposito, using the same
        ' five-decimal rounding as the listed line value.
        If TempArt(i).ContoDeposito = False Then Label13.Text = CDbl(Label13.Text) - CDbl(Format(TempArt(i).PrzAcquisto * TempArt(i).QBolla, "###0.00000"))

        _ClasseArticolo.CaricoRemove(i)
        ListView1.Items.RemoveAt(i)

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Opens an enlarged image for the first row of ListView4. The file name is built from that
    ''' row's barcode in subitem 5 and an Uscita of 0, and nothing happens if the folder or the file
    ''' is missing.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If ListView4.Items.Count = 0 Then Exit Sub
        Dim CodiceBarre As String = ListView4.Items(0).SubItems(5).Text
        Dim Uscita As String = "0"
        If IsNumeric(Uscita) Then Uscita = CInt(Uscita)
        Dim Path As String = DatiPath & "Temp\imgtmp\" & CodiceBarre & "_" & Uscita & ".jpg"
        If Directory.Exists(DatiPath & "Temp\imgtmp") = False Then Exit Sub

        If File.Exists(Path) Then
            Dim frmimg As New FrmImage
            frmimg.PictureBox1.ImageLocation = Path
            frmimg.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' The file is copied into a new Bitmap and the one loaded from disk is disposed, so GDI+ does
    ''' not keep the image file locked. When the folder or the file is missing, picBox keeps its
    ''' current image.
    ''' </summary>
    Private Sub CaricaImmagine(ByVal codicebarre As String, ByVal uscita As String, ByRef picBox As PictureBox)
        Dim path As String = DatiPath & "Temp\imgtmp\" & codicebarre & "_" & uscita & ".jpg"
        If Directory.Exists(DatiPath & "Temp\imgtmp") = False Then Exit Sub
        If File.Exists(path) Then
            Dim imagetmp As Image
            imagetmp = New Bitmap(path)
            Dim img As New Bitmap(imagetmp)
            imagetmp.Dispose()
            picBox.Image = img
            picBox.SizeMode = PictureBoxSizeMode.StretchImage
        End If
    End Sub

    ''' <summary>
    ''' Shows the photo dialog modally. The chosen file name goes to ImgFileCopertina, or it is
    ''' cleared if none was chosen.
    ''' </summary>
    Private Sub AssociaFoto()

        Dim FFoto As FrmFoto = New FrmFoto
        With FFoto
            .ShowDialog()

            If .FileName = "" Then
                ImgFileCopertina = ""
            Else
                ImgFileCopertina = .FileName
            End If
            If .PicCapture.Image Is Nothing Then
                PictureBox1.Image = Nothing
            Else
                ' The captured image is copied before the dialog is disposed, so PictureBox1 keeps
                ' a usable image afterwards.
                PictureBox1.Image = New Bitmap(.PicCapture.Image)
            End If
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            .Dispose()
        End With
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If ToolBar3.Buttons(8).Enabled Then AssociaFoto()
    End Sub

    ''' <summary>
    ''' Rebuilds the reso list from the other issues of each carico article. Each issue returned by
    ''' ReturnAltriArticoli gets QResa set to its QMagazzino. It is added to reso unless an entry
    ''' with the same IDArt and Uscita is found in BollaCaricoArray.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click


        If ListView1.Items.Count = 0 Then Exit Sub

        _ClasseArticolo.ResoClear()

        Dim bolavuota As Boolean = False
        If _ClasseArticolo.BollaCaricoArray IsNot Nothing Then
            ' bolavuota is True only when BollaCaricoArray has items, and only then does the
            ' comparison below run.
            If _ClasseArticolo.BollaCaricoArray.Length > 0 Then bolavuota = True
        End If


        Dim ArtInInventario As Boolean = False

        Dim i, R, z As Short, IDArticolo As Integer
        For i = 0 To ListView1.Items.Count - 1
            IDArticolo = _ClasseArticolo.CaricoArticoliTmp(i).IDArt
            Dim AltriArt() As ClsEdicola.StrArticoloEdicola = _ClasseArticolo.ReturnAltriArticoli(IDArticolo)
            If Not AltriArt Is Nothing Then
                If AltriArt.Length > 0 Then
                    For z = 0 To AltriArt.Length - 1

                        AltriArt(z).QResa = AltriArt(z).QMagazzino

                        If bolavuota Then
                            For R = 0 To _ClasseArticolo.BollaCaricoArray.Length - 1

                                If _ClasseArticolo.BollaCaricoArray(R).IDArt = AltriArt(z).IDArt Then
                                    If _ClasseArticolo.BollaCaricoArray(R).Uscita = AltriArt(z).Uscita Then
                                        ArtInInventario = True
                                        Exit For
                                    End If
                                End If
                            Next
                        End If

                        'salta questo articolo************************

                        If Not ArtInInventario Then
                            _ClasseArticolo.ResoAdd = AltriArt(z)
                        Else
                            ' The flag is reset after a skipped article so the next one is checked
                            ' from scratch.
                            ArtInInventario = False
                        End If

                    Next
                End If
            End If
        Next
        Call CaricaArtInreso()
    End Sub

    ''' <summary>
    ''' Rows in the carico temporary file are delimited by braces. The row at index is removed and
    ''' the file saved, so index must match the article's position in ListView1.
    ''' </summary>
    Private Sub TempRemoveTXTCarico(ByVal index As Short)
        Dim FileT As New FileText(NomeFCaricoTmp)
        With FileT

            .CharOpen = "{"
            .CharClose = "}"
            .Open()
            .RemoveAt(index)
            .save()
        End With
    End Sub

    ''' <summary>
    ''' Writes an article into the carico temporary file. An existing row with the same IDArt and
    ''' Uscita is replaced, otherwise the article is appended, and the file is saved.
    ''' </summary>
    Private Sub TempSalvainTXTCarico(ByVal ArtTmp As ClsEdicola.StrArticoloEdicola)
        Dim FileT As New FileText(NomeFCaricoTmp)
        With FileT
            .CharOpen = "{"
            .CharClose = "}"
            .Open()
            ' Index stays -1 when no row matches by IDArt (field 1) and Uscita (field 3), which
            ' leads to Append. With several matches the last one wins.
            Dim Index As Short = -1
            Dim r As Short
            If FileT.numeroRighe > 0 Then
                For r = 0 To FileT.numeroRighe - 1
                    If FileT.Riga(r, 1) = ArtTmp.IDArt And _
                       FileT.Riga(r, 3) = ArtTmp.Uscita Then Index = r
                Next
            End If

            ' The 25 fields follow a fixed order that defines the file's layout. Fields 1 and 3
            ' are the ones compared above, and field 24 holds QConsegnata.
            Dim NuovaRiga(24) As String
            NuovaRiga(0) = ArtTmp.ID
            NuovaRiga(1) = ArtTmp.IDArt
            NuovaRiga(2) = ArtTmp.Descrizione
            NuovaRiga(3) = ArtTmp.Uscita
            NuovaRiga(4) = ArtTmp.CodiceBarre
            NuovaRiga(5) = ArtTmp.CodiceArticolo
            NuovaRiga(6) = ArtTmp.Cadenza
            NuovaRiga(7) = ArtTmp.ContoDeposito
            NuovaRiga(8) = ArtTmp.CopieCollezione
            NuovaRiga(9) = ArtTmp.IDFornitore
            NuovaRiga(10) = ArtTmp.IDReso
            NuovaRiga(11) = ArtTmp.IDSottoCategoria
            NuovaRiga(12) = ArtTmp.PrzAcquisto
            NuovaRiga(13) = ArtTmp.PrzVendita
            NuovaRiga(14) = ArtTmp.QBolla
            NuovaRiga(15) = ArtTmp.QMagazzino
            NuovaRiga(16) = ArtTmp.QResa
            NuovaRiga(17) = ArtTmp.Reso
            NuovaRiga(18) = ArtTmp.Scadenza
            NuovaRiga(19) = ArtTmp.SottoCategoria
            NuovaRiga(20) = ArtTmp.SottoTitolo
            NuovaRiga(21) = ArtTmp.BollaData
            NuovaRiga(22) = ArtTmp.BollaNum
            NuovaRiga(23) = ArtTmp.IDBolla
            NuovaRiga(24) = ArtTmp.QConsegnata

            If Index >= 0 Then
                FileT(Index) = NuovaRiga
            Else
                .Append(NuovaRiga)
            End If

            .save()
        End With
    End Sub

    ''' <summary>
    ''' Reso counterpart of TempRemoveTXTCarico, working on the reso temporary file with the same
    ''' brace delimiters and index rule.
    ''' </summary>
    Private Sub TempRemoveTXTReso(ByVal index As Short)
        Dim FileT As New FileText(NomeFResoTmp)
        With FileT

            .CharOpen = "{"
            .CharClose = "}"
            .Open()
            .RemoveAt(index)
            .save()
        End With
    End Sub

    ''' <summary>
    ''' Writes an article into the reso temporary file, replacing the last row whose IDArt and
    ''' Uscita match or appending a new one.
    ''' </summary>
    Private Sub TempSalvainTXTReso(ByVal ArtTmp As ClsEdicola.StrArticoloEdicola)
        Dim FileT As New FileText(NomeFResoTmp)
        With FileT
            .CharOpen = "{"
            .CharClose = "}"
            .Open()
            Dim Index As Short = -1
            Dim r As Short
            If FileT.numeroRighe > 0 Then
                For r = 0 To FileT.numeroRighe - 1
                    If FileT.Riga(r, 1) = ArtTmp.IDArt And _
                       FileT.Riga(r, 3) = ArtTmp.Uscita Then Index = r
                Next
            End If

            ' The reso row uses the same first 24 fields as the carico row but has no QConsegnata
            ' field.
            Dim NuovaRiga(23) As String
            NuovaRiga(0) = ArtTmp.ID
            NuovaRiga(1) = ArtTmp.IDArt
            NuovaRiga(2) = ArtTmp.Descrizione
            NuovaRiga(3) = ArtTmp.Uscita
            NuovaRiga(4) = ArtTmp.CodiceBarre
            NuovaRiga(5) = ArtTmp.CodiceArticolo
            NuovaRiga(6) = ArtTmp.Cadenza
            NuovaRiga(7) = ArtTmp.ContoDeposito
            NuovaRiga(8) = ArtTmp.CopieCollezione
            NuovaRiga(9) = ArtTmp.IDFornitore
            NuovaRiga(10) = ArtTmp.IDReso
            NuovaRiga(11) = ArtTmp.IDSottoCategoria
            NuovaRiga(12) = ArtTmp.PrzAcquisto
            NuovaRiga(13) = ArtTmp.PrzVendita
            NuovaRiga(14) = ArtTmp.QBolla
            NuovaRiga(15) = ArtTmp.QMagazzino
            NuovaRiga(16) = ArtTmp.QResa
            NuovaRiga(17) = ArtTmp.Reso
            NuovaRiga(18) = ArtTmp.Scadenza
            NuovaRiga(19) = ArtTmp.SottoCategoria
            NuovaRiga(20) = ArtTmp.SottoTitolo
            NuovaRiga(21) = ArtTmp.BollaData
            NuovaRiga(22) = ArtTmp.BollaNum
            NuovaRiga(23) = ArtTmp.IDBolla

            If Index >= 0 Then
                FileT(Index) = NuovaRiga
            Else
                .Append(NuovaRiga)
            End If

            .save()
        End With
    End Sub

    ''' <summary>
    ''' Deletes the carico and reso temporary files. Either one may already be missing.
    ''' </summary>
    Private Sub CancellaBollaTmp()

        If File.Exists(NomeFCaricoTmp) Then
            File.Delete(NomeFCaricoTmp)
        End If
        If File.Exists(NomeFResoTmp) Then
            File.Delete(NomeFResoTmp)
        End If
    End Sub

    ''' <summary>
    ''' Only the carico temporary file is checked, so a leftover reso file on its own gives False.
    ''' </summary>
    Private Function EsisteBollaTmp() As Boolean
        If File.Exists(NomeFCaricoTmp) Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
