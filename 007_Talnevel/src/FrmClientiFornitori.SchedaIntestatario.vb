' Loads the selected client or supplier into the detail card when a row of ListView2 is clicked,
' and tidies or checks some contact fields as the user edits them. ListView2_Click clears the
' card, reads the header record through the "Intestatario_Scheda" query into text boxes and
' combos, and then calls OpenSchedaIntestatario and OpenPagamentiDocumenti. OpenSchedaIntestatario
' fills discounts, price list, zone, agent, carrier, transport, payment terms and expenses.
' OpenPagamentiDocumenti lists the party's document payments and the remaining credit. Both
' loaders read _IDIntestatario and TipoIntestatario, so the click handler must set the ID before
' calling them. The credit figure also depends on TextBox25, which OpenSchedaIntestatario fills
' first.
Imports System.Data.SqlClient
Imports Talnevel.Stringhe
Imports GalvaLin.ClsCliente
Imports Talnevel.Documenti
Partial Public Class FrmClientiFornitori
    Inherits System.Windows.Forms.Form

    Private Sub ListView2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Click
        ' While _NuovoDaDocumento is True, a click does not reload the card and the values on
        ' screen stay as they are.
        If _NuovoDaDocumento = True Then Exit Sub
        If ListView2.Items.count = 0 Then Exit Sub
        ' The card must be cleared first because every field below is written only when its column
        ' is not DBNull, so a null would otherwise leave the previous party's value in place.
        SvuotaCampi()
        ' The ID is taken from the text of the first column of the first selected row and
        ' converted implicitly to Integer.
        Dim Id As Integer = sender.selectedindices(0)


        Dim v1 As Integer = sender.items(Id).subitems(0).text


        ' The ID is stored before anything else so that OpenSchedaIntestatario and
        ' OpenPagamentiDocumenti load data for this same party.
        _IDIntestatario = v1
        Dim Reader As SqlDataReader
        ' The named query takes two positional parameters: the table in _Tabella and the party ID.
        Dim sqlQuery As New QueryGest("Intestatario_Scheda")  'apro i sittaglio relativo alla Ditta selezionata nell elenco Ditte
        sqlQuery(0).Valore = _Tabella
        sqlQuery(1).Valore = v1
        Reader = sqlQuery.DReader
        ' When there are no rows, the card stays cleared and neither payment terms nor payments
        ' are loaded.
        If Reader.HasRows = False Then
            Reader.Close()
            Exit Sub
        End If
        Dim _prov As String = ""
        Dim _com As String = ""
        ' If several rows come back, the last non-null value of each column wins.
        While Reader.Read    'mette nei rispettivi text i valori estratti

            IDCorrente = Reader("ID")
            Label18.Text = Reader(0).ToString
            If Reader("RagioneSoc") Is DBNull.Value = False Then TextBox1.Text = Reader("RagioneSoc").trim
            If Reader("Amministrativo") Is DBNull.Value = False Then TextBox3.Text = Reader("Amministrativo").Trim
            If Reader("Rappresentante") Is DBNull.Value = False Then TextBox7.Text = Reader("Rappresentante").Trim
            If Reader("Commerciale") Is DBNull.Value = False Then TextBox2.Text = Reader("Commerciale").Trim
            If Reader("indirizzo") Is DBNull.Value = False Then TextBox6.Text = Reader("indirizzo").Trim
            If Reader("url") Is DBNull.Value = False Then TextBox15.Text = Reader("url").Trim
            If Reader("email") Is DBNull.Value = False Then TextBox14.Text = Reader("email").Trim
            If Reader("telComm") Is DBNull.Value = False Then TextBox10.Text = Reader("telComm").TRim
            If Reader("TelAmm") Is DBNull.Value = False Then TextBox11.Text = Reader("TelAmm").trim
            If Reader("Telefono") Is DBNull.Value = False Then TextBox9.Text = Reader("Telefono").TRim
            If Reader("fax") Is DBNull.Value = False Then TextBox12.Text = Reader("fax").Trim
            If Reader("cell") Is DBNull.Value = False Then TextBox13.Text = Reader("cell").Trim
            If Reader("p_iva") Is DBNull.Value = False Then TextBox4.Text = Reader("p_iva").Trim
            If Reader("CodFisc") Is DBNull.Value = False Then TextBox5.Text = Reader("CodFisc").Trim
            If Reader("note") Is DBNull.Value = False Then TextBox16.Text = Reader("note").Trim

            ' Province and town are kept in locals and applied to the combos only after the reader
            ' is closed, province first and then town.
            If Reader("prov") Is DBNull.Value = False Then
                _prov = Reader("prov").trim
            Else
                _prov = ""
            End If
            If Reader("comune") Is DBNull.Value = False Then
                _com = Reader("comune").trim
            End If

        End While

        ' The reader is closed before the two loaders run, and they run their own queries.
        Reader.Close()
        ComboBox2.Text = _prov
        ComboBox3.Text = _com
        OpenSchedaIntestatario()
        OpenPagamentiDocumenti()
    End Sub
    ''' <summary>
    ''' Loads the commercial and payment settings from "Intestatario_SchedaPagamenti" for _Tabella
    ''' and _IDIntestatario, and rebuilds the delivery destinations through CaricaDestinazioni.
    ''' </summary>
    Private Sub OpenSchedaIntestatario()
        Dim sqlQuery As New QueryGest("Intestatario_SchedaPagamenti")
        sqlQuery(0).Valore = _Tabella
        sqlQuery(1).Valore = _IDIntestatario

        _ClsDestinazioni = New ClsDocumenti.Destinazioni(_IDIntestatario)
        CaricaDestinazioni()

        For Each Riga As DataRow In sqlQuery.Dtable.Rows
            Dim ContrPagamScadInfra, ContrPagamScadOltre, Giornofisso As Boolean

            TxtSc01.Text = Riga.Item("scart01")
            TxtSc02.Text = Riga.Item("scart02")
            ' Each non-zero extra discount triggers ButPiu_Click as if the button had been
            ' pressed. For example, scart02=5, scart03=0 and scart04=2 make two calls. The Text <>
            ' 0 test converts the text to a number.
            If TxtSc02.Text <> 0 Then
                ButPiu_Click(ButPiu, Nothing)
            End If
            TxtSc03.Text = Riga.Item("scart03")
            If TxtSc03.Text <> 0 Then
                ButPiu_Click(ButPiu, Nothing)
            End If
            TxtSc04.Text = Riga.Item("scart04")
            If TxtSc04.Text <> 0 Then
                ButPiu_Click(ButPiu, Nothing)
            End If
            TxtSc05.Text = Riga.Item("scart05")
            If TxtSc05.Text <> 0 Then
                ButPiu_Click(ButPiu, Nothing)
            End If
            'SCONTI DEL DOCUMENTO
            TxtScDoc01.Text = Riga.Item("sconto1")
            TxtScDoc02.Text = Riga.Item("sconto2")
            ' Document discounts follow the same rule through ScontoDoc_Click, with one call for
            ' each non-zero value from sconto2 to sconto5.
            If TxtScDoc02.Text <> 0 Then
                ScontoDoc_Click(ButpiuDoc, Nothing)
            End If
            TxtScDoc03.Text = Riga.Item("sconto3")
            If TxtScDoc03.Text <> 0 Then
                ScontoDoc_Click(ButpiuDoc, Nothing)
            End If
            TxtScDoc04.Text = Riga.Item("sconto4")
            If TxtScDoc04.Text <> 0 Then
                ScontoDoc_Click(ButpiuDoc, Nothing)
            End If
            TxtScDoc05.Text = Riga.Item("sconto5")
            If TxtScDoc05.Text <> 0 Then
                ScontoDoc_Click(ButpiuDoc, Nothing)
            End If

            CheckBox1.Checked = Riga.Item("Accompagnatoria")
            ' MaxFido placed here is read later by OpenPagamentiDocumenti to compute the available
            ' credit.
            TextBox25.Text = Riga.Item("MaxFido")

            'Listino e Zona e Agente
            Dim ID As Integer = Riga.Item("IDListino")
            ' The combo index is the position of the matching entry in Generale.Listini, so the
            ' combo items must keep that order. With no match, the selection is left unchanged.
            For I As Short = 0 To CShort(Generale.Listini.count - 1)
                Dim L As RoutForm.CLListini.Listini = Generale.Listini.Item(I)
                If L.IDListino = ID Then ComboBoxListini.SelectedIndex = I : Exit For
            Next
            '----------
            ID = Riga.Item("IDZona")
            ' Zones are matched by position in the same way as price lists. An empty Zone
            ' collection skips the loop.
            If Zone.count > 0 Then
                For I As Short = 0 To CShort(Zone.count - 1)
                    Dim L As ClsDocumenti.Zone.Zona = Zone.Items(I)
                    If L.ID = ID Then ComboBox6.SelectedIndex = I : Exit For
                Next
            End If
            '------------
            If Riga.Item("IDAgente") Is DBNull.Value = False Then
                Dim IDAgente As Integer = Riga.Item("IDAgente")
                If Agenti.Agenti_Count > 0 Then
                    For A As Short = 0 To CShort(Agenti.Agenti_Count - 1)
                        With Agenti(A)
                            ' The agent's fixed commission is shown first and then replaced by a
                            ' client-specific one when present. For example, fixed 5 and a Cliente
                            ' entry of 7 for this party show 7.
                            If .ID = IDAgente Then
                                ComboBox7.SelectedIndex = A
                                TextBox26.Text = Agenti(A).ProvvigioneFissa
                                For I As Short = 0 To CShort(Agenti(A).Provvigioni.Length - 1)
                                    If Agenti(A).Provvigioni(I).Tipo = ClsDocumenti.Agenti.EnTipoProvvigioni.Cliente And Agenti(A).Provvigioni(I).IDRiferimento = _IDIntestatario Then
                                        TextBox26.Text = Agenti(A).Provvigioni(I).Provvigione
                                        Exit For
                                    End If
                                Next
                                Exit For
                            End If
                        End With
                    Next
                End If
            End If
            '
            If Riga.Item("IDVettore") Is DBNull.Value = False Then
                If _IDVettori.Length > 0 Then
                    Dim IDV As Integer = Riga.Item("IDVettore")
                    For I As Short = 0 To CShort(_IDVettori.Length - 1)
                        If _IDVettori(I) = IDV Then ComboBox1.SelectedIndex = I : Exit For
                    Next
                End If
            End If
            '--------------
            Select Case Riga.Item("Trasportoacura")
                Case 0
                    RadioButton4.Checked = True
                Case 2
                    RadioButton5.Checked = True
                Case 1
                    RadioButton6.Checked = True
            End Select
            '-----------------
            'CheckBOX PAGAMENTO  -- PULIZIA
            For Each ctl As Control In GroupBox2.Controls
                If TypeOf ctl Is CheckedListBox Then
                    Dim MyChkLB As CheckedListBox = ctl
                    If MyChkLB.CheckedItems.Count > 0 Then
                        For I As Short = 0 To CShort(MyChkLB.Items.Count - 1)
                            MyChkLB.SetItemChecked(I, False)
                        Next
                    End If
                End If
            Next
            If _IDTipoPagamento.Length > 0 Then
                Dim IDPag As Integer = 0
                ' A null payment type becomes 0, and it checks an item only if 0 appears in
                ' _IDTipoPagamento.
                If Riga.Item("IDTipoPagamento") Is DBNull.Value = False Then IDPag = Riga.Item("IDTipoPagamento")
                For I As Short = 0 To CShort(_IDTipoPagamento.Length - 1)
                    If _IDTipoPagamento(I) = IDPag Then
                        CheckedListBox1.SetItemChecked(I, True)
                        Exit For
                    End If
                Next
            End If
            If _IDTempoPagamento.Length > 0 Then
                Dim IDTempoPag As Integer = 0
                If Riga.Item("IDTempoPagamento") Is DBNull.Value = False Then IDTempoPag = Riga.Item("IDTempoPagamento")
                For I As Short = 0 To CShort(_IDTempoPagamento.Length - 1)
                    If _IDTempoPagamento(I) = IDTempoPag Then
                        CheckedListBox2.SetItemChecked(I, True)
                        ' Payment time 2 shows GroupBox3 and 4 shows GroupBox15. Visibility
                        ' changes only when the stored ID matches an entry.
                        If IDTempoPag = 2 Then
                            GroupBox3.Visible = True
                        Else
                            GroupBox3.Visible = False
                        End If
                        If IDTempoPag = 4 Then
                            GroupBox15.Visible = True
                        Else
                            GroupBox15.Visible = False
                        End If

                        Exit For
                    End If
                Next
            End If
            '----------Scadenzario
            If Riga.Item("IDPeriodicita") Is DBNull.Value = False Then
                If _IDCadenza.Length > 0 Then
                    Dim IDPeriodicita As Integer = Riga.Item("IDPeriodicita")
                    ' _IDCadenza runs parallel to CheckedListBox3's items.
                    For I As Short = 0 To CShort(_IDCadenza.Length - 1)
                        If _IDCadenza(I) = IDPeriodicita Then CheckedListBox3.SetItemChecked(I, True) : Exit For
                    Next
                End If
            End If
            TextBox18.Text = Riga.Item("NRate")
            If Riga.Item("GiorniScadenza") Is DBNull.Value = False Then TextBox17.Text = Riga.Item("GiorniScadenza")


            Giornofisso = Riga.Item("Giornofisso")
            ContrPagamScadInfra = Riga.Item("Datafattura")
            ContrPagamScadOltre = Riga.Item("FineMese")

            ' Giornofisso chooses which radio pair gets the Datafattura and FineMese flags:
            ' RadioButton10/9 when True, RadioButton7/8 otherwise.
            If Giornofisso = True Then
                RadioButton10.Checked = ContrPagamScadInfra
                RadioButton9.Checked = ContrPagamScadOltre
            Else
                RadioButton7.Checked = ContrPagamScadInfra
                RadioButton8.Checked = ContrPagamScadOltre
            End If
            '-------
            Dim TipoInt As ClsDocumenti.ClsSpeseDocumento.TypeRicercaSpese
            ' The expense lookup uses the same client/supplier distinction as the form.
            If TipoIntestatario = EnumIntestatario.Cliente Then
                TipoInt = ClsDocumenti.ClsSpeseDocumento.TypeRicercaSpese.Cliente
            Else
                TipoInt = ClsDocumenti.ClsSpeseDocumento.TypeRicercaSpese.Fornitore
            End If
            _Spese = New ClsDocumenti.ClsSpeseDocumento(TipoInt, _IDIntestatario)
            If _Spese.Count > 0 Then
                For I As Short = 0 To CShort(_Spese.Count - 1)
                    For J As Short = 0 To CShort(_Spese.TipoSpesaCount - 1)
                        Dim Tp As ClsDocumenti.ClsSpeseDocumento.StrTipoSpesa = _Spese.TipoSpesaItem(J)
                        ' For each stored expense, the matching expense type gives row J of
                        ' DataGridView1, which must follow TipoSpesaItem's order. Cell 0 is set to
                        ' 1 and cell 4 gets the amount.
                        If Tp.ID = _Spese.Item(I).IDSpesa Then
                            DataGridView1.Rows(J).Cells(0).Value = 1
                            DataGridView1.Rows(J).Cells(4).Value = _Spese.Item(I).Importo
                        End If
                    Next
                Next
            End If
            '-------


        Next Riga
    End Sub
    ''' <summary>
    ''' Resets the payment filters (ListView3, ComboBox4 and both dates to today), then rebuilds
    ''' ListView1 with one row per document from ClsPagamenti, adding up the balances.
    ''' </summary>
    Private Sub OpenPagamentiDocumenti()
        Dim TipoPag As ClsPrimaNota.ClsPagamenti.EnIntestatario
        If TipoIntestatario = EnumIntestatario.Cliente Then
            TipoPag = ClsPrimaNota.ClsPagamenti.EnIntestatario.Cliente
        Else
            TipoPag = ClsPrimaNota.ClsPagamenti.EnIntestatario.Fornitore
        End If

        ListView3.Items.Clear()
        ListView3.Visible = False
        ComboBox4.SelectedIndex = -1
        DateTimePicker1.Value = Date.Today
        DateTimePicker2.Value = Date.Today
        Pagamenti = New ClsPrimaNota.ClsPagamenti(_IDIntestatario, TipoPag)

        Dim S(6) As String
        ListView1.Items.Clear()
        Dim Aggregato As Boolean = False
        Dim Saldo As Double = 0
        ' With Count 0 the range is 0 to -1 and no rows are added.
        For I As Short = 0 To CShort(Pagamenti.Count - 1)
            Dim E As ClsPrimaNota.ClsPagamenti.StrElencoPagamenti = Pagamenti.Item(I)
            Saldo += E.Saldo
            ' A document with more than one advance is marked " +" and highlighted as aggregated.
            If E.ElencoAcconti.Length > 1 Then S(0) = " +" : Aggregato = True Else S(0) = "" : Aggregato = False
            S(1) = E.NumDoc
            ' For example, number 12 with letter "A" shows "12/A". An empty letter shows just
            ' "12".
            If E.LettDoc <> "" Then S(1) &= "/" & E.LettDoc
            S(2) = E.DataDoc
            S(3) = E.Importo
            S(4) = E.Acconti
            S(5) = E.Saldo
            S(6) = E.Scadenza

            Dim Lt As New ListViewItem(S)
            If Aggregato Then
                With Lt
                    .BackColor = Color.LightYellow
                    .ForeColor = Color.DarkOliveGreen
                    .Font = New Font(.Font, FontStyle.Bold)
                    .UseItemStyleForSubItems = True
                End With
            End If
            ' Paid rows are checked and greyed. For an aggregated paid row, the grey text replaces
            ' the green while the yellow background stays.
            If E.pagato Then
                With Lt
                    .ForeColor = Color.DarkGray
                    .Checked = True
                End With
            End If


            ListView1.Items.Add(Lt)
        Next
        ' Available credit is MaxFido minus the summed balances. For example, 10000 − 3500 gives
        ' 6500, formatted with CifreDec. When MaxFido is 0, both labels keep their earlier text.
        If TextBox25.Text <> 0 Then
            Dim ImportoDisponibile As Double = CDbl(TextBox25.Text) - Saldo
            Label23.Text = Format(ImportoDisponibile, CifreDec)
            Label24.Text = Label23.Text
        End If
    End Sub

    Private Sub TextBox15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        ' Lowercases each typed character of the web address.
        e.KeyChar = e.KeyChar.ToString.ToLower
    End Sub

    Private Sub TextBox15_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.LostFocus
        Try
            If TextBox15.Text.Substring(0, 7).ToLower <> "http://" AndAlso Not TextBox15.Text.ToLower.StartsWith("https://") Then
                TextBox15.Text = "http://" & TextBox15.Text
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox14.KeyPress
        ' Lowercases each typed character of the e-mail address.
        e.KeyChar = e.KeyChar.ToString.ToLower

    End Sub

    Private Sub TextBox14_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.LostFocus
        ' On leaving the field, text without an "@" is erased.
        If InStr(TextBox14.Text, "@") = 0 Then
            TextBox14.Text = ""
        End If

    End Sub
    Private Sub TextBox14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged
    End Sub
    Private Sub TextBox4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        ' When CheckBox2 is unchecked, the VAT number must be 11 characters long, empty or "0".
        ' For example, "1234" shows the warning and becomes "0".
        If CheckBox2.Checked = False Then
            If TextBox4.Text.Length <> 11 And TextBox4.Text <> "" And TextBox4.Text <> "0" Then
                MsgBox("Attenzione!!! valore errato per il campo Partita Iva.", MsgBoxStyle.Exclamation)
                TextBox4.Text = "0"
            End If
        End If
    End Sub
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        ' Uppercases each typed character of the tax code.
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

End Class
