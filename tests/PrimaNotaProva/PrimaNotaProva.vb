Imports System.Reflection

' PrimaNotaTests' helper, not a part of the suite. Talnevel's prima nota screens in a program with Talnevel's
' company and product (Talnevel's Generale finds <AppLocal> by them), on the connection that Splash makes for
' Talnevel and GalvaLin. "conti BANCA CARTA": FrmContoPM saves a bank (with its IBAN) and a card (Salva on their
' tabs), each with its account; then it picks the new bank in its list, prints the bank that the tab shows, presses Nuova
' scheda and prints whether the initial balance (TextBox3) takes input. Then Modifica with the bank no longer selected, and a
' second bank (BANCA 2) saved without an IBAN; the first bank picked, then the second (its "IBAN errato" closed), and
' Modifica; last, the card's account picked in the list of accounts, the card renamed CARTA 2 and Modifica on its tab.
' "movimento CONTO BENEFICIARIO CATEGORIA;SOTTOCATEGORIA;IMPORTO ...": FrmPrimaNota, on the
' account named, saves an expense to the payee, split through FrmSuddividi (one grid row for each split, then
' Immetti); then a new ClsPrimaNota opens the account (openConto) and the helper prints its movements, each
' followed by its splits.
Module PrimaNotaProva

    ' A control that the form declares Friend (WithEvents), as the form's own code reaches it.
    Private Function Ctl(ByVal frm As Form, ByVal nome As String) As Object
        Return frm.GetType.GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm)
    End Function

    ' FrmSuddividi, once it shows: the splits in its grid's rows, from the first (with no subcategory, the
    ' description is left empty too), then Immetti.
    Private Sub Suddividi(ByVal t As Timer, ByVal righe() As String)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is Talnevel.FrmSuddividi AndAlso f.Visible Then
                t.Stop()
                Dim griglia As DataGridView = Ctl(f, "DataGridView1")
                For i As Integer = 0 To righe.Length - 1
                    If i >= griglia.Rows.Count - 1 Then griglia.Rows.Add()
                    Dim v() As String = righe(i).Split(";"c)
                    griglia.Rows(i).SetValues(v(0), v(1), If(v(1) = "", Nothing, v(1)), v(2), "0")
                Next
                Ctl(f, "Button2").PerformClick()
                Exit Sub
            End If
        Next
    End Sub

    ' A bank picked in the list (ListView2), as a click on it: with a name not in the list, none.
    Private Sub Banca(ByVal frm As Form, ByVal nome As String)
        For Each b As ListViewItem In Ctl(frm, "ListView2").Items
            b.Selected = b.SubItems(1).Text = nome
        Next
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl(frm, "ListView2"), {EventArgs.Empty})
    End Sub

    ' A message box, once it shows, is closed.
    Private Sub ChiudiMessaggio(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then f.Close() : Exit Sub
        Next
    End Sub

    <STAThread()>
    Sub Main(ByVal args() As String)
        Dim generale As Type = GetType(Talnevel.ClsPrimaNota).Assembly.GetType("Talnevel.Generale")
        Dim db As New GalvaLin.DBNet("TalnevelArch", ".\SQLEXPRESS", "")
        generale.GetField("Dbase").SetValue(Nothing, db)
        GalvaLin.Generale.AppLocal = generale.GetField("AppLocal").GetValue(Nothing)
        GalvaLin.Generale.Dbase = db
        If args(0) = "conti" Then
            Dim frm As New Talnevel.FrmContoPM With {.primanota = New Talnevel.ClsPrimaNota}
            frm.Show()
            Ctl(frm, "TabControl1").SelectedIndex = 1
            Ctl(frm, "TextBox4").Text = args(1)
            For Each p As String() In {({"TxtIB01", "IT"}), ({"TxtIB02", "60"}), ({"TxtIB03", "X"}), ({"TxtIB04", "05428"}), ({"TxtIB05", "11101"}), ({"TxtIB06", "00000012345"})}
                Ctl(frm, p(0)).Text = p(1)
            Next
            Ctl(frm, "Button6").PerformClick()
            Ctl(frm, "TabControl1").SelectedIndex = 2
            Ctl(frm, "TextBox18").Text = args(2)
            Ctl(frm, "Button8").PerformClick()
            Ctl(frm, "TabControl1").SelectedIndex = 1
            Banca(frm, args(1))
            Console.WriteLine("Banca" & vbTab & Ctl(frm, "TextBox4").Text)
            Ctl(frm, "Button3").PerformClick()
            Console.WriteLine("SaldoIniziale" & vbTab & Ctl(frm, "TextBox3").Enabled)
            Dim messaggi As New Timer With {.Interval = 300, .Enabled = True}
            AddHandler messaggi.Tick, AddressOf ChiudiMessaggio
            Banca(frm, args(1))
            Banca(frm, "")
            Ctl(frm, "Button1").PerformClick()
            Ctl(frm, "Button3").PerformClick()
            Ctl(frm, "TextBox4").Text = args(1) & " 2"
            Ctl(frm, "Button6").PerformClick()
            Banca(frm, args(1))
            Banca(frm, args(1) & " 2")
            Ctl(frm, "Button1").PerformClick()
            Ctl(frm, "TabControl1").SelectedIndex = 2
            For Each conto As ListViewItem In Ctl(frm, "ListView1").Items
                conto.Selected = conto.SubItems(1).Text = args(2)
            Next
            Ctl(frm, "TextBox18").Text = args(2) & " 2"
            Ctl(frm, "Button7").PerformClick()
        Else
            Dim frm As New Talnevel.FrmPrimaNota With {.primanota = New Talnevel.ClsPrimaNota}
            frm.Show()
            Ctl(frm, "ComboBox1").SelectedIndex = Ctl(frm, "ComboBox1").FindStringExact(args(1))
            Ctl(frm, "ComboBox2").Text = args(2)
            Dim t As New Timer With {.Interval = 300, .Enabled = True}
            AddHandler t.Tick, Sub() Suddividi(t, args.Skip(3).ToArray)
            Ctl(frm, "ButtonSuddividi").PerformClick()
            Ctl(frm, "ButtonSalva").PerformClick()
            Dim pn As New Talnevel.ClsPrimaNota
            For i As Integer = 0 To pn.Conti_Count - 1
                If pn.Conti_Item(i).Descrizione = args(1) Then pn.openConto(pn.Conti_Item(i).ID)
            Next
            For i As Short = 0 To CShort(pn.Count - 1)
                With pn(i)
                    Console.WriteLine(String.Join(vbTab, "Movimento", .Item.Beneficiario, .Tab.ToString, .Item.Importo, .Item.Suddivisione))
                    For Each s As Talnevel.ClsPrimaNota.StrSuddivisione In If(.Item.Suddivisioni, {})
                        Console.WriteLine(String.Join(vbTab, "Suddivisione", s.Categoria, s.SottoCategoria, s.Importo))
                    Next
                End With
            Next
        End If
    End Sub
End Module
