' CassaTests' helper, not a part of the suite. It starts Talnevel as ApriMDIGo does (its own Main, the activation
' closed, MDIGo opened behind the licence check, the desktop's own windows closed) and opens the till from the desktop
' (Punto vendita). There it makes two sales through the till's own controls: the codes of its first argument, each
' typed into the till's entry box and entered, then Enter on the empty box (TOTALE); the codes of its second argument,
' then SubTotale, where the payment CREDITO is chosen for the customer of its third argument and the sale closed with
' Scontrino. Then it opens VedoCrediti's window. It prints a line for each message box (closed), the debtors that
' VedoCrediti lists with their amounts, and whether the till is still open; then the tables' hand-off (Tavoli).
Module ApriCassa

    Private Stato As Integer = 0
    Private Cassa As Form
    Private Args() As String = Environment.GetCommandLineArgs

    Private Function Aperta(Of T As Form)() As Form
        For Each f As Form In Application.OpenForms
            If TypeOf f Is T AndAlso f.Visible Then Return f
        Next
        Return Nothing
    End Function

    Private Function Controllo(ByVal f As Form, ByVal nome As String) As Control
        Return f.Controls.Find(nome, True)(0)
    End Function

    ' A key pressed in the till's entry box, as the keyboard sends it.
    Private Sub Tasto(ByVal c As Char)
        Dim box As Control = Controllo(Cassa, "TxtEnter")
        box.GetType.GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyPressEventArgs(c)})
    End Sub

    Private Sub Codici(ByVal lista As String)
        For Each codice As String In lista.Split(","c)
            Controllo(Cassa, "TxtEnter").Text = codice
            Tasto(ChrW(Keys.Enter))
        Next
    End Sub

    Private Sub Messaggio(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim testo As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Console.WriteLine("Messaggio" & vbTab & If(testo Is Nothing, f.Text, CStr(testo.GetValue(f))).Replace(vbCr, " ").Replace(vbLf, " "))
                f.Close()
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Passo(ByVal sender As Object, ByVal e As EventArgs)
        Select Case Stato
            Case 0
                ' MDIGo opens before the activation closes: a start that is not activated ends with it
                Dim primo As Form = Aperta(Of Talnevel.FrmPrimo)()
                If primo IsNot Nothing Then
                    Dim generale As Type = GetType(Talnevel.MDIGo).Assembly.GetType("Talnevel.Generale")
                    Dim lingua As Type = generale.Assembly.GetType("Talnevel.ClsLanguage")
                    Dim sezione As Object = [Enum].Parse(lingua.GetNestedType("TxtFileSezione"), "MsgBox")
                    generale.GetField("msg").SetValue(Nothing, Activator.CreateInstance(lingua, sezione))
                    generale.GetMethod("AvviaFrmMidi").Invoke(Nothing, Nothing)
                    primo.Close()
                    Stato = 2
                End If
            Case 2
                Dim desktop As Form = Aperta(Of Talnevel.FrmTraspare)()
                If desktop IsNot Nothing Then
                    For Each f As Form In desktop.OwnedForms
                        f.Close()
                    Next
                    For Each b As Button In desktop.Controls("FlowLayoutPanel1").Controls
                        If b.Text = "Punto vendita" Then b.PerformClick()
                    Next
                    Stato = 3
                End If
            Case 3
                Cassa = Aperta(Of Talnevel.FrmTouch)()
                If Cassa IsNot Nothing Then
                    Codici(Args(1))
                    Tasto(ChrW(Keys.Enter))
                    Codici(Args(2))
                    Stato = 4
                    ' SubTotale waits in its dialog: pressed once this tick has returned
                    Cassa.BeginInvoke(New Action(AddressOf CType(Controllo(Cassa, "Button22"), Button).PerformClick))
                End If
            Case 4
                Dim subtotale As Form = Aperta(Of Talnevel.FrmSubtotale)()
                If subtotale IsNot Nothing Then
                    CType(Controllo(subtotale, "ListBox1"), ListBox).SelectedItem = "CREDITO"
                    Controllo(subtotale, "ComboBox1").Text = Args(3)
                    CType(Controllo(subtotale, "ButtonScontrino"), Button).PerformClick()
                    Stato = 5
                End If
            Case 5
                If Aperta(Of Talnevel.FrmSubtotale)() Is Nothing Then
                    Dim crediti As New VedoCrediti.FrmVedoCrediti
                    crediti.Show()
                    Stato = 6
                End If
            Case Else
                Dim crediti As Form = Aperta(Of VedoCrediti.FrmVedoCrediti)()
                If crediti Is Nothing Then Exit Sub
                For Each r As DataGridViewRow In CType(Controllo(crediti, "DataGridView1"), DataGridView).Rows
                    Console.WriteLine("Credito" & vbTab & r.Cells("Debitore").Value.ToString & vbTab & r.Cells("Importo").Value.ToString)
                Next
                Console.WriteLine("Cassa" & vbTab & If(Cassa.Visible, "aperta", "chiusa"))
                Tavoli()
                Environment.Exit(0)
        End Select
    End Sub

    ' Then the tables (FrmTavoli, the till's Tavoli): a sale of the codes of its fourth argument left on table 1, another
    ' on table 3, table 3's taken back into the till, the codes added again and closed with TOTALE. A line for each
    ' table chosen (its text, its colour, the till's lines, the table's lines) and, at the end, the till's lines and
    ' tables 1 and 3.
    Private Sub Tavoli()
        Codici(Args(4))
        CType(Controllo(Cassa, "Button36"), Button).PerformClick()
        Dim tavoli As Form = Aperta(Of Talnevel.FrmTavoli)()
        Dim tavolo As Func(Of Integer, Control) = Function(n) Controllo(tavoli, "FlowLayoutPanel1").Controls(n - 1)
        Dim righe As ListView = Controllo(Cassa, "ListView1")
        For Each n As Integer In {1, 3, 3}
            CType(tavolo(n), Button).PerformClick()
            Console.WriteLine("Tavolo " & n & vbTab & tavolo(n).BackColor.Name & vbTab & righe.Items.Count & vbTab &
                              String.Join("|", CType(Controllo(tavoli, "ListBox1"), ListBox).Items.Cast(Of String)))
            If n = 1 OrElse righe.Items.Count > 0 Then Codici(Args(4))
        Next
        Tasto(ChrW(Keys.Enter))
        Console.WriteLine("Tavoli" & vbTab & righe.Items.Count & vbTab & tavolo(1).BackColor.Name & vbTab & tavolo(3).BackColor.Name)
    End Sub

    <STAThread()>
    Sub Main()
        Dim passi As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler passi.Tick, AddressOf Passo
        Dim messaggi As New Timer With {.Interval = 500, .Enabled = True}
        AddHandler messaggi.Tick, AddressOf Messaggio
        GetType(Talnevel.MDIGo).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
    End Sub
End Module
