' Drives the load side of a book delivery note: the user finds an article by text or code,
' completes its prices, quantities, genre and expiry date, and confirms it into the load list.
' Lookups go through CercaArticolo, which either fills the fields from a stored article or, when
' no ID is found, opens FrmSchedaArticoloEdicola through NewArticolo; NewArticolo and
' ModificaArticolo save the article with SalvaArticoloAnagrafe and its author and publisher with
' ClsLibreria. Button21_Click reads the fields back into _Articolo, passes it to
' _ClasseArticolo.CaricoAdd, writes it to the temporary load file, shows it in ListView1 with
' running totals, and clears the fields. _Articolo is the state shared by all of these and is
' reset after each confirmation. CaricaArtInreso rebuilds the returns list, its totals and its
' temporary file from _ClasseArticolo.ResoArticoliTmp.
Partial Public Class FrmEdicola
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolBar3 As System.Windows.Forms.ToolBar
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Holds the current delivery note's articles, the sale-to-purchase price ratio, the load and
    ''' return lists and the merge flags read by Button21_Click and AggiungiinListView.
    ''' </summary>
    Public _ClasseArticolo As FrmEdicola.ClsBolleEdicole
    ''' <summary>
    ''' Passed to every FrmSchedaArticoloEdicola this form opens, so new and edited articles carry
    ''' the current note type.
    ''' </summary>
    Private _TipoBolla As ClsEdicola.EnuTipoBolla = ClsEdicola.EnuTipoBolla.Libreria
    ''' <summary>
    ''' The article being entered. CercaArticolo fills it, the dialogs replace it, and
    ''' AggiungiinListView and svuotaCampiCarico reset it after each confirmed line.
    ''' </summary>
    Private _Articolo As ClsEdicola.StrArticoloEdicola
    ''' <summary>
    ''' Rows that tie an IDArt to a customer (RagioneSoc). VerificaCollezione counts them to find
    ''' reserved copies, so the table must be loaded before a line is confirmed.
    ''' </summary>
    Private DTCollezioni As DataTable
    ''' <summary>
    ''' Restored into PictureBox1 after each confirmed line, so the next article starts without the
    ''' previous cover.
    ''' </summary>
    Private PicDefault As Image

    ''' <summary>
    ''' A non-empty value means a cover image was picked. Button21_Click then copies it under a name
    ''' built from the barcode and the issue number, and clears it afterwards.
    ''' </summary>
    Private ImgFileCopertina As String
    ''' <summary>
    ''' Path of the temporary returns file, which CaricaArtInreso deletes and rebuilds from the
    ''' returns list.
    ''' </summary>
    Private NomeFResoTmp As String

    Private seltutti As Boolean

    ''' <summary>
    ''' Lets the caller choose the note type before articles are looked up, because NewArticolo and
    ''' ModificaArticolo pass it to the article sheet.
    ''' </summary>
    Public Property TipoBolla() As ClsEdicola.EnuTipoBolla
        Get
            Return _TipoBolla
        End Get
        Set(ByVal value As ClsEdicola.EnuTipoBolla)
            _TipoBolla = value
        End Set
    End Property

#Region "CODICE FRMEDICOLA"
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        Dim Rapporto As Double

        ' Turns a typed dot into a comma, so either key gives the comma the price fields use as
        ' decimal separator.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If


        If e.KeyChar = Chr(13) Then
            ' The check runs only on Enter, so any text can be typed, but the purchase price is
            ' derived only from a numeric sale price.
            If Not IsNumeric(TextBox6.Text) Then
                MsgBox("Numero inserito non valido!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' The purchase price is the sale price times the note's ratio. For example, 12 with a
            ' ratio of 0.75 gives 9, shown with six decimals. Focus then moves to the purchase
            ' field so it can be corrected.
            Rapporto = _ClasseArticolo.RapportoPrezzi
            TextBox7.Text = Format(TextBox6.Text * Rapporto, "###0.000000")
            TextBox7.SelectAll()
            TextBox7.Focus()
        End If
    End Sub
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress


        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

        If e.KeyChar = Chr(13) Then
            ' Enter on the purchase price moves focus to the confirm button, so a keyboard user
            ' goes sale price, purchase price, confirm.
            Button21.Focus()
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Builds a synthetic Enter key press so the button runs the same search as pressing Enter
        ' in TextBox2.
        Dim k As New System.Windows.Forms.KeyPressEventArgs(Chr(Keys.Enter))
        TextBox2_KeyPress(TextBox2, k)
    End Sub
    Private Sub CercaIDArticoloForText(ByVal Testo As String)
        Dim IDArt As Integer

        ' A free-text search. An ID of 0 means no match, so the search fields are cleared here and
        ' no new-article sheet is opened.
        IDArt = _ClasseArticolo.ReturnIDArticolo(Testo, ClsBolleEdicole.EnuTipoRicercaIDArticolo.Testo)

        If IDArt = 0 Then
            MsgBox("Nessun Articolo Trovato per il testo selezionato.", MsgBoxStyle.Information)
            Label24.Text = ""
            TextBox2.Text = ""
            Exit Sub
        End If

        CercaArticolo(IDArt)
    End Sub
    Private Sub CercaIDArticoloForCodArt(ByVal Testo As String)
        Dim IDArt As Integer

        ' A code search. Unlike the text search, an ID of 0 goes on to CercaArticolo, which then
        ' opens the new-article sheet.
        IDArt = _ClasseArticolo.ReturnIDArticolo(Testo, ClsBolleEdicole.EnuTipoRicercaIDArticolo.CodiceArticolo)

        CercaArticolo(IDArt)

    End Sub
    Private Sub CercaArticolo()
        Dim c As CodBar

        'verifico se l'articolo è nuovo
        If _Articolo.Descrizione Is Nothing Then
            Exit Sub
        End If

        TextBox2.Text = _Articolo.Descrizione

        Try
            ' A failed subcategory lookup is ignored, which leaves the genre combo unchanged
            ' instead of stopping the fill.
            ComboBox3.Text = ListCatego.SottoCategoriaByID(_Articolo.IDSottoCategoria)
        Catch ex As Exception
        End Try

        TextBox6.Text = _Articolo.PrzVendita
        TextBox7.Text = _Articolo.PrzAcquisto
        Label16.Text = _Articolo.Libreria.Autore
        Label21.Text = _Articolo.Libreria.Editore
        Try
            ' A date the picker rejects (outside its MinDate/MaxDate range) is reported but does
            ' not stop the rest of the fill.
            DateTimePicker2.Value = _Articolo.Scadenza
        Catch ex As Exception
            MsgBox("Errore in data : " & _Articolo.Scadenza)
        End Try
        TextBox12.Text = _Articolo.SottoTitolo

        ' The barcode shown is the first one CodBar returns for the article. It is also written
        ' back into _Articolo so it can be used later in the cover file name.
        c = New CodBar(_Articolo.IDArt)
        Label24.Text = c.Item(0).CodiceBarre
        _Articolo.CodiceBarre = c.Item(0).CodiceBarre
        ' Enables the toolbar button that works on a loaded article. Button21_Click disables it
        ' again after each confirmation.
        ToolBar3.Buttons.Item(8).Enabled = True
    End Sub
    Private Sub CercaArticolo(ByVal IDArticolo As Integer, Optional ByVal Uscita As String = "")
        ' An ID of 0 means the search found nothing, so the user is sent to the new-article sheet
        ' instead.
        If IDArticolo = 0 Then
            NewArticolo()
        Else
            ' The stored article is copied into _Articolo. Its ID is then set to 0 while IDArt
            ' keeps the stored article key.
            _Articolo = _ClasseArticolo.ArticoloNew(IDArticolo)
            _Articolo.ID = 0
        End If

        CercaArticolo()
    End Sub
    Private Sub NewArticolo()
        Dim frm As New FrmSchedaArticoloEdicola

        With frm
            .Text = "Nuovo Articolo"
            .TipoBolla = _TipoBolla
            .Rapporto = _ClasseArticolo.RapportoPrezzi

            ' Prefills the new-article sheet from the search. A numeric search text keeps only the
            ' barcode in TextBox4, and any other text becomes the description.
            .TextBox4.Text = Label24.Text
            If IsNumeric(TextBox2.Text) Then
                .TextBox4.Text = Label24.Text
            Else
                .TextBox2.Text = TextBox2.Text
            End If
            .ShowDialog(Me)
            ' A cancelled sheet leaves _Articolo untouched, so the CercaArticolo call that follows
            ' finds no description and does nothing.
            If .TipoOperazione = FrmSchedaArticoloEdicola.EnuTipoOperazione.Annullata Then
                .Close()
                Exit Sub
            Else


                Dim AutoreName As String
                Dim EditoreName As String
                Dim IDNewAutore As Integer
                Dim IDNewEditore As Integer
                Dim objLibreria As ClsLibreria
                Dim LibreriaDescr As FrmEdicola.ClsEdicola.StrLibreria
                Dim strLibreria As ClsLibreria.StrLibreria

                Dim xID As String

                xID = 0
                _Articolo = .Articolo
                If xID <> "" Then _Articolo.Uscita = Format(xID, "00000")
                ' The expiry date is derived from the article's cadence, and it is derived again
                ' after the save.
                _Articolo.Scadenza = _ClasseArticolo.ReturnCadenza(_Articolo.Cadenza)


                If .TipoOperazione = FrmSchedaArticoloEdicola.EnuTipoOperazione.Nuovo Then
                    'salvo articolo in anagrafe e ottengo ID
                    SalvaArticoloAnagrafe()
                    _Articolo.Scadenza = _ClasseArticolo.ReturnCadenza(_Articolo.Cadenza)
                    ' Reloads the genre combo (category 8) so a genre created in the sheet can be
                    ' selected, then shows the sheet's choice.
                    ListCatego.comboSottoCatego(ComboBox3, 8)
                    ComboBox3.Text = .ComboBox1.Text
                End If

                objLibreria = New ClsLibreria
                strLibreria = Nothing

                ' LIbreria si deve caricare su ID articolo,
                strLibreria = objLibreria.Open(_Articolo.ID)

                LibreriaDescr = Nothing
                AutoreName = .ComboBox2.Text
                EditoreName = .ComboBox3.Text

                ' An ID of 0 means the name is not stored yet. It is saved first and then looked
                ' up again, so LibreriaDescr always gets the stored ID, including for names
                ' created here.
                IDNewAutore = objLibreria.IFExistAutore(AutoreName)
                IDNewEditore = objLibreria.IFExistEditore(EditoreName)

                If IDNewAutore = 0 Then
                    'inserirlo in quanto non ancora inserito
                    objLibreria.SalvaAutore(AutoreName)
                End If
                If IDNewEditore = 0 Then
                    'inserilo in quanto non ancora inserito
                    objLibreria.SalvaEditore(EditoreName)
                End If
                'restituisco i valori nella classe temporanea
                LibreriaDescr.Autore = AutoreName
                LibreriaDescr.IDAutore = objLibreria.IFExistAutore(AutoreName)
                LibreriaDescr.Editore = EditoreName
                LibreriaDescr.IDEditore = objLibreria.IFExistEditore(EditoreName)

                _Articolo.Libreria = LibreriaDescr
                strLibreria.IDAutore = LibreriaDescr.IDAutore
                strLibreria.IDEditore = LibreriaDescr.IDEditore
                objLibreria.Libreria = strLibreria
                ' The author and publisher IDs are written under the article's IDArt.
                objLibreria.save(_Articolo.IDArt)
                Label16.Text = AutoreName
                Label21.Text = EditoreName

                ' When the sheet reports OK, the barcode and issue go back into the search box,
                ' and TextBox2_Click runs on them as if the user had clicked the box.
                If .OK = True Then
                    TextBox2.Text = _Articolo.CodiceBarre & _Articolo.Uscita
                    TextBox2_Click(TextBox2, Nothing)
                End If

                .Close()
            End If
        End With


    End Sub
    Private Sub ModificaArticolo(ByVal IDArticolo As Integer)
        ' Copies the current field values into _Articolo, so the edit sheet opens with what the
        ' user sees now and not with the stored record.
        With _Articolo
            .Descrizione = TextBox2.Text
            .IDArt = IDArticolo
            .Uscita = 0
            ' The subcategory ID changes only when a genre is selected. With no selection the
            ' previous ID stays, although the text is still copied.
            If Not (ComboBox3.SelectedIndex = -1) Then
                .IDSottoCategoria = ListCatego.IDSottoCat(ComboBox3.SelectedIndex)
            End If
            .SottoCategoria = ComboBox3.Text
            .PrzVendita = TextBox6.Text
            .PrzAcquisto = TextBox7.Text
            .Scadenza = DateTimePicker2.Value
            .SottoTitolo = TextBox12.Text
            .Cadenza = _Articolo.Cadenza
        End With

        Dim frm As New FrmSchedaArticoloEdicola

        With frm
            .Text = "Modifica Articolo"
            .TipoBolla = _TipoBolla
            .Rapporto = _ClasseArticolo.RapportoPrezzi
            .Articolo = _Articolo


            .ShowDialog(Me)

            ' The article is taken back from the sheet whatever the outcome. If the sheet does not
            ' report Modifica, it is then reloaded from storage by IDArt.
            _Articolo = .Articolo

            If .TipoOperazione = FrmSchedaArticoloEdicola.EnuTipoOperazione.Modifica Then
                'salvo articolo in anagrafe

                SalvaArticoloAnagrafe()


                Dim AutoreName As String
                Dim EditoreName As String
                Dim IDNewAutore As Integer
                Dim IDNewEditore As Integer
                Dim objLibreria As ClsLibreria
                Dim LibreriaDescr As FrmEdicola.ClsEdicola.StrLibreria
                Dim strLibreria As ClsLibreria.StrLibreria

                objLibreria = New ClsLibreria
                strLibreria = Nothing

                strLibreria = objLibreria.Open(_Articolo.ID)

                LibreriaDescr = Nothing
                AutoreName = .ComboBox2.Text
                EditoreName = .ComboBox3.Text

                IDNewAutore = objLibreria.IFExistAutore(AutoreName)
                IDNewEditore = objLibreria.IFExistEditore(EditoreName)

                If IDNewAutore = 0 Then
                    'inserirlo in quanto non ancora inserito
                    objLibreria.SalvaAutore(AutoreName)
                End If
                If IDNewEditore = 0 Then
                    'inserilo in quanto non ancora inserito
                    objLibreria.SalvaEditore(EditoreName)
                End If

                'restituisco i valori nella classe temporanea
                LibreriaDescr.Autore = AutoreName
                LibreriaDescr.IDAutore = objLibreria.IFExistAutore(AutoreName)
                LibreriaDescr.Editore = EditoreName
                LibreriaDescr.IDEditore = objLibreria.IFExistEditore(EditoreName)

                'passo nella classe gli update effettuati in scheda articolo
                strLibreria.IDAutore = LibreriaDescr.IDAutore
                strLibreria.IDEditore = LibreriaDescr.IDEditore
                strLibreria.Autore = LibreriaDescr.Autore
                strLibreria.Editore = LibreriaDescr.Editore

                'salvo tutto in classe
                _Articolo.Libreria = LibreriaDescr
                objLibreria.Libreria = strLibreria
                objLibreria.save(_Articolo.IDArt)

                Label16.Text = AutoreName
                Label21.Text = EditoreName

                ' Refreshes the form fields from the edited _Articolo without reloading it from
                ' storage.
                CercaArticolo()

                .Close()
            Else
                .Close()

                CercaArticolo(_Articolo.IDArt)
            End If
        End With

    End Sub
    Private Sub SalvaArticoloAnagrafe()
        Dim objCodBar As CodBar
        Dim ResDT As DataRow
        Dim codbarTmp As String
        Dim ReadCodBarAll As QueryGest
        ' Writes _Articolo to the article, price, stock and barcode tables. A new article (IDArt =
        ' 0) is inserted and gets its key from the last inserted ID; an existing one is updated by
        ' ID.
        With _Articolo
            'controllo se codice a barre è stato immesso e se quest'ultimo esiste gia
            If Not .CodiceBarre = "0" Then
                codbarTmp = CodbarExist(.CodiceBarre)
                ' A barcode that already belongs to another article blocks only new articles. An
                ' existing article is saved even when the barcode is found.
                If codbarTmp <> "" And .IDArt = 0 Then
                    MsgBox("Attenzione, il codice selezionato già esiste per l'articolo " & codbarTmp & "!, l'articolo non verrà salvato.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If

            ' scrivo il tutto nella tabella Articoli
            With Dbase
                .SQLField("CodiceArticolo") = _Articolo.CodiceArticolo
                .SQLField("Descrizione") = _Articolo.Descrizione
                ' Category, unit, type, VAT and other codes are fixed values, so every article
                ' saved here gets the same classification. Only the genre (IDSottoCatego) comes
                ' from the user.
                .SQLField("IDCatego") = 8
                .SQLField("IDSottoCatego") = _Articolo.IDSottoCategoria
                .SQLField("UM") = ".n"
                .SQLField("IDTipologia") = 5
                .SQLField("IDTipoArticolo") = 11
                .SQLField("IDTipoProduzione") = 2
                .SQLField("IDTipoVendita") = 2
                .SQLField("IDGaranzia") = 1
                .SQLField("Fuoriproduzione") = 0
                .SQLField("Sospeso") = 0
                .SQLField("Attivo") = 1
                .SQLField("NumSerie") = "-"
                .SQLField("IDUbicazione") = 1
                .SQLField("rapporto") = 0
                .SQLField("visibile") = 0
                .SQLField("Coddir") = 0
                .SQLField("IDIva") = 4
                .SQLField("PrzAcquistoNoDoc") = _Articolo.PrzAcquisto
                If _Articolo.IDArt = 0 Then
                    .SQLAddrecord("Articolo")

                    ' The new key is read right after the insert, because the price and stock rows
                    ' below need it.
                    _Articolo.IDArt = .LastID("Articolo")

                    ' Each SQLAddrecord/SQLUpdateRecord call is preceded by the SQLField values
                    ' meant for that table's record. A new article also gets a price row for price
                    ' list 1 and a stock row with quantity 0.
                    .SQLField("PrzVendita") = _Articolo.PrzVendita
                    .SQLField("IDArt") = _Articolo.IDArt
                    .SQLField("IDListino") = 1
                    .SQLField("Ricarico") = 0
                    .SQLAddrecord("PrzVendita")

                    .SQLField("IDArt") = _Articolo.IDArt
                    .SQLField("Quantita") = 0
                    .SQLAddrecord("Qu_Ordinario")

                Else
                    ' An update only rewrites the article row and its list-1 price row, and leaves
                    ' the stock row alone.
                    .SQLUpdateRecord("Articolo", "ID = " & _Articolo.IDArt)

                    .SQLField("PrzVendita") = _Articolo.PrzVendita
                    .SQLField("IDListino") = 1
                    .SQLField("Ricarico") = 0
                    .SQLUpdateRecord("PrzVendita", "IDArt = " & _Articolo.IDArt)

                End If

                objCodBar = New CodBar(_Articolo.IDArt)
                objCodBar.Add(_Articolo.CodiceBarre, CodBar.TypeCod.Singolo)
                objCodBar.save(_Articolo.IDArt)

                ' The in-memory barcode table is loaded on first use, so the row appended below
                ' has a table to go into.
                If Dbase.myDataSet.Tables("CodBarAll") Is Nothing Then
                    ReadCodBarAll = New QueryGest("CodBarAll")
                    AllCodBarDT = ReadCodBarAll.Dtable
                End If

                'inserisco anche in all codbar
                ResDT = Dbase.myDataSet.Tables("CodBarAll").NewRow
                ResDT("CodBar") = _Articolo.CodiceBarre
                ResDT("CodiceArticolo") = _Articolo.CodiceArticolo
                ResDT("Descrizione") = _Articolo.Descrizione
                ResDT("IDTipologia") = 5
                ResDT("IDCatego") = 8
                ResDT("IDArt") = _Articolo.IDArt
                Dbase.myDataSet.Tables("CodBarAll").Rows.Add(ResDT)


            End With

            ' Reloads the note's article list so later lookups see the saved article.
            _ClasseArticolo.CaricaArticoli()
        End With
    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim qcollezione As Short
        Dim Anom As Exception

        ' Button12 is disabled as soon as a line is being confirmed.
        Button12.Enabled = False

        ' All parsing of the fields is inside the Try. A non-numeric price or quantity, or a
        ' quantity too large for the Short parameter of VerificaCollezione, ends in the generic
        ' wrong-values message and adds nothing.
        Try
            'Verifico se l'articolo è in collezione
            qcollezione = VerificaCollezione(_Articolo.IDArt, CInt(TextBox4.Text))
            'Assegno valori a campi
            _Articolo.CopieCollezione = qcollezione

            _Articolo.Uscita = 0
            _Articolo.Descrizione = TextBox2.Text

            _Articolo.PrzVendita = CDbl(TextBox6.Text)
            _Articolo.PrzAcquisto = CDbl(TextBox7.Text)

            ' Both the stock and the delivered quantity come from TextBox5, while the note
            ' quantity comes from TextBox4.
            _Articolo.QBolla = CInt(TextBox4.Text)
            _Articolo.QMagazzino = CInt(TextBox5.Text)
            _Articolo.QConsegnata = CInt(TextBox5.Text)
            _Articolo.Scadenza = DateTimePicker2.Value
            ' Every line confirmed here is marked as on deposit with the matching cadence,
            ' whatever was loaded earlier.
            _Articolo.ContoDeposito = True
            'mi recupero l'ID della categoria
            If Not (ComboBox3.SelectedIndex = -1) Then
                _Articolo.IDSottoCategoria = ListCatego.IDSottoCat(ComboBox3.SelectedIndex)
                _Articolo.SottoCategoria = ComboBox3.Text
            Else
                ' A genre is required. This Exit Sub leaves inside the Try, so nothing is added to
                ' the load.
                MsgBox("Selezionare un genere!", MsgBoxStyle.Information)
                Exit Sub
            End If
            _Articolo.SottoTitolo = TextBox12.Text
            _Articolo.Cadenza = ClsEdicola.EnuTipoCadenza.Conto_Deposito
        Catch Anom
            MsgBox("Attenzione, hai inserito dei valori errati nei campi, verificare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        If ImgFileCopertina <> "" Then
            ' The cover is copied from the local temporary image.jpg to the shared path as
            ' barcode_issue.JPG, replacing any file with that name. The folder is created first if
            ' missing.
            ImgFileCopertina = _Articolo.CodiceBarre & "_" & _Articolo.Uscita & ".JPG"
            If Not IO.Directory.Exists(DatiPath & "\temp\imgtmp") Then IO.Directory.CreateDirectory(DatiPath & "\temp\imgtmp")
            If IO.File.Exists(DatiPath & "\temp\imgtmp\" & ImgFileCopertina) Then IO.File.Delete(DatiPath & "\temp\imgtmp\" & ImgFileCopertina)
            IO.File.Copy(DatiLocal & "\temp\imgtmp\image.jpg", DatiPath & "\temp\imgtmp\" & ImgFileCopertina)
        End If
        ImgFileCopertina = ""

        ' CaricoAdd may find the article already in the load. In that case the class flags it and
        ' returns the merged line, which replaces _Articolo before it is saved and shown.
        _ClasseArticolo.CaricoAdd = _Articolo
        If _ClasseArticolo.modificatoCaricoArt = True Then _Articolo = _ClasseArticolo.modificatoCaricoArticolo

        ' Writes the line to the temporary load file before it is shown in the list.
        TempSalvainTXTCarico(_Articolo)

        AggiungiinListView(_Articolo)
        svuotaCampiCarico()

        TextBox2.SelectAll()
        TextBox2.Focus()
        ToolBar3.Buttons.Item(8).Enabled = False
        Label16.Text = ""
        Label21.Text = ""
        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        PictureBox1.Image = PicDefault
        seltutti = False
    End Sub
    Private Sub AggiungiinListView(ByVal Art As FrmEdicola.ClsEdicola.StrArticoloEdicola)
        ' Nine columns, indices 0 to 8. Column 7 is the line cost: for example, a price of 2.5
        ' times 4 copies gives 10,00000.
        Dim lSubVal(8) As String
        Dim lvi As ListViewItem

        lSubVal(0) = Art.CodiceArticolo
        lSubVal(1) = Art.Descrizione
        lSubVal(2) = Format(Art.Uscita, "00000")
        lSubVal(3) = Art.QBolla
        lSubVal(4) = Art.QMagazzino
        lSubVal(5) = Art.PrzVendita
        lSubVal(6) = Art.PrzAcquisto
        lSubVal(7) = Format(Art.PrzAcquisto * Art.QBolla, "###0.00000")
        lSubVal(8) = Art.Cadenza.ToString

        lvi = New ListViewItem(lSubVal)


        'SE ARTICOLO E' GIA PRESENTE NEL CARICO
        Dim Index As Short
        ' For a merged line, the matching row in ListView1 is found at the same index as in
        ' CaricoArticoliTmp, so both must stay in the same order.
        If _ClasseArticolo.modificatoCaricoArt = True Then
            With _ClasseArticolo
                Dim ListCaricoArt() As FrmEdicola.ClsEdicola.StrArticoloEdicola
                ListCaricoArt = .CaricoArticoliTmp
                For Index = 0 To ListCaricoArt.Length - 1
                    If Art.IDArt = ListCaricoArt(Index).IDArt And Art.Uscita = ListCaricoArt(Index).Uscita Then
                        ' Swaps the old quantity for the new one in the total. For example, a
                        ' total of 10 with an old quantity of 3 and a new one of 5 becomes 12.
                        Label12.Text = CInt(Label12.Text) - ListView1.Items(Index).SubItems(3).Text
                        Label12.Text = CInt(Label12.Text) + Art.QBolla
                        ' The cost total in Label13 counts only lines not on deposit. The old line
                        ' cost is removed and the new one added.
                        If Art.ContoDeposito = False Then
                            Label13.Text = Label13.Text - Format(ListView1.Items(Index).SubItems(6).Text * ListView1.Items(Index).SubItems(3).Text, "###0.00000")
                            Label13.Text = CDbl(Label13.Text) + CDbl(Format(Art.PrzAcquisto * Art.QBolla, "###0.00000"))
                        End If
                        ListView1.Items(Index) = lvi
                        Exit For
                    End If
                Next
                ' Clearing the flag makes the next confirmation append a new row unless CaricoAdd
                ' flags another merge.
                .modificatoCaricoArt = False
            End With
        Else
            ' A new row adds its quantity to Label12, and its cost to Label13 only when it is not
            ' on deposit.
            ListView1.Items.Add(lvi)
            Label12.Text = Label12.Text + Art.QBolla
            If Art.ContoDeposito = False Then
                Label13.Text = CDbl(Label13.Text) + CDbl(Format(Art.PrzAcquisto * Art.QBolla, "###0.00000"))
            End If
        End If


        'azzero la classe
        _Articolo = Nothing
    End Sub

    Private Sub svuotaCampiCarico()

        TextBox2.Text = ""
        ' Resets the fields to the defaults the next article starts from: zero prices in comma
        ' format, one copy in both quantities, today's date and no genre.
        TextBox6.Text = "0,00"
        TextBox7.Text = "0,00000"
        TextBox4.Text = "1"
        TextBox5.Text = "1"
        DateTimePicker2.Value = Date.Today
        ComboBox3.SelectedIndex = -1
        TextBox12.Text = ""
        Label24.Text = ""
        _Articolo = Nothing


    End Sub
    Private Function VerificaCollezione(ByVal IDArticolo As Integer, ByVal qbolla As Short) As Short
        Dim drCollezioni() As DataRow
        Dim Risultato As Short
        Dim Index As Short

        Dim Messaggio As String
        ' Each row in DTCollezioni for this IDArt is one customer's request, so the number of rows
        ' is the number of copies to reserve.
        drCollezioni = DTCollezioni.Select("IDArt = " & IDArticolo & "")
        Risultato = 0
        If drCollezioni.Length > 0 Then
            Risultato = drCollezioni.Length
            ' More requests than copies in the note gives a shortfall warning. For example, 5
            ' requests and 3 copies reports 2 missing. Otherwise the customers' names are listed.
            If Risultato > qbolla Then
                MsgBox("Attenzione, Articolo in collezione, mancano " & Risultato - qbolla & " per Soddisfare tutte le richieste!", MsgBoxStyle.Information)
            Else
                Messaggio = ""
                For Index = 0 To drCollezioni.Length - 1
                    Messaggio = Messaggio & drCollezioni(Index).Item("RagioneSoc").ToString.Trim & vbCr
                Next
                MsgBox("Attenzione, Articolo in collezione, mettere " & Risultato & " da parte per Soddisfare tutte le richieste!" & vbCr & Messaggio, MsgBoxStyle.Information)
            End If
        End If
        ' The full request count is returned even when it is larger than the note quantity.
        ' Button21_Click stores it as CopieCollezione.
        Return Risultato

    End Function
    Private Sub CaricaArtInreso()
        Dim aArt() As FrmEdicola.ClsEdicola.StrArticoloEdicola
        Dim Index As Short

        aArt = _ClasseArticolo.ResoArticoliTmp
        ' Nothing means no return has been recorded and gives a message. An empty array leaves the
        ' list and totals unchanged.
        If aArt Is Nothing Then
            MsgBox("Nessun Articolo ancora reso!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If aArt.Length = 0 Then
            Exit Sub
        End If

        Label27.Text = "0"
        Label25.Text = "0,00"
        Label29.Text = "0,00"
        Label31.Text = "0,00"

        Dim qBolla%, importoBolla#, importoBollaA#


        ListView2.Items.Clear()

        Dim lSubVal$() = New String(9) {}
        Dim lvi As ListViewItem

        'ELIMINO IL FILE SE ESISTE IN PARTENZA
        If IO.File.Exists(NomeFResoTmp) Then
            IO.File.Delete(NomeFResoTmp)
        End If

        For Index = 0 To aArt.Length - 1
            With aArt(Index)

                lSubVal(0) = .Descrizione
                lSubVal(1) = Format(.Uscita, "00000")
                lSubVal(2) = .QBolla

                lSubVal(3) = .QResa
                ' Totals are based on the returned quantity (QResa). For example, 2 copies at a
                ' sale price of 3 and a purchase price of 2.4 add 6 to the sale amount and 4.8 to
                ' the cost.
                qBolla = qBolla + .QResa
                importoBolla# = importoBolla# + (.QResa * .PrzVendita)
                importoBollaA = importoBollaA + (.QResa * .PrzAcquisto)

                lSubVal(4) = .QMagazzino
                lSubVal(5) = .PrzVendita
                lSubVal(6) = .PrzAcquisto
                lSubVal(7) = Format(aArt(Index).PrzAcquisto * aArt(Index).QResa, "###0.00000")
                lSubVal(8) = aArt(Index).Scadenza
                lSubVal(9) = aArt(Index).CodiceBarre

            End With
            lvi = New ListViewItem(lSubVal)
            ListView2.Items.Add(lvi)

            TempSalvainTXTReso(aArt(Index))

        Next

        Label27.Text = qBolla
        Label25.Text = Format(importoBollaA#, "###0.00")
        Label29.Text = Format(importoBolla#, "###0.00")
        ' The last total is the sale amount minus the purchase amount. For the example above it
        ' shows 1,20.
        Label31.Text = Format(importoBolla# - importoBollaA#, "###0.00")


    End Sub
    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown

    End Sub

#End Region

End Class
