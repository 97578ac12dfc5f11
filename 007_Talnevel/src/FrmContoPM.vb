''' <summary>
''' Maintains the prima nota's cash, bank and credit-card accounts and its bank and card records
''' through three input panels and two lists. Every read and write goes through the public primanota
''' object, which must be assigned before the form loads. ListView1 shows accounts and ListView2
''' shows banks, each refilled from primanota in item order, so a list index is also the item's
''' position. The shared _modifica flag switches each save routine between adding a row and editing
''' the selected one. Adding a bank or a card also creates a matching account that carries the
''' entered initial balance, and NuovaScheda_Click resets every panel after a save.
''' </summary>
Public Class FrmContoPM
    ''' <summary>
    ''' The caller must assign this before the form is shown, since Load fills both lists from it.
    ''' </summary>
    Public primanota As ClsPrimaNota
    ''' <summary>
    ''' The Modifica buttons set this flag. addConto, BancheAdd and carta_Add read it to reuse the
    ''' selected row's ID, and each clears it after a save.
    ''' </summary>
    Private _modifica As Boolean = False

    Private Sub FrmContoPM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.caricaConti()
        Me.CaricaListaBanche()

    End Sub

    ''' <summary>
    ''' Rebuilds ListView2 with the ID, bank name, account, credit line and an "x" for the main
    ''' bank. The Int16 counter selects Banche_Item's position overload, so row i is bank i; with no
    ''' banks the list stays empty.
    ''' </summary>
    Private Sub CaricaListaBanche()
        Dim curBanca As ClsPrimaNota.StrBanche
        Dim itv As ListViewItem
        Dim listid(4) As String
        Me.ListView2.Items.Clear()


        For i As Int16 = 0 To Me.primanota.Banche_Count - 1
            curBanca = Me.primanota.Banche_Item(i)
            listid(0) = CStr(curBanca.ID)
            listid(1) = CStr(curBanca.Banca.ToString.Trim)
            listid(2) = CStr(curBanca.conto.ToString.Trim)
            listid(3) = CStr(curBanca.Fido)

            If curBanca.Principale = True Then listid(4) = "x" Else listid(4) = ""
            itv = New ListViewItem(listid)
            Me.ListView2.Items.Add(itv)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 with the ID, the description and "Si" for the main account, in Conti_Item
    ''' order. A selected index there is therefore also the account's position, which carta_Add and
    ''' EliminaConto rely on.
    ''' </summary>
    Private Sub caricaConti()
        Dim itv As ListViewItem
        Dim listid(2) As String

        Me.ListView1.Items.Clear()

        Dim curConto As ClsPrimaNota.StrConti


        For i As Int16 = 0 To Me.primanota.Conti_Count - 1
            curConto = Me.primanota.Conti_Item(i)
            listid(0) = curConto.ID
            listid(1) = CType(curConto.Descrizione, String)

            If curConto.principale = True Then listid(2) = "Si" Else listid(2) = ""

            itv = New ListViewItem(listid)
            Me.ListView1.Items.Add(itv)


        Next

    End Sub

    ''' <summary>
    ''' Builds an account from the first panel and passes it to Conti_Add. In edit mode it first
    ''' takes the ID from the selected row and stops if none is selected. An empty description also
    ''' saves nothing.
    ''' </summary>
    Private Sub addConto()
        Dim newConto As ClsPrimaNota.StrConti
        Dim posiz As Int16

        If _modifica Then
            If Me.ListView1.SelectedIndices.Count = 0 Then Exit Sub
            posiz = ListView1.SelectedIndices(0)
            newConto.ID = ListView1.Items(posiz).SubItems(0).Text

        End If


        If TextBox1.Text = "" Then Exit Sub

        newConto.Descrizione = TextBox1.Text
        newConto.principale = CheckBox1.Checked
        newConto.SaldoIniziale = TextBox2.Text

        Dim curBanca As ClsPrimaNota.StrBanche
        Dim curCarta As ClsPrimaNota.StrCarte

        ' A cash account belongs to no bank or card, so both links are zeroed.
        If Me.RadioButton1.Checked = True Then
            newConto.Tipo = ClsPrimaNota.EnuTipo.Cassa
            newConto.IDbanca = 0
            newConto.IDCarta = 0

        End If

        If Me.RadioButton2.Checked = True Then
            newConto.Tipo = ClsPrimaNota.EnuTipo.Banca
            ' The combo is filled in Banche_Item order, so its index is also the bank's position, which
            ' the Short overload reads (an Integer is taken as an ID). The same holds for cards below.
            curBanca = primanota.Banche_Item(CShort(ComboBox1.SelectedIndex))
            newConto.IDbanca = curBanca.ID
            newConto.IDCarta = 0
        End If

        ' ComboBox1 holds cards only while RadioButton3 is checked, because that button's handler
        ' refills it from carte_Item.
        If Me.RadioButton3.Checked = True Then
            newConto.Tipo = ClsPrimaNota.EnuTipo.CartaDiCredito
            curCarta = primanota.carte_Item(CShort(ComboBox1.SelectedIndex))
            newConto.IDCarta = curCarta.ID
            newConto.IDbanca = 0
        End If

        Me.primanota.Conti_Add = newConto

        ' The list is refilled so the new or edited account shows. The flag is then cleared, and
        ' NuovaScheda_Click resets the panels and disables the edit buttons.
        caricaConti()
        _modifica = False
        NuovaScheda_Click(Me.Button3, Nothing)

    End Sub

    ''' <summary>
    ''' Fills ComboBox1 with bank names in Banche_Item order; addConto relies on that order to map
    ''' the selected index back to a bank.
    ''' </summary>
    Private Sub caricaBancheCombo()
        Me.ComboBox1.Items.Clear()
        Dim curBanca As ClsPrimaNota.StrBanche
        For i As Int16 = 0 To Me.primanota.Banche_Count - 1
            curBanca = Me.primanota.Banche_Item(i)
            Me.ComboBox1.Items.Add(curBanca.Banca)
        Next
    End Sub

    ''' <summary>
    ''' Fills ComboBox1 with card descriptions in carte_Item order, which addConto uses to map the
    ''' index back to a card.
    ''' </summary>
    Private Sub caricaCarteCombo()
        Me.ComboBox1.Items.Clear()
        Dim currCarta As ClsPrimaNota.StrCarte
        For i As Int16 = 0 To Me.primanota.carte_Count - 1
            currCarta = Me.primanota.carte_Item(i)
            Me.ComboBox1.Items.Add(currCarta.Descrizione)
        Next
    End Sub

    ''' <summary>
    ''' Deletes the selected account by the ID text in its first column, then refreshes the list.
    ''' Unlike EliminaConto, it does not count cash accounts first.
    ''' </summary>
    Private Sub elimina_Conto()
        Dim posiz As Int16

        If Me.ListView1.SelectedIndices.Count = 0 Then Exit Sub

        posiz = ListView1.SelectedIndices(0)
        Me.primanota.Conti_Delete(ListView1.Items(posiz).SubItems(0).Text)
        caricaConti()
    End Sub

    Private Sub SalvaConto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        addConto()
    End Sub

    ''' <summary>
    ''' Only raises the flag; the edit takes effect the next time addConto runs.
    ''' </summary>
    Private Sub ModificaConto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        _modifica = True

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' CheckedChanged also fires when a button is unchecked, so only the newly checked one
        ' reloads the combo. Preselecting the first bank gives addConto a valid index whenever at
        ' least one bank exists.
        If sender.checked = True Then

            caricaBancheCombo()
            Me.ComboBox1.Enabled = True
            If Me.ComboBox1.Items.Count > 0 Then Me.ComboBox1.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the bank handler, but loads cards.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If sender.checked = True Then

            caricaCarteCombo()
            Me.ComboBox1.Enabled = True
            If Me.ComboBox1.Items.Count > 0 Then Me.ComboBox1.SelectedIndex = 0


        End If
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, clearing the combo selection and disabling it for a
    ''' cash account.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Me.ComboBox1.SelectedIndex = -1
        Me.ComboBox1.Enabled = False


    End Sub

    ''' <summary>
    ''' Fills ComboBox1 with bank names, exactly as caricaBancheCombo does.
    ''' </summary>
    Private Sub caricaBanche()
        Me.ComboBox1.Items.Clear()
        Dim curBanca As ClsPrimaNota.StrBanche
        For i As Int16 = 0 To Me.primanota.Banche_Count - 1
            curBanca = Me.primanota.Banche_Item(i)
            Me.ComboBox1.Items.Add(curBanca.Banca)


        Next
    End Sub

    ''' <summary>
    ''' Saves the bank panel through Banche_Add. In edit mode the ID comes from the selected
    ''' ListView2 row, whose index is the bank's position; with nothing selected, nothing is saved.
    ''' </summary>
    Private Sub BancheAdd()
        Dim NewBanca As New ClsPrimaNota.StrBanche
        Dim SaldoIniziale As Double = 0.0
        Dim posiz As Int16 = 0
        If _modifica Then
            If Me.ListView2.Items.Count = 0 Then Exit Sub
            If Me.ListView2.SelectedIndices.Count = 0 Then Exit Sub
            posiz = ListView2.SelectedIndices(0)
            NewBanca.ID = primanota.Banche_Item(posiz).ID

        End If

        Dim curConto As ClsPrimaNota.StrConti
        NewBanca.Banca = TextBox4.Text
        ' Implicit conversion of the text to Double; a non-numeric entry throws an
        ' InvalidCastException. The value only reaches a new bank's account, since an edited bank
        ' gets no account below.
        SaldoIniziale = TextBox3.Text
        NewBanca.Fido = CStr(TextBox20.Text)
        ' The IBAN is the six boxes joined in order, with the widths ListView2_Click uses to split
        ' it. The last box alone also becomes the account number shown in ListView2.
        NewBanca.IBAN = Me.TxtIB01.Text & Me.TxtIB02.Text & Me.TxtIB03.Text & Me.TxtIB04.Text & Me.TxtIB05.Text & Me.TxtIB06.Text
        NewBanca.conto = Me.TxtIB06.Text
        NewBanca.Principale = Me.CheckBox2.Checked


        Me.primanota.Banche_Add = NewBanca

        ' Only a new bank gets an account: of type Banca, not main, named after the bank and
        ' linked by its ID.
        If _modifica = False Then
            ' Banche_Add sets the ID on its own copy: the new bank is the table's last row.
            curConto.IDbanca = Dbase.LastID("PrimaNota_Banche")
            curConto.principale = False
            curConto.Descrizione = NewBanca.Banca
            curConto.SaldoIniziale = SaldoIniziale
            curConto.Tipo = ClsPrimaNota.EnuTipo.Banca
            curConto.IDCarta = 0
            Me.primanota.Conti_Add = curConto
        End If

        ' Both lists are refreshed, because a new bank adds a row to each.
        caricaConti()
        CaricaListaBanche()

        NuovaScheda_Click(Button3, Nothing)
        _modifica = False


    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.BancheAdd()
    End Sub

    ''' <summary>
    ''' Runs BancheAdd in edit mode, then restores the add state: Button1 off, Button6 on and the
    ''' bank fields cleared.
    ''' </summary>
    Private Sub ModificaBanche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        _modifica = True
        Me.BancheAdd()
        ' With no bank selected BancheAdd saves nothing and leaves the flag set.
        _modifica = False
        'messa qui perchè il clear button sortisce effetto cambiando indice listview (include BancheAdd)
        Me.Button1.Enabled = False
        Me.Button6.Enabled = True
        Me.TextBox4.Text = ""
        Me.TextBox3.Text = "0,00"
        Me.TextBox20.Text = "0,00"
        Me.CheckBox2.Checked = False
    End Sub


    ''' <summary>
    ''' Saves the card panel through carte_Add and, for a new card, also creates its account.
    ''' </summary>
    Private Sub carta_Add()
        Dim newCarta As New ClsPrimaNota.StrCarte
        Dim saldoiniziale As Double = 0.0
        ' In edit mode the card is that of the account selected in the list, whose selection enables
        ' Modifica. With no card account selected nothing is saved.
        If _modifica Then
            If Me.ListView1.SelectedIndices.Count = 0 Then Exit Sub
            newCarta.ID = primanota.Conti_Item(ListView1.SelectedIndices(0)).IDCarta
            If newCarta.ID = 0 Then Exit Sub
        End If

        newCarta.Descrizione = TextBox18.Text
        ' Converted from text like the bank balance; it is used only for the account of a new
        ' card.
        saldoiniziale = TextBox17.Text
        newCarta.Fido = CStr(TextBox19.Text)

        newCarta.Principale = Me.CheckBox3.Checked


        Me.primanota.carte_Add = newCarta
        ' The new card's ID is read back from the table's last row after the add, so the account below
        ' links to it.
        newCarta.ID = Dbase.LastID("PrimaNota_carte")
        Dim newConto As New ClsPrimaNota.StrConti

        newConto.IDCarta = newCarta.ID
        newConto.principale = False
        newConto.Descrizione = newCarta.Descrizione
        newConto.SaldoIniziale = saldoiniziale
        newConto.Tipo = ClsPrimaNota.EnuTipo.CartaDiCredito
        newConto.IDbanca = 0
        ' Only a new card gets its own account, as with banks. Editing a card leaves that account alone.
        If _modifica = False Then Me.primanota.Conti_Add = newConto

        caricaConti()
        _modifica = False
        NuovaScheda_Click(Button3, Nothing)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.carta_Add()


    End Sub

    ''' <summary>
    ''' Edits the card linked to the selected account.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me._modifica = True
        Me.carta_Add()
        ' With no card account selected carta_Add saves nothing and leaves the flag set.
        Me._modifica = False

    End Sub

    ''' <summary>
    ''' Resets all three panels to empty text and "0,00" balances, selects the cash option and
    ''' clears the combo. It then switches the buttons back to add mode. The save routines call it
    ''' directly, passing Button3 as the sender.
    ''' </summary>
    Private Sub NuovaScheda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = "0,00"
        Me.RadioButton1.Checked = True
        Me.RadioButton2.Checked = False
        Me.RadioButton3.Checked = False
        Me.ComboBox1.SelectedIndex = -1
        Me.CheckBox1.Checked = False

        Me.TextBox4.Text = ""
        Me.TextBox3.Text = "0,00"
        ' Re-enabled because ListView2_Click disables the balance box while a bank is being
        ' edited.
        Me.TextBox3.Enabled = True
        Me.TextBox20.Text = "0,00"

        ' Clears every TextBox inside GroupBox4, the same set ListView2_Click empties for a bad
        ' IBAN.
        For Each ctrl As Control In Me.GroupBox4.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = ""
            End If
        Next

        Me.CheckBox2.Checked = False

        Me.TextBox18.Text = ""
        Me.TextBox17.Text = "0,00"
        Me.TextBox19.Text = "0,00"

        Me.CheckBox3.Checked = False

        Me.AbilitaButtonModifica(False)


    End Sub

    ''' <summary>
    ''' Deletes the selected account unless it is the only cash account.
    ''' </summary>
    Private Sub EliminaConto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim posiz As Int16 = 0
        If Me.ListView1.SelectedIndices.Count = 0 Then Exit Sub

        posiz = ListView1.SelectedIndices(0)
        ' The ID text is converted implicitly to Integer.
        Dim idconto As Integer = ListView1.Items(posiz).SubItems(0).Text

        Dim ctr As Int16 = 0
        For i As Int16 = 0 To Me.primanota.Conti_Count - 1
            If Me.primanota.Conti_Item(i).Tipo = ClsPrimaNota.EnuTipo.Cassa Then ctr += 1
        Next

        ' Example: if the selected account is the only Cassa one among three, ctr is 1 and the
        ' message blocks the delete; with two cash accounts ctr is 2 and the delete goes ahead.
        ' The position lookup works because ListView1 is filled in Conti_Item order, and the ID
        ' test confirms the row matches.
        If ctr = 1 And Me.primanota.Conti_Item(posiz).Tipo = ClsPrimaNota.EnuTipo.Cassa And Me.primanota.Conti_Item(posiz).ID = idconto Then
            MsgBox("Attenzione, occorre che ci sia almeno un CONTO CASSA, impossibile eliminare il conto selezionato!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Me.primanota.Conti_Delete(idconto)
        caricaConti()

    End Sub

    ''' <summary>
    ''' The balance and credit-line boxes turn "." into "," so amounts use the comma decimal form of
    ''' the "0,00" defaults, which the text-to-Double conversions read.
    ''' </summary>
    Private Sub TextCtrl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox17.KeyPress, TextBox17.KeyPress, TextBox19.KeyPress, TextBox3.KeyPress, TextBox20.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        e.KeyChar = e.KeyChar.ToString.ToUpper

    End Sub

    ''' <summary>
    ''' Letters typed into the IBAN boxes are upper-cased as entered.
    ''' </summary>
    Private Sub TxtIB01_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtIB06.KeyPress, TxtIB04.KeyPress, TxtIB03.KeyPress, TxtIB02.KeyPress, TxtIB01.KeyPress, TxtIB05.KeyPress
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

    ''' <summary>
    ''' Moves focus to the next IBAN box once the current one reaches its width: 2, 2, 1, 5 and 5
    ''' characters. TxtIB06 is the last box and has no case. Because the test is &gt;=, pasting
    ''' longer text also moves on.
    ''' </summary>
    Private Sub TxtIB01_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIB01.TextChanged, TxtIB02.TextChanged, TxtIB03.TextChanged, TxtIB04.TextChanged, TxtIB05.TextChanged, TxtIB06.TextChanged
        Select Case sender.name
            Case "TxtIB01"
                If Len(sender.text) >= 2 Then TxtIB02.Focus()
            Case "TxtIB02"
                If Len(sender.text) >= 2 Then TxtIB03.Focus()
            Case "TxtIB03"
                If Len(sender.text) >= 1 Then TxtIB04.Focus()
            Case "TxtIB04"
                If Len(sender.text) >= 5 Then TxtIB05.Focus()
            Case "TxtIB05"
                If Len(sender.text) >= 5 Then TxtIB06.Focus()

        End Select
    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any selection change switches the buttons to edit mode.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

        AbilitaButtonModifica(True)


    End Sub

    ''' <summary>
    ''' Toggles between add mode (valore False: Button2, Button6 and Button8 on) and edit mode
    ''' (True: Button4, Button1 and Button7 on). Each add/edit pair serves one of the account, bank
    ''' and card panels.
    ''' </summary>
    Private Sub AbilitaButtonModifica(ByVal valore As Boolean)

        Dim incontrario As Boolean = False

        If valore Then
            incontrario = False
        Else
            incontrario = True
        End If

        Me.Button2.Enabled = incontrario
        Me.Button4.Enabled = valore
        Me.Button6.Enabled = incontrario
        Me.Button1.Enabled = valore
        Me.Button8.Enabled = incontrario
        Me.Button7.Enabled = valore

    End Sub

    ''' <summary>
    ''' Loads the clicked bank into the bank panel for editing and enables only that panel's
    ''' Modifica button.
    ''' </summary>
    Private Sub ListView2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Click
        If Me.ListView2.Items.Count = 0 Then Exit Sub
        If Me.ListView2.SelectedIndices.Count = 0 Then Exit Sub


        Dim posiz As Int16 = 0
        posiz = ListView2.SelectedIndices(0)
        Me.Button6.Enabled = False
        Me.Button1.Enabled = True

        Me.TextBox4.Text = ListView2.Items(posiz).SubItems(1).Text
        ' The balance box shows "0,00" and is disabled, because BancheAdd ignores the balance when
        ' editing.
        Me.TextBox3.Text = "0,00"
        Me.TextBox3.Enabled = False
        ' posiz is also the bank's position in Banche_Item, since ListView2 is filled in that
        ' order.
        Me.TextBox20.Text = Me.primanota.Banche_Item(posiz).Fido
        Me.CheckBox2.Checked = Me.primanota.Banche_Item(posiz).Principale

        ' A 26-character IBAN is split back into the six boxes by the same widths used to join it
        ' in BancheAdd: 2+2+1+5+5+11 = 26, starting at 0, 2, 4, 5, 10 and 15. Any other length
        ' empties the boxes.
        If Me.primanota.Banche_Item(posiz).IBAN.Trim.Length = 26 Then
            Me.TxtIB01.Text = Me.primanota.Banche_Item(posiz).IBAN.Substring(0, 2)
            Me.TxtIB02.Text = Me.primanota.Banche_Item(posiz).IBAN.Substring(2, 2)
            Me.TxtIB03.Text = Me.primanota.Banche_Item(posiz).IBAN.Substring(4, 1)
            Me.TxtIB04.Text = Me.primanota.Banche_Item(posiz).IBAN.Substring(5, 5)
            Me.TxtIB05.Text = Me.primanota.Banche_Item(posiz).IBAN.Substring(10, 5)
            Me.TxtIB06.Text = Me.primanota.Banche_Item(posiz).IBAN.Substring(15, 11)
        Else
            For Each ctrl As Control In Me.GroupBox4.Controls
                If TypeOf ctrl Is TextBox Then ctrl.Text = ""
            Next
            MsgBox("IBAN errato", MsgBoxStyle.Exclamation)
        End If

    End Sub

End Class
