' Lets the user make this computer a network workstation by picking a SQL Server instance found on
' the network, or turn that mode off. Load fills the combo box from the server list in dt, and OK
' reads the choice back through the same dt rows. On OK the settings are saved, the server and
' instance are written to a local file, and the application restarts so the new setting takes
' effect.
Imports System.IO
Imports System.Data.SqlClient

Public Class FrmImpostaRete
    Dim dt As DataTable
    Dim ReteLocale As String = ""
    Dim Istanza As String = ""
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' With the box unchecked, network mode is turned off and NR is reset to 0 before the
        ' restart.
        If CheckBox1.Checked = False Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            SetApp.Default.PostazionediRete = False
            SetApp.Default.NR = 0
            SetApp.Default.Save()
            MsgBox("Talnevel deve essere riavviato!", MsgBoxStyle.Information)
            Application.Restart()
        Else
            If ComboBox1.Text = "" Then
                MsgBox("Selezionare una istanza nel menu a discesa!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Else

                If ComboBox1.SelectedIndex > -1 Then
                    ' SelectedIndex can index dt directly because Load adds exactly one item per
                    ' row, in row order.
                    ReteLocale = dt.Rows(ComboBox1.SelectedIndex).Item(0).ToString
                    Istanza = dt.Rows(ComboBox1.SelectedIndex).Item(1).ToString
                Else
                    ' InStr is 1-based. For "SRV\SQLEXPRESS", i is 4, so the server is
                    ' Substring(0,3) = "SRV" and the instance is Substring(4,10) = "SQLEXPRESS".
                    ' Typed text with no backslash is rejected.
                    Dim i As Int16 = InStr(ComboBox1.Text, "\")
                    If i > 0 Then
                        ReteLocale = ComboBox1.Text.Substring(0, i - 1)
                        Istanza = ComboBox1.Text.Substring(i, ComboBox1.Text.Length - i)
                    Else
                        MsgBox("Percorso Server SQL non valido!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If

                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                With SetApp.Default
                    ' If no radio button is checked, NR keeps its earlier value.
                    If RadioButton1.Checked Then .NR = 1
                    If RadioButton2.Checked Then .NR = 2
                    If RadioButton3.Checked Then .NR = 3
                    If RadioButton4.Checked Then .NR = 4
                    If RadioButton5.Checked Then .NR = 5
                    .PostazionediRete = True
                    .Save()
                End With
                'scrive le impostazione del computer nella chiocciola
                Dim line(1) As String
                line(0) = "" + ReteLocale
                line(1) = "" + Istanza
                ' The file holds the server on its first line and the instance on its second.
                IO.File.WriteAllLines(Generale.DatiLocal + "RetePC.csb", line)
                MsgBox("Talnevel deve essere riavviato!", MsgBoxStyle.Information)
                Application.Restart()

                Me.Close()
            End If
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmImpostaRete_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Column 0 of the returned table is the server name and column 1 is the instance name.
        dt = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources
        ComboBox1.Items.Clear()
        For Each r As DataRow In dt.Rows
            ' An empty instance name stands for the server's default instance, so only the server
            ' name is shown.
            If Not r(1).ToString = "" Then
                ComboBox1.Items.Add(r(0).ToString & "\" & r(1).ToString)
            Else
                ComboBox1.Items.Add(r(0).ToString)
            End If
        Next
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub
End Class
