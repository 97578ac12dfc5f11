Imports System.Reflection

' VenditaTests' part of the helper (ApriMDIGo.exe Cassa ...): the till (FrmTouch) opened from the desktop's
' "Punto vendita" and rung up through its own handlers, one step a tick of ApriMDIGo's timer. The arguments are
' the test's barcodes and names: an article sold 3 times, one returned (Reso), one at 3,50 with 10 + Sconto,
' one sold at the first and at the second price list, then a Fattura from that sale (Crea Documento) for a
' customer, saved. Prints what the till shows, the takings after each step and the message boxes (ApriMDIGo's Messaggio).
Module Cassa

    Private Touch As Form
    Private Passi As New Queue(Of Action)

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

    Public Sub Prepara(ByVal desktop As Form, ByVal a() As String)
        Dim vendita As String = a(2), reso As String = a(3), scontato As String = a(4), listini As String = a(5)
        For Each b As Button In desktop.Controls("FlowLayoutPanel1").Controls
            If b.Text = "Punto vendita" Then b.PerformClick()
        Next
        Touch = Aperta("FrmTouch")
        Passi.Enqueue(Sub()
                          Digita("3", "*"c)
                          Digita(vendita, ChrW(Keys.Enter))
                          Totale()
                      End Sub)
        Passi.Enqueue(Sub()
                          Digita(reso, ChrW(Keys.Enter))
                          Gestore(Touch, "ToolBar3_ButtonClick", Controllo(Touch, "ToolBar3"), New ToolBarButtonClickEventArgs(CType(Controllo(Touch, "ToolBar3"), ToolBar).Buttons(11)))
                      End Sub)
        Passi.Enqueue(Sub()
                          Digita(scontato, ChrW(Keys.Enter))
                          CType(Controllo(Touch, "LabPrzLib"), Label).Text = "10"
                          CType(Controllo(Touch, "Button41"), Button).PerformClick()
                          Console.WriteLine("Sconto" & vbTab & CType(Controllo(Touch, "LabTot"), Label).Text)
                          Totale()
                      End Sub)
        Passi.Enqueue(Sub()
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
        Passi.Enqueue(Sub()
                          Dim scheda As Form = Aperta("FrmSchedaDocumento")
                          Dim cliente As ComboBox = Controllo(scheda, "ComboBox1")
                          cliente.SelectedIndex = cliente.FindStringExact(a(7))
                          Console.WriteLine("Fattura" & vbTab & CType(Controllo(scheda, "LabTotale"), Label).Text)
                          CType(Controllo(scheda, "ButtonSalva"), Button).PerformClick()
                      End Sub)
        Passi.Enqueue(Sub()
                          Dim scheda As Form = Aperta("FrmSchedaDocumento")
                          If scheda IsNot Nothing Then CType(Controllo(scheda, "ButtonChiudi"), Button).PerformClick()
                      End Sub)
        Passi.Enqueue(Sub() Totale())
    End Sub

    ' One step, then the day's takings as the till has recorded them; False when no step is left.
    Public Function Passo() As Boolean
        If Passi.Count = 0 Then Return False
        Passi.Dequeue()()
        Dim incasso As DataTable = GalvaLin.Generale.Dbase.DatasetOpen("select sum(Importo) as Incasso from Corrispettivi", "IncassoCassa")
        Console.WriteLine("Incasso" & vbTab & incasso.Rows(0)("Incasso").ToString)
        Return True
    End Function
End Module
