''' <summary>
''' Maintains the operator list. A list box mirrors the shared COperatori collection, selecting an
''' entry loads its name and password into the text boxes, and Button2 inserts a new record, updates
''' the selected one, or changes only a password. OperatoreCorrente holds the record being edited,
''' and Nothing means insert mode, with Button2's caption switched to match. After each database
''' write, COperatori is recreated and CaricaTutti refills the list, so list indexes stay aligned
''' with collection indexes. On load, _Operatore(26) and _Operatore(27) decide which controls stay
''' enabled.
''' </summary>
Public Class FrmOperatori
    ''' <summary>
    ''' Record being edited; Nothing puts Button2 in insert mode.
    ''' </summary>
    Private OperatoreCorrente As ClsOperatore = Nothing
    ''' <summary>
    ''' When True, Button2 writes only the Password column of OperatoreCorrente.
    ''' </summary>
    Private _modificasolopassword As Boolean = False
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The delete path runs only when _Operatore(26) is True; otherwise the click does nothing.
        If _Operatore(26) = False Then
        Else
            If ListBox1.SelectedIndex = -1 Then Exit Sub
            Dim res As Short = MsgBox("Attenzione, Sei sicuro di eliminare l'elemento selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation)
            If res = MsgBoxResult.No Then Exit Sub

            Dim x As Integer
            ' The list index can be used on COperatori because CaricaTutti adds names in
            ' collection order.
            x = COperatori(ListBox1.SelectedIndex).ID
            ' Records with ID below 3 are refused; for example, ID 2 shows the message and the
            ' table is left untouched.
            If x < 3 Then
                MsgBox("Impossibile Eliminare l'operatore selezionato!", MsgBoxStyle.Information)
            Else
                Dbase.SQLDelRecord("Operatori", "ID = " & COperatori(ListBox1.SelectedIndex).ID)
                ' Recreating the collection before CaricaTutti drops the deleted row from the
                ' list, and the form returns to insert mode.
                COperatori = New clsOperatori
                CaricaTutti()
                OperatoreCorrente = Nothing
                Button2.Text = "Conferma Inserimento"
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
            End If

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If TextBox2.Text <> TextBox3.Text Then
            MsgBox("Attenzione, le due password inserite non coincidono, " & vbCr & _
                   "le password devono essere identiche.", MsgBoxStyle.Exclamation)
            TextBox2.Text = ""
            TextBox3.Text = ""
            Exit Sub
        End If

        ' The password check ignores case and skips the record being edited. For example,
        ' re-saving ID 5 with "Abcd" passes even though ID 5 stores "abcd".
        For i As Short = 0 To COperatori.Count - 1
            If OperatoreCorrente IsNot Nothing AndAlso COperatori.Item(i).ID = OperatoreCorrente.ID Then Continue For
            If COperatori.Item(i).password.ToLower = TextBox2.Text.ToLower Then
                MsgBox("Attenzione, Password già esistente, " & vbCr & _
                       "Scegliere un'altra password.", MsgBoxStyle.Exclamation)
                TextBox2.Text = ""
                TextBox3.Text = ""
                Exit Sub
            End If
        Next

        ' Names are checked for duplicates the same way, ignoring case and skipping the edited
        ' record.
        For i As Short = 0 To COperatori.Count - 1
            If OperatoreCorrente IsNot Nothing AndAlso COperatori.Item(i).ID = OperatoreCorrente.ID Then Continue For
            If COperatori.Item(i).Nome.ToLower = TextBox1.Text.ToLower Then
                MsgBox("Attenzione, Utente già esistente, " & vbCr & _
                       "Scegliere un altro Utente.", MsgBoxStyle.Exclamation)
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                Exit Sub
            End If
        Next

        ' Any empty box ends the click silently, with no message.
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Then Exit Sub

        ' Name and password need at least 4 characters, so "abc" is rejected and "abcd" is
        ' accepted.
        If TextBox1.Text.Length < 4 Then
            MsgBox("Inserire un Nome maggiore di 3 caratteri", MsgBoxStyle.Information)
            Exit Sub
        End If
        If TextBox2.Text.Length < 4 Then
            MsgBox("Inserire una password maggiore di 3 caratteri", MsgBoxStyle.Information)
            Exit Sub
        End If


        ' In password-only mode, OperatoreCorrente was set on load to the logged-in operator, and
        ' only the Password field is set before the update.
        If _modificasolopassword = True Then
            Dbase.SQLField("Password", DBNet.typeField.Stringa) = TextBox2.Text
            Dbase.SQLUpdateRecord("Operatori", "ID = " & OperatoreCorrente.ID)
            OperatoreCorrente = Nothing
            COperatori = New clsOperatori
            CaricaTutti()
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            Exit Sub
        End If

        ' The fields are set on Dbase first, and then SQLAddrecord or SQLUpdateRecord is called
        ' with them.
        Dbase.SQLField("NomeOperatore") = TextBox1.Text
        Dbase.SQLField("Password", DBNet.typeField.Stringa) = TextBox2.Text
        Dbase.SQLField("abilita", DBNet.typeField.Boleano) = 1


        ' New records get IDGruppoOperatori 2; the update path does not set that field.
        If OperatoreCorrente Is Nothing Then
            'VA AGGIUNTO
            Dbase.SQLField("IDGruppoOperatori") = 2
            Dbase.SQLAddrecord("Operatori")
        Else
            'VA MODIFICATO
            Dbase.SQLUpdateRecord("Operatori", "ID = " & OperatoreCorrente.ID)
            OperatoreCorrente = Nothing
            Button2.Text = "Conferma Inserimento"
        End If
        COperatori = New clsOperatori
        CaricaTutti()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
    End Sub

    Private Sub FrmOperatori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Missing rights disable the related button and the list, which leaves the form read-only
        ' for that action.
        If _Operatore(26) = False Then
            Button1.Enabled = False
            ListBox1.Enabled = False
        End If

        If _Operatore(27) = False Then
            Button2.Enabled = False
            ListBox1.Enabled = False
        End If

        CaricaTutti()

        ' When GestioneOperatori is on and the operator's group is not 1, the form is locked to
        ' that operator's own name and only the password can change.
        If SetApp.Default.GestioneOperatori = True Then
            If _Operatore.IDGruppoOperatore <> 1 Then
                TextBox1.Text = _Operatore.Nome
                TextBox1.Enabled = False
                Label2.Text = "Cambia Password"
                Button2.Enabled = True
                _modificasolopassword = True
                OperatoreCorrente = _Operatore
                Button2.Text = "Conferma Inserimento"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the list from COperatori, one name per index.
    ''' </summary>
    Private Sub CaricaTutti()
        ListBox1.Items.Clear()
        For i As Short = 0 To COperatori.Count - 1
            ListBox1.Items.Add(COperatori(i).Nome)
        Next
    End Sub

    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        If _Operatore(26) = False Then
            'Sola Lettura.
            Exit Sub
        Else

            If ListBox1.SelectedIndex = -1 Then Exit Sub
            ' The selection switches the form to edit mode and shows Button4 so the edit can be
            ' cancelled.
            OperatoreCorrente = COperatori(ListBox1.SelectedIndex)

            TextBox1.Text = OperatoreCorrente.Nome
            TextBox2.Text = OperatoreCorrente.password
            TextBox3.Text = OperatoreCorrente.password
            Button2.Text = "Modifica Utente Selez."
            Button4.Visible = True
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        OperatoreCorrente = Nothing
        ' The sender is Button4 itself, so it hides itself after the form is reset to insert mode.
        sender.visible = False
        Button2.Text = "Conferma Inserimento"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
End Class
