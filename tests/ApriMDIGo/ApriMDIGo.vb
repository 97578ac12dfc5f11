Imports System.Reflection

' TalnevelDesktopTests' helper, not a part of the suite. It starts Talnevel as its Main does (Splash: connection,
' migrations, lookups, then the licence check), closes the activation (FrmPrimo), which nothing activates here, and
' opens MDIGo directly, as Controllo_Primo_Avvio_Versione does for an activated program; it prints the windows that
' the desktop (FrmTraspare) opens by itself, the licence check's, and closes them. Then it presses each entry
' of the desktop in turn and prints a line for it: the entry, the titles of the windows that it
' opened (the desktop owns them; they are closed before the next entry) and the message boxes that came up.
' The entries named on its command line are left out. With "Cassa" first, it rings up CassaTests' sale instead (Cassa.vb).
Module ApriMDIGo

    Private Stato As Integer = 0
    Private Desktop As Form
    Private Voci As New List(Of Button)
    Private Messaggi As New List(Of String)

    Private Function Aperta(Of T As Form)() As Form
        For Each f As Form In Application.OpenForms
            If TypeOf f Is T AndAlso f.Visible Then Return f
        Next
        Return Nothing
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
                f.Close()
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Passo(ByVal sender As Object, ByVal e As EventArgs)
        Select Case Stato
            Case 0
                Dim primo As Form = Aperta(Of Talnevel.FrmPrimo)()
                If primo IsNot Nothing Then
                    Console.WriteLine("Attivazione" & vbTab & primo.Text)
                    primo.Close()
                    Stato = 1
                End If
            Case 1
                If Aperta(Of Talnevel.FrmPrimo)() Is Nothing Then
                    Dim generale As Type = GetType(Talnevel.MDIGo).Assembly.GetType("Talnevel.Generale")
                    Dim lingua As Type = generale.Assembly.GetType("Talnevel.ClsLanguage")
                    Dim sezione As Object = [Enum].Parse(lingua.GetNestedType("TxtFileSezione"), "MsgBox")
                    generale.GetField("msg").SetValue(Nothing, Activator.CreateInstance(lingua, sezione))
                    generale.GetMethod("AvviaFrmMidi").Invoke(Nothing, Nothing)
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
                End If
            Case -1
                If Not Cassa.Passo() Then
                    Console.WriteLine("Fine")
                    Environment.Exit(0)
                End If
                Console.WriteLine("Messaggi" & vbTab & String.Join("|", Messaggi))
                Messaggi.Clear()
            Case Else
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

    <STAThread()>
    Sub Main()
        Dim passi As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler passi.Tick, AddressOf Passo
        Dim messaggi As New Timer With {.Interval = 500, .Enabled = True}
        AddHandler messaggi.Tick, AddressOf Messaggio
        GetType(Talnevel.MDIGo).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
    End Sub
End Module
