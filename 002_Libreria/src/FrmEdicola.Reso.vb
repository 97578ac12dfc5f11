' Handles the returns side of the newsstand form. The user types a barcode, article code or text
' into TextBox9, and matching issues are found through _ClasseArticolo. Each match is either
' loaded directly or picked in a FrmSelezionaArtEdicola dialog. CaricaResoArticolo puts the chosen
' issue into ListView4, and Button5_Click reads IDs back from that row to add or update an entry
' in _ClasseArticolo.ResoArticoliTmp before CaricaArtInreso redraws ListView2. The tabs of
' unreturned issues fill lazily and can be returned in bulk, checked lines can be removed again,
' and CaricaBolle opens another bill and reloads the shared barcode table AllCodBarDT.
Imports System.ComponentModel
Imports System.IO
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmEdicola
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bill currently worked on. Its supplier ID seeds the bill browser, and its number, date and
    ''' ID name the temporary edit file.
    ''' </summary>
    Private _Bolla As ClsEdicola.StrBolla
    ''' <summary>
    ''' Path of a temporary load file, deleted when another bill is opened through CaricaBolle.
    ''' </summary>
    Private NomeFCaricoTmp As String


#Region " Windows Form Designer generated code "


    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Button5 is also clicked from code by the search methods, to add an issue they have just
    ''' loaded.
    ''' </summary>
    Friend WithEvents Button5 As System.Windows.Forms.Button
#End Region


    ''' <summary>
    ''' Runs only on Enter. Numeric input of 13 or more characters is treated as a barcode, shorter
    ''' numeric input as an article code, and anything else as a text search. An 18-character entry
    ''' carries a five-digit issue number after the 13-digit code: a 13-digit code followed by 00042
    ''' gives CodBar of 13 digits and Uscita "00042". Entries of 14 to 17 characters keep only the
    ''' first 13 and no issue number.
    ''' </summary>
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        Dim IDArt As Integer = 0
        Dim V_ArtImp() As ClsEdicola.StrArticoloEdicola
        Dim CodBar As String
        Dim Arts As DataRow()
        Dim Uscita As String

        If e.KeyChar = Chr(13) Then
            If TextBox9.Text = "" Then Exit Sub
            Dbase.openDB()
            If IsNumeric(sender.text) Then


                If sender.text.ToString.Length >= 13 Then
                    CodBar = ""
                    Uscita = ""
                    If sender.text.ToString.Length > 13 Then
                        CodBar = sender.text.ToString.Substring(0, 13)
                        If sender.text.ToString.Length = 18 Then Uscita = sender.text.ToString.Substring(13, 5)
                    Else
                        CodBar = sender.text
                    End If

                    ' The barcode table is loaded here only on first use. CaricaBolle reloads it
                    ' after a bill is chosen, so later scans see newly loaded articles.
                    If Dbase.myDataSet.Tables("CodBarAll") Is Nothing Then
                        Dim QueryGestinale As New QueryGest("CodBarAll")
                        AllCodBarDT = QueryGestinale.Dtable
                    End If

                    ' CodBar contains no wildcard, so the LIKE filter matches the whole barcode
                    ' exactly. An empty result leaves IDArt at 0 and V_ArtImp at Nothing, which
                    ' ends in the warning branch below.
                    Arts = AllCodBarDT.Select("Codbar like '" & CodBar & "'")

                    V_ArtImp = Nothing

                    If Arts.Length > 0 Then
                        If Arts.Length = 1 Then
                            IDArt = Arts(0).Item("IDArt")
                            V_ArtImp = _ClasseArticolo.ReturnAltriArticoli(IDArt)

                            ' When the scan carried no issue number, the first returned issue is
                            ' used, zero-padded to five digits like the scanned form.
                            If Uscita = "" AndAlso Not V_ArtImp Is Nothing AndAlso V_ArtImp.Length > 0 Then Uscita = Format(V_ArtImp(0).Uscita, "00000")
                        Else
                            'se ho + articoli con lo stesso codbar significa che qualcuno ha impastricciato il DB
                            'cerco e elimino il codbar errato :)
                            Dim i As Int16
                            ' Duplicates are walked in order. Every article whose lookup returns
                            ' Nothing is deleted from Articolo, and the loop stops at the first
                            ' one that has issues, which leaves its IDArt and V_ArtImp in place.
                            ' If every lookup returns Nothing, all of them are deleted and
                            ' V_ArtImp stays Nothing.
                            For i = 0 To Arts.Length - 1
                                IDArt = Arts(i).Item("IDArt")
                                V_ArtImp = _ClasseArticolo.ReturnAltriArticoli(Arts(i).Item("IDArt"))
                                If V_ArtImp Is Nothing Then
                                    Dbase.SQLDelRecord("Articolo", "ID = " & Arts(i).Item("IDArt"))
                                Else
                                    Exit For
                                End If
                            Next i
                        End If
                    End If

                    If Not V_ArtImp Is Nothing Then
                        If V_ArtImp.Length = 1 Then
                            ' Both sides are normalised to five digits, so "00042" and 42 compare
                            ' equal. A differing scanned number is passed on as is, so no issue
                            ' matches and the user is warned that it is not in stock. Otherwise
                            ' the issue's own number is passed and the issue is added at once.
                            If Uscita <> "" AndAlso Not Format(CInt(Uscita), "00000") = Format(V_ArtImp(0).Uscita, "00000") Then
                                visualizzaArticolidaRendere(V_ArtImp, Uscita)
                            Else
                                visualizzaArticolidaRendere(V_ArtImp, V_ArtImp(0).Uscita)
                            End If
                        Else
                            ' With several issues, a non-empty number selects one of them, while
                            ' an empty one opens the picker.
                            visualizzaArticolidaRendere(V_ArtImp, Uscita)
                        End If
                    Else
                        ' IDArt is the last value read, or 0 when the barcode matched nothing.
                        ' ClsArticolo is used only for the description in the warning.
                        Dim ArtTitle As New ClsArticolo(IDArt)
                        TextBox9.Text = ""
                        TextBox9.Focus()
                        MsgBox("Attenzione Nessun Numero da rendere per l'articolo " & ArtTitle.Descrizione & " ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)

                    End If
                    Exit Sub
                ElseIf sender.text.ToString.Length < 13 Then
                    CercaResoIDArticoloForCodArt(sender.text)
                    Exit Sub
                End If
            Else
                CercaResoIDArticoloForText(sender.text)
            End If
        End If
    End Sub


    ''' <summary>
    ''' A single hit is loaded into the edit fields but not yet added, and several hits open the
    ''' picker. Above 500 hits the user is asked first: MsgBox returns 2 for Cancel, which aborts so
    ''' the name can be refined, while OK goes on to the picker.
    ''' </summary>
    Private Sub CercaResoIDArticoloForText(ByVal Testo As String)
        Dim i As Int16
        Dim ArtL() As ClsEdicola.StrArticoloEdicola

        ArtL = _ClasseArticolo.ReturnAltriArticoli(Testo, ClsBolleEdicole.EnuTipoRicercaIDArticolo.Testo)

        If ArtL Is Nothing Then Exit Sub
        If ArtL.Length = 0 Then Exit Sub
        If ArtL.Length = 1 Then CaricaResoArticolo(ArtL(0))

        If ArtL.Length > 1 Then
            If ArtL.Length > 500 Then
                i = MsgBox("Attenzione, numero di articoli restituito molto alto, vuoi specificare meglio il nome dell'articolo?" & vbCr & _
                "Premi Annulla per inserire di nuovo il Nome dell'Articolo", MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
                If i = 2 Then Exit Sub
            End If
            visualizzaArticolidaRendere(ArtL, "")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the text search, here for article codes and without the 500-hit prompt.
    ''' </summary>
    Private Sub CercaResoIDArticoloForCodArt(ByVal Testo As String)
        Dim ArtL() As ClsEdicola.StrArticoloEdicola

        ArtL = _ClasseArticolo.ReturnAltriArticoli(Testo, ClsBolleEdicole.EnuTipoRicercaIDArticolo.CodiceArticolo)

        If ArtL Is Nothing Then Exit Sub
        If ArtL.Length = 0 Then Exit Sub
        If ArtL.Length = 1 Then CaricaResoArticolo(ArtL(0))

        If ArtL.Length > 1 Then
            visualizzaArticolidaRendere(ArtL, "")
        End If
    End Sub

    ''' <summary>
    ''' A non-empty uscita picks the matching issue directly: it is loaded, added through
    ''' Button5_Click and the method returns. When nothing matches, the method warns, reselects the
    ''' input and also returns. So only an empty uscita reaches the picker dialog.
    ''' </summary>
    Private Sub visualizzaArticolidaRendere(ByVal Articoli() As ClsEdicola.StrArticoloEdicola, ByVal uscita As String)
        PictureBox2.Image = PicDefault
        PictureBox2.SizeMode = PictureBoxSizeMode.CenterImage

        Dim m_ArticoloDaRendere As FrmSelezionaArtEdicola
        Dim s(11) As String
        Dim i As Int16
        Dim y As Int16
        Dim InsDaModi As Boolean
        Dim Item As ListViewItem


        If Not uscita = "" Then 'eventuale CODICE UNIVOCO
            InsDaModi = False
            For i = 0 To Articoli.Length - 1
                If Articoli(i).Uscita = uscita Then
                    CaricaResoArticolo(Articoli(i))
                    Button5_Click(Button5, Nothing)
                    InsDaModi = True
                    Exit Sub
                End If
            Next i
            If InsDaModi = False Then
                MsgBox("Numero di Uscita non presente in magazzino! L'articolo non verrà inserito", MsgBoxStyle.Exclamation)
                TextBox9.SelectAll()
                TextBox9.Focus()
                Exit Sub
            End If

        End If

        ' The picker list is rebuilt with twelve columns, and the ID column has zero width so it
        ' stays hidden. Rows are added in array order, so a checked row's Index is also its
        ' position in Articoli.
        m_ArticoloDaRendere = New FrmSelezionaArtEdicola

        With m_ArticoloDaRendere
            .CheckBox1.Visible = True
            .ShowInTaskbar = False
            .StartPosition = FormStartPosition.CenterScreen
            .Width = 1000
            .ListView1.Width = 950

            .ListView1.Columns.Clear()
            .ListView1.Columns.Add("Descrizione", 120, HorizontalAlignment.Left)
            .ListView1.Columns.Add("Uscita", 80, HorizontalAlignment.Left)
            .ListView1.Columns.Add("PrzAcq.", 80, HorizontalAlignment.Right)
            .ListView1.Columns.Add("PrzVend.", 80, HorizontalAlignment.Right)
            .ListView1.Columns.Add("BollaN.", 80, HorizontalAlignment.Right)
            .ListView1.Columns.Add("Bolla Data.", 80, HorizontalAlignment.Left)
            .ListView1.Columns.Add("Scadenza", 80, HorizontalAlignment.Left)
            .ListView1.Columns.Add("Sottotitolo", 80, HorizontalAlignment.Left)
            .ListView1.Columns.Add("QuBolla", 80, HorizontalAlignment.Right)
            .ListView1.Columns.Add("QuMag.", 80, HorizontalAlignment.Right)
            .ListView1.Columns.Add("ID", 0, HorizontalAlignment.Right)
            .ListView1.Columns.Add("CodBar", 120, HorizontalAlignment.Left)

            For i = 0 To Articoli.Length - 1
                s(0) = Articoli(i).Descrizione
                ' Issue numbers are shown zero-padded, so 42 appears as 00042.
                s(1) = Format(Articoli(i).Uscita, "00000")
                s(2) = Articoli(i).PrzAcquisto
                s(3) = Articoli(i).PrzVendita
                s(4) = Articoli(i).BollaNum
                s(5) = Articoli(i).BollaData
                s(6) = Articoli(i).Scadenza
                s(7) = Articoli(i).SottoTitolo
                s(8) = Articoli(i).QBolla
                s(9) = Articoli(i).QMagazzino
                s(10) = Articoli(i).ID
                s(11) = Articoli(i).CodiceBarre
                Item = New ListViewItem(s)
                .ListView1.Items.Add(Item)
            Next

            If IsNumeric((uscita)) Then
                If Articoli.Length = 1 And Articoli(0).Uscita = uscita Then
                    .ListView1.Items(0).Checked = True
                Else
                    .ShowDialog(Me)
                End If
            Else
                .ShowDialog(Me)
            End If

            If .ListView1.CheckedItems.Count > 0 Then
                For y = 0 To .ListView1.CheckedItems.Count - 1
                    ' Each checked row is loaded into ListView4 and added right away, because
                    ' Button5_Click works only on the single row currently in ListView4.
                    CaricaResoArticolo(Articoli(.ListView1.CheckedItems(y).Index))
                    Button5_Click(Button5, Nothing)
                Next y

            End If

            ' The dialog is closed and disposed whether or not anything was chosen.
            .Close()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Fills the edit area for one issue without adding it to the return list. A structure with no
    ''' description is ignored. Both quantity boxes start at the stock quantity, so by default the
    ''' whole stock is returned.
    ''' </summary>
    Private Sub CaricaResoArticolo(ByVal _Articolo As ClsEdicola.StrArticoloEdicola)
        If _Articolo.Descrizione Is Nothing Then Exit Sub

        TextBox9.Text = _Articolo.Descrizione
        TextBox11.Text = _Articolo.QMagazzino
        TextBox10.Text = _Articolo.QMagazzino


        Dim Item As ListViewItem
        Dim s(8) As String
        ' ListView4 holds at most one row. The column order matters, because Button5_Click reads
        ' ID from sub-item 7 and IDArt from sub-item 8.
        ListView4.Items.Clear()
        s(0) = _Articolo.PrzVendita
        s(1) = _Articolo.PrzAcquisto
        s(2) = _Articolo.SottoCategoria
        s(3) = _Articolo.Cadenza.ToString
        s(4) = _Articolo.SottoTitolo
        s(5) = _Articolo.CodiceBarre
        s(6) = _Articolo.Scadenza
        s(7) = _Articolo.ID
        s(8) = _Articolo.IDArt
        Item = New ListViewItem(s)
        ListView4.Items.Add(Item)

        CaricaImmagine(_Articolo.CodiceBarre, _Articolo.Uscita, PictureBox2)
    End Sub

    ''' <summary>
    ''' Adds the issue in ListView4 to the pending return list. The search is by issue ID when one
    ''' is present, otherwise by article ID. A found entry is reused, so editing an existing line
    ''' replaces its quantities instead of adding a second line. The quantity to return comes from
    ''' TextBox10 and the stock from TextBox11, and the record is then handed to the ResoAdd
    ''' property.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim V_Reso As ClsEdicola.StrArticoloEdicola
        Dim IDArt As Int32
        Dim IDM As Int32
        Dim TrovatoReso As Int32 = -1
        Dim i As Int16
        Dim y As Int16

        If ListView4.Items.Count = 0 Then Exit Sub

        Dbase.openDB()
        ' The IDs are converted back from the row's sub-item text.
        IDM = ListView4.Items(0).SubItems(7).Text
        IDArt = ListView4.Items(0).SubItems(8).Text


        If Not IDM = 0 Then
            If Not _ClasseArticolo.ResoArticoliTmp Is Nothing Then
                For i = 0 To _ClasseArticolo.ResoArticoliTmp.Length - 1
                    If IDM = _ClasseArticolo.ResoArticoliTmp(i).ID Then
                        TrovatoReso = i
                        Exit For
                    End If
                Next i
            End If
        Else
            If Not _ClasseArticolo.ResoArticoliTmp Is Nothing Then
                For y = 0 To _ClasseArticolo.ResoArticoliTmp.Length - 1
                    If IDArt = _ClasseArticolo.ResoArticoliTmp(y).IDArt Then
                        TrovatoReso = y
                        Exit For
                    End If

                Next y
            End If
        End If

        If TrovatoReso = -1 Then
            If Not IDM = 0 Then
                ' An issue not yet in the list is read fresh by its ID.
                V_Reso = _ClasseArticolo.ReturnArticoloNonReso(IDM)
            Else
                V_Reso = _ClasseArticolo.ResoArticoliTmp(TrovatoReso)
            End If
        Else
            V_Reso = _ClasseArticolo.ResoArticoliTmp(TrovatoReso)
        End If

        V_Reso.QResa = TextBox10.Text
        V_Reso.QMagazzino = TextBox11.Text
        _ClasseArticolo.ResoAdd = V_Reso
        ' CaricaArtInreso redraws ListView2 from the pending list. The edit fields are then reset
        ' and ListView2 scrolls to its last row.
        CaricaArtInreso()

        svuotaCampiReso()
        PictureBox2.Image = PicDefault
        PictureBox2.SizeMode = PictureBoxSizeMode.CenterImage
        ListView2.TopItem = ListView2.Items(ListView2.Items.Count - 1)
    End Sub
    ''' <summary>
    ''' Resets the edit area, with both quantities back to 1.
    ''' </summary>
    Private Sub svuotaCampiReso()
        ListView4.Items.Clear()
        TextBox9.Text = ""
        TextBox10.Text = "1"
        TextBox11.Text = "1"
    End Sub

    ''' <summary>
    ''' Fills the tab for the given index only while its list is empty, so each tab queries once
    ''' until its list is cleared. Index 0 needs nothing here. Tab 1 lists the result of
    ''' ReturnArticoliNoResiScaduti and tab 2 that of ReturnArticoliNoResiCDEposito. In both lists
    ''' sub-item 8 holds the issue ID that Button7_Click and Button8_Click read back. A Nothing
    ''' result leaves the list empty, so the query runs again the next time.
    ''' </summary>
    Private Sub CaricaListViewTab(ByVal SelectedIndex As Int16)
        Dim m_ArtNoResiScaduti() As ClsEdicola.StrArticoloEdicola
        Dim Listitem As ListViewItem
        Dim s() As String
        Dim i As Int16
        Dim m_ArtNoResiCDEposito() As ClsEdicola.StrArticoloEdicola
        Dim ListitemME As ListViewItem
        Dim sME() As String
        Dim [ME] As Int16

        Select Case SelectedIndex
            Case 0

            Case 1
                If ListView5.Items.Count = 0 Then
                    ListView5.Scrollable = True
                    m_ArtNoResiScaduti = _ClasseArticolo.ReturnArticoliNoResiScaduti()
                    If m_ArtNoResiScaduti Is Nothing Then Exit Select
                    ReDim s(8)
                    For i = 0 To m_ArtNoResiScaduti.Length - 1
                        With m_ArtNoResiScaduti(i)
                            s(0) = .Descrizione
                            s(1) = .Uscita
                            s(2) = .QBolla
                            s(3) = .QMagazzino
                            s(4) = .PrzVendita
                            s(5) = .Scadenza
                            s(6) = .BollaNum
                            s(7) = .BollaData
                            s(8) = .ID
                        End With
                        Listitem = New ListViewItem(s)
                        ListView5.Items.Add(Listitem)
                    Next i
                End If

            Case 2
                If ListView6.Items.Count = 0 Then
                    m_ArtNoResiCDEposito = _ClasseArticolo.ReturnArticoliNoResiCDEposito()
                    If m_ArtNoResiCDEposito Is Nothing Then Exit Select
                    ReDim sME(8)
                    For [ME] = 0 To m_ArtNoResiCDEposito.Length - 1
                        With m_ArtNoResiCDEposito([ME])
                            sME(0) = .Descrizione
                            sME(1) = .Uscita
                            sME(2) = .QBolla
                            sME(3) = .QMagazzino
                            sME(4) = .PrzVendita
                            sME(5) = .Scadenza
                            sME(6) = .BollaNum
                            sME(7) = .BollaData
                            sME(8) = .ID
                        End With
                        ListitemME = New ListViewItem(sME)
                        ListView6.Items.Add(ListitemME)
                    Next [ME]
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Bulk return from the tab-1 list. Every checked row is fetched by its issue ID and added with
    ''' its full stock quantity as the quantity returned. The list is redrawn once at the end, and
    ''' only if at least one row was added.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim V_Reso As ClsEdicola.StrArticoloEdicola
        Dim BE As Boolean
        Dim [ME] As Int16

        If ListView5.Items.Count = 0 Then Exit Sub

        BE = False
        For [ME] = 0 To ListView5.Items.Count - 1
            If ListView5.Items([ME]).Checked Then
                V_Reso = New ClsEdicola.StrArticoloEdicola
                V_Reso = _ClasseArticolo.ReturnArticoloNonReso(ListView5.Items([ME]).SubItems(8).Text)
                V_Reso.QResa = V_Reso.QMagazzino
                _ClasseArticolo.ResoAdd = V_Reso
                BE = True
            End If
        Next [ME]
        If BE Then CaricaArtInreso()

    End Sub


    ''' <summary>
    ''' Same bulk return for the tab-2 list in ListView6.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim V_Reso As ClsEdicola.StrArticoloEdicola
        Dim BE As Boolean
        Dim [ME] As Int16

        If ListView6.Items.Count = 0 Then Exit Sub

        BE = False
        For [ME] = 0 To ListView6.Items.Count - 1
            If ListView6.Items([ME]).Checked Then
                V_Reso = New ClsEdicola.StrArticoloEdicola
                V_Reso = _ClasseArticolo.ReturnArticoloNonReso(ListView6.Items([ME]).SubItems(8).Text)
                V_Reso.QResa = V_Reso.QMagazzino
                _ClasseArticolo.ResoAdd = V_Reso
                BE = True
            End If
        Next [ME]
        If BE Then CaricaArtInreso()

    End Sub


    ''' <summary>
    ''' Reloads a pending return line for editing. The selected row's index is used directly on
    ''' ResoArticoliTmp, so ListView2 must list the entries in the same order. Unlike
    ''' CaricaResoArticolo, TextBox10 shows the quantity already set for return. Pressing Button5
    ''' then finds this entry by ID and overwrites its quantities.
    ''' </summary>
    Private Sub ListView2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Click
        Dim _Articolo As ClsEdicola.StrArticoloEdicola
        Dim Item As ListViewItem
        Dim s(8) As String
        Dim i As Int16

        If ListView2.Items.Count = 0 Then Exit Sub
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub

        i = ListView2.SelectedIndices(0)
        _Articolo = _ClasseArticolo.ResoArticoliTmp(i)

        TextBox9.Text = _Articolo.Descrizione

        TextBox11.Text = _Articolo.QMagazzino
        TextBox10.Text = _Articolo.QResa

        ListView4.Items.Clear()
        s(0) = _Articolo.PrzVendita
        s(1) = _Articolo.PrzAcquisto
        s(2) = _Articolo.SottoCategoria
        s(3) = _Articolo.Cadenza.ToString
        s(4) = _Articolo.SottoTitolo
        s(5) = _Articolo.CodiceBarre
        s(6) = _Articolo.Scadenza
        s(7) = _Articolo.ID
        s(8) = _Articolo.IDArt
        Item = New ListViewItem(s)
        ListView4.Items.Add(Item)

        CaricaImmagine(_Articolo.CodiceBarre, _Articolo.Uscita, PictureBox2)

    End Sub

    ''' <summary>
    ''' Removes one pending line per click: the first checked row. The same index goes to
    ''' ResoRemove, TempRemoveTXTReso and ListView2.RemoveAt, which keeps the list in memory, the
    ''' temporary return file and the view aligned. This works only while all three share the same
    ''' order.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim i As Int16
        Dim _ResoArticoliTmp() As ClsEdicola.StrArticoloEdicola

        If ListView2.Items.Count = 0 Then Exit Sub
        If ListView2.CheckedItems.Count = 0 Then Exit Sub

        Dbase.openDB()

        With _ClasseArticolo
            _ResoArticoliTmp = .ResoArticoliTmp
            i = ListView2.CheckedItems(0).Index
            .ResoRemove(i)
            'aggiorno temp file reso
            TempRemoveTXTReso(i)
        End With

        ListView2.Items.RemoveAt(i)

    End Sub
    ''' <summary>
    ''' Opens the bill browser with the supplier list of whichever supplier combo is in use, copying
    ''' its selection by index. When a bill is confirmed, the temporary bill data and both temporary
    ''' files are discarded, the lists are cleared and the chosen bill is loaded for editing.
    ''' Whatever the outcome, the barcode table is cleared and queried again, so AllCodBarDT
    ''' reflects the current articles.
    ''' </summary>
    Private Sub CaricaBolle()
        Dim m_Bolla As New FrmVediBolle
        With m_Bolla
            .ComboBox1.Items.Clear()
            If ComboBox2.Visible = False Then
                'prende la ComboBox che è riferita a quella di InserisciNuovoArticolo
                Fornitore.CaricaCombo(.ComboBox1)
                If .ComboBox1.Items.Count > 0 Then .ComboBox1.SelectedIndex = ComboBox1.SelectedIndex
            Else
                Dim y As Int16
                For y = 0 To ComboBox2.Items.Count - 1
                    .ComboBox1.Items.Add(ComboBox2.Items(y))
                Next
                If .ComboBox1.Items.Count > 0 Then .ComboBox1.SelectedIndex = ComboBox2.SelectedIndex
            End If


            .IDFornitore = _Bolla.IDFornitore
            .TipoBolla = _TipoBolla

            .ShowDialog(Me)
            If .DialogResult = DialogResult.OK Then
                CancellaBollaTmp()
                If File.Exists(NomeFCaricoTmp) Then File.Delete(NomeFCaricoTmp)
                If File.Exists(AppPath & "Edicola\tempmodifica.txt") Then File.Delete(AppPath & "Edicola\tempmodifica.txt")

                ListView1.Items.Clear()
                ListView2.Items.Clear()

                CaricaBollaModifica(.IDBolla)
                TextBox1.Enabled = True
                Button1.Enabled = True
                ToolBar3.Buttons(3).Enabled = True


            End If

            .Close()

            If Not Dbase.myDataSet.Tables("CodBarAll") Is Nothing Then
                Dbase.myDataSet.Tables("CodBarAll").Clear()
            End If
            Dim QueryGestinale As New QueryGest("CodBarAll")
            AllCodBarDT = QueryGestinale.Dtable

        End With

    End Sub

    ''' <summary>
    ''' Writes the two-line marker file Edicola\tempmodifica.txt for the bill being edited: the
    ''' first line is the bill's load-file name, the second its ID. CaricaBolle deletes this file
    ''' when another bill is chosen.
    ''' </summary>
    Private Sub CreaFileDiModificaTmp()
        With _Bolla
            Dim s() As String
            Dim linea As String
            ' The name is the bill number padded to seven digits, then the four-digit year and the
            ' two-digit month and day, then _Carico.txt. Number 123, for instance, gives 0000123,
            ' then the eight date digits, then _Carico.txt.
            linea = Format(.Num, "0000000") & Format(.DataBolla.Year, "0000") & Format(.DataBolla.Month, "00") & Format(.DataBolla.Day, "00") & "_Carico.txt"
            ReDim s(1)
            s(0) = linea
            s(1) = .ID

            If File.Exists(AppPath & "Edicola\tempmodifica.txt") Then File.Delete(AppPath & "Edicola\tempmodifica.txt")
            File.WriteAllLines(AppPath & "Edicola\tempmodifica.txt", s)
        End With
    End Sub
End Class
