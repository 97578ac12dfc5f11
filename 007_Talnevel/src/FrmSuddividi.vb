' Shows a grid where one prima nota entry is split into rows of category, subcategory,
' description, amount and VAT, and writes the rows back into the public suddivisioni array. Before
' the form is shown, the caller sets primanota and Tab, and may also set suddivisioni. On load,
' the category list is filtered by Tab and any existing splits are copied into the grid. Choosing
' a category refills that row's subcategory list from primanota, and leaving an amount or VAT cell
' reformats it and updates the total in Label1. Confirming rebuilds suddivisioni from the grid and
' resolves the IDs by description, while deleting a row also removes the matching split through
' primanota.
Option Explicit On
Public Class FrmSuddividi

    Public primanota As ClsPrimaNota
    Public Tab As ClsPrimaNota.EnuTab
    ''' <summary>
    ''' Input and output of the form: split i fills grid row i on load, and the array is replaced on
    ''' confirm (trimmed to the saved rows) and on delete.
    ''' </summary>
    Public suddivisioni() As ClsPrimaNota.StrSuddivisione

    ''' <summary>
    ''' Pair of IDs returned by ReturnIDSottoCatego, where IDSottoCatego stays 0 when no subcategory
    ''' matches.
    ''' </summary>
    Private Structure StrCategoandSotto
        Dim IDCatego As Integer
        Dim IDSottoCatego As Integer
    End Structure

    Private Sub FrmSuddividi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs first so DsetPrimaNota.Categorie is filled before rows are loaded and before any
        ' category selection reads it.
        Call NuovaRiga()
        If suddivisioni IsNot Nothing Then
            If suddivisioni.Length > 0 Then
                Call Carica_Suddivisioni()
            End If
        End If
    End Sub

    Private Sub Carica_Suddivisioni()
        ' Rows.Add places each row before the grid's new-row placeholder, so split i lands in row
        ' i as long as the grid starts empty.
        For i As Int16 = 0 To suddivisioni.Length - 1
            Dim t As Integer = i

            DataGridView1.Rows.Add()
            Try
                DataGridView1.Rows(i).Cells(0).Value = suddivisioni(t).Categoria
                ' The cell's Items get only this category's subcategories (filled in place: Mono's
                ' Cells(1) = ... inserts a cell). Items must exist before the value is set at the
                ' next line, or the value cannot be displayed.
                CType(DataGridView1.Rows(i).Cells(1), DataGridViewComboBoxCell).Items.AddRange(ReturnSottoCategorie(suddivisioni(t).IDCatego).Items.Cast(Of Object).ToArray)
                DataGridView1.Rows(i).Cells(1).Value = suddivisioni(t).SottoCategoria
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            DataGridView1.Rows(i).Cells(2).Value = suddivisioni(t).Descrizione
            DataGridView1.Rows(i).Cells(3).Value = suddivisioni(t).Importo
            DataGridView1.Rows(i).Cells(4).Value = suddivisioni(t).Iva
        Next

    End Sub

    Private Sub NuovaRiga()
        Dim Entrata As Boolean = False
        ' Any Tab value other than Entrata leaves Entrata False, so the expense categories are
        ' listed.
        Select Case Tab
            Case ClsPrimaNota.EnuTab.Entrata
                Entrata = True
            Case ClsPrimaNota.EnuTab.Uscita
                Entrata = False
        End Select

        Call CaricaCategorie(Entrata)

    End Sub

    Private Sub CaricaCategorie(ByVal Entrata As Boolean)
        Dim riga As DsetPrimaNota.CategorieRow

        ' The table is emptied so that each call starts over instead of adding duplicates.
        Call Me.DsetPrimaNota.Categorie.Rows.Clear()
        Call Me.DsetPrimaNota.Categorie.Clear()
        Call Me.DsetPrimaNota.Categorie.Dispose()

        ' Only categories whose Entrata flag equals the argument are added, so the table's row
        ' indices count the kept categories only; the category selection handler relies on this.
        For i As Int16 = 0 To primanota.Categorie_Count - 1
            riga = Me.DsetPrimaNota.Categorie.NewCategorieRow()
            If primanota.Categorie_Item(i).Entrata = Entrata Then
                riga.ID = primanota.Categorie_Item(i).ID
                riga.Descrizione = primanota.Categorie_Item(i).Descrizione
                DsetPrimaNota.Categorie.Rows.Add(riga)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a detached combo cell only as a holder for the subcategory names of IDCatego, and
    ''' callers copy its Items into the grid's own cell.
    ''' </summary>
    Private Function ReturnSottoCategorie(ByVal IDCatego As Integer) As DataGridViewComboBoxCell
        Dim j As Int16 = 0
        Dim comboboxsottocatego As New DataGridViewComboBoxCell
        For i As Int16 = 0 To primanota.SottoCategorie_Count - 1


            If primanota.SottoCategorie_Item(i).IDCatego = IDCatego Then
                comboboxsottocatego.Items.Add(primanota.SottoCategorie_Item(i).Descrizione)
                j += 1
            End If
        Next


        Return comboboxsottocatego
    End Function

    Private Sub CaricaSottoCategorie(ByVal IDCatego As Integer)
        Dim nrow As Int16 = DataGridView1.CurrentRow.Index
        ' the row's own cell, filled in place (Mono's Cells(1) = ... inserts a cell)
        Dim comboboxsottocatego As DataGridViewComboBoxCell = DataGridView1.CurrentRow.Cells(1)
        ' Clearing first makes a category change replace the list instead of extending it.
        comboboxsottocatego.Items.Clear()

        Dim j As Int16 = 0
        For i As Int16 = 0 To primanota.SottoCategorie_Count - 1
            If primanota.SottoCategorie_Item(i).IDCatego = IDCatego Then
                comboboxsottocatego.Items.Add(primanota.SottoCategorie_Item(i).Descrizione)
                j += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Matches by description among the subcategories of the category given, and takes the first hit. When
    ''' nothing matches, the subcategory's ID stays 0 and the category's is the one given.
    ''' </summary>
    Private Function ReturnIDSottoCatego(ByVal Sottocategoria As String, ByVal IDCatego As Integer) As StrCategoandSotto
        Dim Categoandsotto As New StrCategoandSotto
        Categoandsotto.IDCatego = IDCatego

        For i As Int32 = 0 To primanota.SottoCategorie_Count - 1
            ' Both the description and the category must match, so equal subcategory names under
            ' different categories resolve to the right ID.
            If primanota.SottoCategorie_Item(i).Descrizione = Sottocategoria And primanota.SottoCategorie_Item(i).IDCatego = IDCatego Then
                Categoandsotto.IDCatego = primanota.SottoCategorie_Item(i).IDCatego
                Categoandsotto.IDSottoCatego = primanota.SottoCategorie_Item(i).ID

                Exit For
            End If
        Next

        Return Categoandsotto
    End Function

    ''' <summary>
    ''' Handling the event suppresses the DataGridView's default error dialog, for example when a
    ''' subcategory value is not among the cell's current Items.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        'Do Nothing
    End Sub

    ''' <summary>
    ''' The grid reuses editing controls across cells, so the text box handlers are removed before
    ''' being added again; otherwise a reused box would run them twice per key.
    ''' </summary>
    Private Sub dataGridListini_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        e.CellStyle.BackColor = Color.Yellow

        If TypeOf e.Control Is TextBox Then
            RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox7_KeyPress
            RemoveHandler CType(e.Control, TextBox).LostFocus, AddressOf TextBox7_LostFocus
        End If

        ' Columns 3 and 4 hold amount and VAT and get decimal-comma input and formatting, while
        ' columns 0 and 1 are combo columns whose selection drives the subcategory list.
        If (sender.CurrentCell.ColumnIndex = 3 Or sender.CurrentCell.ColumnIndex = 4) And e.Control IsNot Nothing Then
            Dim txtBox As TextBox = CType(e.Control, TextBox)
            AddHandler txtBox.KeyPress, AddressOf TextBox7_KeyPress
            AddHandler txtBox.LostFocus, AddressOf TextBox7_LostFocus
        ElseIf sender.CurrentCell.ColumnIndex < 2 And e.Control IsNot Nothing Then
            Dim comboBox As ComboBox = CType(e.Control, ComboBox)
            AddHandler comboBox.SelectedIndexChanged, AddressOf ComboBox1_SelectedIndexChanged
            AddHandler comboBox.Click, AddressOf ComboBox1_Click
        End If

    End Sub

    Private Sub ComboBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Click

    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim nrow As Int16
        Try
            nrow = DataGridView1.CurrentRow.Index
            ' Only the category column matters. The selected index is used directly as a row index
            ' into DsetPrimaNota.Categorie, so the combo list must follow that table's order. For
            ' example, picking the third category reads Rows(2).ID and loads that category's
            ' subcategories.
            If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                If sender.selectedindex = -1 Then Exit Sub

                Dim i As Int32
                Dim l As Int32 = sender.selectedindex

                i = DsetPrimaNota.Categorie.Rows(l).Item("ID")

                Call CaricaSottoCategorie(i)

            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox7.KeyPress
        ' A typed dot becomes a comma, the decimal separator used by "0,00" and the Euro
        ' formatting.
        If (e.KeyChar) = "." Then
            e.KeyChar = ","
        End If
    End Sub


    Private Sub TextBox7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.LostFocus
        ' Non-numeric input resets the text to zero without recomputing the total.
        If Not IsNumeric(sender.text) Then
            sender.text = "0,00"
        Else


            'Formatta il prezzo immesso come un Euro
            sender.text = Funzioni.CtrlNUEuro(sender.text)

            'Somma tutte le spese
            Call SaldoPagamenti()

        End If
    End Sub

    Private Sub SaldoPagamenti()
        Dim saldo As Double = 0

        For i As Int16 = 0 To DataGridView1.Rows.Count - 1
            ' CDbl turns an empty cell (Nothing) into 0, so blank rows add nothing. For example,
            ' rows of 100 + 22 and 50 + 0 give 172.
            saldo = saldo + CDbl(DataGridView1.Rows(i).Cells(3).Value) + CDbl(DataGridView1.Rows(i).Cells(4).Value)
        Next
        Label1.Text = CtrlNUEuro(CStr(saldo))

    End Sub

    ''' <summary>
    ''' DialogResult hides the dialog without closing it, so the caller can still read suddivisioni (Mono leaves
    ''' the other windows disabled when a modal form ends by Hide).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim sottocatego As String
        Dim ids As StrCategoandSotto
        Dim j As Int16 = 0
        Dim saldo As Double = 0

        ' Grown to the row count with Preserve, so each loaded split keeps its other fields, such
        ' as ID, when its row is written back; extra slots start empty.
        ReDim Preserve suddivisioni(0 To DataGridView1.Rows.Count - 1)
        For i As Int16 = 0 To DataGridView1.Rows.Count - 1
            Dim suddivisione As New ClsPrimaNota.StrSuddivisione
            suddivisione = suddivisioni(i)
            ' Saving stops at the first row with no amount, or with a blank category and a zero
            ' amount, typically the trailing new row; any rows after it are dropped.
            If DataGridView1.Rows(i).Cells(3).Value Is Nothing Then Exit For
            If DataGridView1.Rows(i).Cells(0).Value = "" And DataGridView1.Rows(i).Cells(3).Value = 0 Then Exit For

            sottocatego = DataGridView1.Rows(i).Cells(1).Value

            ids = New StrCategoandSotto
            ' the subcategory among those of the category in the row's own cell
            ids = ReturnIDSottoCatego(DataGridView1.Rows(i).Cells(1).Value, (From r As DsetPrimaNota.CategorieRow In DsetPrimaNota.Categorie Where r.Descrizione = CStr(DataGridView1.Rows(i).Cells(0).Value) Select r.ID).FirstOrDefault)

            ' When no category has the row's description, FirstOrDefault yields 0 and no
            ' subcategory can match, so both IDs end up 0.
            suddivisione.IDCatego = ids.IDCatego
            suddivisione.IDSottoCatego = ids.IDSottoCatego
            suddivisione.Categoria = CStr(DataGridView1.Rows(i).Cells(0).Value)
            suddivisione.SottoCategoria = sottocatego
            suddivisione.Descrizione = CStr(DataGridView1.Rows(i).Cells(2).Value)
            suddivisione.Importo = DataGridView1.Rows(i).Cells(3).Value
            suddivisione.Iva = DataGridView1.Rows(i).Cells(4).Value

            ' This total adds only Importo, whereas SaldoPagamenti also adds Iva.
            saldo += suddivisione.Importo

            suddivisioni(i) = suddivisione
            j += 1
        Next

        'Dimensiona le suddivisioni
        ReDim Preserve suddivisioni(0 To j - 1)
        ' Example: three grid rows where the third is the blank new row give j = 2, so the array
        ' is cut to two splits and Label1 shows the sum of their two amounts.
        Label1.Text = CtrlNUEuro(CStr(saldo))

        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim IDSuddivisione As Integer
        Dim res As Integer

        ' The button stays disabled on every exit path until a row header click enables it again.
        sender.enabled = False
        ' Style 1 + 32 shows OK and Cancel with a question icon, and a result of 2 means Cancel.
        res = MsgBox(msg.Testo(3), 1 + 32)


        If res = 2 Then
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub

        Dim nrow As Int16 = DataGridView1.SelectedRows(0).Index

        ' The last grid row, the new-row placeholder, is never removed.
        If nrow >= DataGridView1.Rows.Count - 1 Then Exit Sub

        DataGridView1.Rows.RemoveAt(nrow)

        'Salva l'ID della suddivisione eliminata
        If suddivisioni Is Nothing Then Exit Sub
        ' Rows past the loaded splits were added in the form and have no stored ID, so only the
        ' grid row is removed.
        If nrow > suddivisioni.Length - 1 Then Exit Sub
        ' The ID is read at the same index as the grid row the split was loaded into.
        IDSuddivisione = suddivisioni(nrow).ID

        suddivisioni = primanota.Delete_Suddivisione(suddivisioni, IDSuddivisione)

    End Sub

    Private Sub DataGridView1_RowHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.RowHeaderMouseClick
        Button3.Enabled = True

        'abilita il pulsante elimina
        Dim riga As Int16 = Me.DataGridView1.SelectedRows(0).Index
        ' A row loaded from a split gets its stored subcategory back in the cell; rows added in
        ' the form are left unchanged.
        If suddivisioni Is Nothing OrElse riga > suddivisioni.Length - 1 Then
        Else
            DataGridView1.Rows(riga).Cells(1).Value = suddivisioni(riga).SottoCategoria
        End If

    End Sub
End Class
