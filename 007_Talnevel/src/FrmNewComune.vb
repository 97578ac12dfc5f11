''' <summary>
''' Adds a row to the COMUNI table. On load the province combo is filled with the distinct COMUPROV
''' codes. Button1 checks the province code and the name, inserts the row with fixed CODICE and
''' COMUCAT values, and closes the form. Key and text handlers keep the combo to two upper-case
''' characters and TextBox2 to at most five numeric characters.
''' </summary>
Public Class FrmNewComune
    Private Sub FrmNewComune_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaProvince(ComboBox1)
        ' Index 0 needs at least one loaded item; if COMUNI returns no rows, the combo stays empty
        ' and this raises ArgumentOutOfRangeException.
        ComboBox1.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Friend and Shared, so it can fill any combo without a form instance. RTrim drops trailing
    ''' padding from each code, and a query with no rows leaves the combo cleared.
    ''' </summary>
    Friend Shared Sub CaricaProvince(ByVal combo As ComboBox)
        combo.Items.Clear()


        Dim dr As SqlClient.SqlDataReader

        dr = Dbase.EseguiQuery("select COMUPROV from COMUNI group by Comuprov order by COMUPROV")

        If Not dr.HasRows Then
            dr.Close()
            Exit Sub
        End If


        Do While dr.Read()
            combo.Items.Add(RTrim(CStr(dr("COMUPROV"))))
        Loop

        dr.Close()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox1.Text = "" Then
            MsgBox("Inserire La Sigla della Provincia", MsgBoxStyle.Information)
            Exit Sub
        End If
        If ComboBox1.Text.Length > 2 Then
            MsgBox("La Sigla della Provincia deve essere costituita da n.2 lettere", MsgBoxStyle.Information)
            Exit Sub
        End If
        If TextBox1.Text.Length = 0 Then
            MsgBox("Inserire il Nome del Comune", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim StrSQL As String
        ' Single quotes in user text are doubled so they stay inside their SQL literals; COMUCAP
        ' takes TextBox2 as kept by its TextChanged handler.
        StrSQL = "INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP, CODICE, COMUCAT) VALUES ('" & Replace(TextBox1.Text, "'", "''") & "','" & Replace(ComboBox1.Text, "'", "''") & "','" & Replace(TextBox2.Text, "'", "''") & "','00001','Z726')"
        Dbase.EseguiComando(StrSQL)
        Me.Close()
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        'Conversione In Maiuscolo
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

    Private Sub TextBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Click
        sender.selectall()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        ' Assigning sender.text raises TextChanged again, and the second pass finds valid text and
        ' changes nothing. An emptied box is not numeric, so it becomes 00000.
        If sender.text.ToString.Length > 5 Then
            sender.text = sender.text.ToString.Substring(0, 5)
        End If

        If Not IsNumeric(sender.text) Then
            sender.text = "00000"
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub ComboBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged
        If ComboBox1.Text.ToString.Length > 2 Then
            ComboBox1.Text = ComboBox1.Text.ToString.Substring(0, 2)
        End If
    End Sub
End Class
