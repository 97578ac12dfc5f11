Imports System.Reflection

' VenditaTests' and CassaTests' part of the helper (ApriMDIGo.exe Cassa ..., Crediti ...): the till (FrmTouch) opened from the desktop's
' "Punto vendita" and rung up through its own handlers, one step a tick of ApriMDIGo's timer. The arguments are
' the test's barcodes and names: an article entered and taken off again (its quantity down to 0 with -), then sold 3 times, one returned (Reso), one at 3,50 with 10 + Sconto,
' one sold at the first and at the second price list, then a Fattura from that sale (Crea Documento) for a
' customer, saved. Prints what the till shows, the takings after each step and the message boxes (ApriMDIGo's Messaggio).
Module Cassa

    Private Touch As Form
    ' each step is done again on the next tick while it answers False (the window it works on is not there yet)
    Private Passi As New Queue(Of Func(Of Boolean))

    Private Sub Accoda(ByVal passo As Action)
        Passi.Enqueue(Function()
                          passo()
                          Return True
                      End Function)
    End Sub

    Private Function Controllo(ByVal f As Form, ByVal nome As String) As Object
        Return f.GetType.GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Private Sub Gestore(ByVal f As Form, ByVal nome As String, ByVal ParamArray args() As Object)
        f.GetType.GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ' What a cashier types in the till's entry box, then the key: "*" takes the text as the quantity, Enter an article's code.
    Private Sub Digita(ByVal testo As String, ByVal tasto As Char)
        Dim t As TextBox = Controllo(Touch, "TxtEnter")
        t.Text = testo
        Gestore(Touch, "TxtEnter_KeyPress", t, New KeyPressEventArgs(tasto))
    End Sub

    Private Sub Totale()
        CType(Controllo(Touch, "ButtonScontrino"), Button).PerformClick()
    End Sub

    Private Function Aperta(ByVal tipo As String) As Form
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = tipo AndAlso f.Visible Then Return f
        Next
        Return Nothing
    End Function

    Private Sub ApriCassa(ByVal desktop As Form)
        For Each b As Button In desktop.Controls("FlowLayoutPanel1").Controls
            If b.Text = "Punto vendita" Then b.PerformClick()
        Next
        Touch = Aperta("FrmTouch")
    End Sub

    ' Codes typed in the entry box, each entered.
    Private Sub Codici(ByVal lista As String)
        For Each codice As String In lista.Split(","c)
            Digita(codice, ChrW(Keys.Enter))
        Next
    End Sub

    Public Sub Prepara(ByVal desktop As Form, ByVal a() As String)
        Dim vendita As String = a(2), reso As String = a(3), scontato As String = a(4), listini As String = a(5)
        ApriCassa(desktop)
        Accoda(Sub()
                          ' the line opened in the edit panel (a click on the till's list), chosen, -, Conferma
                          Digita(vendita, ChrW(Keys.Enter))
                          Gestore(Touch, "ListView1_Click", Touch, EventArgs.Empty)
                          CType(Controllo(Touch, "ListView2"), ListView).Items(0).Selected = True
                          CType(Controllo(Touch, "Button26"), Button).PerformClick()
                          CType(Controllo(Touch, "Button16"), Button).PerformClick()
                          Digita("3", "*"c)
                          Digita(vendita, ChrW(Keys.Enter))
                          Totale()
                      End Sub)
        Accoda(Sub()
                          Digita(reso, ChrW(Keys.Enter))
                          Gestore(Touch, "ToolBar3_ButtonClick", Controllo(Touch, "ToolBar3"), New ToolBarButtonClickEventArgs(CType(Controllo(Touch, "ToolBar3"), ToolBar).Buttons(11)))
                      End Sub)
        Accoda(Sub()
                          Digita(scontato, ChrW(Keys.Enter))
                          CType(Controllo(Touch, "LabPrzLib"), Label).Text = "10"
                          CType(Controllo(Touch, "Button41"), Button).PerformClick()
                          Console.WriteLine("Sconto" & vbTab & CType(Controllo(Touch, "LabTot"), Label).Text)
                          Totale()
                      End Sub)
        Accoda(Sub()
                          Digita(listini, ChrW(Keys.Enter))
                          CType(Controllo(Touch, "Button19"), Button).PerformClick()
                          For Each b As Control In CType(Controllo(Touch, "PanelListini"), Panel).Controls
                              If b.Text = a(6) Then CType(b, Button).PerformClick()
                          Next
                          Digita(listini, ChrW(Keys.Enter))
                          Console.WriteLine("Listini" & vbTab & CType(Controllo(Touch, "LabTot"), Label).Text)
                          ' outside this tick: the card is a modal dialog
                          Touch.BeginInvoke(New Action(Sub() CType(Controllo(Touch, "FatturaToolStripMenuItem"), ToolStripMenuItem).PerformClick()))
                      End Sub)
        Accoda(Sub()
                          Dim scheda As Form = Aperta("FrmSchedaDocumento")
                          Dim cliente As ComboBox = Controllo(scheda, "ComboBox1")
                          cliente.SelectedIndex = cliente.FindStringExact(a(7))
                          Console.WriteLine("Fattura" & vbTab & CType(Controllo(scheda, "LabTotale"), Label).Text)
                          CType(Controllo(scheda, "ButtonSalva"), Button).PerformClick()
                      End Sub)
        Accoda(Sub()
                          Dim scheda As Form = Aperta("FrmSchedaDocumento")
                          If scheda IsNot Nothing Then CType(Controllo(scheda, "ButtonChiudi"), Button).PerformClick()
                      End Sub)
        Accoda(Sub() Totale())
    End Sub

    ' CassaTests' sales (ApriMDIGo.exe Crediti codes codes customer codes): the codes of a(2), then Enter on the empty
    ' entry box (TOTALE); the codes of a(3), then SubTotale, where the payment CREDITO is chosen for the customer a(4),
    ' the whole amount paid as a part (Button14) and the dialog cancelled (Button1); SubTotale again, CREDITO for a(4)
    ' and the sale closed with Scontrino; then VedoCrediti's window: a line for each debtor it lists with the amount,
    ' and whether the till is still open. Then the tables (FrmTavoli, the till's Tavoli): a sale of the codes of a(5)
    ' left on table 1, another on table 3, table 3's taken back into the till, the codes added again and closed with
    ' TOTALE: a line for each table chosen (its colour, the till's lines, the table's lines) and, at the end, the till's
    ' lines and tables 1 and 3.
    Public Sub PreparaCrediti(ByVal desktop As Form, ByVal a() As String)
        ApriCassa(desktop)
        Accoda(Sub()
                   Codici(a(2))
                   Digita("", ChrW(Keys.Enter))
                   Codici(a(3))
                   ' SubTotale waits in its dialog: pressed once this tick has returned
                   Touch.BeginInvoke(New Action(AddressOf CType(Controllo(Touch, "Button22"), Button).PerformClick))
               End Sub)
        For Each chiusura As String In {"Button1", "ButtonScontrino"}
            Dim tasto As String = chiusura
            Passi.Enqueue(Function()
                              Dim subtotale As Form = Aperta("FrmSubtotale")
                              If subtotale Is Nothing Then Return False
                              CType(Controllo(subtotale, "ListBox1"), ListBox).SelectedItem = "CREDITO"
                              CType(Controllo(subtotale, "ComboBox1"), ComboBox).Text = a(4)
                              If tasto = "Button1" Then
                                  CType(Controllo(subtotale, "Button14"), Button).PerformClick()
                                  Touch.BeginInvoke(New Action(AddressOf CType(Controllo(Touch, "Button22"), Button).PerformClick))
                              End If
                              CType(Controllo(subtotale, tasto), Button).PerformClick()
                              Return True
                          End Function)
        Next
        Passi.Enqueue(Function()
                          If Aperta("FrmSubtotale") IsNot Nothing Then Return False
                          Dim crediti As New VedoCrediti.FrmVedoCrediti
                          crediti.Show()
                          For Each r As DataGridViewRow In CType(Controllo(crediti, "DataGridView1"), DataGridView).Rows
                              Console.WriteLine("Credito" & vbTab & r.Cells("Debitore").Value.ToString & vbTab & r.Cells("Importo").Value.ToString)
                          Next
                          Console.WriteLine("Cassa" & vbTab & If(Touch.Visible, "aperta", "chiusa"))
                          Return True
                      End Function)
        Accoda(Sub()
                   Codici(a(5))
                   CType(Controllo(Touch, "Button36"), Button).PerformClick()
                   Dim tavoli As Form = Aperta("FrmTavoli")
                   Dim tavolo As Func(Of Integer, Control) = Function(n) CType(Controllo(tavoli, "FlowLayoutPanel1"), Control).Controls(n - 1)
                   Dim righe As ListView = Controllo(Touch, "ListView1")
                   For Each n As Integer In {1, 3, 3}
                       CType(tavolo(n), Button).PerformClick()
                       Console.WriteLine("Tavolo " & n & vbTab & tavolo(n).BackColor.Name & vbTab & righe.Items.Count & vbTab &
                                         String.Join("|", CType(Controllo(tavoli, "ListBox1"), ListBox).Items.Cast(Of String)))
                       If n = 1 OrElse righe.Items.Count > 0 Then Codici(a(5))
                   Next
                   Digita("", ChrW(Keys.Enter))
                   Console.WriteLine("Tavoli" & vbTab & righe.Items.Count & vbTab & tavolo(1).BackColor.Name & vbTab & tavolo(3).BackColor.Name)
               End Sub)
    End Sub

    ' The sale (ApriMDIGo.exe Pizza category), in a shop with a pizzeria (SetConfig's flag, as Cat.Sistema sets it):
    ' the category a(2) chosen, Formato -> its second format, its first article, Supplem. -> its first extra; then
    ' the article twice in that format, one line of two, and Supplem. -> the extra, which splits that line; the article with
    ' the first format; TOTALE. Prints the till's total after each extra.
    Public Sub PreparaPizza(ByVal desktop As Form, ByVal a() As String)
        GetType(Talnevel.MDIGo).Assembly.GetType("Talnevel.SetConfig").GetProperty("Default").GetValue(Nothing)("Pizzeria") = True
        ApriCassa(desktop)
        Dim foto As Action = Sub()
                                 CType(Controllo(Touch, "PhotoListView1"), ListView).Items(0).Selected = True
                                 Gestore(Touch, "PhotoListView1_Click", Touch, EventArgs.Empty)
                             End Sub
        Dim maxi As Action = Sub()
                                 CType(Controllo(Touch, "Button28"), Button).PerformClick()
                                 CType(Controllo(Touch, "ListBox1"), ListBox).SelectedIndex = 1
                                 Gestore(Touch, "ListBox1_Click", Touch, EventArgs.Empty)
                                 foto()
                             End Sub
        ' Supplem. waits in its dialog: pressed once this tick has returned
        Dim supplem As Action = Sub() Touch.BeginInvoke(New Action(AddressOf CType(Controllo(Touch, "Button27"), Button).PerformClick))
        Dim bufala As Func(Of Boolean) = Function()
                                             Dim supplementi As Form = Aperta("FrmVedoSupplementi")
                                             If supplementi Is Nothing Then Return False
                                             CType(Controllo(supplementi, "ListView1"), ListView).Items(0).Checked = True
                                             CType(Controllo(supplementi, "ButtonOk"), Button).PerformClick()
                                             Return True
                                         End Function
        Accoda(Sub()
                   Dim categoria As Button = Nothing
                   For pagina As Integer = 0 To 5
                       categoria = {"CsButt01", "CsButt02", "CsButt03", "CsButt04", "CsButt05", "CsButt06"}.Select(Function(n) CType(Controllo(Touch, n), Button)).FirstOrDefault(Function(b) b.Text = a(2))
                       If categoria IsNot Nothing Then Exit For
                       CType(Controllo(Touch, "Button17"), Button).PerformClick()
                   Next
                   categoria.PerformClick()
                   maxi()
                   supplem()
               End Sub)
        Passi.Enqueue(bufala)
        Accoda(Sub()
                   Console.WriteLine("Pizza" & vbTab & CType(Controllo(Touch, "LabTot"), Label).Text)
                   maxi()
                   maxi()
                   supplem()
               End Sub)
        Passi.Enqueue(bufala)
        Accoda(Sub()
                   Console.WriteLine("Pizze" & vbTab & CType(Controllo(Touch, "LabTot"), Label).Text)
                   foto()
                   Totale()
               End Sub)
    End Sub

    ' One step, then the day's takings as the till has recorded them; False when no step is left.
    Public Function Passo() As Boolean
        If Passi.Count = 0 Then Return False
        If Passi.Peek()() Then Passi.Dequeue()
        Dim incasso As DataTable = GalvaLin.Generale.Dbase.DatasetOpen("select sum(Importo) as Incasso from Corrispettivi", "IncassoCassa")
        Console.WriteLine("Incasso" & vbTab & incasso.Rows(0)("Incasso").ToString)
        Return True
    End Function
End Module
