Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

' Talnevel's desktop behind the licence check. ApriMDIGo (tests/ApriMDIGo) runs Talnevel.exe's own Main, closes the
' activation (FrmPrimo) that comes up, as nothing activates the program here, and opens MDIGo as an activated start
' does; the desktop's daily licence check (CtrlAttivo) shows FrmAtti; then ApriMDIGo presses every entry of the
' desktop. Each screen opens, owned by the desktop, with no message box; each program shows its window. Patentino
' wants a customer, CodBar a category with a subcategory, the till and the categories' screen its type and
' department, Aggiornamenti the notice that the software house's update leaves in Dati\UpServer.csb: the test adds
' them. Post-it is left out: libgdiplus fails on the fonts of a PrivateFontCollection (Font.Height: FontFamilyNotFound).
Public Class TalnevelDesktopTests

    ' ApriMDIGo run with these arguments: its lines (tab-separated) up to Fine, read for some seconds at most (the
    ' programs that it starts keep its output open); then it is ended if it has not ended by itself.
    Friend Shared Function ApriMDIGo(ByVal argomenti As String, ByVal secondi As Integer) As List(Of String())
        Dim bin As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(TalnevelDesktopTests).Assembly.Location), "..", "..", "bin"))
        Dim psi As New ProcessStartInfo("mono", "ApriMDIGo.exe " & argomenti) With {.UseShellExecute = False, .WorkingDirectory = bin, .RedirectStandardOutput = True}
        Dim righe As New List(Of String())
        Using p As Process = Process.Start(psi)
            Dim lettura As Threading.Tasks.Task = Threading.Tasks.Task.Run(
                Sub()
                    Dim r As String = p.StandardOutput.ReadLine()
                    While r IsNot Nothing AndAlso r <> "Fine"
                        If r.Contains(vbTab) Then righe.Add(r.Split(vbTab(0)))
                        r = p.StandardOutput.ReadLine()
                    End While
                End Sub)
            lettura.Wait(secondi * 1000)
            If Not p.WaitForExit(10000) Then p.Kill()
        End Using
        Return righe
    End Function

    ' The helper's settings (Mono keeps a program's own) as on a first start.
    Friend Shared Sub ImpostazioniDelHelper()
        Dim impostazioni As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".local", "share", "Lanlara Software")
        If Not Directory.Exists(impostazioni) Then Return
        For Each d As String In Directory.GetDirectories(impostazioni, "ApriMDIGo.exe_*")
            Directory.Delete(d, True)
        Next
    End Sub

    ' The ids of the suite's programs that run (mono VedoCrediti.exe, ...), read from /proc.
    Friend Shared Function ProgrammiInCorso(Optional ByVal programmi As String = "VedoCrediti|BackupDB|CodBar|ConfigReg") As Integer()
        Dim ids As New List(Of Integer)
        For Each d As String In Directory.GetDirectories("/proc")
            Dim id As Integer
            Try
                If Integer.TryParse(Path.GetFileName(d), id) AndAlso System.Text.RegularExpressions.Regex.IsMatch(File.ReadAllText(Path.Combine(d, "cmdline")).TrimEnd(ChrW(0)), "/(" & programmi & ")\.exe") Then ids.Add(id)
            Catch ex As IOException
            End Try
        Next
        Return ids.ToArray
    End Function

    <Fact>
    Public Sub Desktop_OgniVoceApreLaSuaSchermata()
        Dim upServer As String = Path.Combine(QueryTests.AppLocal(), "Dati", "UpServer.csb")
        ' date, hour, type 2 (a notice, nothing to install), no logout, file, text, version, release date, version
        File.WriteAllLines(upServer, {"14122026", "1000", "2", "0", "avviso.txt", "Avviso", "1", "14122026", "1"})
        ' the helper's settings as on a first start: the desktop's daily licence check comes up
        ImpostazioniDelHelper()
        Dim idCat As Integer
        Using c As SqlConnection = QueryTests.Connessione()
            Dim cmd As New SqlCommand("insert into Clienti (RagioneSoc) values (@nome); insert into Reparti (Reparto, Desc_Reparto, IvaVendita) values (1, @nome, 20); " &
                                     "insert into Categorie (Categoria, IDReparto, IDTipologia) values (@nome, SCOPE_IDENTITY(), 1); select SCOPE_IDENTITY()", c)
            cmd.Parameters.AddWithValue("@nome", "DESKTOP")
            idCat = CInt(cmd.ExecuteScalar())
            cmd = New SqlCommand("insert into Sottocatego (IDCatego, Sottocategoria) values (@id, @nome)", c)
            cmd.Parameters.AddWithValue("@id", idCat)
            cmd.Parameters.AddWithValue("@nome", "DESKTOP")
            cmd.ExecuteNonQuery()
        End Using
        Dim programmi As New Dictionary(Of String, String) From {{"Gestione crediti", "^Gestione dei Crediti$"},
            {"Backup del database", "^Avvia Backup Archivi$"}, {"Etichette codici a barre", "^Gestione Codici A Barre$"},
            {"Registratore di cassa", "^Configurazione Cassa$"}}
        Dim prima As Integer() = ProgrammiInCorso()
        Try
            Dim righe As List(Of String()) = ApriMDIGo("Post-it", 300)
            Dim limite As Date = Now.AddSeconds(60)
            While Now < limite AndAlso Not programmi.Values.All(Function(n) VedoCreditiTests.Finestre(n).Length > 0)
                Threading.Thread.Sleep(1000)
            End While
            Dim finestre As New Dictionary(Of String, Integer)
            For Each kv As KeyValuePair(Of String, String) In programmi
                finestre(kv.Key) = VedoCreditiTests.Finestre(kv.Value).Length
            Next

            Assert.Equal({"Attivazione", "Attivazione di Talnevel"}, righe(0))
            ' the licence check stays in force: nothing activated the program, the stand-in refuses
            Assert.Equal({"Desktop", "MDIGo", "32", "Periodo di valutazione"}, righe(1))
            Assert.Equal(31, righe.Count - 2)
            For Each r As String() In righe.Skip(2)
                Assert.True(r(2) = "", r(0) & ": " & r(2))
                If programmi.ContainsKey(r(0)) Then
                    Assert.True(finestre(r(0)) > 0, r(0) & ": no window")
                Else
                    Assert.True(r(1) <> "", r(0) & ": no screen")
                End If
            Next
        Finally
            ' the programs that this run's desktop started, each ended by its id
            For Each id As Integer In ProgrammiInCorso().Except(prima)
                Process.GetProcessById(id).Kill()
            Next
            File.Delete(upServer)
            Using c As SqlConnection = QueryTests.Connessione()
                Dim cmd As New SqlCommand("delete from Clienti where RagioneSoc = @nome; delete from Reparti where Desc_Reparto = @nome; " &
                                     "delete from Sottocatego where IDCatego = @id; delete from Categorie where ID = @id", c)
                cmd.Parameters.AddWithValue("@id", idCat)
                cmd.Parameters.AddWithValue("@nome", "DESKTOP")
                cmd.ExecuteNonQuery()
            End Using
        End Try
    End Sub
End Class
