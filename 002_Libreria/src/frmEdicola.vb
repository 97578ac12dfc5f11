' Edits a bookshop delivery note: articles found by barcode, code or text go into a load list and
' a return list, the supplier comes from either the full list or the predefined one, and the note
' is saved through _ClasseArticolo. Load builds that object and a fresh _Bolla, reopens a note
' under edit when Edicola\tempmodifica.txt exists, and then offers to restore an unsaved temporary
' note. RipristinaImpostazioniIniziali turns the form and _Bolla back into a new note dated today,
' and runs after each save or refused restore. _AvvioIniziale mutes the combo handlers while
' ImpostazioniIniziali fills the combos, so supplier changes only count after it has run. ToolBar3
' dispatches close, save, print and the other tools by button index.
Imports Lorberex
Partial Public Class FrmEdicola
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ' INFORIV_Cadenza.txt, read by ImpostazioniIniziali. _AvvioIniziale stays set until the
    ' combos are filled at start-up.
    Private fcadenza As FileText
    Private _AvvioIniziale As Boolean = True

    ''' <summary>
    ''' Order matters: _ClasseArticolo must exist before ImpostazioniIniziali, whose non-predefined
    ''' branch writes its IDFornitore and reads its Bolla.
    ''' </summary>
    Private Sub FrmEdicola_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inizio()
        lvwColumnSorter = New ClsListviewColumnSorter()

        _ClasseArticolo = New ClsBolleEdicole(_TipoBolla)
        PicDefault = PictureBox1.Image


        ImpostazioniIniziali()
        ' 14: the distributors' delivery notes (GalvaLin's frmInforiv), read into the load list.
        ToolBar3.Buttons.Add("Inforiv")
        Me.Text = "Libreria"
        Dim strNumBolla As String
        'Carico Modifica nel caso la Bolla sia modificata
        If Not Dbase.myDataSet.Tables.Item("DTCollezioni") Is Nothing Then
            Dbase.myDataSet.Tables.Item("DTCollezioni").Clear()
        End If
        DTCollezioni = Dbase.DatasetOpen("SELECT dbo.Edicola_Collezione.IDArt, dbo.Clienti.RagioneSoc FROM   dbo.Edicola_Collezione INNER JOIN    dbo.Clienti ON dbo.Edicola_Collezione.IDCliente = dbo.Clienti.ID", "DTCollezioni")

        ' A fresh note takes its number from the new ClsBolleEdicole, the selected supplier and
        ' the picker date; it is replaced below when an edit is being resumed.
        _Bolla = New ClsEdicola.StrBolla
        _Bolla.Num = _ClasseArticolo.Bolla.Num
        _Bolla.TipoBolla = _TipoBolla
        _Bolla.IDFornitore = ReturnIDFornitore()
        _Bolla.DataBolla = DateTimePicker1.Value

        Dim IsBollaModificata As Boolean = False

        If IO.File.Exists(AppPath & "Edicola\tempmodifica.txt") Then
            ' ReadAllLines replaces the array whole; the file needs two lines: the load temp file
            ' name, then the text ApriBolla reopens the note from.
            Dim FileTxt(1) As String
            FileTxt = IO.File.ReadAllLines(AppPath & "Edicola\tempmodifica.txt")
            NomeFCaricoTmp = FileTxt(0)
            ' The 11 characters of "_Carico.txt" are cut from the first line, so "X_Carico.txt"
            ' gives AppPath & "Edicola\X_Reso.txt"; the load name is kept as written.
            NomeFResoTmp = AppPath & "Edicola\" & FileTxt(0).Substring(0, FileTxt(0).Length - 11) & "_Reso.txt"
            Dim StrOpenBolla As ClsEdicola.StrOpenBolla = _ClasseArticolo.ApriBolla(FileTxt(1))
            _Bolla = StrOpenBolla.Bolla
            IsBollaModificata = True
            DateTimePicker1.Value = _Bolla.DataBolla
            'Caricare il fornitore
            If ComboBox2.Visible Then
                ImpostaFornitore(ComboBox2, _Bolla.IDFornitore)
            Else
                ImpostaFornitore(ComboBox1, _Bolla.IDFornitore)
            End If
            ' The reopened note's returns are put into the emptied return list only when no return
            ' temp file exists and the note has at least one returned article.
            _ClasseArticolo.ResoClear()
            If Not IO.File.Exists(NomeFResoTmp) Then
                If Not StrOpenBolla.ArtsReso Is Nothing Then
                    If StrOpenBolla.ArtsReso.Length > 0 Then
                        _ClasseArticolo.ResoArticoliTmp = StrOpenBolla.ArtsReso
                        CaricaArtInreso()
                    End If
                End If
            End If

        End If

        TextBox1.Text = _Bolla.Num
        ' Pattern: number padded to 7 digits, then four-digit year, two-digit month and day, then
        ' "_Carico.txt"; note 42 gives "0000042" followed by the eight date digits.
        strNumBolla = Format(_Bolla.Num, "0000000") & Format(_Bolla.DataBolla.Year, "0000") & Format(_Bolla.DataBolla.Month, "00") & Format(_Bolla.DataBolla.Day, "00") & "_Carico.txt"
        ' With a temporary note left over, Yes restores it and No deletes it and resets to a new
        ' note; without one, leftovers are still cleared.
        If EsisteBollaTmp() Then
            Dim risp As Short
            risp = MsgBox("Attenzione, la Bolla precedente non è stata salvata, vuoi ripristinarla? ", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If risp = MsgBoxResult.Yes Then
                RecuperaBollaTmp()
            Else
                CancellaBollaTmp()
                RipristinaImpostazioniIniziali()
            End If
        Else
            CancellaBollaTmp()
        End If

        BollaTmpRinomina()

    End Sub

    ''' <summary>
    ''' Deletes the load temp file and tempmodifica.txt, builds a new ClsBolleEdicole and a _Bolla
    ''' numbered by it for the current supplier and today, then empties both list views.
    ''' </summary>
    Private Sub RipristinaImpostazioniIniziali()
        Dim strNumCarico As String
        If IO.File.Exists(NomeFCaricoTmp) Then IO.File.Delete(NomeFCaricoTmp)
        If IO.File.Exists(AppPath & "Edicola\tempmodifica.txt") Then IO.File.Delete(AppPath & "Edicola\tempmodifica.txt")

        _ClasseArticolo = New ClsBolleEdicole(_TipoBolla)

        _Bolla = New ClsEdicola.StrBolla
        _Bolla.Num = _ClasseArticolo.Bolla.Num
        _Bolla.TipoBolla = _TipoBolla
        ' The supplier ID is set on _ClasseArticolo and copied to _Bolla, so the two agree.
        _ClasseArticolo.IDFornitore = ReturnIDFornitore()
        _Bolla.IDFornitore = _ClasseArticolo.IDFornitore
        DateTimePicker1.Value = Date.Today
        _Bolla.DataBolla = DateTimePicker1.Value
        ' BollaTmpRinomina runs both before and after the number is shown, with the temporary note
        ' deleted in between.
        BollaTmpRinomina()
        CancellaBollaTmp()
        If IO.File.Exists(NomeFCaricoTmp) Then IO.File.Delete(NomeFCaricoTmp)

        TextBox1.Text = _Bolla.Num
        strNumCarico = Format(_Bolla.Num, "0000000") & Format(_Bolla.DataBolla.Year, "0000") & Format(_Bolla.DataBolla.Month, "00") & Format(_Bolla.DataBolla.Day, "00") & "_Carico.txt"
        BollaTmpRinomina()
        ListView1.Items.Clear()
        ListView2.Items.Clear()

    End Sub

    Private Sub ToolBar3_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar3.ButtonClick
        ' Cases follow button positions in ToolBar3; an index with no case does nothing here.
        Select Case ToolBar3.Buttons.IndexOf(e.Button)
            Case 0
                ' Leaving with rows in either list asks first; No keeps the form open with the
                ' lists intact.
                If ListView1.Items.Count > 0 Or ListView2.Items.Count > 0 Then
                    If MsgBox("Attenzione, Bolla Non Salvata ... vuoi continuare? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

                If IO.File.Exists(AppPath & "Edicola\tempmodifica.txt") Then IO.File.Delete(AppPath & "Edicola\tempmodifica.txt")
                CancellaBollaTmp()
                Me.Close()

            Case 2 'SALVA Fatture e/o Riordini in Magazzino 
                ' Save uses the picker date without its time and the number as typed in TextBox1.
                _Bolla.DataBolla = DateTimePicker1.Value.Date
                _Bolla.Num = TextBox1.Text
                ' With no supplier ID yet, it is resolved by matching the visible combo's text
                ' against each supplier name; Button6 reads "Predefiniti" while ComboBox2 is
                ' hidden. The loop does not stop at a match, so with duplicate names the last one
                ' wins.
                If _ClasseArticolo.IDFornitore = 0 Then

                    Dim Com As ComboBox
                    If Button6.Text = "Predefiniti" Then
                        Com = ComboBox1
                    Else
                        Com = ComboBox2
                    End If

                    For i As Short = 0 To Fornitore.Count - 1
                        Dim FornitoreV As ClsIntestatario.StrIntestatario
                        FornitoreV = Fornitore.Item(i)
                        If FornitoreV.RagioneSociale = Com.Text Then
                            _ClasseArticolo.IDFornitore = Fornitore.Item(i).ID
                        End If
                    Next
                End If
                _Bolla.IDFornitore = _ClasseArticolo.IDFornitore
                _Bolla.TipoBolla = _TipoBolla
                ' On a network station the server in ArrayDbRete(0) must answer a ping before
                ' anything is written.
                If SetApp.Default.PostazionediRete Then
                    If My.Computer.Network.Ping(ArrayDbRete(0)) = False Then
                        MsgBox("Attenzione!!! Server Non Raggiungibile, Verificare prima di continuare", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
                _ClasseArticolo.Bolla = _Bolla
                If SetApp.Default.PostazionediRete Or IsPostazioneRete Then
                    IsPostazioneRete = True
                    If My.Computer.Network.IsAvailable = False Then
                        MsgBox("Attenzione, Rete non disponibile, verificare le condizioni della rete", MsgBoxStyle.Critical)
                    End If

                    ' RetePC.csb is read again: its first line is the server, its second is
                    ' appended after a backslash to form DBServer. Lines "SRV" and "SQL" give
                    ' DBServer "SRV\SQL" and AppPath "\\SRV\Talnevel\".
                    ArrayDbRete = IO.File.ReadAllLines(DatiLocal & "RetePC.csb")
                    Try
                        If My.Computer.Network.Ping(ArrayDbRete(0)) Then
                            DBServer = ArrayDbRete(0) & "\" & ArrayDbRete(1)
                            AppPath = "\\" & ArrayDbRete(0) & "\Talnevel\"
                            DatiPath = AppPath & "Dati\"
                        Else
                            MsgBox("Attenzione, La postazione Server non è disponibile, verificare la rete prima di continuare!" & vbCr & _
                                "Il Programma verrà eseguito in locale, tutte le operazioni di vendita non verranno salvate", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                            ' A failed or throwing ping switches the setting off, but the database
                            ' is still reopened below with DBServer as it stands.
                            SetApp.Default.PostazionediRete = False
                        End If
                    Catch ex As Exception
                        MsgBox("Attenzione, La postazione Server non è disponibile, verificare la rete prima di continuare!" & vbCr & _
                                "Il Programma verrà eseguito in locale, tutte le operazioni di vendita non verranno salvate", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                        SetApp.Default.PostazionediRete = False

                    End Try
                    Dbase = New DBNet(DBNome, DBServer, DBPwd)
                    Dbase.openDB()
                End If

                ' Load and return are saved and then cleared in the class before the form is
                ' reset, so the next note starts empty.
                _ClasseArticolo.CaricoSave()
                _ClasseArticolo.ResoSave()
                _ClasseArticolo.Carico_Clear()
                _ClasseArticolo.ResoClear()

                MsgBox("Bolla Salvata!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                RipristinaImpostazioniIniziali()
                ' Button 3 runs StampaBolla; it is enabled between the two resets.
                ToolBar3.Buttons(3).Enabled = True
                RipristinaImpostazioniIniziali()

            Case 3
                StampaBolla()

            Case 4
                CaricaBolle()

            Case 5
                Dim frmDiff As New GalvaLin.FrmDifformita
                frmDiff.ShowDialog()
            Case 7
                NewArticolo()
            Case 8

                ' Only an article already looked up, with a nonzero IDArt, can be edited.
                If _Articolo.IDArt <> 0 Then
                    'modifica      
                    ModificaArticolo(_Articolo.IDArt)
                End If
            Case 9

                AssociaFoto()

            Case 11
                Collezioni()

            Case 13
                Dim frmImpostazioni As New frmEdicolaImpostazioni
                frmImpostazioni.ShowDialog(Me)

            Case 14
                ImportaInforiv()

        End Select
    End Sub

    ''' <summary>
    ''' Each article delivered on the chosen note is looked up by its barcode (a new one opens the new-article
    ''' form) and added to the load with the note's quantity and prices, as the Aggiungi button does.
    ''' </summary>
    Private Sub ImportaInforiv()
        Dim frm As New GalvaLin.frmInforiv
        frm.ShowDialog(Me)
        ' Closing the dialog without export, or with no articles, imports nothing.
        If Not frm.Esporta OrElse frm.ArtsIn Is Nothing Then Exit Sub
        ' The genres (subcategories of 8), as after a new article, so that each article's own is chosen.
        ListCatego.comboSottoCatego(ComboBox3, 8)
        For Each a As GalvaLin.frmInforiv.StrBollaIN In frm.ArtsIn
            ' Rows with no description are skipped.
            If a.Descrizione Is Nothing Then Continue For
            TextBox2.Text = a.Codbar
            ' A simulated Enter runs the same lookup as typing the barcode and pressing Enter.
            TextBox2_KeyPress(TextBox2, New KeyPressEventArgs(Chr(13)))
            ' The delivered quantity goes into both quantity boxes.
            TextBox4.Text = CInt(a.ConsegnatoIN)
            TextBox5.Text = TextBox4.Text
            ' Prices are digit strings: the first four digits are the integer part, then PrezzoV
            ' has two decimals and PrezzoA six. "001250" gives "12,50" and "0012500000" gives
            ' "12,500000"; PrezzoV needs 6 characters and PrezzoA 10.
            TextBox6.Text = CInt(a.PrezzoV.Substring(0, 4)) & "," & a.PrezzoV.Substring(4, 2)
            TextBox7.Text = CInt(a.PrezzoA.Substring(0, 4)) & "," & a.PrezzoA.Substring(4, 6)
            Button21_Click(Button21, EventArgs.Empty)
        Next
    End Sub

    ''' <summary>
    ''' Applies the style, opens the cadenza file with &lt; and &gt; as delimiters, fills ComboBox1
    ''' with all suppliers, picks the supplier, fills the genres, then clears _AvvioIniziale. While
    ''' the flag is set the combo handlers ignore these selections, so the predefined branch takes
    ''' no supplier ID from ComboBox1.
    ''' </summary>
    Private Sub ImpostazioniIniziali()


        RoutForm.ColorStyle(Me)

        SplitContainer1.SplitterDistance = 634

        fcadenza = New FileText(DatiPath & "INFORIV_Cadenza.txt")

        With fcadenza
            .CharOpen = "<"
            .CharClose = ">"
            .Open()
        End With

        Fornitore.CaricaCombo(ComboBox1)
        Dim VIDFornitore As Integer = 0
        If SetEdicola.Default.MostraFornitoriPredefiniti Then
            If _TipoBolla = ClsEdicola.EnuTipoBolla.Libreria Then


                If SetEdicola.Default.IDFornitoreLiberia <> 0 Then VIDFornitore = SetEdicola.Default.IDFornitoreLiberia

                If VIDFornitore <> 0 Then
                    Dim Trovato As Boolean = False
                    ' Combo positions index Fornitore, so the combo must list suppliers in
                    ' Fornitore's order; a default ID not found falls back to the first entry.
                    For i As Short = 0 To ComboBox1.Items.Count - 1
                        If Fornitore.Item(i).ID = VIDFornitore Then
                            ComboBox1.SelectedIndex = i
                            Trovato = True
                            Exit For
                        End If
                    Next
                    If Trovato = False Then
                        ComboBox1.SelectedIndex = 0
                    End If

                Else
                    ComboBox1.SelectedIndex = 0
                End If


            End If
        Else

            ' Otherwise ComboBox2 gets the default bookshop supplier, if any, and its ID and the
            ' note number are taken here directly, since the handlers are still muted.
            If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
            CaricaCombobox2Fornitori()
            For i As Short = 0 To Fornitore.Count - 1
                If Fornitore.Item(i).RagioneSociale = ComboBox2.SelectedItem Then
                    _ClasseArticolo.IDFornitore = Fornitore.Item(i).ID
                    Exit For
                End If
            Next
            _Bolla = _ClasseArticolo.Bolla
            TextBox1.Text = _Bolla.Num
        End If

        ListCatego.comboSottoCatego(ComboBox3, 8)
        If _TipoBolla = ClsEdicola.EnuTipoBolla.Libreria Then
            Try
                ' Any error while selecting the first genre is swallowed.
                If ComboBox3.Items.Count > 0 Then ComboBox3.SelectedIndex = 0
            Catch ex As Exception

            End Try
        End If
        _AvvioIniziale = False


    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' sender.SelectedIndex also indexes Fornitore. A note whose ID is 0 is renumbered by
        ' NumeroBolla for the newly chosen supplier; one with an ID keeps its number.
        If sender.SelectedIndex > -1 And Not _AvvioIniziale Then
            _ClasseArticolo.IDFornitore = Fornitore.Item(sender.SelectedIndex).ID
            _Bolla = _ClasseArticolo.Bolla
            If _Bolla.ID = 0 Then
                _ClasseArticolo.NumeroBolla()
                _Bolla.Num = _ClasseArticolo.Bolla.Num
            End If
            TextBox1.Text = _Bolla.Num
        End If

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' ComboBox2 holds only predefined suppliers, so the ID is found by matching the name.
        If sender.SelectedIndex > -1 And Not _AvvioIniziale Then
            For i As Short = 0 To Fornitore.Count - 1
                Dim tipoFornitore As ClsIntestatario.StrIntestatario = Fornitore.Item(i)
                If tipoFornitore.RagioneSociale = ComboBox2.SelectedItem Then
                    _ClasseArticolo.IDFornitore = Fornitore.Item(i).ID
                    Exit For
                End If
            Next
            _Bolla = _ClasseArticolo.Bolla
            If _Bolla.ID = 0 Then
                _ClasseArticolo.NumeroBolla()
                _Bolla.Num = _ClasseArticolo.Bolla.Num
            End If
            TextBox1.Text = _Bolla.Num
        End If

    End Sub

    Private Sub FrmEdicola_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Colours are reapplied from SetStyle on every paint, so a style change shows at the next
        ' repaint.
        SplitContainer1.BackColor = Global.Libreria.SetStyle.Default.SplitContainer
        Panel1.BackColor = Global.Libreria.SetStyle.Default.ColorPanel
        Me.BackColor = Global.Libreria.SetStyle.Default.SplitContainer
    End Sub

    Private Sub TabControl2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.Click
        ' From tab 1 onwards TabControl2 is 296 high and ListView2 289; on the first tab, 186 and
        ' 395. ListView2 always sits 5 pixels below the tab control, and only the later tabs load
        ' content via CaricaListViewTab.
        SplitContainer1.SplitterDistance = 370
        If TabControl2.SelectedIndex >= 1 Then
            TabControl2.Height = 296
            ListView2.Height = 289
            ListView2.Top = TabControl2.Top + TabControl2.Height + 5
            TabControl2.Refresh()
            CaricaListViewTab(TabControl2.SelectedIndex)
        Else
            TabControl2.Height = 186
            ListView2.Height = 395
            ListView2.Top = TabControl2.Top + TabControl2.Height + 5
            TabControl2.Refresh()
        End If

    End Sub

    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        SplitContainer1.SplitterDistance = 634
    End Sub

    Private Sub TextBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Click, TextBox9.Click
        sender.SelectAll()
        sender.Focus()
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress


        ' Each typed character is turned to upper case before it reaches the box.
        e.KeyChar = e.KeyChar.ToString.ToUpper
        Dim IDArt As Integer = 0
        If e.KeyChar = Chr(13) Then ' ENTER
            ' On Enter, empty input stops; a numeric entry of 13 or more characters is a barcode,
            ' a shorter numeric one an article code, anything else a text search.
            Dbase.openDB()
            If sender.text = "" Then Exit Sub
            If IsNumeric(sender.text) Then
                If sender.text.ToString.Length >= 13 Then
                    'Codice Barre inserito
                    Dim StrCodBar As String = ""
                    Dim StrCodBar2 As String = ""
                    ' The first 13 characters are the barcode; only an entry of exactly 18 passes
                    ' its last five to CercaArticolo as the second code, so 14 to 17 characters
                    ' pass an empty one.
                    If sender.text.ToString.Length > 13 Then
                        StrCodBar = sender.text.ToString.Substring(0, 13)
                        If sender.text.ToString.Length = 18 Then
                            StrCodBar2 = sender.text.ToString.Substring(13, 5)
                        End If
                    Else
                        StrCodBar = sender.text
                    End If
                    Label24.Text = StrCodBar
                    IDArt = CodbarIDArt(StrCodBar)
                    CercaArticolo(IDArt, StrCodBar2)
                    Exit Sub
                ElseIf sender.text.ToString.Length < 13 Then
                    CercaIDArticoloForCodArt(sender.text)
                End If
            Else
                CercaIDArticoloForText(sender.text)

                ' If the text search leaves TextBox2 empty, focus returns to it.
                If TextBox2.Text = "" Then
                    TextBox2.Focus()
                    seltutti = False
                    Exit Sub
                End If
            End If


            seltutti = False

        End If
    End Sub

    Private Sub FornitorePredefinito_Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' With ComboBox2 shown, Button6 hides it, saves MostraFornitoriPredefiniti as False and
        ' selects the first supplier of the full list; otherwise it shows ComboBox2, filling it
        ' first when empty.
        If ComboBox2.Visible Then

            SetEdicola.Default.MostraFornitoriPredefiniti = False
            SetEdicola.Default.Save()
            sender.text = "Predefiniti"
            ComboBox2.Visible = False
            ComboBox1.SelectedIndex = 0

            Exit Sub
        End If

        ' When CaricaCombobox2Fornitori finds the default supplier, it already shows ComboBox2 and
        ' updates the setting and caption; with no default, ComboBox2 stays empty and hidden.
        If (ComboBox2.Items.Count = 0) Then
            CaricaCombobox2Fornitori()
        ElseIf ComboBox2.Items.Count > 0 Then
            ComboBox2.SelectedIndex = 0
            ComboBox2.Visible = True
            SetEdicola.Default.MostraFornitoriPredefiniti = True
            SetEdicola.Default.Save()
            sender.text = "Mostra Tutti"
        End If
        If ComboBox2.Items.Count > 0 Then
            ComboBox2.SelectedIndex = 0
            ComboBox2.Visible = True
        End If
    End Sub

    Private Sub CaricaCombobox2Fornitori()
        With SetEdicola.Default

            Select Case _TipoBolla
                Case ClsEdicola.EnuTipoBolla.Libreria
                    ' The integer ID is the condition, so any nonzero ID is true. Only that one
                    ' supplier is added, and other note types leave ComboBox2 untouched.
                    If .IDFornitoreLiberia Then
                        For i As Short = 0 To Fornitore.Count - 1
                            If Fornitore.Item(i).ID = .IDFornitoreLiberia Then
                                ComboBox2.Items.Add(Fornitore.Item(i).RagioneSociale)
                                Exit For
                            End If
                        Next
                    End If
                    If ComboBox2.Items.Count > 0 Then
                        ComboBox2.SelectedIndex = 0
                        ComboBox2.Visible = True
                        .MostraFornitoriPredefiniti = True
                        .Save()
                        Button6.Text = "Mostra Tutti"
                    End If
            End Select

        End With


    End Sub


    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress

        ' Enter moves from TextBox4 to TextBox5 and, in the next handler, from TextBox5 to
        ' TextBox6, selecting the text so typing replaces it.
        If e.KeyChar = Chr(13) Then
            TextBox5.SelectAll()
            TextBox5.Focus()
            Exit Sub
        End If


    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress

        If e.KeyChar = Chr(13) Then
            TextBox6.SelectAll()
            TextBox6.Focus()


        End If
    End Sub

End Class
