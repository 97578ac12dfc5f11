' Maintains the department ("reparti") table. On load, CaricaReparti fills ListRepart with one row
' per department. A click on a row reloads that department by ID into ComboBox1 and TextBox2 and
' keeps the ID in Label18. Button4 writes the edited VAT and description back to the record named
' by Label18, then reloads the list.
Imports System.Data.SqlClient

Public Class FrmReparti

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub FrmReparti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaReparti()
    End Sub

    Private Sub CaricaReparti()

        Dim ReadReparto As SqlDataReader
        Dim itmx As ListViewItem
        Dim vetAr(4) As String

        Generale.IvaClasse.ComboCtrl(ComboBox1)

        ' If the query returns no rows, the list stays empty and the reader is closed before
        ' leaving.
        ReadReparto = Generale.Dbase.EseguiQuery("select * from reparti order by reparto")
        ListRepart.Items.Clear()
        If Not ReadReparto.HasRows Then
            ReadReparto.Close()
            Exit Sub
        End If
        While ReadReparto.Read
            ' The ID goes in the first column because that becomes the item's Text, which
            ' ListRepart_Click reads back as the key.
            vetAr(0) = ReadReparto.Item("ID")
            vetAr(1) = ReadReparto.Item("Reparto")
            vetAr(2) = ReadReparto.Item("Desc_Reparto").ToString.Trim
            vetAr(3) = ReadReparto.Item("IVAVendita")
            itmx = New ListViewItem(vetAr)
            ListRepart.Items.Add(itmx)
        End While
        ReadReparto.Close()
    End Sub

    Private Sub ToolBar3_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar3.ButtonClick
        Select Case ToolBar3.Buttons.IndexOf(e.Button)
            Case 0
                Close()
        End Select
    End Sub

    Private Sub ListRepart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListRepart.Click
        Dim ReadReparto As SqlDataReader

        ' When nothing is selected, CurrentIndex returns 0, so the first row's ID is used. Label18
        ' then serves as the key for Button4's update.
        Label18.Text = ListRepart.Items.Item(CurrentIndex).Text

        ReadReparto = Generale.Dbase.EseguiQuery("select * from reparti where ID = " + Label18.Text)
        Do While ReadReparto.Read()
            ' The loop runs at most once per matching ID, so the controls end up holding the last
            ' row read.
            ComboBox1.Text = ReadReparto.Item("IvaVendita")
            TextBox2.Text = ReadReparto.Item("Desc_Reparto").ToString.Trim
        Loop

        ReadReparto.Close()
    End Sub

    Private Sub ListRepart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListRepart.SelectedIndexChanged

    End Sub

    Private Function CurrentIndex()
        Dim Cind As Int16

        If ListRepart.SelectedIndices.Count > 0 Then
            Cind = ListRepart.SelectedIndices(0)
        Else
            Cind = 0
        End If
        Return Cind
    End Function


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim NL As Integer
        If Me.TextBox2.Text = "" Then
            Exit Sub
        End If
        If Me.ComboBox1.Text = "" Then
            Exit Sub
        End If
        ' Both fields must be set before SQLUpdateRecord is called, since the update names no
        ' columns itself.
        Generale.Dbase.SQLField("IvaVendita") = Me.ComboBox1.Text
        NL = Me.TextBox2.Text.Length
        ' A longer description is cut to its first 49 characters, for example 60 characters become
        ' 49. The textbox is shortened too, so it shows what is stored.
        If (NL > 49) Then
            Me.TextBox2.Text = Me.TextBox2.Text.Substring(0, 49)
        End If
        Generale.Dbase.SQLField("Desc_Reparto") = Me.TextBox2.Text
        Generale.Dbase.SQLUpdateRecord("Reparti", "ID = " + Me.Label18.Text)
        CaricaReparti()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Dim st As String = e.KeyChar.ToString
        ' Each typed character is replaced by its uppercase form, so typed descriptions are saved
        ' in capitals.
        e.KeyChar = st.ToUpper
    End Sub

End Class
