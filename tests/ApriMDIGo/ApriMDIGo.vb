Imports System.Reflection

' TalnevelDesktopTests' helper, not a part of the suite. It starts Talnevel as its Main does (Splash: connection,
' migrations, lookups, then the licence check), closes the activation (FrmPrimo), which nothing activates here, and
' opens MDIGo directly (before the activation closes), as Controllo_Primo_Avvio_Versione does for an activated program; it prints the windows that
' the desktop (FrmTraspare) opens by itself, the licence check's, and closes them. Then it presses each entry
' of the desktop in turn and prints a line for it: the entry, the titles of the windows that it
' opened (the desktop owns them; they are closed before the next entry) and the message boxes that came up.
' The entries named on its command line are left out. With Ordine, EsportaPatentino or RicevutaPatentino first on it, it does that job of
' OrdiniTests instead; with Cassa first, it rings up VenditaTests' sale, with Crediti CassaTests', with Pizza PizzaTests' (Cassa.vb). With -comandi it presses none by itself: each line of its
' standard input is a command, tab-separated, done in turn and answered with a line (the command, its result, the
' message boxes that came up since the last answer): "Voce", entry: presses it (the titles of the desktop's windows);
' "Chiudi": closes them; "Fine": ends; "Impostazione", settings class, name: that setting's value; control, member[, value]: on that control of the newest window, sets or reads
' that property, or calls that method with the value, as the user's typing and clicks would.
Module ApriMDIGo

    Private Stato As Integer = 0
    Private Desktop As Form
    Private Voci As New List(Of Button)
    Private Messaggi As New List(Of String)
    Private Comandi As Concurrent.BlockingCollection(Of String)
    ' The answer given to the next message box (OK for a question), instead of closing it.
    Private Risposta As DialogResult = DialogResult.None

    Private Function Aperta(Of T As Form)() As Form
        For Each f As Form In Application.OpenForms
            If TypeOf f Is T AndAlso f.Visible Then Return f
        Next
        Return Nothing
    End Function

    ' Presses the desktop's entry of that name.
    Private Sub Premi(ByVal voce As String)
        For Each b As Button In Desktop.Controls("FlowLayoutPanel1").Controls
            If b.Text = voce Then b.PerformClick()
        Next
    End Sub

    ' The settings of that class of Talnevel (SetPatentino, ...), read and written by name.
    Private Function Impostazioni(ByVal classe As String) As Object
        Return GetType(Talnevel.MDIGo).Assembly.GetType("Talnevel." & classe).GetProperty("Default").GetValue(Nothing)
    End Function

    ' The titles of the windows that the desktop owns, which are closed.
    Private Function ChiudiFinestre() As String
        Dim titoli As New List(Of String)
        For Each f As Form In Desktop.OwnedForms
            titoli.Add(f.Text)
            f.Close()
        Next
        Return String.Join("|", titoli)
    End Function

    ' A message box, whoever opened it, is noted and closed: a timer of its own, as Mono fires a timer only
    ' once its Tick has returned, and an entry's message box waits inside Passo's Tick.
    Private Sub Messaggio(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim testo As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messaggi.Add(If(testo Is Nothing, f.Text, CStr(testo.GetValue(f))).Replace(vbCr, " ").Replace(vbLf, " "))
                If Risposta <> DialogResult.None Then f.DialogResult = Risposta : Risposta = DialogResult.None
                f.Close()
                Exit Sub
            End If
        Next
    End Sub

    ' Ordine article supplier: a supplier's order of 40 of the article at 5,50, saved as FrmSchedaDocumento saves one
    ' (ClsDocumenti.save) and read back as the order sheets reopen one (ClsOrdArticoli.CaricaArticoli, Query\Ordini_Open):
    ' a line per article read.
    Private Sub Ordine(ByVal args() As String)
        Dim doc As New Talnevel.ClsDocumenti(Talnevel.ClsDocumenti.TypeDocumento.Ordine, Talnevel.ClsDocumenti.TypeDocModalita.Acquisto)
        Dim riga As New Talnevel.ClsDocumenti.StructArtDocumento
        riga.Articolo = New Talnevel.ClsArticolo(CInt(args(2)))
        riga.Descrizione = riga.Articolo.Descrizione
        riga.Quantita = 40
        riga.Prezzo = 5.5
        doc.addArticolo(riga)
        doc.Fornitore = doc.Fornitore_Return(CInt(args(3)))
        doc.data = Today
        doc.save()
        Dim ordine As New Talnevel.ClsDocumenti.ClsOrdArticoli
        ordine.CaricaArticoli(doc.ID)
        For i As Integer = 0 To ordine.Count - 1
            Console.WriteLine("Ordine" & vbTab & ordine(i).ID & vbTab & ordine(i).Ordine & vbTab & ordine(i).Prezzo)
        Next
    End Sub

    ' EsportaPatentino supplier: Patentino's Salva (Button2) on the receipt still empty, then its first receipt exported
    ' as an order to the supplier (Esporta in Ordine); then that receipt reloaded (Button10) and saved again: the receipts'
    ' counter (SetPatentino's NumRicevuta) before and after.
    Private Sub EsportaPatentino(ByVal args() As String)
        Premi("Patentino")
        Dim patentino As Form = Aperta(Of Talnevel.FrmPatentino)()
        CType(patentino.Controls.Find("Button2", True)(0), Button).PerformClick()
        CType(patentino.Controls.Find("TabControl1", True)(0), TabControl).SelectedIndex = 1
        CType(patentino.Controls.Find("ListView2", True)(0), ListView).Items(0).Selected = True
        Dim fornitori As ComboBox = patentino.Controls.Find("ComboBox3", True)(0)
        fornitori.SelectedIndex = fornitori.FindStringExact(args(2))
        CType(patentino.Controls.Find("Button12", True)(0), Button).PerformClick()
        Dim esito As String = String.Join("|", Messaggi)
        Dim prima As String = CStr(Impostazioni("SetPatentino")("NumRicevuta"))
        CType(patentino.Controls.Find("Button10", True)(0), Button).PerformClick()
        CType(patentino.Controls.Find("Button2", True)(0), Button).PerformClick()
        Console.WriteLine("Patentino" & vbTab & ChiudiFinestre() & vbTab & esito)
        Console.WriteLine("Contatore" & vbTab & prima & vbTab & CStr(Impostazioni("SetPatentino")("NumRicevuta")))
    End Sub

    ' RicevutaPatentino client code: Patentino opened again with the saved client's index past the list (as after a
    ' client was removed): the client chosen then; a single pack of the article (code) added three times, with automatic
    ' loading, into one row: the rows and that row; then the receipt saved (Button2), the only one, and deleted
    ' (Button8, confirmed): the receipts listed then.
    Private Sub RicevutaPatentino(ByVal args() As String)
        Premi("Patentino")
        Dim clienti As ComboBox = Aperta(Of Talnevel.FrmPatentino)().Controls.Find("ComboBox1", True)(0)
        Impostazioni("SetPatentino")("ClientiSelectIndex") = CShort(clienti.Items.Count)
        ChiudiFinestre()
        Premi("Patentino")
        Dim patentino As Form = Aperta(Of Talnevel.FrmPatentino)()
        clienti = patentino.Controls.Find("ComboBox1", True)(0)
        Console.WriteLine("Cliente" & vbTab & clienti.SelectedIndex)
        clienti.SelectedIndex = clienti.FindStringExact(args(2))
        CType(patentino.Controls.Find("CheckBox1", True)(0), CheckBox).Checked = False
        CType(patentino.Controls.Find("CheckBox3", True)(0), CheckBox).Checked = True
        patentino.Controls.Find("TextBox2", True)(0).Text = args(3)
        For volta As Integer = 1 To 3
            CType(patentino.Controls.Find("Button6", True)(0), Button).PerformClick()
        Next
        Dim righe As ListView = patentino.Controls.Find("ListView1", True)(0)
        Console.WriteLine("Righe" & vbTab & righe.Items.Count & vbTab & String.Join(vbTab, righe.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
        CType(patentino.Controls.Find("Button2", True)(0), Button).PerformClick()
        CType(patentino.Controls.Find("TabControl1", True)(0), TabControl).SelectedIndex = 1
        Dim ricevute As ListView = patentino.Controls.Find("ListView2", True)(0)
        ricevute.Items(0).Selected = True
        Risposta = DialogResult.OK
        CType(patentino.Controls.Find("Button8", True)(0), Button).PerformClick()
        Console.WriteLine("Ricevute" & vbTab & ricevute.Items.Count & vbTab & ChiudiFinestre() & vbTab & String.Join("|", Messaggi))
    End Sub

    Private Sub Passo(ByVal sender As Object, ByVal e As EventArgs)
        Select Case Stato
            Case 0
                ' MDIGo opens before the activation closes: a start that is not activated ends with it
                Dim primo As Form = Aperta(Of Talnevel.FrmPrimo)()
                If primo IsNot Nothing Then
                    Console.WriteLine("Attivazione" & vbTab & primo.Text)
                    Dim generale As Type = GetType(Talnevel.MDIGo).Assembly.GetType("Talnevel.Generale")
                    Dim lingua As Type = generale.Assembly.GetType("Talnevel.ClsLanguage")
                    Dim sezione As Object = [Enum].Parse(lingua.GetNestedType("TxtFileSezione"), "MsgBox")
                    generale.GetField("msg").SetValue(Nothing, Activator.CreateInstance(lingua, sezione))
                    generale.GetMethod("AvviaFrmMidi").Invoke(Nothing, Nothing)
                    primo.Close()
                    Stato = 2
                End If
            Case 2
                Desktop = Aperta(Of Talnevel.FrmTraspare)()
                If Desktop IsNot Nothing Then
                    For Each b As Button In Desktop.Controls("FlowLayoutPanel1").Controls
                        If Array.IndexOf(Environment.GetCommandLineArgs, b.Text) < 0 Then Voci.Add(b)
                    Next
                    Console.WriteLine("Desktop" & vbTab & Desktop.MdiParent.Name & vbTab & Desktop.Controls("FlowLayoutPanel1").Controls.Count & vbTab & ChiudiFinestre())
                    Stato = 3
                    If Environment.GetCommandLineArgs.Length > 1 AndAlso Environment.GetCommandLineArgs(1) = "Cassa" Then
                        Cassa.Prepara(Desktop, Environment.GetCommandLineArgs)
                        Stato = -1
                    End If
                    If Environment.GetCommandLineArgs.Length > 1 AndAlso Environment.GetCommandLineArgs(1) = "Pizza" Then
                        Cassa.PreparaPizza(Desktop, Environment.GetCommandLineArgs)
                        Stato = -1
                    End If
                    If Environment.GetCommandLineArgs.Length > 1 AndAlso Environment.GetCommandLineArgs(1) = "Crediti" Then
                        Cassa.PreparaCrediti(Desktop, Environment.GetCommandLineArgs)
                        Stato = -1
                    End If
                End If
            Case -1
                If Not Cassa.Passo() Then
                    Console.WriteLine("Fine")
                    Environment.Exit(0)
                End If
                Console.WriteLine("Messaggi" & vbTab & String.Join("|", Messaggi))
                Messaggi.Clear()
            Case Else
                If Comandi IsNot Nothing Then
                    Dim riga As String = Nothing
                    If Comandi.TryTake(riga) Then
                        Dim esito As String = Comando(riga.Split(vbTab(0)))
                        Console.WriteLine(riga & vbTab & esito & vbTab & String.Join("|", Messaggi))
                        Messaggi.Clear()
                    End If
                    Exit Sub
                End If
                Dim args() As String = Environment.GetCommandLineArgs
                If args.Length > 2 AndAlso args(1) = "Ordine" Then Ordine(args) : Voci.Clear()
                If args.Length > 2 AndAlso args(1) = "EsportaPatentino" Then EsportaPatentino(args) : Voci.Clear()
                If args.Length > 3 AndAlso args(1) = "RicevutaPatentino" Then RicevutaPatentino(args) : Voci.Clear()
                If Stato - 3 = Voci.Count Then
                    Console.WriteLine("Fine")
                    Environment.Exit(0)
                End If
                Dim voce As Button = Voci(Stato - 3)
                Messaggi.Clear()
                voce.PerformClick()
                Console.WriteLine(voce.Text & vbTab & ChiudiFinestre() & vbTab & String.Join("|", Messaggi))
                Stato += 1
        End Select
    End Sub

    Private Function Comando(ByVal c() As String) As String
        Select Case c(0)
            Case "Voce"
                Premi(c(1))
                Return String.Join("|", Desktop.OwnedForms.Select(Function(f) f.Text))
            Case "Chiudi"
                Return ChiudiFinestre()
            Case "Fine"
                Environment.Exit(0)
            Case "Impostazione"
                Return CStr(Impostazioni(c(1))(c(2)))
        End Select
        Dim ctl As Control = Desktop.OwnedForms.Last.Controls.Find(c(0), True)(0)
        If ctl.GetType.GetProperty(c(1)) Is Nothing Then Return CStr(CallByName(ctl, c(1), CallType.Method, c.Skip(2).ToArray))
        If c.Length > 2 Then CallByName(ctl, c(1), CallType.Let, c(2))
        Return CStr(CallByName(ctl, c(1), CallType.Get))
    End Function

    <STAThread()>
    Sub Main()
        If Array.IndexOf(Environment.GetCommandLineArgs, "-comandi") > 0 Then
            Comandi = New Concurrent.BlockingCollection(Of String)
            Dim lettura As New Threading.Thread(Sub()
                                                     Dim r As String = Console.ReadLine()
                                                     While r IsNot Nothing
                                                         Comandi.Add(r)
                                                         r = Console.ReadLine()
                                                     End While
                                                 End Sub) With {.IsBackground = True}
            lettura.Start()
        End If
        Dim passi As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler passi.Tick, AddressOf Passo
        Dim messaggi As New Timer With {.Interval = 500, .Enabled = True}
        AddHandler messaggi.Tick, AddressOf Messaggio
        GetType(Talnevel.MDIGo).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
    End Sub
End Module
