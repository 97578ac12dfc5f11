' Runs the article side of the touch sales screen: six category buttons, a strip of eight
' subcategory buttons shown page by page, a photo list of the chosen subcategory's articles, and
' the entry box for typed codes and prices. Control flows down a chain: ButtClicK sets the
' category row, CaricaSottoCatego fills a page of subcategory buttons, SelezionaSottoCatego picks
' one, and CaricaArticoli loads its articles into PhotoListView1. A photo click or a code
' confirmed with Enter adds the article to the open transaction through CaricaTransazione. IndexSt
' is the shared paging cursor, and MSTIndexCatego maps each subcategory button to a subcategory
' index, with -1 marking an empty slot.
Imports System.Data.OleDb
Imports System.IO


Partial Public Class FrmTouch
    Inherits System.Windows.Forms.Form

    Private Sub RiorganizzaSottoCategorie()
        ' The dialog is modal, so the list is reloaded from the first page only after it closes,
        ' with the subcategories read again from the database (the table that the category
        ' panel's CategoSys shares; a new CategoSys, as after a category drop, would want the
        ' panel made again and the first category shown).
        Dim frmR As New FrmRiorganizzaST With {.Owner = Me, .IDCatego = Catego.ID}
        frmR.ShowDialog(Me)
        frmR.Dispose()
        frmR = Nothing
        ListCatego.RicaricaDatatableST()
        IndexSt = 0
        CaricaSottoCatego()

    End Sub


    ''' <summary>
    ''' Every drag over any of the eight subcategory buttons is shown as a move, whatever data it
    ''' carries, since e.Data is not checked.
    ''' </summary>
    Private Sub BSottoCat2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles BSottoCat1.DragEnter, BSottoCat2.DragEnter, BSottoCat3.DragEnter, BSottoCat4.DragEnter, BSottoCat5.DragEnter, BSottoCat6.DragEnter, BSottoCat7.DragEnter, BSottoCat8.DragEnter
        Dim EndDragEvt As DragDropEffects = DragDropEffects.Move

        e.Effect = EndDragEvt
    End Sub
    Private Sub BSottoCat1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSottoCat1.MouseDown, BSottoCat2.MouseDown, BSottoCat3.MouseDown, BSottoCat4.MouseDown, BSottoCat5.MouseDown, BSottoCat6.MouseDown, BSottoCat7.MouseDown, BSottoCat8.MouseDown


        Dim index As Int16
        ' A right click remembers which subcategory button was hit and opens its context menu at
        ' the pointer, with coordinates relative to that button.
        If e.Button = MouseButtons.Right Then
            ButtonSottoCategoCurrent = sender
            ContextMenuStrip3.Show(sender, e.X, e.Y)
        End If

        If e.Button = MouseButtons.Left Then
            ButtonSottoCategoCurrent = sender

            ' "BSottoCat" is nine characters, so the tenth is the button's digit: BSottoCat3
            ' yields "3", converted implicitly to 3, minus 1 gives slot 2. This works only for the
            ' single-digit names 1 to 8.
            index = sender.name.ToString.Substring(9, 1) - 1
            SelezionaSottoCatego(index)
            SpostaFocus()
        End If


    End Sub


	Private Sub BSottoCat2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSottoCat1.MouseClick, BSottoCat2.MouseClick, BSottoCat3.MouseClick, BSottoCat4.MouseClick, BSottoCat5.MouseClick, BSottoCat6.MouseClick, BSottoCat7.MouseClick, BSottoCat8.MouseClick


	End Sub
    ''' <summary>
    ''' On entry IndexSt must hold the index of the first subcategory to show. The loop moves it
    ''' forward once per slot, empty slots included, so on exit it is the start plus 8.
    ''' </summary>
    Private Sub CaricaSottoCatego()

        Catego.SottoCatOpen()

        Dim totST As Short = Catego.STCount


        Dim i As Int16
        i = 0
        ' With 11 subcategories and IndexSt 0, slots 0-7 get subcategories 0-7 and IndexSt ends at
        ' 8. Starting from 8, slots 0-2 get 8-10, slots 3-7 get "-" and -1, and IndexSt ends at
        ' 16.
        Do While i <= 7
            If IndexSt < totST Then
                MSTCtrl(i).Text = Catego.STName(IndexSt).ToString.Trim
                MSTIndexCatego(i) = IndexSt

            Else
                MSTCtrl(i).Text = "-"
                MSTIndexCatego(i) = -1

            End If
            IndexSt += 1
            i += 1
        Loop

        ' IndexSt above 8 means this page did not start at 0, so there is a page to go back to. In
        ' the 11-item example the left button is off at 8 and on at 16, and the right button is on
        ' at 8 (8 < 11) and off at 16.
        If IndexSt > 8 Then
            BSottoCatLeft.Enabled = True
        Else
            BSottoCatLeft.Enabled = False
        End If

        If IndexSt < totST Then
            BSottoCatRight.Enabled = True
        Else
            BSottoCatRight.Enabled = False
        End If

        ' Selecting slot 0 reloads the articles. When the subcategory list is empty, slot 0 is -1,
        ' the call returns at once, and the photo list keeps its previous content.
        SelezionaSottoCatego(0)
    End Sub

    Private Sub SelezionaSottoCatego(ByVal IndexButton As Int16)
        ' Empty slots, marked -1 by CaricaSottoCatego, ignore clicks and keep the current
        ' selection.
        If MSTIndexCatego(IndexButton) = -1 Then Exit Sub
        Dim i As Int16
        ' All eight buttons go back to the normal colour and image before the chosen one is
        ' highlighted, so only one looks selected.
        For i = 0 To 7
            MSTCtrl(i).ForeColor = Color.DarkOliveGreen

            MSTCtrl(i).Image = My.Resources.spazio03
        Next i
        MSTCtrl(IndexButton).ForeColor = Color.Crimson

        MSTCtrl(IndexButton).Image = My.Resources.tastoDD
        ' CaricaArticoli reads Catego.STIndex, so it must be set before the reload that follows.
        Catego.STIndex = MSTIndexCatego(IndexButton)


        CaricaArticoli()


    End Sub
    Private Sub CsButt01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CsButt01.Click
        ' Each category button passes its own fixed slot in MIndexCatego. Focus then goes back to
        ' TxtEnter so typed or scanned codes keep arriving there.
        ButtClicK(CType(sender, Button), MIndexCatego(0))
        TxtEnter.Focus()
    End Sub


    Private Sub CsButt02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CsButt02.Click
        ButtClicK(CType(sender, Button), MIndexCatego(1))
        TxtEnter.Focus()
    End Sub
    Private Sub CsButt03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CsButt03.Click
        ButtClicK(CType(sender, Button), MIndexCatego(2))
        TxtEnter.Focus()
    End Sub
    Private Sub CsButt04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CsButt04.Click
        ButtClicK(CType(sender, Button), MIndexCatego(3))
        TxtEnter.Focus()
    End Sub
    Private Sub CsButt05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CsButt05.Click
        ButtClicK(CType(sender, Button), MIndexCatego(4))
        TxtEnter.Focus()
    End Sub
    Private Sub CsButt06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CsButt06.Click
        ButtClicK(CType(sender, Button), MIndexCatego(5))
        TxtEnter.Focus()
    End Sub


    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Dim NewIndex As Short


        ' Past the last category the list wraps back to the first.
        If IndiceCatego >= Catego.Count - 1 Then
            IndiceCatego = 0
            NewIndex = 0
            OpenCatego(NewIndex)
        Else
            NewIndex = IndiceCatego + 1
            ' The new start is clamped so the six visible buttons end on the last category. With
            ' 10 categories and IndiceCatego 5, NewIndex 6 gives 6+5 = 11 > 9, so it becomes 10-6
            ' = 4.
            If NewIndex + 5 > Catego.Count - 1 Then 'prevengo il top se superiore
                NewIndex = Catego.Count - 6
            End If
            OpenCatego(NewIndex)

            ' Focus returns to TxtEnter only on this branch, not after the wrap to 0.
            TxtEnter.Focus()

        End If

    End Sub

    Private Sub ButtClicK(ByVal Butt As Button, ByVal CurrRowCatego As Short)
        ' Buttons with no image (ImageIndex -1) stand for empty category slots, so the click is
        ' ignored and nothing is reset.
        If Butt.ImageIndex = -1 Then Exit Sub  'disabilito il click su tasti vuoti
        ResetButt()
        Butt.BackColor = Talnevel.SetStyle.Default.ClButtBorder

        Catego.row = CurrRowCatego
        ' A new category always restarts subcategory paging at the first page.
        IndexSt = 0
        CaricaSottoCatego()
    End Sub
    ''' <summary>
    ''' Puts all six category buttons back to a transparent background and the style colours, so
    ''' ButtClicK can then mark just the clicked one.
    ''' </summary>
    Private Sub ResetButt()

        Dim ArrButt(6) As System.Windows.Forms.Button

        ArrButt(0) = CsButt01
        ArrButt(1) = CsButt02
        ArrButt(2) = CsButt03
        ArrButt(3) = CsButt04
        ArrButt(4) = CsButt05
        ArrButt(5) = CsButt06

        Dim i As Int16
        For i = 0 To 5
            ArrButt(i).BackColor = Color.Transparent

            ArrButt(i).FlatAppearance.BorderColor = Talnevel.SetStyle.Default.ClButtBorder
            ArrButt(i).FlatAppearance.MouseDownBackColor = Talnevel.SetStyle.Default.ClButtOver
            ArrButt(i).FlatAppearance.MouseOverBackColor = Talnevel.SetStyle.Default.ClButton


        Next i
    End Sub
    ''' <summary>
    ''' Writes edits made in PhotoListView1 to the database in two passes. The first writes changed
    ''' labels, the second renumbers positions only if any item's position differs from the stored
    ''' one.
    ''' </summary>
    Private Sub SalvaModificheItems()

        Dim Istr As String
        Dim IntIDArt As Int32
        Dim CurrPos As Short
        Dim CurrPhoto As Photo
        Dim existOldPos As Boolean

        existOldPos = False

        Dim i As Int16

        Dim IntIDDose As Int32

        '-- modifica posizioni
        For i = 0 To PhotoListView1.Items.Count - 1

            With PhotoListView1.Items(i)

                CurrPhoto = CType(.Tag, Photo)
                ' The stored position and label are read through the photo's IndexArt, the
                ' article's row in the subcategory as loaded by CaricaArticoli.
                CurrPos = MyArts.STField(CurrPhoto.IndexArt, ArtVendita.Campo.Posizione)
                Istr = MyArts.STField(CurrPhoto.IndexArt, ArtVendita.Campo.Etichetta).ToString.Trim

                If CurrPos <> CurrPhoto.PhotoPosition Then
                    existOldPos = True
                End If

                ' The stored label is trimmed but the photo title is not, so trailing spaces in
                ' the title also count as a change.
                If CurrPhoto.Title <> Istr Then

                    ' A nonzero IDDose, which CaricaArticoli sets only for dosed articles, routes
                    ' the update to the Bar_Dosi row. Other articles update Touch_Img by IDArt.
                    If CurrPhoto.IDDose <> 0 Then      'LIQUORI

                        IntIDDose = CurrPhoto.IDDose

                        ' Texts over 50 characters are cut to their first 49: a 60-character
                        ' description is stored as 49 characters, while one of exactly 50 is kept
                        ' whole.
                        If CurrPhoto.Description.Length > 50 Then
                            Generale.Dbase.SQLField("Descrizione") = CurrPhoto.Description.Substring(0, 49)
                        Else
                            Generale.Dbase.SQLField("Descrizione") = CurrPhoto.Description
                        End If

                        If CurrPhoto.Title.Length > 50 Then
                            Generale.Dbase.SQLField("Etichetta") = CurrPhoto.Title.Substring(0, 49)
                        Else
                            Generale.Dbase.SQLField("Etichetta") = CurrPhoto.Title
                        End If


                        ' Only the file name of the photo path is stored, without its folder.
                        Generale.Dbase.SQLField("img") = System.IO.Path.GetFileName(CurrPhoto.PhotoPath)

                        Generale.Dbase.SQLUpdateRecord("Bar_Dosi", "ID=" & IntIDDose)

                    End If

                    If CurrPhoto.IDDose = 0 Then
                        IntIDArt = CurrPhoto.IDArt

                        If CurrPhoto.Title.Length > 50 Then
                            Generale.Dbase.SQLField("Etichetta") = CurrPhoto.Title.Substring(0, 49)
                        Else
                            Generale.Dbase.SQLField("Etichetta") = CurrPhoto.Title
                        End If

                        Generale.Dbase.SQLUpdateRecord("Touch_Img", "IDArt=" & IntIDArt)

                    End If

                End If

            End With

        Next i

        ' When any position moved, every item is rewritten with its current 0-based index in the
        ' list, so the stored order matches what is on screen.
        If existOldPos = True Then
            For i = 0 To PhotoListView1.Items.Count - 1
                With PhotoListView1.Items(i)
                    CurrPhoto = CType(.Tag, Photo)

                    '-- applico gia da qui le posizioni
                    If CurrPhoto.IDDose <> 0 Then      'LIQUORI
                        IntIDDose = CurrPhoto.IDDose

                        Generale.Dbase.SQLField("Posizione") = i

                        Generale.Dbase.SQLUpdateRecord("Bar_Dosi", "ID=" & IntIDDose)

                    End If

                    If CurrPhoto.IDDose = 0 Then
                        IntIDArt = CurrPhoto.IDArt
                        Generale.Dbase.SQLField("Position") = i

                        Generale.Dbase.SQLUpdateRecord("Touch_Img", "IDArt=" & IntIDArt)

                    End If
                End With

            Next
        End If

        ' Clearing ModificaItems marks the list as saved.
        PhotoListView1.ModificaItems = False

    End Sub

    ''' <summary>
    ''' Fills PhotoListView1 with the articles of the subcategory at Catego.STIndex. Each article
    ''' becomes a FotoList entry with image, label, position, description, ID and row index.
    ''' </summary>
    Private Sub CaricaArticoli()

        Dim STID As Int32
        STID = CInt(Catego.STID(Catego.STIndex))

        Dim IDCatego As String
        Dim i As Short
        Dim P As Int16
        IDCatego = Catego.Text

        Dim PathThumb As String
        ' The category text names the image folder. If its thumbnails subfolder is missing,
        ' CaricaAlbum is called first with the application image path.
        PathThumb = PathImgTouch & "\" & IDCatego & "\thumbnails"
        If Directory.Exists(PathThumb) = False Then
            PhotoListView1.CaricaAlbum(IDCatego, Generale.AppPath & TouchForm.Default.PathImg)

        End If

        MyArts.OpenSottoCatego(STID, 1)
        P = MyArts.STCount
        Dim PathImg() As FotoList
        ' With P = 0 this is ReDim PathImg(-1), which gives an empty array, so the loop is skipped
        ' and the list is loaded empty.
        ReDim PathImg(P - 1)

        For i = 0 To P - 1
            PathImg(i) = New FotoList

            PathImg(i).Path = MyArts.STField(i, ArtVendita.Campo.Img)
            PathImg(i).Etichetta = MyArts.STField(i, ArtVendita.Campo.Etichetta)
            PathImg(i).Posizione = MyArts.STField(i, ArtVendita.Campo.Posizione)
            PathImg(i).Nome = MyArts.STField(i, ArtVendita.Campo.Descrizione)

            PathImg(i).IDArt = MyArts.STField(i, ArtVendita.Campo.ID)
            PathImg(i).IndexArt = i

            ' Dosed articles carry the ID of their first dose, which later lets
            ' SalvaModificheItems write to Bar_Dosi instead of Touch_Img.
            If MyArts.STField(i, ArtVendita.Campo.Dosato) = True Then
                PathImg(i).IDDose = MyArts.OpenArticolo(i).Dosi(0).ID
            End If
        Next i
        PhotoListView1.CaricaListaArticoli(PathImg, IDCatego, PathImgTouch)
        ' The scrollbar goes back to the top for the new list before its range is set again from
        ' the list's contents.
        VScrollBar1.Value = 0

        AbilitaScrollBarExt(PhotoListView1, VScrollBar1)

        ' Pizzeria and restaurant categories also load the size list shown in ListBox1.
        If Catego.IDTipologia = Gestione.Typologia.Pizzeria Or Catego.IDTipologia = Gestione.Typologia.Ristorante Then
            CaricaFormati()
        End If
    End Sub


    ''' <summary>
    ''' Adds the first selected photo's article to the transaction, only for a left-button click.
    ''' With no selection, the indexing throws and the handler shows the message.
    ''' </summary>
    Private Sub Clicca_Foto()
        Try



            Dim CurrPhoto As Photo
            Dim IDArt As Int32
            Dim index As Int16
            Dim IndexArt As Int16

            Dim art As ClsArticolo
            If TastoMouse = MouseButtons.Left Then

                CurrPhoto = CType(PhotoListView1.SelectedItems(0).Tag, Photo)
                IndexArt = CurrPhoto.IndexArt

                IDArt = CurrPhoto.IDArt
                index = CType(PhotoListView1.SelectedIndices(0), Short)

                art = MyArts.OpenArticolo(IndexArt)

                Select Case art.IDTipologia

                    Case Gestione.Typologia.Rivista
                        CaricaTransazioneEdicola(art, 1, "")


                    ' A pizza's price comes from the query for this article, the current price
                    ' list and the current size. With no matching row the price is 0.
                    Case Gestione.Typologia.Pizzeria
                        Dim QT As QueryGest
                        QT = New QueryGest("Ristora_CercaPrezzo", "DTRistoCercaPrezzo")
                        QT(0).Valore = art.ID
                        QT(1).Valore = Generale.Stato.IDListino
                        QT(2).Valore = FormatoCorrente.IDFormato
                        Dim Prz As Double = 0
                        If QT.Dtable.Rows.Count > 0 Then
                            Prz = QT.Dtable.Rows(0).Item("Prezzo")
                        End If

                        QT.Kill()
                        Dim strDesc As String = art.Descrizione
                        ' The size's short description is appended only for the transaction line.
                        ' If FormatoCorrente cannot supply it, the exception is swallowed and the
                        ' plain description is used. The original is restored after
                        ' CaricaTransazione.
                        Try
                            art.Descrizione = art.Descrizione & " " & FormatoCorrente.DescBreve
                        Catch ex As Exception

                        End Try

                        ' A missing or non-positive price from the query becomes 0.
                        If Prz > 0 Then
                            art.PrezzoVendita = Prz
                        Else
                            art.PrezzoVendita = 0
                        End If
                        CaricaTransazione(art, 1)

                        art.Descrizione = strDesc

                        ' After each pizza the size picker goes back to the first size, unless in
                        ' half-pizza mode where the current choice is kept. The list is then
                        ' hidden until sizes are offered again.
                        If ListBox1.Items.Count > 0 Then
                            If _MezzaPizza = False Then
                                ListBox1.SelectedIndex = 0
                            End If
                            FormatoCorrente = _formati(ListBox1.SelectedIndex)

                            FormatoAttivo = False
                            ListBox1.Visible = False
                        End If

                    Case Else

                        CaricaTransazione(art, 1)

                End Select
                LabPrzLib.Text = ""
                SpostaFocus()


            End If

        Catch ex As Exception
            MsgBox(ex.Message & " ERRORE in routine photolistview1_click")
        End Try

    End Sub


    Private Sub PhotoListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PhotoListView1.Click

        ' Clicks are ignored while the list's AllowDropDisabilita flag is on.
        If PhotoListView1.AllowDropDisabilita = True Then
            Exit Sub
        End If

        Clicca_Foto()

    End Sub

    Private Sub TxtEnter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEnter.KeyPress
        ' '-' is not typed. It sets keyStorno for the next article entered.
        If e.KeyChar = "-"c Then
            e.KeyChar = ChrW(0)
            keyStorno = True
            Exit Sub
        End If
        ' Backspace is swallowed and instead sells a free-priced item of the current category. The
        ' digits are cents, so "250" becomes 2.50.
        If e.KeyChar = ChrW(8) Then
            e.KeyChar = ChrW(0)
            If TxtEnter.Text = "" Then
                Exit Sub
            End If
            If Not (IsNumeric(TxtEnter.Text)) Then
                Exit Sub
            End If
            Dim strPrez As String
            strPrez = TxtEnter.Text

            Dim index As Int32
            index = Catego.ID
            ' With no current category (ID 0) there is nothing to sell, so the price labels are
            ' cleared instead.
            If index = 0 Then
                SvuotaLabelPrz()
                Exit Sub
            End If

            LabPrezzo.Text = CtrlNUEuro(strPrez / 100)
            LabDescrizione.Text = Generale.ListCatego.CategoField(index, RoutForm.CategoSys.campo.Categoria)

            Dim Art As New ClsArticolo
            With Art
                .IDCatego = index
                .Confezione = 1
                .Descrizione = LabDescrizione.Text
                ' The price is parsed back from the label formatted by CtrlNUEuro, so the amount
                ' sold is the one shown.
                .PrezzoVendita = CDec(LabPrezzo.Text)
            End With

            CaricaTransazione(Art, 1)
            sender.text = ""
            LabPrzLib.Text = ""
            SpostaFocus()
        End If

        ' '*' turns the typed number into the quantity for what follows: "3" then '*' sets
        ' Generale.Stato.Quantita to 3. The box is cleared even if the text was not numeric.
        If e.KeyChar = "*" Then
            e.KeyChar = ChrW(0)
            If IsNumeric(TxtEnter.Text) Then
                Generale.Stato.Quantita = CDbl(TxtEnter.Text)
            End If
            TxtEnter.Text = ""
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then

            ' Enter on an empty box closes an open transaction as if the receipt button were
            ' pressed. With no transaction it does nothing.
            If TransazioneInCorso.count > 0 And sender.text = "" Then
                ButtonScontrino_Click(ButtonScontrino, Nothing)
                Exit Sub
            End If
            If TransazioneInCorso.count = 0 And sender.text = "" Then
                Exit Sub

            End If


            Dim mult As Double = 1
            Dim art As ClsArticolo

            ' The typed text is used as the article code. When no article matches, a sound plays
            ' and the box is cleared.
            art = MyArts.OpenArticolo(TxtEnter.Text)
            If art Is Nothing Then
                My.Computer.Audio.Play(Generale.AppLocal & "suoni\boop.wav", AudioPlayMode.Background)
                MsgBox("Articolo non Trovato!", MsgBoxStyle.Exclamation)
                TxtEnter.Text = ""
                Exit Sub
            End If

            Select Case art.IDTipologia
                Case Gestione.Typologia.Abbonamenti
                    mult = 1
                Case Gestione.Typologia.Rivista

                    Dim Istr As String
                    Istr = ""
                    ' For magazines, a code longer than 13 characters passes its characters from
                    ' the 14th on, at most 5, as an extra code. An 18-character scan passes
                    ' characters 14-18.
                    If sender.text.ToString.Length > 13 Then
                        Istr = Mid(sender.text.ToString, 14, 5)
                    End If
                    CaricaTransazioneEdicola(art, mult, Istr)
                    TxtEnter.Text = ""
                    LabPrzLib.Text = ""
                    Exit Sub
                Case Else


                    ' When the code equals one of the article's pack barcodes, the pack's quantity
                    ' becomes the multiplier, so scanning a 6-pack's barcode adds 6. Any other
                    ' code keeps 1.
                    If art.Confezioni_Items.Length > 0 Then


                        For Each confe As ClsArticolo.Confezioni In art.Confezioni_Items


                            If sender.text.ToString.Trim = confe.Codbar Then
                                mult = confe.Confezione

                                Exit For
                            End If

                        Next

                    End If

            End Select

            CaricaTransazione(art, mult)

            TxtEnter.Text = ""
            LabPrzLib.Text = ""


        End If

    End Sub

End Class
