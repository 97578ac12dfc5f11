' Part of the touch sales form covering category buttons, sales documents, reversals, fiscal
' closing, article images and per-category formats. Category buttons share state: a right or left
' press stores the pressed button in ButtonCategoCurrent, which the rename and move menu items
' then act on. The invoice and receipt menu items both copy every line of TransazioneInCorso into
' a new FrmSchedaDocumento through CaricaTransazioneInDocumento. The two image handlers copy a
' picture into the category folders, build a thumbnail, write a Touch_Img record and reload the
' articles. CaricaFormati fills _formati, _SuppleAdd and _suppleRem for the current Catego, and
' AzionaFormato lists those formats in ListBox1.
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports GalvaLin
Imports Talnevel.RoutForm
Imports System.IO
Imports System
Imports System.Data.OleDb.OleDbDataAdapter

Partial Public Class FrmTouch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name of the subfolder, under a category image folder, that receives thumbnails; both image
    ''' handlers combine it with the AppPath category folder.
    ''' </summary>
    Public Const ThumbnailFolder As String = "thumbnails"

    ''' <summary>
    ''' Every category button is recorded in ButtonCategoCurrent before anything else, so the rename
    ''' item later knows which button to edit. A left press starts a drag of the button's name only
    ''' after the move menu item has set dragMove, and only if the button shows an image (ImageIndex
    ''' -1 means none). A right press opens ContextMenuStrip1 at the click point.
    ''' </summary>
    Private Sub CsButt03_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CsButt01.MouseDown, CsButt02.MouseDown, CsButt03.MouseDown, CsButt04.MouseDown, CsButt05.MouseDown, CsButt06.MouseDown

        ButtonCategoCurrent = sender
        If e.Button = Windows.Forms.MouseButtons.Left And dragMove = True Then
            If sender.ImageIndex = -1 Then Exit Sub
            sender.DoDragDrop(sender.name, DragDropEffects.Move)
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then ContextMenuStrip1.Show(sender, e.X, e.Y)
    End Sub

    ''' <summary>
    ''' A right click on Button39 opens CMenuPrzLib at the click position; other buttons are
    ''' ignored.
    ''' </summary>
    Private Sub Button39_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button39.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CMenuPrzLib.Show(sender, New Point(e.X, e.Y))
        End If
    End Sub


    ''' <summary>
    ''' Opens FrmImpoPrzLib modally, so this form waits until it closes.
    ''' </summary>
    Private Sub AToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AToolStripMenuItem.Click
        Dim FrmImpPrz As New FrmImpoPrzLib
        FrmImpPrz.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lays the edit box over the bottom edge of the last pressed category button, with its text
    ''' preselected; the change is stored only when Enter is pressed in TxtEtichettaCatego_KeyPress.
    ''' </summary>
    Private Sub RinominaEtichettaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RinominaEtichettaToolStripMenuItem.Click

        With TxtEtichettaCatego
            .Text = ButtonCategoCurrent.Text
            .Left = ButtonCategoCurrent.Left
            .Top = ButtonCategoCurrent.Top + ButtonCategoCurrent.Height - .Height
            .Visible = True
            .SelectAll()
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' Turns on move mode, which enables dragging in CsButt03_MouseDown and the SizeAll cursor in
    ''' CsButt01_MouseMove.
    ''' </summary>
    Private Sub SpostaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpostaToolStripMenuItem.Click
        dragMove = True
    End Sub

    Private Sub CsButt01_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CsButt01.MouseMove, CsButt02.MouseMove, CsButt03.MouseMove, CsButt04.MouseMove, CsButt05.MouseMove, CsButt06.MouseMove
        If dragMove Then
            Cursor.Current = Cursors.SizeAll
        End If
    End Sub

    ''' <summary>
    ''' Every typed character is upper-cased before it reaches the box. Enter commits the label: the
    ''' button text changes, the box hides, the category row is found from the button name, its
    ''' etichetta is written to the categorie table and ListCatego is rebuilt.
    ''' </summary>
    Private Sub TxtEtichettaCatego_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEtichettaCatego.KeyPress
        Dim indx As Integer
        Dim ii As Short
        e.KeyChar = CChar(e.KeyChar.ToString.ToUpper)

        If e.KeyChar = Chr(13) Then
            ButtonCategoCurrent.Text = TxtEtichettaCatego.Text
            TxtEtichettaCatego.Visible = False
            ' The button's last name character picks the index through an implicit
            ' string-to-number conversion: "CsButt03" gives "3", minus 1 gives 2, so
            ' MIndexCatego(2) supplies the category row.
            ii = ButtonCategoCurrent.Name.Substring(ButtonCategoCurrent.Name.Length - 1, 1) - 1
            Catego.row = MIndexCatego(ii)
            indx = Catego.ID

            Generale.Dbase.SQLField("etichetta") = TxtEtichettaCatego.Text
            Generale.Dbase.SQLUpdateRecord("categorie", "ID = " & Catego.ID)
            ListCatego = New CategoSys

        End If

    End Sub

    ''' <summary>
    ''' When StampaFatturaMFDitron is set, pressing Button35 does nothing. Otherwise the invoice
    ''' item (index 0) and the receipt item (index 1) are hidden when their settings are off, and
    ''' the button is disabled when both are off. The menu is still shown on that press; this
    ''' handler only hides items and never shows them again.
    ''' </summary>
    Private Sub Button35_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button35.MouseDown

        '   Se intestato Ditron MFD macao
        If SetVendita.Default.StampaFatturaMFDitron Then
        Else

            If SetVendita.Default.StampaFattura = False And SetVendita.Default.StampaRicevuta = False Then
                Button35.Enabled = False
            End If
            If SetVendita.Default.StampaFattura = False Then
                ContextMenuStrip2.Items(0).Visible = False
            End If
            If SetVendita.Default.StampaRicevuta = False Then
                ContextMenuStrip2.Items(1).Visible = False
            End If

            ContextMenuStrip2.Show(sender, e.X, e.Y)
        End If
        '******************************************************************************************
    End Sub


    ''' <summary>
    ''' The Fattura and Receipt handlers differ only in title and TipoDoc; both fill the form from
    ''' the open transaction and pass it to the owner to display.
    ''' </summary>
    Private Sub FatturaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FatturaToolStripMenuItem.Click
        Dim frm As New FrmSchedaDocumento
        With frm
            .Text = "Fattura" + " di Vendita"
            .Modalita = ClsDocumenti.TypeDocModalita.Vendita
            .TipoDoc = ClsDocumenti.TypeDocumento.Fattura
            .Size = New Size(1024, 768)

            ' The form is filled before CreazioneForms receives it. Owner must be a FrmTraspare,
            ' or DirectCast throws InvalidCastException. When ChiudiScontrinodopoStampa is set,
            ' the receipt button's click handler then runs too.
            CaricaTransazioneInDocumento(frm)

            DirectCast(Owner, FrmTraspare).CreazioneForms(frm, .Text, True)
        End With

        '***************************************************************************
        If SetVendita.Default.ChiudiScontrinodopoStampa Then ButtonScontrino_Click(ButtonScontrino, Nothing)
        '***************************************************************************
    End Sub

    ''' <summary>
    ''' Same flow as the invoice item, with TipoDoc Ricevuta and its own title.
    ''' </summary>
    Private Sub RicevutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RicevutaToolStripMenuItem.Click
        Dim frm As New FrmSchedaDocumento
        With frm
            .Text = "Ricevuta" + " di Vendita"
            .Modalita = ClsDocumenti.TypeDocModalita.Vendita
            .TipoDoc = ClsDocumenti.TypeDocumento.Ricevuta
            .Size = New Size(1024, 768)

            CaricaTransazioneInDocumento(frm)

            DirectCast(Owner, FrmTraspare).CreazioneForms(frm, .Text, True)
        End With

        '***************************************************************************
        If SetVendita.Default.ChiudiScontrinodopoStampa Then ButtonScontrino_Click(ButtonScontrino, Nothing)
        '***************************************************************************

    End Sub
    ''' <summary>
    ''' Builds a ClsDocumenti holding one line per item of TransazioneInCorso. Each line is also
    ''' added to the form's list view, and the finished document is assigned to frm.DocClass at the
    ''' end. Sale prices are taken as VAT-inclusive and split back to net amounts.
    ''' </summary>
    Private Sub CaricaTransazioneInDocumento(ByRef frm As FrmSchedaDocumento)
        Dim iva As ClsDocumenti.StrIva, dataregistraz As Date
        Dim DocLocal As ClsDocumenti
        Dim artdoc As ClsDocumenti.StructArtDocumento

        Dim Garanzia As New ClsDocumenti.Garanzia
        Dim Mag As New ClsDocumenti.Magazzini

        '   Nel caso del menu contestuale che apre un doc alternativo (Una ricevuta rispetto a documento prevalente in Scontrino fiscale, crea
        '   una nuova variabile a cui assegno gli stessi parametri
        DocLocal = New ClsDocumenti(frm.TipoDoc, frm.Modalita)

        ' The three document dates are all set to today, since the sale is already completed at
        ' the counter.
        DocLocal.Pagato = Date.Today
        DocLocal.Evaso = Date.Today
        DocLocal.Caricato = Date.Today

        Dim Prezzo As Double = 0
        For ii As Short = 0 To TransazioneInCorso.count - 1
            ' Resets the structure so that fields set for the previous item do not carry into this
            ' one.
            artdoc = Nothing
            artdoc.Articolo = TransazioneInCorso(ii).Articolo
            artdoc.Codice = artdoc.Articolo.CodiceArticolo
            artdoc.Confezione = 1
            artdoc.Descrizione = TransazioneInCorso(ii).Articolo.Descrizione

            ' Garanzia is indexed by the article's IDGaranzia. With num = 0 no warranty date is
            ' set. With num = 2 and anno set, the date is today plus two years. When both anno and
            ' giorni are set, the days branch runs last and wins.
            With Garanzia(artdoc.Articolo.IDGaranzia)
                If .num <> 0 Then
                    If .anno Then
                        dataregistraz = DateAdd(DateInterval.Year, .num, Date.Today)
                    End If
                    If .giorni Then
                        dataregistraz = DateAdd(DateInterval.Day, .num, Date.Today)

                    End If
                    artdoc.Garanzia = dataregistraz
                End If

            End With


            ' Lines created here start with ID 0 and no service, and they are not marked
            ' Integrativo.
            artdoc.ID = 0

            artdoc.IDServizio = 0
            artdoc.Integrativo = False

            With artdoc
                Select Case .Articolo.Tipologia
                    Case ClsArticolo.CatTipology.BuonoAcquisto
                        ' Gift vouchers are forced to VAT ID 4 with zero purchase VAT before the
                        ' purchase VAT structure is built from these fields below.
                        .Articolo.IDIva = 4
                        .Articolo.IvaAcquisto = 0

                    Case Else
                End Select

            End With

            Dim indx As Integer = artdoc.Articolo.IDCatego
            ' A local CategoSys, shadowing the form's ListCatego, is built for each line. The sale
            ' VAT comes from the Reparto of the article's category, not from the article's own
            ' IDIva, and its ID is looked up from that rate.
            Dim ListCatego As New CategoSys  'Carica le Categorie sulla tabelle Sql e le mantiene nella classe

            With artdoc
                .IvaAcquisto = New ClsDocumenti.StrIva() With {.ID = artdoc.Articolo.IDIva, .Iva = artdoc.Articolo.IvaAcquisto}

                iva.Iva = Generale.Reparti.Iva(ListCatego.CategoField(indx, CategoSys.campo.Reparto))
                iva.ID = Generale.IvaClasse.ReturnIDIva(iva.Iva)
                .IvaVendita = iva
            End With

            ' The stock movement is booked against the warehouse currently selected in
            ' Generale.Stato.
            Dim IDMag As Integer = Generale.Stato.Magazzino.ID

            If Not artdoc.Articolo Is Nothing Then
                ' Among the article's warehouse entries, only the current warehouse stays
                ' Predefinito, and its quantity is raised by the quantity sold; every other entry
                ' is cleared to non-default.
                artdoc.MagazzinoRif = Mag.ReturnMagazzinoQu(artdoc.Articolo.ID, ClsDocumenti.Magazzini.TipoRicerca.IDArticolo)
                If Not artdoc.MagazzinoRif Is Nothing Then
                    For nn As Short = 0 To artdoc.MagazzinoRif.Length - 1
                        artdoc.MagazzinoRif(nn).Predefinito = False
                        If artdoc.MagazzinoRif(nn).IDMagazzino = IDMag Then
                            artdoc.MagazzinoRif(nn).Quantita = artdoc.MagazzinoRif(nn).Quantita + TransazioneInCorso(ii).Quantita
                            artdoc.MagazzinoRif(nn).Predefinito = True
                        End If
                    Next
                End If
            End If

            ' When the article has no warehouse entries, a single entry for the current warehouse
            ' is made, carrying the sold quantity as default.
            If artdoc.MagazzinoRif Is Nothing Then
                Dim StrMag(0) As ClsDocumenti.Magazzini.MagazzinoQuantita
                With StrMag(0)
                    .IDMagazzino = IDMag
                    .DescMagazzino = Generale.Stato.Magazzino.Descrizione
                    .Predefinito = True
                    .PuntoVendita = Generale.Stato.Magazzino.PuntoVendita
                    .Quantita = TransazioneInCorso(ii).Quantita
                End With
                artdoc.MagazzinoRif = StrMag
            End If

            ' Example: a gross price of 12.20 at 22% VAT gives 12.20 / 1.22 = 10.00 net; with
            ' quantity 3, Importo is 30.00 and Prezzo 10.00.
            Prezzo = TransazioneInCorso(ii).prezzo / ((100 + iva.Iva) / 100)
            '   - Ricava l'importo unitario con importo senza Iva 1.60/1.22
            artdoc.Importo = Prezzo * TransazioneInCorso(ii).Quantita
            artdoc.Prezzo = Prezzo

            artdoc.Quantita = TransazioneInCorso(ii).Quantita


            DocLocal.addArticolo(artdoc)

            frm.ListviewAddArticolo(artdoc)

        Next
        ' Assigned only after the loop, so the form receives the complete document; with an empty
        ' transaction it receives a document with no lines.
        frm.DocClass = DocLocal

    End Sub

    Private Sub TxtEtichettaSottoCatego_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtEtichettaSottoCatego.TextChanged

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub


    ''' <summary>
    ''' Reverses an already-completed sale. The sale totals are reduced by
    ''' TransazioneInCorso.Totale, read before the quantity is negated. The first item is then
    ''' closed as a negative line, the transaction is cleared and the sale screen is reset.
    ''' </summary>
    Private Sub GestioneStorno()

        ' Exactly one line must be in ListView1; zero or several lines only show the explanation
        ' and leave everything unchanged.
        If ListView1.Items.Count = 0 Or ListView1.Items.Count > 1 Then
            MsgBox("Lo storno viene utilizzato solo qualora la vendita sia già stata effettuata, " + Chr(13) + _
                   "Selezionare un articolo e poi premere storno per ripristinare una quantità di magazzino!" + Chr(13) + _
                   "la quantità dell'articolo in transazione sarà ripristinata (aumentata della quantità corrispondente!", MsgBoxStyle.Information)
            Exit Sub
        End If

        With TransazioneInCorso.item(0)

            Generale.Stato.ImportoTransazioni = Generale.Stato.ImportoTransazioni - TransazioneInCorso.Totale
            Generale.Stato.ImportoTransazioniOperatore = Generale.Stato.ImportoTransazioniOperatore - TransazioneInCorso.Totale


            ' A negative quantity makes ChiudiTransazione record the line as a reversal; the stock
            ' shown gets back the quantity the sale took and the quantity returned.
            .Quantita = .Quantita * (-1)
            ' Example: a sold quantity of 2 becomes -2, and an article stock of 10 becomes 10 - 2
            ' × (-2) = 14.
            .Articolo.Quantita = .Articolo.Quantita - 2 * .Quantita
            TransazioneInCorso.ChiudiTransazione()
            TransazioneInCorso.Clear()
            InizializzaVendita()
            GestioneStato()

            ' After the reversal the document button is disabled until a new sale enables it.
            Button35.Enabled = False
            SpostaFocus()
        End With


    End Sub

    ''' <summary>
    ''' Any metadata edit in the photo list is saved at once through SalvaModificheItems.
    ''' </summary>
    Private Sub PhotoListView1_PhotoMetadataChanged(ByVal sender As Object, ByVal e As Talnevel.PhotoListView.PhotoMetadataChangedEventArgs) Handles PhotoListView1.PhotoMetadataChanged
        SalvaModificheItems()
    End Sub

    ''' <summary>
    ''' The reload is not done inside the drop handler. Timer1 is started instead, and its first
    ''' tick calls CaricaArticoli once.
    ''' </summary>
    Private Sub PhotoListView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PhotoListView1.DragDrop
        Timer1.Enabled = True
        ARTICOLODROP = True

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Only the Cancel answer stops the fiscal day closing; OK runs regcassa.ChiudiGiornata.
    ''' </summary>
    Private Sub ChiusuraFiscale()
        Dim resp As Short

        resp = MsgBox("Vuoi Effettuare la chiusura fiscale del Misuratore Fiscale?", MsgBoxStyle.Information Or MsgBoxStyle.OKCancel)

        If resp = vbCancel Then Exit Sub

        regcassa.ChiudiGiornata()

    End Sub

    Private Sub TxtEnter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtEnter.TextChanged

    End Sub

    ''' <summary>
    ''' Replaces the picture of the selected photo-list article with a file chosen by the user. A
    ''' selection is required. The file is copied, only when no file of that name is already there,
    ''' into the category folder under both AppLocal and AppPath. The thumbnail is made from the
    ''' AppPath copy, and the Touch_Img record for the article is updated, or added when the update
    ''' fails.
    ''' </summary>
    Private Sub CambiaImmagineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiaImmagineToolStripMenuItem.Click
        Dim istherumbnail As Boolean
        Dim CatName As String
        Dim IDCatego As Integer
        Dim fullimagepath As String, folderfullimagepath As String
        Dim folderthumb As String, img As String
        Dim indx As Short
        Dim ARUSE As ClsArticolo

        Dim filename As String, filepath As String, nomecategoria As String

        PhotoListView1.Rename()
        If PhotoListView1.SelectedIndices.Count = 0 Then Exit Sub

        indx = PhotoListView1.SelectedIndices(0)

        '-----------------------------------------------------------------------------
        '   Apre Filedialog per cercarsi l'immagine da associare
        OpenImg.InitialDirectory = Generale.AppLocal + TouchForm.Default.PathImg
        ' Nothing further happens unless the path in OpenImg.FileName exists on disk.
        OpenImg.ShowDialog()
        fullimagepath = OpenImg.FileName
        If Not File.Exists(fullimagepath) Then Exit Sub
        '-----------------------------------------------------------------------------

        CatName = Catego.Text
        IDCatego = Catego.ID

        '-----------------------------------------------------------------------------
        Dim pathInstall As String

        filename = System.IO.Path.GetFileName(fullimagepath)
        nomecategoria = CatName
        ' First target: the AppLocal category folder; filepath is switched to the AppPath folder
        ' further down.
        filepath = Generale.AppLocal + TouchForm.Default.PathImg + "\" + CatName
        ' with the system's separator: the thumbnail is made from this folder's copy, and
        ' Image.FromFile under Mono (libgdiplus) takes no backslash path
        pathInstall = (Generale.AppPath + TouchForm.Default.PathImg + "\" + CatName).Replace("\"c, Path.DirectorySeparatorChar)

        '   Se la directory non esiste la crea
        If My.Computer.FileSystem.DirectoryExists(filepath) = False Then
            My.Computer.FileSystem.CreateDirectory(filepath)
        End If

        '--------------------------------------------------------------------------------------
        ' Crea Path installazione App su struttura Documenti
        If My.Computer.FileSystem.DirectoryExists(pathInstall) = False Then
            My.Computer.FileSystem.CreateDirectory(pathInstall)
        End If

        folderfullimagepath = Path.Combine(filepath, filename)
        If Not File.Exists(folderfullimagepath) Then
            File.Copy(fullimagepath, folderfullimagepath)
        End If
        ' From here on, the second copy and the thumbnail both use the AppPath category folder.
        filepath = pathInstall

        If Not File.Exists(Path.Combine(filepath, filename)) Then
            File.Copy(fullimagepath, (Path.Combine(filepath, filename)))
        End If
        '-----------------------------------------------------------------------------

        '------------------------------------------------------------------------------
        ' tasto destro sulla immagine che si vuole sostituire nella categoria


        '------------------------------------------------------------------------------

        ' fa il thumbnail del file nella cartella categoria e nella cartella SottoCat
        folderthumb = Path.Combine(filepath, ThumbnailFolder)

        '   Crea directory thumbnails se non esiste
        If Not IO.Directory.Exists(folderthumb) Then
            IO.Directory.CreateDirectory(folderthumb)
        End If

        ' The img field takes Photo.NomeThumbnail as it stands after this CreateThumbnail call, so
        ' this order must stay.
        istherumbnail = Photo.CreateThumbnail(Path.Combine(filepath, filename), folderthumb)
        Generale.Dbase.SQLField("img") = Photo.NomeThumbnail
        ' Position stores the list index of the selected photo as read before the file dialog
        ' opened.
        Generale.Dbase.SQLField("Position") = indx

        ' CShort throws OverflowException for an IndexArt above 32767.
        ARUSE = MyArts.OpenArticolo(CShort(CType(PhotoListView1.SelectedItems(0).Tag, Photo).IndexArt))
        Generale.Dbase.SQLField("IDArt") = ARUSE.ID
        ' Descriptions longer than 50 characters are stored as their first 49; a description of
        ' exactly 50 is kept whole.
        If ARUSE.Descrizione.Length > 50 Then
            Generale.Dbase.SQLField("Etichetta") = ARUSE.Descrizione.Substring(0, 49)
        Else
            Generale.Dbase.SQLField("Etichetta") = ARUSE.Descrizione
        End If

        ' The field values set above are used for the update; when SQLUpdateEsito reports no
        ' success, the record is added instead.
        If Generale.Dbase.SQLUpdateEsito("Touch_Img", "IDArt = " + ARUSE.ID.ToString) = False Then Generale.Dbase.SQLAddrecord("Touch_Img")

        ' Ricarica gli articoli per aggiornare la visibilita delle immagini cambiate nell'Unita di vendita
        CaricaArticoli()

    End Sub
    ''' <summary>
    ''' Takes a webcam picture with FrmFoto and saves it for the selected article under a name built
    ''' from the article ID. The picture is copied into the category folders, then the thumbnail and
    ''' the Touch_Img record are made as in the file-based handler. An empty FrmFoto.FileName means
    ''' the capture was abandoned.
    ''' </summary>
    Private Sub AcquisisciDaWebCamToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcquisisciDaWebCamToolStripMenuItem.Click
        Dim frm As New FrmFoto
        Dim CatName As String
        Dim IDCatego As Integer
        Dim WebcamFullImagePath As String
        Dim WebcamFolderFullImagePath As String
        Dim WebcamFolderthumb As String, img As String
        Dim istherumbnail As Boolean

        With frm
            frm.ShowDialog()
        End With

        '***************************************************************************************  Se cancela dalla foto esce e non fa nulla
        If frm.FileName = "" Then Exit Sub
        '*****************************************************************************************

        PhotoListView1.Rename()

        If PhotoListView1.SelectedIndices.Count = 0 Then Exit Sub

        Dim indx As Short
        indx = PhotoListView1.SelectedIndices(0)

        CatName = Catego.Text
        IDCatego = Catego.ID

        '-----------------------------------------------------------------------------

        Dim pathLocal As String

        '   Come nome del file imposta il codice del prodotto
        '   Immagine dalla Webcam ID articolo
        Dim ARUSE As ClsArticolo

        '-----------------------------------------------------------------------
        pathLocal = Generale.AppLocal + TouchForm.Default.PathImg + "\" + CatName

        ARUSE = MyArts.OpenArticolo(CShort(CType(PhotoListView1.SelectedItems(0).Tag, Photo).IndexArt))
        ' Example: article ID 125 gives "00000125.jpg", so a new capture always overwrites the
        ' previous one of the same article.
        Dim filename = Format(ARUSE.ID, "00000000") + ".jpg"

        WebcamFullImagePath = Path.Combine(pathLocal, filename)

        If My.Computer.FileSystem.DirectoryExists(pathLocal) = False Then
            My.Computer.FileSystem.CreateDirectory(pathLocal)
        End If

        '------------------------------------------------------------------------------------------------------------
        '   Copia Immagine dalla cartella temporanea della webcam alla cartella relativa
        '   Se esiste Cancella file precedente e copia la nuova immagine 
        Try
            ' Copy errors are swallowed, so a failed copy still goes on to the later copies and
            ' the database update.
            If File.Exists(WebcamFullImagePath) Then File.Delete(WebcamFullImagePath)
            File.Copy(frm.FileName, WebcamFullImagePath)
        Catch ex As Exception
        End Try

        '------------------------------------------------------------------------------------------------------------
        Dim filepath As String, nomecategoria As String

        nomecategoria = CatName
        filepath = Generale.AppLocal + TouchForm.Default.PathImg + "\" + CatName

        '   Se la directory non esiste la crea
        If My.Computer.FileSystem.DirectoryExists(filepath) = False Then
            My.Computer.FileSystem.CreateDirectory(filepath)
        End If

        '--------------------------------------------------------------------------------------
        ' Crea Path installazione App su struttura Documenti
        filepath = Generale.AppPath + TouchForm.Default.PathImg + "\" + CatName
        If My.Computer.FileSystem.DirectoryExists(filepath) = False Then
            My.Computer.FileSystem.CreateDirectory(filepath)
        End If

        '   prende solo il nome del file senza il path
        filename = System.IO.Path.GetFileName(WebcamFullImagePath)
        '   Copia Immagine nella cartella categoria se non esiste
        If Not File.Exists(Path.Combine(pathLocal, filename)) Then
            File.Copy(WebcamFullImagePath, (Path.Combine(pathLocal, filename)))
        End If
        ' The AppPath copy replaces the one there, unless AppPath is this same folder.
        If Path.Combine(filepath, filename) <> WebcamFullImagePath Then
            File.Copy(WebcamFullImagePath, (Path.Combine(filepath, filename)), True)
        End If
        '----------------------------------------------------------------------------------------

        '------------------------------------------------------------------------------
        ' tasto destro sulla immagine che si vuole sostituire nella categoria


        '-----------------------------------------------------------------------------

        ' fa il thumbnail del file nella cartella categoria e nella cartella SottoCat
        WebcamFolderthumb = Path.Combine(filepath, ThumbnailFolder)

        '   Crea directory thumbnails se non esiste
        If Not IO.Directory.Exists(WebcamFolderthumb) Then
            IO.Directory.CreateDirectory(WebcamFolderthumb)
        End If

        ' The thumbnail is taken from the AppPath copy into its thumbnails subfolder.
        istherumbnail = Photo.CreateThumbnail(Path.Combine(filepath, filename), WebcamFolderthumb)
        Generale.Dbase.SQLField("img") = Photo.NomeThumbnail
        Generale.Dbase.SQLField("Position") = indx

        Generale.Dbase.SQLField("IDArt") = ARUSE.ID
        If ARUSE.Descrizione.Length > 50 Then
            Generale.Dbase.SQLField("Etichetta") = ARUSE.Descrizione.Substring(0, 49)
        Else
            Generale.Dbase.SQLField("Etichetta") = ARUSE.Descrizione
        End If

        If Generale.Dbase.SQLUpdateEsito("Touch_Img", "IDArt = " + ARUSE.ID.ToString) = False Then Generale.Dbase.SQLAddrecord("Touch_Img")

        ' Ricarica gli articoli per aggiornare la visibilita delle immagini cambiate nell'Unita di vendita
        CaricaArticoli()
        ' FrmFoto is closed only on this path, after the record and the reload.
        frm.Close()

    End Sub

    ''' <summary>
    ''' Single-shot reload: CaricaArticoli runs once, then the timer stops until the next drop
    ''' starts it again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        CaricaArticoli()
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows ListBox1 at the top-left of Panel4, 200 high, in a large font, listing each loaded
    ''' format with the first one selected. The list box becomes visible even when no formats are
    ''' loaded.
    ''' </summary>
    Private Sub AzionaFormato(ByVal e As System.EventArgs)
        Dim ii As Short

        ListBox1.Visible = True

        If _formati.Length = 0 Then Exit Sub
        With ListBox1
            Me.Panel4.Controls.Add(Me.ListBox1)

            .Height = 200
            .Top = 0
            .Left = 0
            .Font = New Font("Arial Black", 24, FontStyle.Regular, GraphicsUnit.Point)
            .BringToFront()
            For ii = 0 To _formati.Length - 1
                .Items.Add(_formati(ii).Formato)
            Next
            .SelectedIndex = 0

        End With


    End Sub
    ''' <summary>
    ''' Loads from the database, for the current Catego, the formats into _formati, the additions
    ''' into _SuppleAdd and the exclusions into _suppleRem. FormatoCorrente is set to the first
    ''' format. When the query fails or finds no formats, the method ends early and leaves the
    ''' arrays as they were.
    ''' </summary>
    Private Sub CaricaFormati()

        Dim dr As DataRow

        Button29.Enabled = True


        ' DtFormati is cleared before reuse, so DatasetOpen does not add rows to rows left from a
        ' previous category.
        If Not Dbase.myDataSet.Tables("DtFormati") Is Nothing Then
            Dbase.myDataSet.Tables("DtFormati").Clear()
        End If

        Dim ris As DataTable
        Dim risSu As DataTable
        Dim risSur As DataTable

        Try
            ris = Dbase.DatasetOpen("select * from Ristora_formato where IDCatego = " + Catego.ID.ToString, "DtFormati")
        Catch ex As Exception
            Exit Sub
        End Try

        '   se non trova dati esce
        If ris.Rows.Count = 0 Then Exit Sub

        ' The array is sized to the row count before rows are copied into it.
        ReDim _formati(ris.Rows.Count - 1)
        Dim idx As Short = 0

        Dim tmpFormat As StrFormati
        For Each dr In ris.Rows

            ' Resetting the structure keeps the previous format's DescBreve from carrying over.
            tmpFormat = Nothing
            tmpFormat.IDFormato = dr("ID")
            tmpFormat.Formato = dr("Descrizione").ToString.Trim
            tmpFormat.moltiplica = dr("costosupp")
            tmpFormat.big = dr("Big")
            tmpFormat.Mini = dr("MezzaPorzio")

            ' The first format never gets DescBreve; later ones get their first three letters only
            ' when longer than three ("Grande" gives "Gra", "Pic" gets none).
            If idx > 0 Then
                If tmpFormat.Formato.Length > 3 Then tmpFormat.DescBreve = tmpFormat.Formato.Substring(0, 3)
            End If
            _formati(idx) = tmpFormat
            idx += 1


        Next

        '----------  FORMATO CORRENTE 
        FormatoCorrente.IDFormato = _formati(0).IDFormato
        FormatoCorrente.Formato = _formati(0).Formato

        ' The loaded rows are now in _formati, so the DataSet table is emptied.
        Dbase.myDataSet.Tables("DtFormati").Clear()

        '----------  Supplementi
        ris = Dbase.DatasetOpen("select * from Ristora_Supplementi where IDCatego = " + Catego.ID.ToString + " and  supplemento = 1 order by PosSupp", "DtSuppAdd")
        ' Additions follow PosSupp and carry a price; exclusions follow PosEscl.
        risSu = Dbase.DatasetOpen("select * from Ristora_Supplementi where IDCatego = " + Catego.ID.ToString + " and  Esclusione = 1 order by PosEscl", "DtSuppRem")

        ' With no rows, ReDim to -1 makes an empty array of length 0 rather than Nothing.
        ReDim _SuppleAdd(ris.Rows.Count - 1)
        ReDim _suppleRem(risSu.Rows.Count - 1)

        idx = 0

        Dim tmpStrSuppl As StrSupplementi
        For Each dr In ris.Rows

            tmpStrSuppl = Nothing
            tmpStrSuppl.ID = dr("ID")
            tmpStrSuppl.Descrizione = dr("Descrizione").ToString.Trim
            tmpStrSuppl.PrzSupple = dr("PrzSupp")
            _SuppleAdd(idx) = tmpStrSuppl
            idx += 1
        Next


        idx = 0
        For Each dr In risSu.Rows

            tmpStrSuppl = Nothing
            tmpStrSuppl.ID = dr("ID")
            tmpStrSuppl.Descrizione = dr("Descrizione").ToString.Trim
            ' Exclusions only remove an ingredient, so their price is always 0.
            tmpStrSuppl.PrzSupple = 0
            _suppleRem(idx) = tmpStrSuppl
            idx += 1
        Next

        '   Svuota il DataSet
        Dbase.myDataSet.Tables("DtSuppAdd").Clear()
        ' Both supplement tables are emptied once their rows are copied into the arrays.
        Dbase.myDataSet.Tables("DtSuppRem").Clear()

    End Sub


End Class
