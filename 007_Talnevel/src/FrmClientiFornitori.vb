' Edits business-party records stored in the table named by _Tabella: company names, contacts, VAT
' and tax codes, a payment card, discounts, expenses and delivery destinations. A save runs from
' AddFornitore or UpdateFornitore into Salvataggio, which writes the main row, then SalvaAccessori
' writes the "_SchedaPagamenti" row keyed by IDPadre, the expense settings and the destinations;
' after that the list is reloaded and SvuotaCampi blanks the form. IDCorrente and Label18 mark the
' record being edited, with 0 meaning a new one. Several ID arrays run parallel to combo and
' checked-list items, so a selection index becomes a database ID by indexing the matching array.
Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports libreria
Imports System.Math

Partial Public Class FrmClientiFornitori
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the ID for each ComboBox3 entry at the same index; Salvataggio turns the chosen comune
    ''' into its IDComune this way.
    ''' </summary>
    Private MIDComune() As Integer
    ''' <summary>
    ''' Word inserted into the confirmation and success messages to name the kind of record.
    ''' </summary>
    Private Intestatario As String
    ''' <summary>
    ''' Set True by Salvataggio only when it reaches its end; AddFornitore and UpdateFornitore show
    ''' their success message when it is True and then reset it to False.
    ''' </summary>
    Private salvato As Boolean
    ''' <summary>
    ''' Name of the main table; SalvaAccessori appends "_SchedaPagamenti" to it for the payment-card
    ''' table.
    ''' </summary>
    Private _Tabella As String
    Private _Spese As ClsDocumenti.ClsSpeseDocumento
    ''' <summary>
    ''' Carrier IDs in the same order as the ComboBox1 items.
    ''' </summary>
    Private _IDVettori() As Integer
    ''' <summary>
    ''' Destinations of the record being edited; SvuotaCampi replaces it with a new instance built
    ''' with 0, and every save stamps the owner ID on each item.
    ''' </summary>
    Private _ClsDestinazioni As ClsDocumenti.Destinazioni
    Private _IDIntestatario As Integer
    ''' <summary>
    ''' Indexed by the ComboBox6 selection to get IDZona.
    ''' </summary>
    Private Zone As ClsDocumenti.Zone
    ''' <summary>
    ''' Indexed by the ComboBox7 selection to get IDAgente.
    ''' </summary>
    Private Agenti As ClsDocumenti.Agenti
    ''' <summary>
    ''' IDs parallel to the CheckedListBox1 items; the same pattern holds for the next two arrays
    ''' with CheckedListBox2 and CheckedListBox3.
    ''' </summary>
    Private _IDTipoPagamento() As Integer
    Private _IDTempoPagamento() As Integer
    Private _IDCadenza() As Integer
    ''' <summary>
    ''' ID of the record loaded for editing; 0 means none, which makes AddFornitore insert and
    ''' SalvaAccessori add a new payment-card row instead of updating one.
    ''' </summary>
    Private IDCorrente As Integer

    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its text is read by UpdateFornitore: "0" means no saved record is shown, so the save is sent
    ''' to AddFornitore.
    ''' </summary>
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxListini As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Returns the form to a blank new-record state. Salvataggio calls it after the list reload, so
    ''' the next edit never carries the previous record's IDs, ticks or destinations.
    ''' </summary>
    Private Sub SvuotaCampi()
        For Each ctr As Control In GroupBox1.Controls
            ' Only controls whose name contains "TextBox" are cleared; other controls in GroupBox1
            ' keep their values.
            If InStr(ctr.Name, "TextBox") > 0 Then
                ctr.Text = ""
            End If
        Next
        Label18.Text = "0"
        ComboBox2.SelectedIndex = -1
        ComboBox3.SelectedIndex = -1
        For Each ctr As Control In GroupBox2.Controls
            If TypeOf ctr Is CheckedListBox Then
                Dim chk As CheckedListBox = ctr
                ' Lists with no ticks are skipped; otherwise every item is unticked, not just the
                ' checked ones.
                If chk.CheckedItems.Count > 0 Then
                    For i As Int16 = 0 To chk.Items.Count - 1
                        chk.SetItemChecked(i, False)
                    Next
                End If
            End If
        Next
        For Each ctr As Control In GroupBox3.Controls
            If TypeOf ctr Is CheckedListBox Then
                Dim chk As CheckedListBox = ctr
                If chk.CheckedItems.Count > 0 Then
                    For i As Int16 = 0 To chk.Items.Count - 1
                        chk.SetItemChecked(i, False)
                    Next
                End If
            End If
        Next
        ' Discount boxes get "0", the value SalvaAccessori treats as no discount.
        For Each ctrl As Control In FlowLayoutPanel1.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = "0"
            End If
        Next
        For Each ctrl As Control In FlowLayoutPanel2.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = "0"
            End If
        Next

        TextBox25.Text = "0,00"
        Label23.Text = "0,00"

        ' Zone and agent lists lose their items, so SelectedIndex stays -1 and SalvaAccessori
        ' stages no IDZona or IDAgente until they are filled again.
        ComboBox6.Items.Clear()
        ComboBox7.Items.Clear()
        TextBox26.Text = "0"

        ' Default transport choice: RadioButton6, stored as TrasportoaCura 1.
        RadioButton6.Checked = True
        RadioButton4.Checked = False
        RadioButton5.Checked = False

        ' the carriers listed again: a party's card (OpenSchedaIntestatario) selects its own
        CaricaVettori()

        ComboBox5.Items.Clear()

        ' Cell 0 is the expense tick and cell 4 its amount, the same cells SalvaAccessori reads.
        For i As Int16 = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells(0).Value = 0
            DataGridView1.Rows(i).Cells(4).Value = 0
        Next

        ListView1.Items.Clear()
        Label24.Text = "0,00"
        ComboBox4.SelectedIndex = -1
        ' IDCorrente 0 plus a Destinazioni built with 0 make the next save an insert with an empty
        ' destination list.
        IDCorrente = 0
        _ClsDestinazioni = New ClsDocumenti.Destinazioni(0)
        _IDIntestatario = 0
        TextBox19.Text = ""
        GroupBox3.Visible = False
        GroupBox15.Visible = False
    End Sub
    ''' <summary>
    ''' Deletes the ListView2 row chosen by CurrentIndex after a Yes/No prompt; its first column
    ''' holds the ID used in the delete condition, columns 1 and 2 fill the question. With no
    ''' selection the first row is the target.
    ''' </summary>
    Private Sub deleteFornitore()
        If MsgBox("Sei sicuro di eliminare il " & Intestatario & " " + ListView2.Items.Item(CurrentIndex).SubItems(1).Text & " di " & ListView2.Items.Item(CurrentIndex).SubItems(2).Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dbase.SQLDelRecord(_Tabella, "ID = " & ListView2.Items.Item(CurrentIndex).Text)

        ' The deleted record can no longer be the one being edited, so the ID is cleared before
        ' the list is reloaded.
        IDCorrente = 0
        Carica_Intestatari()
    End Sub
    ''' <summary>
    ''' Asks OK/Cancel, then either inserts when Label18 shows "0" or updates the row of IDCorrente,
    ''' provided one of TextBox1, TextBox2 and TextBox3 is filled.
    ''' </summary>
    Private Sub UpdateFornitore()
        If MsgBox("Sei sicuro di voler Modificare il " & Intestatario & " Selezionato?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        If Label18.Text = "0" Then
            AddFornitore()
        Else
            If TextBox1.Text = "" And TextBox2.Text = "" And TextBox3.Text = "" Then Exit Sub
            Salvataggio(TipoSalva.Update)
            If salvato = True Then
                salvato = False
                MsgBox("Record Modificato Correttamente!", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the main record, then the accessory data. Values staged with Dbase.SQLField are
    ''' written by the following SQLAddrecord or SQLUpdateRecord, so each field is staged before
    ''' that call. All three name boxes empty, or no comune chosen, end it without saving and leave
    ''' salvato False.
    ''' </summary>
    Private Sub Salvataggio(ByVal Tipo As TipoSalva)
        If TextBox1.Text = "" And TextBox2.Text = "" And TextBox3.Text = "" Then Exit Sub
        Dim IDIntestatario As Integer
        Dim Contatore As Int16

        Dbase.SQLField("RagioneSoc") = TextBox1.Text
        Dbase.SQLField("Amministrativo") = TextBox3.Text
        Dbase.SQLField("Rappresentante") = TextBox7.Text
        Dbase.SQLField("Commerciale") = TextBox2.Text

        If ComboBox3.SelectedIndex = -1 Then
            MsgBox("Selezionare un Comune prima di continuare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The combo index maps to the comune ID through MIDComune, which must follow the order of
        ' the ComboBox3 items.
        Dbase.SQLField("IDComune") = MIDComune(ComboBox3.SelectedIndex)

        Dbase.SQLField("indirizzo") = TextBox6.Text
        Dbase.SQLField("url") = TextBox15.Text
        Dbase.SQLField("email") = TextBox14.Text
        Dbase.SQLField("telComm", DBNet.typeField.Stringa) = TextBox10.Text
        Dbase.SQLField("TelAmm", DBNet.typeField.Stringa) = TextBox11.Text
        Dbase.SQLField("Telefono", DBNet.typeField.Stringa) = TextBox9.Text
        Dbase.SQLField("fax") = TextBox12.Text
        Dbase.SQLField("cell") = TextBox13.Text
        Dbase.SQLField("p_iva", DBNet.typeField.Stringa) = TextBox4.Text
        Dbase.SQLField("CodFisc", DBNet.typeField.Stringa) = TextBox5.Text
        Dbase.SQLField("note") = TextBox16.Text
        IDIntestatario = 0
        Select Case Tipo
            Case TipoSalva.Aggiungi
                Dbase.SQLAddrecord(_Tabella)
                ' The new row's ID is fetched right after the insert and given to each destination
                ' as IDCliente before they are saved; the same ID reaches SalvaAccessori as
                ' IDPadre.
                IDIntestatario = Dbase.LastID(_Tabella)
                If _ClsDestinazioni.Count > 0 Then
                    For contatore = 0 To _ClsDestinazioni.Count - 1 Step 1
                        Dim oStr As New ClsDocumenti.Destinazioni.StrDestinazione
                        oStr = _ClsDestinazioni(contatore)
                        oStr.IDCliente = IDIntestatario
                        _ClsDestinazioni(contatore) = oStr
                    Next
                    _ClsDestinazioni.save()
                End If
            Case TipoSalva.Update
                ' An empty list ends the update before anything is written, and salvato stays
                ' False so no success message appears.
                If ListView2.Items.Count = 0 Then Exit Sub
                ' Updates target the record being edited, IDCorrente, not the current list
                ' selection.
                IDIntestatario = IDCorrente

                Dbase.SQLUpdateRecord(_Tabella, "ID = " & IDIntestatario)
                If _ClsDestinazioni.Count > 0 Then
                    For contatore = 0 To _ClsDestinazioni.Count - 1 Step 1
                        Dim oStr As New ClsDocumenti.Destinazioni.StrDestinazione
                        oStr = _ClsDestinazioni(contatore)
                        oStr.IDCliente = IDIntestatario
                        _ClsDestinazioni(contatore) = oStr
                    Next
                    _ClsDestinazioni.save()
                End If

        End Select

        ' The accessory save must follow the main write to get the final ID; the reload and
        ' SvuotaCampi come after it because SvuotaCampi clears the selections and IDCorrente that
        ' SalvaAccessori reads.
        SalvaAccessori(IDIntestatario)

        Carica_Intestatari()

        SvuotaCampi()
        salvato = True
    End Sub
    ''' <summary>
    ''' Stages and writes the payment card for the owner ID, then the expense settings and
    ''' destinations. A card is added when IDCorrente is 0; otherwise the card whose IDPadre equals
    ''' the owner ID is updated.
    ''' </summary>
    Private Sub SalvaAccessori(ByVal IDIntestatarioSalvaAccessori As Integer)
        Dim oStr As ClsDocumenti.ClsSpeseDocumento.StrSpesaDoc
        Dbase.SQLField("IDPadre") = IDIntestatarioSalvaAccessori

        If ComboBox6.SelectedIndex > -1 Then Dbase.SQLField("IDZona") = Zone.Items(ComboBox6.SelectedIndex).ID

        ' With no price list chosen the first entry of Listini is used, so Listini needs at least
        ' one item.
        If ComboBoxListini.SelectedIndex > -1 Then
            Dbase.SQLField("IDListino") = Listini.Item(ComboBoxListini.SelectedIndex).IDListino
        Else
            Dbase.SQLField("IDListino") = Listini.Item(0).IDListino
        End If

        If ComboBox7.SelectedIndex > -1 Then Dbase.SQLField("IDAgente") = Agenti(ComboBox7.SelectedIndex).ID

        Dbase.SQLField("ProvvAgente") = TextBox26.Text

        Dbase.SQLField("maxFido") = TextBox25.Text

        If ComboBox1.SelectedIndex > -1 Then Dbase.SQLField("IDVettore") = _IDVettori(ComboBox1.SelectedIndex)
        ' Transport mapping: RadioButton4 gives 0, RadioButton6 gives 1, RadioButton5 gives 2;
        ' with none checked the field is not staged.
        If RadioButton4.Checked Then Dbase.SQLField("TrasportoaCura") = 0
        If RadioButton5.Checked Then Dbase.SQLField("TrasportoaCura") = 2
        If RadioButton6.Checked Then Dbase.SQLField("TrasportoaCura") = 1

        ' Only the first checked item counts, as in the branches below.
        If CheckedListBox1.CheckedIndices.Count > 0 Then
            Dbase.SQLField("IDTipoPagamento") = _IDTipoPagamento(CheckedListBox1.CheckedIndices(0))
        End If
        If CheckedListBox2.CheckedIndices.Count > 0 Then
            Dbase.SQLField("IDTempoPagamento") = _IDTempoPagamento(CheckedListBox2.CheckedIndices(0))
        End If

        Dbase.SQLField("Accompagnatoria") = CheckBox1.Checked

        ' Extra fields depend on the ID of the first ticked CheckedListBox2 item: 4 stores
        ' DataFattura and Finemese from RadioButton10 and RadioButton9 plus GiorniScadenza; 2
        ' stores NRate, the same two flags from RadioButton7 and RadioButton8, and the
        ' periodicity; any other ID adds nothing.
        If CheckedListBox2.CheckedIndices.Count > 0 Then
            If _IDTempoPagamento(CheckedListBox2.CheckedIndices(0)) = 4 Then
                'Riferimento Data Fattura
                If RadioButton10.Checked Then
                    Dbase.SQLField("DataFattura") = True
                Else
                    Dbase.SQLField("DataFattura") = False
                End If
                If RadioButton9.Checked Then
                    Dbase.SQLField("Finemese") = True
                Else
                    Dbase.SQLField("Finemese") = False
                End If
                Dbase.SQLField("GiorniScadenza") = TextBox17.Text
            End If

            If _IDTempoPagamento(CheckedListBox2.CheckedIndices(0)) = 2 Then
                Dbase.SQLField("NRate") = TextBox18.Text
                If RadioButton7.Checked Then
                    Dbase.SQLField("DataFattura") = True
                Else
                    Dbase.SQLField("DataFattura") = False
                End If
                If RadioButton8.Checked Then
                    Dbase.SQLField("Finemese") = True
                Else
                    Dbase.SQLField("Finemese") = False
                End If
                If CheckedListBox3.CheckedIndices.Count > 0 Then
                    Dbase.SQLField("IDPeriodicita") = _IDCadenza(CheckedListBox3.CheckedIndices(0))
                    ' GiornoFisso is True only when the chosen periodicity ID is 1.
                    If _IDCadenza(CheckedListBox3.CheckedIndices(0)) = 1 Then
                        Dbase.SQLField("GiornoFisso") = True
                    Else
                        Dbase.SQLField("GiornoFisso") = False
                    End If
                End If
            End If
        End If

        ' Each of TxtSc01 to TxtSc05 is looked up by name and must exist. Example: TxtSc03 showing
        ' "5" stages scart03 = "5", while "0" stages the number 0; other text such as "0,00" is
        ' stored as typed.
        For I As Int16 = 1 To 5
            If FlowLayoutPanel1.Controls("TxtSc0" & I).Text <> "0" Then
                Dbase.SQLField("scart0" & I) = FlowLayoutPanel1.Controls("TxtSc0" & I).Text
            Else
                Dbase.SQLField("scart0" & I) = 0
            End If
        Next
        ' Same rule for document discounts, but these field names have no zero: TxtScDoc02 goes to
        ' sconto2.
        For I As Int16 = 1 To 5
            If FlowLayoutPanel2.Controls("TxtScDoc0" & I).Text <> "0" Then
                Dbase.SQLField("sconto" & I) = FlowLayoutPanel2.Controls("TxtScDoc0" & I).Text
            Else
                Dbase.SQLField("sconto" & I) = 0
            End If
        Next
        If IDCorrente = 0 Then
            Dbase.SQLAddrecord(_Tabella & "_SchedaPagamenti")
        Else

            ' A failed update shows an error, but the expense and destination saves still run.
            If Dbase.SQLUpdateEsito(_Tabella & "_SchedaPagamenti", "IDPadre = " & IDIntestatarioSalvaAccessori) = False Then MsgBox("Errore nel salvataggio", MsgBoxStyle.OkOnly)
        End If
        Dim ID As Object
        ID = IDIntestatarioSalvaAccessori


        ' Grid row i matches _Spese.TipoSpesaItem(i), so rows must keep that order. Each ticked
        ' row adds an entry with the owner ID and the cell 4 amount, reusing oStr with every field
        ' overwritten. Example: rows 0 and 2 ticked, row 1 not, gives two added entries.
        For i As Int16 = 0 To DataGridView1.RowCount - 1 Step 1
            If CBool(DataGridView1.Rows(i).Cells(0).Value) Then
                oStr.IDSchedaPagamento = ID
                oStr.IDSpesa = _Spese.TipoSpesaItem(i).ID
                oStr.Importo = DataGridView1.Rows(i).Cells(4).Value
                _Spese.Add = oStr
            End If
        Next
        ' Second pass: each expense entry is matched to its grid row by expense-type ID, and if
        ' that row is unticked the entry is removed by its own ID; only the first matching row is
        ' checked. The settings are then saved.
        If Not _Spese Is Nothing Then
            If _Spese.Count > 0 Then
                Dim oStr2 As ClsDocumenti.ClsSpeseDocumento.StrSpesaDoc
                For i As Int16 = 0 To _Spese.Count - 1 Step 1
                    For j As Int16 = 0 To DataGridView1.Rows.Count - 1 Step 1
                        oStr2 = _Spese(i)
                        If oStr2.IDSpesa = _Spese.TipoSpesaItem(j).ID Then
                            If Not CBool(DataGridView1.Rows(j).Cells(0).Value) Then _Spese.Remove_ImpostazioniSpeseCliente(_Spese(i).ID)
                            Exit For
                        End If
                    Next
                Next
                _Spese.Save_ImpostazioniSpeseCliente()
            End If
        End If


        ' Destinations are saved again here, whatever their count.
        _ClsDestinazioni.save()
    End Sub
    Private Sub AddFornitore()
        If IDCorrente <> 0 Then UpdateFornitore() : Exit Sub

        Salvataggio(TipoSalva.Aggiungi)
        If salvato = True Then
            salvato = False
            MsgBox(Intestatario & " Aggiunto Correttamente!", MsgBoxStyle.Information)
        End If

    End Sub
    ''' <summary>
    ''' Index of the first selected ListView2 item, or 0 when none is selected; returned as an
    ''' Object holding an Int16, which callers use to index ListView2.Items.
    ''' </summary>
    Private Function CurrentIndex() As Object
        Dim Index As Int16
        If ListView2.SelectedIndices.Count > 0 Then
            Index = ListView2.SelectedIndices(0)
        Else
            Index = 0
        End If
        Return Index

    End Function

End Class
