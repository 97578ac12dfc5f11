''' <summary>
''' The carriers of Documenti\vettori.csb (rows {ID}{Nome}): shows them and adds one with the next
''' ID.
''' </summary>
Public Class FrmVettore

    Private _Vettori As FileText

    Private Sub FrmVettore_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CaricaVettori()
    End Sub

    Private Sub CaricaVettori()
        _Vettori = New FileText(Generale.AppPath & "\documenti\vettori.csb")
        _Vettori.Open()
        ListBox1.Items.Clear()
        ' Shows field 1 of each row, the carrier's name; a file with no rows runs the loop from 0
        ' to -1, so the list stays empty.
        For i As Short = 0 To CShort(_Vettori.numeroRighe - 1)
            ListBox1.Items.Add(_Vettori.Riga(i, 1))
        Next
    End Sub

    Private Sub ButtonAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAggiungi.Click
        If TextBox1.Text.Trim = "" Then Exit Sub
        Dim nuovoID As Integer = 0
        For i As Short = 0 To CShort(_Vettori.numeroRighe - 1)
            ' The new ID is the highest numeric field 0 plus one, with non-numeric IDs skipped:
            ' IDs 1, 3 and x give 4, and an empty file gives 1.
            If IsNumeric(_Vettori.Riga(i, 0)) AndAlso CInt(_Vettori.Riga(i, 0)) > nuovoID Then nuovoID = CInt(_Vettori.Riga(i, 0))
        Next
        _Vettori.Append(New String() {CStr(nuovoID + 1), TextBox1.Text.Trim})
        TextBox1.Text = ""
        CaricaVettori()
    End Sub
End Class
