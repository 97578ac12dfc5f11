''' <summary>
''' Manages the supplements and exclusions of one category in table Ristora_Supplementi. The caller
''' sets IDCatego, and then Load and every tab change rebuild both lists from the database. Rows
''' flagged Supplemento fill ListView10 with ID, description and price, and rows flagged Esclusione
''' fill ListView11 with ID and description, so a row with both flags appears in both lists. Adding,
''' deleting and reordering write to the database at once; add and delete then reload the lists,
''' while reordering swaps rows on screen and rewrites the position column of the active tab. The
''' first subitem of each row holds the record ID that every write relies on.
''' </summary>
Public Class FrmSupplementi


    Dim _IDCatego As Integer
    ''' <summary>
    ''' The category whose rows are shown and to which new rows are attached. Set it before the form
    ''' loads, because Load queries with it and it is 0 otherwise.
    ''' </summary>
    Public Property IDCatego() As Integer
        Set(ByVal value As Integer)
            _IDCatego = value
        End Set
        Get
            Return _IDCatego
        End Get
    End Property

    Private Sub FrmSupplementi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CaricaSupplementi()

    End Sub
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        CaricaSupplementi()
    End Sub
    Private Sub CaricaSupplementi()
        ' Empties rows from an earlier load before the table is refilled under the same name.
        If Not Dbase.myDataSet.Tables("DtSupplementi") Is Nothing Then
            Dbase.myDataSet.Tables("DtSupplementi").Clear()
        End If

        Dim Ordine As String

        ' Both lists share one query, so the list on the other tab is sorted by the wrong column
        ' until a tab change reloads it. Description breaks ties between equal positions.
        If TabControl1.SelectedIndex = 0 Then
            Ordine = "PosSupp"
        Else
            Ordine = "PosEscl"
        End If

        Dim dtSup As DataTable = Dbase.DatasetOpen("Select * from Ristora_Supplementi where IDCatego = " & _IDCatego & " order by " & Ordine & ", Descrizione", "DtSupplementi")

        ListView10.Items.Clear()
        ListView11.Items.Clear()

        ' Both lists were cleared just above, so an empty category leaves them empty.
        If dtSup.Rows.Count = 0 Then
            Exit Sub
        End If

        ' The buffers are reused for every row, since each ListViewItem takes its subitem texts
        ' when it is built.
        Dim vItem(2) As String
        Dim Esc(2) As String

        For Each Row As DataRow In dtSup.Rows
            ' The two checks are independent, so a row flagged both ways is added to both lists.
            If Row("Supplemento") = True Then
                vItem(0) = Row("ID")
                vItem(1) = Row("Descrizione").ToString.Trim
                vItem(2) = Row("PrzSupp")
                Dim LstItem As New ListViewItem(vItem)
                ListView10.Items.Add(LstItem)

            End If

            If Row("Esclusione") = True Then
                Esc(0) = Row("ID")
                Esc(1) = Row("Descrizione").ToString.Trim

                Dim LstItem As New ListViewItem(Esc)
                ListView11.Items.Add(LstItem)
            End If
        Next



    End Sub


    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        ' Without a description, nothing is inserted.
        If TextBox1.Text = "" Then
            Exit Sub
        End If

        Dbase.SQLField("Descrizione") = TextBox1.Text
        Dbase.SQLField("PrzSupp") = TextBox2.Text
        Dbase.SQLField("IDCatego") = _IDCatego

        ' A checked box makes the row both a supplement and an exclusion and keeps the typed
        ' price.
        If CheckBox1.Checked = True Then
            Dbase.SQLField("Supplemento") = 1
            Dbase.SQLField("Esclusione") = 1
        Else

            Select Case TabControl1.SelectedIndex
                Case 0
                    Dbase.SQLField("Supplemento") = 1
                    Dbase.SQLField("Esclusione") = 0
                Case 1
                    Dbase.SQLField("Supplemento") = 0
                    Dbase.SQLField("Esclusione") = 1
                    ' Exclusions carry no price, so any typed amount is replaced by zero.
                    Dbase.SQLField("PrzSupp") = "0"
            End Select
        End If

        ' last in each list, whose positions SpostaVoce numbers from 0
        Dbase.SQLField("PosSupp") = ListView10.Items.Count
        Dbase.SQLField("PosEscl") = ListView11.Items.Count
        Dbase.SQLAddrecord("Ristora_Supplementi")

        TextBox1.Text = ""
        TextBox2.Text = "0,00"
        ' A click on a list item disables the checkbox, and a completed add makes it available
        ' again.
        CheckBox1.Enabled = True

        CaricaSupplementi()

    End Sub

    Private Sub TextBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Click

        sender.selectall()
        sender.focus()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress

        ' A typed dot becomes a comma, so the price is entered with a decimal comma.
        If e.KeyChar = "." Then e.KeyChar = ","

    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus


        ' IsNumeric and CDbl follow the current culture. With a comma decimal separator, "3,5"
        ' becomes "3,50", and text that is not a number becomes "0,00".
        If IsNumeric(sender.text) = False Then sender.text = "0,00"
        sender.text = Format(CDbl(sender.text), "###0.00")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Close()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call SpostaVoce(tipoSposta.Su)
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call SpostaVoce(tipoSposta.Giu)
    End Sub
    ''' <summary>
    ''' Moves the selected row of the active list one place up or down, then saves the new order for
    ''' that list only.
    ''' </summary>
    Private Sub SpostaVoce(ByVal Sposta As tipoSposta)

        Dim Ordine As String
        Dim Lst As ListView

        If TabControl1.SelectedIndex = 0 Then
            Lst = ListView10
        Else
            Lst = ListView11
        End If

        If Lst.Items.Count = 0 Then Exit Sub
        If Lst.SelectedIndices.Count = 0 Then
            MsgBox("Selezionare una voce dalla lista prima di continuare", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim Idx As Integer = Lst.SelectedIndices(0)


        '---------------------------------------------------------------------
        Dim j As Int16
        ' Only the selected index does any work; the loop ends after the single swap.
        For j = 0 To Lst.Items.Count - 1
            If j = Idx Then
                If Sposta = tipoSposta.Su Then
                    ' The top row cannot move up. Leaving here also skips the database update, so
                    ' nothing is written.
                    If Idx = 0 Then
                        Exit Sub
                    End If
                    Dim Str2ItemSu(2) As String
                    Dim Str2ItemGiu(2) As String

                    ' The texts of the two rows are exchanged, not the items themselves, so all
                    ' three subitems, including the ID, move together.
                    Str2ItemSu(0) = Lst.Items(j).SubItems(0).Text
                    Str2ItemSu(1) = Lst.Items(j).SubItems(1).Text
                    Str2ItemSu(2) = Lst.Items(j).SubItems(2).Text

                    Str2ItemGiu(0) = Lst.Items(j - 1).SubItems(0).Text
                    Str2ItemGiu(1) = Lst.Items(j - 1).SubItems(1).Text
                    Str2ItemGiu(2) = Lst.Items(j - 1).SubItems(2).Text

                    Lst.Items(j).SubItems(0).Text = Str2ItemGiu(0)
                    Lst.Items(j).SubItems(1).Text = Str2ItemGiu(1)
                    Lst.Items(j).SubItems(2).Text = Str2ItemGiu(2)

                    Lst.Items(j - 1).SubItems(0).Text = Str2ItemSu(0)
                    Lst.Items(j - 1).SubItems(1).Text = Str2ItemSu(1)
                    Lst.Items(j - 1).SubItems(2).Text = Str2ItemSu(2)

                    ' The selection follows the moved row, so repeated clicks keep moving the same
                    ' entry.
                    Lst.Items(j).Selected = False
                    Lst.Items(j - 1).Selected = True

                Else

                    ' The bottom row cannot move down, and leaving here writes nothing.
                    If Idx = Lst.Items.Count - 1 Then
                        Exit Sub
                    End If
                    Dim Str2ItemSu(2) As String
                    Dim Str2ItemGiu(2) As String
                    Str2ItemSu(0) = Lst.Items(j).SubItems(0).Text
                    Str2ItemSu(1) = Lst.Items(j).SubItems(1).Text
                    Str2ItemSu(2) = Lst.Items(j).SubItems(2).Text

                    Str2ItemGiu(0) = Lst.Items(j + 1).SubItems(0).Text
                    Str2ItemGiu(1) = Lst.Items(j + 1).SubItems(1).Text
                    Str2ItemGiu(2) = Lst.Items(j + 1).SubItems(2).Text


                    Lst.Items(j).SubItems(0).Text = Str2ItemGiu(0)
                    Lst.Items(j).SubItems(1).Text = Str2ItemGiu(1)
                    Lst.Items(j).SubItems(2).Text = Str2ItemGiu(2)

                    Lst.Items(j + 1).SubItems(0).Text = Str2ItemSu(0)
                    Lst.Items(j + 1).SubItems(1).Text = Str2ItemSu(1)
                    Lst.Items(j + 1).SubItems(2).Text = Str2ItemSu(2)

                    Lst.Items(j).Selected = False
                    Lst.Items(j + 1).Selected = True

                End If

                Exit For
            End If
        Next
        '----------------------------------------------------------------------

        If TabControl1.SelectedIndex = 0 Then
            Ordine = "PosSupp"
        Else
            Ordine = "PosEscl"
        End If

        Dim i As Integer
        ' Every row in the list gets its current index. For example, IDs [7,3,9] with 9 moved up
        ' become [7,9,3], which writes 7=0, 9=1 and 3=2.
        For i = 0 To Lst.Items.Count - 1

            Dbase.EseguiComando("update Ristora_supplementi set " & Ordine & " = " & i & " where ID = " & Lst.Items(i).SubItems(0).Text)

        Next


    End Sub
    Public Enum tipoSposta
        Su
        Giu
    End Enum

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim Lst As ListView
        If TabControl1.SelectedIndex = 0 Then
            Lst = ListView10
        Else
            Lst = ListView11
        End If

        If Lst.Items.Count = 0 Then Exit Sub

        If Lst.SelectedIndices.Count = 0 Then
            MsgBox("Selezionare una voce!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim SelIndex As Int16 = Lst.SelectedIndices(0)
        ' The record ID is read from the first subitem of the selected row.
        Dim Cod2Delete As Integer = Lst.Items.Item(SelIndex).SubItems(0).Text

        ' The row is deleted by ID, so a row flagged both ways also leaves the other list on
        ' reload. The remaining positions are not renumbered.
        Dbase.EseguiComando("delete from Ristora_supplementi where ID = " & Cod2Delete)

        Call CaricaSupplementi()

    End Sub

    ''' <summary>
    ''' One handler serves both lists. It copies the clicked row into the input boxes.
    ''' </summary>
    Private Sub ListView10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView10.Click, ListView11.Click

        If sender.Items.Count = 0 Then Exit Sub

        If sender.SelectedIndices.Count = 0 Then
            MsgBox("Selezionare una voce!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim SelIndex As Int16 = sender.SelectedIndices(0)

        TextBox1.Text = sender.items(selindex).subitems(1).text
        ' Only supplement rows have a price column, so the price box is filled only on the first
        ' tab.
        If TabControl1.SelectedIndex = 0 Then TextBox2.Text = sender.items(selindex).subitems(2).text

        CheckBox1.Checked = False
        ' The both-flags option stays unavailable until the next add enables it again.
        CheckBox1.Enabled = False

    End Sub


End Class
