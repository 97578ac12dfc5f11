' Lets the user list, add, edit and delete the format rows of Ristora_Formato that belong to one
' category, whose ID is set through IDCatego before the form loads. CaricaFormati fills the
' ListBox and the _Formati array from the same query in the same order, so a list index is also an
' array index. Clicking a list item switches to edit mode and records that index. The save button
' then updates that row or inserts a new one. Every save or delete ends with a reload.
Imports Libreria

Public Class FrmFormati
    ''' <summary>
    ''' In-memory copy of one Ristora_Formato row, kept so a list index can be turned back into its
    ''' ID and options.
    ''' </summary>
    Private Structure StrFormati
        Dim ID As Integer
        Dim Descrizione As String
        Dim costosupp As Short
        Dim big As Boolean
        Dim MezzaPorzio As Boolean
    End Structure

    Private _Formati() As StrFormati
    ''' <summary>
    ''' When True, saving updates the row at indiceModifica instead of inserting a new one.
    ''' </summary>
    Dim modifica As Boolean = False
    Dim indiceModifica As Short = -1

    Private _IDCatego As Integer
    Public Property IDCatego() As Integer
        Get
            Return _IDCatego
        End Get
        Set(ByVal value As Integer)
            _IDCatego = value
        End Set
    End Property
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim idformati As Integer
        Dim index As Short
        If ListBox1.Items.Count = 0 Then Exit Sub
        If ListBox1.SelectedIndex < 0 Then Exit Sub

        ' Any answer other than OK leaves the row and the edit state untouched.
        If MsgBox("Attenzione, verranno eliminati tutti i formati relativi agli articoli precedentemente creati! Vuoi Continuare?", MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub

        index = ListBox1.SelectedIndex
        idformati = _Formati(index).ID
        ' The ID comes from the array slot matching the selected index, which relies on the list
        ' and array being filled in the same order.
        Dbase.EseguiComando("delete from  Ristora_Formato where ID = " & idformati)
        modifica = False
        Button1.Enabled = False
        CaricaFormati()
    End Sub

    Private Sub FrmFormati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaFormati()
    End Sub

    Private Sub CaricaFormati()
        ' Clears any rows already held in the DTFormati table before the query refills it.
        If Not Dbase.myDataSet.Tables("DTFormati") Is Nothing Then Dbase.myDataSet.Tables("DTFormati").Clear()
        Dim dt As DataTable = Dbase.DatasetOpen("select * from Ristora_Formato where IDcatego = " & _IDCatego & " order by Descrizione", "DTFormati")
        ' With no rows the list is simply emptied and the array is not rebuilt.
        If dt.Rows.Count = 0 Then
            ListBox1.Items.Clear()
            Exit Sub
        End If

        ListBox1.Items.Clear()
        ReDim _Formati(dt.Rows.Count - 1)
        Dim riga As DataRow
        Dim i As Short = 0
        For Each riga In dt.Rows
            ListBox1.Items.Add(riga("Descrizione").ToString.Trim)
            Dim formato As New StrFormati
            formato.ID = riga("ID")
            formato.Descrizione = riga("Descrizione").ToString.Trim
            ' The value is read as text and converted implicitly to Short.
            formato.costosupp = riga("costosupp").ToString.Trim
            formato.big = riga("Big")
            formato.MezzaPorzio = riga("MezzaPorzio")
            _Formati(i) = formato
            i += 1
        Next
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If TextBox1.Text = "" Then Exit Sub

        Dim costosupp As Double = 1
        Dim bigindex As Short = 0
        Dim mezzaportindex As Short = 0

        ' Radio choices map to stored values: RadioButton1 gives cost 1, RadioButton2 gives 2,
        ' RadioButton3 gives cost 3 with Big 1, and RadioButton4 gives cost 1 with MezzaPorzio 1.
        If RadioButton2.Checked Then costosupp = 2
        If RadioButton3.Checked Then
            costosupp = 3
            bigindex = 1

        End If
        If RadioButton4.Checked Then
            costosupp = 1
            mezzaportindex = 1
        End If


        '---Salva il formato
        If modifica Then
            Dim Index As Short = indiceModifica
            ' Single quotes in the description are doubled so the text stays one SQL string
            ' literal.
            Dbase.EseguiComando("update Ristora_Formato set Descrizione = '" & TextBox1.Text.Replace("'", "''") & "', costosupp = " & costosupp & ", Big = " & bigindex & ", MezzaPorzio = " & mezzaportindex & " where ID = " & _Formati(Index).ID)

        Else
            Dbase.SQLField("Descrizione") = TextBox1.Text
            Dbase.SQLField("IDCatego") = _IDCatego
            Dbase.SQLField("costosupp") = costosupp
            Dbase.SQLField("MezzaPorzio") = mezzaportindex
            Dbase.SQLField("Big") = bigindex
            Dbase.SQLAddrecord("Ristora_Formato")

        End If

        ' Whichever branch ran, the form returns to insert mode and reloads.
        modifica = False
        Button1.Enabled = False
        CaricaFormati()
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Cancels editing without saving.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Text = ""
        modifica = False
        Button1.Enabled = False
    End Sub

    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click

        If ListBox1.Items.Count = 0 Then Exit Sub
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        modifica = True
        indiceModifica = ListBox1.SelectedIndex
        Button1.Enabled = True

        TextBox1.Text = ListBox1.Items.Item(ListBox1.SelectedIndex)

        ' This reverses the save mapping. A half-portion row has cost 1, so RadioButton1 is
        ' checked first and then replaced by RadioButton4 on the next step.
        Select Case _Formati(ListBox1.SelectedIndex).costosupp
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
        End Select
        If _Formati(ListBox1.SelectedIndex).MezzaPorzio Then RadioButton4.Checked = True

        TextBox1.SelectAll()
        TextBox1.Focus()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
