''' <summary>
''' Asks for an operator password and scans COperatori for the first operator whose password equals
''' the typed text, storing it in _Operatore and closing the form. Pressing Enter in the text box
''' runs the same check as the confirm button, and another button opens the on-screen keyboard.
''' </summary>
Public Class FrmSelOperatore
    ''' <summary>
    ''' Failed attempts, kept across clicks for as long as the form is open.
    ''' </summary>
    Dim contatore As Int16 = 0
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If SetApp.Default.GestioneOperatori = False Then
            If TextBox1.Text = "" Then Me.Close()
        End If
        Dim esito As Boolean = False
        Dim o As ClsOperatore
        For i As Int16 = 0 To COperatori.Count - 1
            o = COperatori(i)
            If o.password = TextBox1.Text Then
                _Operatore = o
                esito = True
                Exit For
            End If
        Next

        ' Checked before the increment below: after three failures, the fourth press ends the
        ' whole application whether or not its password matches.
        If contatore = 3 Then End

        If esito = False Then
            contatore += 1
        Else
            Me.Close()
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' Character 13 is Enter. The sender is passed through, and the handler ignores its
            ' arguments.
            Button1_Click(Button1, Nothing)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim percorsoExe As String
        Dim percorsoExeWin7 As String

        ' Only "6.0" takes osk.exe from the application folder; every other version uses the
        ' system folder.
        Select Case My.Computer.Info.OSVersion.ToString.Substring(0, 3)
            Case "6.1"
                percorsoExe = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System) & "\osk.exe"
                Call ShellExe(percorsoExe, False)
            Case "6.0"
                percorsoExeWin7 = My.Application.Info.DirectoryPath & "\osk.exe"
                Call ShellExe(percorsoExeWin7, False)
            Case Else
                percorsoExe = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System) & "\osk.exe"
                Call ShellExe(percorsoExe, False)
        End Select
        TextBox1.Focus()
    End Sub

    Private Sub FrmSelOperatore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Computer.Info.OSVersion.ToString.Substring(0, 3) = "6.0" Then Button3.Visible = False
    End Sub
End Class
