Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

' Nuova e-mail and Aggiornamenti with their servers, behind the licence check: ApriMDIGo -comandi runs
' Talnevel and drives its desktop's screens (tests/ApriMDIGo). The mail server is Debian's aiosmtpd, which stores each
' message in the Maildir $HOME/mail (scripts/steps/65-mail.sh); the update server is the Lanlara stand-in, which hands
' out the files of $HOME/download.example/public over HTTPS only (scripts/steps/70-lanlara.sh).
Public Class EmailAggiornamentiTests

    Private Shared ReadOnly Home As String = Environment.GetEnvironmentVariable("HOME")

    ' ApriMDIGo -comandi, up to its desktop.
    Friend Shared Function Talnevel() As Process
        Dim bin As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(EmailAggiornamentiTests).Assembly.Location), "..", "..", "bin"))
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", "ApriMDIGo.exe -comandi") With {
            .UseShellExecute = False, .WorkingDirectory = bin, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        Dim r As String = ""
        While Not r.StartsWith("Desktop")
            r = Riga(p)
        End While
        Return p
    End Function

    Private Shared Function Riga(ByVal p As Process) As String
        Dim t As Threading.Tasks.Task(Of String) = p.StandardOutput.ReadLineAsync()
        If Not t.Wait(120000) OrElse t.Result Is Nothing Then Throw New TimeoutException("ApriMDIGo gave no answer")
        Return t.Result
    End Function

    ' Each command (its fields separated by "|") and its answer: the result, then the message boxes that came up.
    Friend Shared Function Comandi(ByVal p As Process, ByVal ParamArray c() As String) As List(Of String())
        Dim risposte As New List(Of String())
        For Each x As String In c
            p.StandardInput.WriteLine(x.Replace("|", vbTab))
            risposte.Add(Riga(p).Split(vbTab(0)).Reverse.Take(2).Reverse.ToArray)
        Next
        Return risposte
    End Function

    Friend Shared Sub Fine(ByVal p As Process)
        If Not p.HasExited Then p.StandardInput.WriteLine("Fine")
        If Not p.WaitForExit(30000) Then p.Kill()
        p.Dispose()
    End Sub

    ' The settings saved in Impostazioni edicola (a first start) and read again by the next start, where two mails are
    ' sent, one to two recipients: the server gets them, their copies are in OutBox; a mail without subject is refused.
    <Fact>
    Public Sub NuovaEmail_ArrivaAlServerEInOutBox()
        Dim posta As String = Path.Combine(Home, "mail", "new")
        Dim outBox As String = Path.Combine(QueryTests.AppLocal(), "Planner", "Email", "OutBox")
        Dim prima As String() = If(Directory.Exists(posta), Directory.GetFiles(posta), {})
        Dim copie As String() = If(Directory.Exists(outBox), Directory.GetFiles(outBox), {})
        Dim p As Process = Talnevel()
        Try
            ' the Agenda makes the Planner folders
            Comandi(p, "Voce|Agenda", "Chiudi", "Voce|Impostazioni edicola", "TextBox1|Text|Edicola Rossi", "TextBox2|Text|edicola@rossi.example",
                    "TextBox3|Text|localhost", "TextBox4|Text|localhost", "TextBox5|Text|rossi", "TextBox6|Text|pw", "TextBox7|Text|pw",
                    "CheckBox2|Checked|False", "OK_Button|PerformClick")
        Finally
            Fine(p)
        End Try
        Dim r As List(Of String())
        p = Talnevel()
        Try
            r = Comandi(p, "Voce|Impostazioni edicola", "TextBox1|Text", "TextBox4|Text", "CheckBox2|Checked", "Cancel_Button|PerformClick",
                        "Voce|Nuova e-mail", "ComboBox7|Text|anna@bianchi.example", "Button3|PerformClick", "ComboBox7|Text|marco@verdi.example",
                        "Button3|PerformClick", "TextBox1|Text|Arrivi di oggi", "editor1|setHtml|Sono arrivati i <b>quotidiani</b>.", "Button5|PerformClick",
                        "Voce|Nuova e-mail", "ComboBox7|Text|anna@bianchi.example", "TextBox1|Text|Secondo avviso", "editor1|setHtml|Ritiro alle 18",
                        "Button5|PerformClick",
                        "Voce|Nuova e-mail", "ComboBox7|Text|anna@bianchi.example", "editor1|setHtml|Senza oggetto", "Button5|PerformClick", "Chiudi")
        Finally
            Fine(p)
        End Try

        Assert.Equal({"Edicola Rossi", "localhost", "False"}, {r(1)(0), r(2)(0), r(3)(0)})
        Assert.Equal({"", "", "Inserire l'oggetto dell'Email prima di continuare!"}, {r(12)(1), r(17)(1), r(21)(1)})
        ' without the HTML choice the body is the editor's text
        Dim arrivate As String() = Directory.GetFiles(posta).Except(prima).Select(Function(f) File.ReadAllText(f)).OrderBy(Function(m) m).ToArray
        Assert.Equal(2, arrivate.Length)
        Assert.Contains("Subject: Arrivi di oggi" & vbLf, arrivate(0))
        Assert.Contains("X-RcptTo: anna@bianchi.example, marco@verdi.example" & vbLf, arrivate(0))
        Assert.EndsWith(vbLf & vbLf & "Sono arrivati i quotidiani." & vbLf, arrivate(0))
        Assert.Contains("From: ""Edicola Rossi"" <edicola@rossi.example>", arrivate(1))
        Assert.Contains("Subject: Secondo avviso" & vbLf, arrivate(1))
        Assert.Contains("X-RcptTo: anna@bianchi.example" & vbLf, arrivate(1))
        Dim inviate As String() = Directory.GetFiles(outBox).Except(copie).Select(Function(f) File.ReadAllText(f)).ToArray
        Assert.Equal(2, inviate.Length)
        Assert.Single(inviate, Function(m) m.Contains("Subject: Arrivi di oggi"))
        Assert.Single(inviate, Function(m) m.Contains("Subject: Secondo avviso"))
    End Sub

    ' A notice of type Prezzi in Dati\UpServer.csb: Aggiornamenti downloads the price list listino.csb from the update
    ' server and sets the tobacco articles' prices from it.
    <Fact>
    Public Sub Aggiornamenti_IlListinoCambiaIPrezziDeiTabacchi()
        Dim dati As String = Path.Combine(QueryTests.AppLocal(), "Dati")
        Dim listino As String = Path.Combine(Home, "download.example", "public", "listino.csb")
        Dim update As String = Path.Combine(dati, "update.csb")
        Dim nuovoUpdate As Boolean = Not File.Exists(update)
        ' the folder and the file that the software house's installation leaves
        Directory.CreateDirectory(Path.Combine(dati, "Temp"))
        If nuovoUpdate Then File.WriteAllLines(update, {"01012026", "1000", "01012026", "0"})
        ' date, hour, type 1 (prices), no logout, file, text, version, release date, version
        File.WriteAllLines(Path.Combine(dati, "UpServer.csb"), {"14122026", "1000", "1", "0", "listino.csb", "Nuovi prezzi", "1", "14122026", "1"})
        File.WriteAllLines(listino, {"{901}{TEST SIGARETTE A}{5,80}", "{902}{TEST SIGARETTE B}{6,20}"})
        Dim c As SqlConnection = QueryTests.Connessione()
        Dim prezzi As New SqlCommand("select a.PrzAcquistoNoDoc, v.PrzVendita from Articolo a join PrzVendita v on v.IDArt = a.ID where a.IDCatego = 1 and a.CodiceArticolo = @cod", c)
        prezzi.Parameters.Add("@cod", SqlDbType.NVarChar)
        Dim p As Process = Nothing
        Try
            For Each cod As String In {"901", "902"}
                Dim cmd As New SqlCommand("insert into Articolo (CodiceArticolo, Descrizione, IDCatego, PrzAcquistoNoDoc) values (@cod, @cod, 1, 5); " &
                                          "insert into PrzVendita (IDArt, IDListino, PrzVendita) values (SCOPE_IDENTITY(), 1, 5)", c)
                cmd.Parameters.AddWithValue("@cod", cod)
                cmd.ExecuteNonQuery()
            Next
            p = Talnevel()
            Comandi(p, "Voce|Aggiornamenti")
            Dim limite As Date = Now.AddSeconds(60)
            prezzi.Parameters("@cod").Value = "902"
            Do
                Threading.Thread.Sleep(1000)
            Loop Until Now > limite OrElse CDbl(prezzi.ExecuteScalar()) <> 5
            For Each a As KeyValuePair(Of String, Double) In {New KeyValuePair(Of String, Double)("901", 5.8), New KeyValuePair(Of String, Double)("902", 6.2)}
                prezzi.Parameters("@cod").Value = a.Key
                Using rd As SqlDataReader = prezzi.ExecuteReader()
                    Assert.True(rd.Read())
                    Assert.Equal({a.Value, a.Value}, {rd.GetDouble(0), rd.GetDouble(1)})
                End Using
            Next
        Finally
            If p IsNot Nothing Then Fine(p)
            Dim cmd As New SqlCommand("delete from PrzVendita where IDArt in (select ID from Articolo where IDCatego = 1 and CodiceArticolo in (@a, @b)); " &
                                      "delete from Articolo where IDCatego = 1 and CodiceArticolo in (@a, @b)", c)
            cmd.Parameters.AddWithValue("@a", "901")
            cmd.Parameters.AddWithValue("@b", "902")
            cmd.ExecuteNonQuery()
            c.Dispose()
            File.Delete(Path.Combine(dati, "UpServer.csb"))
            File.Delete(listino)
            File.Delete(Path.Combine(dati, "Temp", "listino.csb"))
            If nuovoUpdate Then File.Delete(update)
        End Try
    End Sub
End Class
