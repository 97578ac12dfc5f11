' Client and supplier screen logic: it searches and sorts the account-holder list, fills lookup
' lists, manages the expense grid and configures payment choices. Searches build a QueryGest named
' query whose first parameter is always _Tabella and pass it to PopolaListView. Payment modes,
' timings, cadences and carriers are read from delimited .csb text files into list controls. Each
' file's IDs go into an array whose positions match the list items, so CaricaSchedaPagamenti must
' run before the checklist handlers and delete buttons index those arrays. Expense rows come from
' ClsSpeseDocumento for the current _Modalita, which also decides whether delivery destinations
' can be edited.
Imports Talnevel.Documenti
Imports System.Data.SqlClient
Imports Talnevel.ClsDocumenti
Imports System.Drawing.Drawing2D

Partial Public Class FrmClientiFornitori
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When CheckBox2 is unchecked, a non-empty entry that is not exactly 16 characters is rejected
    ''' and cleared, and anything left is upper-cased: "abc" gives the warning and becomes empty,
    ''' while a 16-character lowercase code is kept in upper case. When CheckBox2 is checked the
    ''' text is left exactly as typed.
    ''' </summary>
    Private Sub TextBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        If CheckBox2.Checked = False Then
            If TextBox5.Text.Length <> 16 And TextBox5.Text <> "" Then
                MsgBox("Attenzione!!! valore errato per il campo Codice Fiscale.", MsgBoxStyle.Exclamation)
                TextBox5.Text = ""
            End If
            TextBox5.Text = TextBox5.Text.ToUpper
        End If

    End Sub

    ''' <summary>
    ''' The checked radio button picks which filter query is built; the search panel and province
    ''' combo are hidden first, and the finished query is handed to PopolaListView to reload the
    ''' list.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Cambia Ordinamento
        Dim Ordinamento As Int16
        ' Each test overwrites the previous one, so if several buttons were checked the
        ' highest-numbered one would decide.
        If RD01.Checked = True Then Ordinamento = 1
        If RD02.Checked = True Then Ordinamento = 2
        If RD03.Checked = True Then Ordinamento = 3
        If RD04.Checked = True Then Ordinamento = 4


        Me.PanelSearch.Visible = False
        Me.ComboBoxProv.Visible = False
        Dim Gestione As QueryGest

        Select Case Ordinamento
            Case 1 'Ricerca per ragione sociale
                ' An empty search text leaves the list as it was, although the search panel has
                ' already been hidden.
                If Me.TxtSearch.Text = "" Then Exit Sub

                Gestione = New QueryGest("Intestatario_Visualizzazione_Filtro_RagioneSoc")
                Gestione(0).Valore = _Tabella
                ' The same upper-cased text fills every remaining parameter slot, so each
                ' comparison the stored query makes receives the identical search value.
                Gestione(1).Valore = Me.TxtSearch.Text.ToUpper
                Gestione(2).Valore = Me.TxtSearch.Text.ToUpper
                Gestione(3).Valore = Me.TxtSearch.Text.ToUpper
                Gestione(4).Valore = Me.TxtSearch.Text.ToUpper

            Case 2 'Ricerca per Comune
                If Me.TxtSearch.Text = "" Then Exit Sub

                Gestione = New QueryGest("Intestatario_Visualizzazione_Filtro_Comune")
                Gestione(0).Valore = _Tabella
                Gestione(1).Valore = Me.TxtSearch.Text.ToUpper
                Gestione(2).Valore = Me.TxtSearch.Text.ToUpper

            ' Unlike the name and town searches, this case runs even with an empty search text.
            Case 3 'Ricerca Per P.iva/CF

                Gestione = New QueryGest("Intestatario_Visualizzazione_Filtro_pIVA")
                Gestione(0).Valore = _Tabella
                Gestione(1).Valore = Me.TxtSearch.Text.ToUpper
                Gestione(2).Valore = Me.TxtSearch.Text.ToUpper

            Case 4
                Gestione = New QueryGest("Intestatario_Visualizzazione_Prov")
                Gestione(0).Valore = _Tabella
                ' The province search takes its value from the province combo instead of
                ' TxtSearch.
                Gestione(1).Valore = Me.ComboBoxProv.Text

        End Select


        PopolaListView(Gestione)

    End Sub

    Private Sub TxtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSearch.KeyPress
        ' Chr(13) is the Enter key, so pressing Enter in the search box runs the same search as
        ' clicking Button9.
        If e.KeyChar = Chr(13) Then
            Call Button9_Click(sender, e)
        End If
    End Sub

    Private Sub RD04_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RD04.CheckedChanged
        If RD04.Checked = True Then
            ' Provinces are loaded only when RD04 becomes checked; selecting index 0 needs at
            ' least one province in the combo.
            Call FrmNewComune.CaricaProvince(Me.ComboBoxProv)
            Me.ComboBoxProv.Visible = True
            Me.ComboBoxProv.SelectedIndex = 0
        End If
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged

    End Sub

    ''' <summary>
    ''' Clicking a header re-sorts the whole list: the column index is mapped to a field name, which
    ''' becomes the second query parameter. Column 0 and any unlisted column fall back to sorting by
    ''' RagioneSoc.
    ''' </summary>
    Private Sub ListView2_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView2.ColumnClick

        Dim Campo As String
        Select Case e.Column
            Case 1
                Campo = "RagioneSoc"
            Case 2
                Campo = "COMUNI.DESCRIZIONE"
            Case 3
                Campo = "COMUNI.COMUPROV"
            Case 4
                Campo = "email"
            Case Else
                Campo = "RagioneSoc"
        End Select
        Dim Gestione As New QueryGest("Intestatario_Visualizzazione")
        Gestione(0).Valore = _Tabella
        Gestione(1).Valore = Campo
        Call PopolaListView(Gestione)
    End Sub


    ''' <summary>
    ''' Builds one grid row per expense type of the current _Modalita: column 2 holds the invoice
    ''' description, column 3 the VAT label and column 4 the starting amount. It returns at once if
    ''' the grid already has rows, so a caller that wants a rebuild must clear the grid first.
    ''' </summary>
    Private Sub Carica_Spese()
        If DataGridView1.Rows.Count > 0 Then
            Exit Sub
        End If

        Dim i, Num As Int16
        Dim BolEsenteIva As Boolean = True

        _Spese = New ClsDocumenti.ClsSpeseDocumento(_Modalita)
        DataGridView1.Rows.Clear()
        For Num = 0 To _Spese.TipoSpesaCount - 1


            DataGridView1.Rows.Add()
            DataGridView1.Rows(Num).Cells(2).Value = _Spese.TipoSpesaItem(Num).DescrizioneInFattura

            If _Spese.TipoSpesaItem(Num).esenteIva = False Then
                DataGridView1.Rows(Num).Cells(3).Value = "Imponibile"
            Else
                ' BolEsenteIva is always True here, so this branch is reached exactly for exempt
                ' types, which show their list description in place of "Imponibile".
                If _Spese.TipoSpesaItem(Num).esenteIva = BolEsenteIva Then

                    DataGridView1.Rows(Num).Cells(3).Value = _Spese.TipoSpesaItem(Num).DescrizioneInElenco
                End If

            End If

            ' The amount is seeded with a comma decimal, the same separator the editing handlers
            ' enforce.
            DataGridView1.Rows(Num).Cells(4).Value = "0,00"

        Next Num
    End Sub

    ''' <summary>
    ''' The grid reuses one editing TextBox for every cell, so both handlers are detached first;
    ''' otherwise they would pile up on each edit and keep acting on columns other than 4.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        e.CellStyle.BackColor = Color.Yellow

        Dim txt As TextBox = TryCast(e.Control, TextBox)
        If Not txt Is Nothing Then
            RemoveHandler txt.KeyPress, AddressOf TextBox27_KeyPress
            RemoveHandler txt.LostFocus, AddressOf TextBox27_LostFocus
        End If

        If sender.CurrentCell.ColumnIndex = 4 And Not txt Is Nothing Then
            AddHandler txt.KeyPress, AddressOf TextBox27_KeyPress
            AddHandler txt.LostFocus, AddressOf TextBox27_LostFocus

        End If
    End Sub

    Private Sub TextBox27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Changing the typed character turns "12.5" into "12,5" as it is typed, matching the comma
        ' format of the amount column.
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub TextBox27_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' After the expense types dialog closes, the grid is rebuilt while user entries are kept:
    ''' columns 0 and 4 are saved by description, the grid is reloaded and those values are written
    ''' back. A row for "Trasporto" holding 15,00 keeps 15,00; new types start at 0,00, and if two
    ''' rows share a description the later one's values win.
    ''' </summary>
    Private Sub AddSpesa_PictureBox7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        ' Viene aperta nuova scheda
        Dim Frm As New FrmSpese
        With Frm
            .Icon = Icon
            .Text = "Scheda Voci di Spese Documento"
            ._modalita = _Modalita
            .ShowDialog()


            _Spese = New ClsDocumenti.ClsSpeseDocumento(_Modalita)
            Dim Importi As New Dictionary(Of String, Object())
            For Each Riga As DataGridViewRow In DataGridView1.Rows
                If Not Riga.Cells(2).Value Is Nothing Then
                    Importi(Riga.Cells(2).Value.ToString) = New Object() {Riga.Cells(0).Value, Riga.Cells(4).Value}
                End If
            Next
            ' Clearing is required because Carica_Spese does nothing while the grid still has
            ' rows.
            DataGridView1.Rows.Clear()
            Call Carica_Spese()
            For Each Riga As DataGridViewRow In DataGridView1.Rows
                If Not Riga.Cells(2).Value Is Nothing AndAlso Importi.ContainsKey(Riga.Cells(2).Value.ToString) Then
                    Riga.Cells(0).Value = Importi(Riga.Cells(2).Value.ToString)(0)
                    Riga.Cells(4).Value = Importi(Riga.Cells(2).Value.ToString)(1)
                End If
            Next
        End With
        Frm.Dispose()

    End Sub

    Private Sub CaricaAgenti()

        Agenti = New ClsDocumenti.Agenti
        ' With no agents the method returns before clearing, so ComboBox7 keeps any earlier items.
        If Agenti.Agenti_Count = 0 Then Exit Sub

        ComboBox7.Items.Clear()
        For i As Int16 = 0 To Agenti.Agenti_Count - 1

            ' Names are added in agent order, so a ComboBox7 index matches the index into Agenti
            ' used by ComboBox7_SelectedIndexChanged.
            ComboBox7.Items.Add(Agenti(i).Nome)

        Next i

    End Sub


    Private Sub caricaZone()
        Zone = New ClsDocumenti.Zone

        ' Clearing runs before the count check, so zero zones leave ComboBox6 empty.
        ComboBox6.Items.Clear()
        If Zone.count > 0 Then
            For i As Int16 = 0 To Zone.count - 1
                ComboBox6.Items.Add(Zone.Items(i).Descrizione)
            Next
        End If

    End Sub

    Private Sub CaricaListini()
        ComboBoxListini.Items.Clear()
        For i As Int16 = 0 To Generale.Listini.count - 1
            ComboBoxListini.Items.Add(Generale.Listini.Item(i).Listino)
        Next
    End Sub

    ''' <summary>
    ''' For each requested section, only rows whose column 2 equals 1 are listed, showing column 1
    ''' as text and storing column 0 in the matching ID array at the item's position. Example: five
    ''' rows with rows 1 and 3 active give two items, and the array shrinks from 5 to 2 with
    ''' position 0 holding row 1's ID. If no row is active, C stays 0 and ReDim Preserve to -1
    ''' leaves an empty array.
    ''' </summary>
    Private Sub CaricaSchedaPagamenti(ByVal CaricaTipoSezione As PagamentiCaricaSezioneChecklist)
        ' 1  Lo carica  0 non lo carica
        Dim C As Int16
        C = 0

        If CaricaTipoSezione = PagamentiCaricaSezioneChecklist.Tutti Or CaricaTipoSezione = PagamentiCaricaSezioneChecklist.modalita Then
            ' Modalita
            _TipoPagamento = New FileText(Generale.AppPath & "\documenti\TipoPagamento.csb")
            With _TipoPagamento
                .CharOpen = "<"
                .CharClose = ">"
                .Open()


                Dim i As Int16

                CheckedListBox1.Items.Clear()
                ComboBox4.Items.Clear()

                ReDim _IDTipoPagamento(.numeroRighe - 1)
                C = 0
                For i = 0 To .numeroRighe - 1
                    If .Riga(i, 2) = 1 Then

                        CheckedListBox1.Items.Add(.Riga(i, 1))
                        ' ComboBox4 receives the same active modes in the same order, so its
                        ' indices line up with _IDTipoPagamento too.
                        ComboBox4.Items.Add(.Riga(i, 1))
                        _IDTipoPagamento(C) = .Riga(i, 0)
                        C += 1

                    End If
                Next i
                ReDim Preserve _IDTipoPagamento(C - 1)
            End With


        End If

        If CaricaTipoSezione = PagamentiCaricaSezioneChecklist.Tutti Or CaricaTipoSezione = PagamentiCaricaSezioneChecklist.Tempo Then
            _TempoPagamento = New FileText(Generale.AppPath & "\documenti\TempoPagamento.csb")
            With _TempoPagamento
                .CharOpen = "<"
                .CharClose = ">"
                .Open()


                Dim i As Int16

                CheckedListBox2.Items.Clear()
                ReDim _IDTempoPagamento(.numeroRighe - 1)
                C = 0
                For i = 0 To .numeroRighe - 1
                    If .Riga(i, 2) = 1 Then

                        CheckedListBox2.Items.Add(.Riga(i, 1))
                        _IDTempoPagamento(C) = .Riga(i, 0)
                        C += 1

                    End If
                Next i
                ReDim Preserve _IDTempoPagamento(C - 1)
            End With


        End If
        If CaricaTipoSezione = PagamentiCaricaSezioneChecklist.Tutti Or CaricaTipoSezione = PagamentiCaricaSezioneChecklist.Cadenza Then
            _Cadenza = New FileText(Generale.AppPath & "\documenti\Cadenza.csb")
            With _Cadenza
                .CharOpen = "<"
                .CharClose = ">"
                .Open()


                Dim i As Int16

                CheckedListBox3.Items.Clear()
                ReDim _IDCadenza(.numeroRighe - 1)
                C = 0
                For i = 0 To .numeroRighe - 1
                    If .Riga(i, 2) = 1 Then

                        CheckedListBox3.Items.Add(.Riga(i, 1))
                        _IDCadenza(C) = .Riga(i, 0)
                        C += 1

                    End If
                Next i
                ReDim Preserve _IDCadenza(C - 1)
            End With


        End If



    End Sub


    ''' <summary>
    ''' Each click shows the next hidden line-discount box, from TxtSc02 to TxtSc05, and moves the
    ''' button 30 pixels right to sit after it; once TxtSc05 appears the button hides, so at most
    ''' four extra boxes open.
    ''' </summary>
    Private Sub ButPiu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButPiu.Click
        Dim Left As Integer

        If Left = 0 Then
            Left = ButPiu.Left
        End If

        If TxtSc02.Visible = False Then
            ButPiu.Left = ButPiu.Left + 30
            TxtSc02.Visible = True
            Exit Sub

        ElseIf TxtSc03.Visible = False Then
            ButPiu.Left = ButPiu.Left + 30
            TxtSc03.Visible = True
            Exit Sub
        ElseIf TxtSc04.Visible = False Then
            ButPiu.Left = ButPiu.Left + 30
            TxtSc04.Visible = True
            Exit Sub
        ElseIf TxtSc05.Visible = False Then
            ButPiu.Left = ButPiu.Left + 30
            TxtSc05.Visible = True
            ButPiu.Visible = False
            Exit Sub
        End If



    End Sub
    ''' <summary>
    ''' Same step-by-step reveal for the document discount boxes, moving the clicked button itself
    ''' through sender.
    ''' </summary>
    Private Sub ScontoDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButpiuDoc.Click
        Dim Left As Integer

        If Left = 0 Then
            Left = sender.Left
        End If

        If TxtScDoc02.Visible = False Then
            sender.Left = sender.Left + 30
            TxtScDoc02.Visible = True
            Exit Sub
        ElseIf TxtScDoc03.Visible = False Then
            sender.Left = sender.Left + 30
            TxtScDoc03.Visible = True
            Exit Sub
        ElseIf TxtScDoc04.Visible = False Then
            sender.Left = sender.Left + 30
            TxtScDoc04.Visible = True
            Exit Sub
        ElseIf TxtScDoc05.Visible = False Then
            sender.Left = sender.Left + 30
            TxtScDoc05.Visible = True
            sender.Visible = False
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Every carrier row is loaded with no active-flag filter, and _IDVettori keeps each carrier's
    ''' column 0 ID at the same index as its ComboBox1 entry.
    ''' </summary>
    Private Sub CaricaVettori()
        Dim VettoreText As New FileText(Generale.AppPath & "\documenti\vettori.csb")

        With VettoreText

            .Open()
            ComboBox1.Items.Clear()


            ReDim _IDVettori(.numeroRighe - 1)
            For i As Int16 = 0 To .numeroRighe - 1

                ComboBox1.Items.Add(.Riga(i, 1))
                _IDVettori(i) = .Riga(i, 0)

            Next
        End With
    End Sub


    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' Viene aperta nuova scheda
        Dim Frm As New FrmVettore


        With Frm

            .Text = "Scheda Vettore"
            .ShowDialog()
        End With
        ' Reloading after the modal dialog closes makes any carrier added there appear in
        ' ComboBox1.
        CaricaVettori()

    End Sub
    Private Sub CaricaDestinazioni()
        ' Only in sales mode is the destination list filled; in every other mode all controls in
        ' GroupBox12 are disabled.
        If _Modalita = ClsDocumenti.TypeDocModalita.Vendita Then

            ComboBox5.Items.Clear()


            For i As Int16 = 0 To _ClsDestinazioni.Count - 1
                ComboBox5.Items.Add(_ClsDestinazioni.Item(i).Descrizione)

            Next
        Else
            For Each Control As System.Windows.Forms.Control In GroupBox12.Controls
                Control.Enabled = False
            Next
        End If

    End Sub

    Private Sub SelDestinazione_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        If ComboBox5.Items.Count = 0 Then Exit Sub

        ' The selected index is used directly against _ClsDestinazioni, which relies on
        ' CaricaDestinazioni having added items in collection order.
        With _ClsDestinazioni.Item(ComboBox5.SelectedIndex)
            ' Builds a five-line block: description, street address, postcode with town and
            ' province in brackets, phone and fax, then notes.
            TextBox19.Text = .Descrizione & vbNewLine & .indirizzo & vbNewLine & .cap & " " & .comune & " (" & .prov & ")" & vbNewLine & "Tel. " & .telefono & " Fax. " & .fax & vbNewLine & .note

        End With

    End Sub

    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Dim Frm As New FrmDestinazioni
        With Frm
            .Intestatario = _IDIntestatario
            .ShowDialog()

            ' If the dialog returns no destination array, the method leaves without reloading the
            ' combo.
            If .Destinazioni Is Nothing Then Exit Sub

            If .Destinazioni.Length > 0 Then
                For i As Int16 = 0 To .Destinazioni.Length - 1
                    _ClsDestinazioni.add = .Destinazioni(i)
                Next i


                ' Saving happens only when the first destination carries a positive IDCliente;
                ' otherwise the added destinations stay in the in-memory collection.
                If _ClsDestinazioni.Item(0).IDCliente > 0 Then
                    _ClsDestinazioni.save()
                End If
            End If
            Call CaricaDestinazioni()


        End With


    End Sub

    ''' <summary>
    ''' Shows the agent's commission for the current account holder: the first Cliente-type entry
    ''' whose reference ID is non-zero and equals _IDIntestatario is copied into TextBox26; if none
    ''' matches, TextBox26 keeps its value.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Provvigioni As ClsDocumenti.Agenti.StrProvvigioni()
        Provvigioni = Agenti(ComboBox7.SelectedIndex).Provvigioni
        If Provvigioni.Length = 0 Then Exit Sub

        For i As Int16 = 0 To Provvigioni.Length - 1
            If Provvigioni(i).Tipo = ClsDocumenti.Agenti.EnTipoProvvigioni.Cliente And
                Not Provvigioni(i).IDRiferimento = 0 And
                Provvigioni(i).IDRiferimento = _IDIntestatario Then
                TextBox26.Text = Provvigioni(i).Provvigione

                Exit Sub
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Makes CheckedListBox2 act as single-choice by unchecking every other item, then resets both
    ''' detail groups and their defaults (30 and 3) before showing the one the selected timing's ID
    ''' needs.
    ''' </summary>
    Private Sub CheckedListBoxPagamenti_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox2.SelectedIndexChanged
        Dim Selezionato As Int16 = sender.SelectedIndex
        Dim i As Int16

        ' Codice che permette una sola selezione.
        For i = 0 To sender.Items.Count - 1
            If i <> Selezionato Then
                sender.SetItemChecked(i, False)
            End If
        Next


        GroupBox3.Visible = False
        TextBox17.Text = "30"
        GroupBox15.Visible = False
        TextBox18.Text = "3"

        Dim Abilita As Boolean
        Dim CheckBox As Control
        ' The ID comes from _IDTempoPagamento at the list index, so the array must still match the
        ' list; ID 2 shows and enables GroupBox3 only while that item is checked, and ID 4 always
        ' shows GroupBox15.
        Select Case _IDTempoPagamento(sender.SelectedIndex)
            Case 2
                ' Bonifico
                If CheckedListBox2.GetItemChecked(sender.SelectedIndex) Then
                    Abilita = True
                Else
                    Abilita = False
                End If
                GroupBox3.Visible = Abilita
                For Each CheckBox In GroupBox3.Controls
                    CheckBox.Enabled = Abilita
                Next

            Case 4
                ' Effetto
                GroupBox15.Visible = True

        End Select


    End Sub


    ''' <summary>
    ''' Unchecks every item except the selected one, so at most one cadence stays checked through
    ''' selection.
    ''' </summary>
    Private Sub CheckedListBox3_Cadenza_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox3.SelectedIndexChanged
        Dim Selezionato As Int16 = sender.SelectedIndex
        Dim i As Int16

        ' Codice che permette una sola selezione.
        For i = 0 To sender.Items.Count - 1
            If i <> Selezionato Then
                sender.SetItemChecked(i, False)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Same single-choice rule for the payment mode list.
    ''' </summary>
    Private Sub CheckedListBox1_Modalità_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        Dim Selezionato As Int16 = sender.SelectedIndex
        Dim i As Int16

        ' Codice che permette una sola selezione.
        For i = 0 To sender.Items.Count - 1
            If i <> Selezionato Then
                sender.SetItemChecked(i, False)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Cadences with IDs 2 and 4 cannot be removed and trigger a message. Any other is hidden, not
    ''' deleted: column 2 of the row at the position given by its stored ID is set to 0 and the file
    ''' is saved.
    ''' </summary>
    Private Sub Button18_EliminaCadenza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button18.Click

        With CheckedListBox3
            If .Items.Count = 0 Then Exit Sub

            Dim Selezione As Int16 = .SelectedIndex
            If Selezione = -1 Then Exit Sub

            ' Verifica se quegli elementi possono essere rimossi.
            If _IDCadenza(Selezione) = 2 Or _IDCadenza(Selezione) = 4 Then
                ' Comune o Privato..
                MsgBox(Generale.msg.Testo(4), MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                _Cadenza.Riga(_IDCadenza(Selezione), 2) = 0

                _Cadenza.save()
            End If

        End With
        ' Reloading only the cadence section drops the hidden entry, because loading keeps rows
        ' whose flag is 1.
        Call CaricaSchedaPagamenti(PagamentiCaricaSezioneChecklist.Cadenza)

    End Sub

    Private Sub Button19_EliminaModalita_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Click

        With CheckedListBox1
            If .Items.Count = 0 Then Exit Sub

            Dim Selezione As Int16 = .SelectedIndex
            If Selezione = -1 Then Exit Sub

            ' Payment modes have no protected IDs: the flag in column 2 is cleared for the row
            ' given by the stored ID, and the file is saved.
            _TipoPagamento.Riga(_IDTipoPagamento(Selezione), 2) = 0

            _TipoPagamento.save()



        End With
        ' Only the modes section is reloaded, which refills both CheckedListBox1 and ComboBox4
        ' without the hidden mode.
        Call CaricaSchedaPagamenti(PagamentiCaricaSezioneChecklist.modalita)

    End Sub

End Class
