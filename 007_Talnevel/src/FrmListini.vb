''' <summary>
''' Manages the sale price lists stored in table PrzVendita_Listini. On load, ListBox1 is filled
''' with their names in ID order. Button4 adds an upper-cased name after checking it against that
''' list, and Button1 deletes the selected name unless it is DETTAGLIO. After each add or delete,
''' the list is reloaded from the database and the shared Listini is replaced with a new
''' RoutForm.CLListini. The first toolbar button closes the form.
''' </summary>
Public Class FrmListini

    Private Sub ToolBar3_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar3.ButtonClick
        Dim i As Integer
        i = ToolBar3.Buttons.IndexOf(e.Button)
        Select Case i
            Case 0
                Me.Close()
        End Select
    End Sub

    Private Sub ListRepart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub carica_Listini()
        Dim dblist As SqlClient.SqlDataReader
        dblist = Dbase.EseguiQuery("select listino from PrzVendita_Listini order by ID")
        ListBox1.Items.Clear()
        If dblist.HasRows = False Then
            dblist.Close()
            Exit Sub
        End If
        Do While dblist.Read
            ' Names are right-trimmed when listed, and these trimmed strings are what the
            ' duplicate check in Button4 compares against.
            ListBox1.Items.Add(RTrim(dblist("listino")))
        Loop
        dblist.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Int16
        If TextBox2.Text = "" Then
            Exit Sub
        End If

        If ListBox1.Items.Count > 0 Then
            For i = 0 To ListBox1.Items.Count - 1
                ' The comparison is case-sensitive, so upper-casing the input is what makes a
                ' typed "base" match a listed "BASE".
                If TextBox2.Text.ToUpper = ListBox1.GetItemText(ListBox1.Items(i)) Then
                    MsgBox("Nome Listino già esistente.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Next
        End If
        Dbase.SQLField("Listino") = TextBox2.Text.ToUpper
        Dbase.SQLAddrecord("PrzVendita_Listini")
        TextBox2.Text = ""
        carica_Listini()
        Listini = New RoutForm.CLListini
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.Items.Count = 0 Then
            Exit Sub
        End If

        If ListBox1.Text = "DETTAGLIO" Then
            MsgBox("Impossibile eliminare il listino selezionato!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The row is deleted by name, with single quotes doubled, so the name O'NE is sent as
        ' 'O''NE'.
        Dbase.SQLDelRecord("PrzVendita_Listini", "listino = '" & Replace(ListBox1.Text, "'", "''") & "'")
        carica_Listini()
        Listini = New RoutForm.CLListini


    End Sub

    Private Sub FrmListini_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        carica_Listini()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Each typed character is upper-cased, but pasted text is not, which is why the text is
        ' upper-cased again when saving.
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub
End Class
