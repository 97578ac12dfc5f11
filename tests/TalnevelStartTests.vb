Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

' Talnevel.exe (007) started as a user starts it: under mono on the display, with the data files that the setup
' steps laid out (50-talnevel-dati.sh), on a fresh database made from the schema as AddDB makes TalnevelArch
' (sp_attach_db of a data file that does not exist yet), named in Dati\DbServer.csb while it runs: the other
' tests change TalnevelArch. Its Splash runs the migrations (Generale.VerificaAggiornamentiSplash) on it, then,
' as the program is not activated, shows the activation (FrmPrimo): no message box may come up before it.
' Talnevel connects to <machine name>\SQLEXPRESS (Splash, from Dati\DbServer.csb).
Public Class TalnevelStartTests

    <Fact>
    Public Sub Avvio_MigraIlDatabaseNuovo_PoiChiedeLAttivazione()
        Dim dati As String = Path.Combine(QueryTests.AppLocal(), "Dati")
        Dim dbServer As String = Path.Combine(dati, "DbServer.csb")
        Dim prima() As String = File.ReadAllLines(dbServer)
        Dim nome As String = "TalnevelAvvio" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim cartella As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(cartella)
        TrasfertTests.Master("EXECUTE sp_attach_db @dbname = N'" & nome & "', @filename1 = N'" & Path.Combine(cartella, nome & "_dat.mdf") & "'")
        File.WriteAllLines(dbServer, {prima(0), nome})
        File.Delete(Path.Combine(dati, "logupdate.csb"))
        Dim bin As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(TalnevelStartTests).Assembly.Location), "..", "..", "bin"))
        Dim psi As New ProcessStartInfo("mono", "Talnevel.exe") With {.UseShellExecute = False, .WorkingDirectory = bin}
        Dim attivazione As Boolean = False
        Dim messaggi As New List(Of String)
        Using p As Process = Process.Start(psi)
            Dim limite As Date = Now.AddSeconds(120)
            While Not attivazione AndAlso messaggi.Count = 0 AndAlso Not p.WaitForExit(1000) AndAlso Now < limite
                ' DBNet's error boxes; the program's own (titled Talnevel, as the splash's label is) stop it before FrmPrimo
                For Each w As String In VedoCreditiTests.Finestre("^(SQL Error|General Error)$")
                    messaggi.Add(VedoCreditiTests.Xdotool("getwindowname " & w).Trim)
                Next
                attivazione = VedoCreditiTests.Finestre("^Attivazione di Talnevel$").Length > 0
            End While
            If Not p.HasExited Then p.Kill()
        End Using
        File.WriteAllLines(dbServer, prima)
        Assert.Empty(messaggi)
        Assert.True(attivazione, "the activation (FrmPrimo) did not show")

        ' every migration marked done, and what they make is there: the tables of cases 2, 6, 7 (Ristora_Formato
        ' with the portion columns FrmFormati reads), the columns of cases 0 and 8, VAT 21% (case 10)
        Dim log() As String = File.ReadAllLines(Path.Combine(dati, "logupdate.csb"))
        Assert.Equal(13, log.Length)
        Assert.All(log, Sub(r) Assert.EndsWith("<1>", r))
        Using c As New SqlConnection("data source=.\SQLEXPRESS;integrated security=true;database=" & nome)
            c.Open()
            For Each q As String In {"select ID, IDDoc, IDDocArts from Doc_Vendita_Convertiti", "select ID, IDEdicArtBol, QC from Edicola_Difformita",
                                     "select ID, Descrizione, IDCatego, costosupp, Big, MezzaPorzio from Ristora_Formato",
                                     "select ID, IDArticolo, IDFormato from Ristora_Formati", "select ID, PosSupp, PosEscl from Ristora_Supplementi",
                                     "select etichetta from Bar_Dosi", "select Utili from Corrispettivi"}
                Call New SqlCommand(q, c).ExecuteReader().Close()
            Next
            Assert.Equal(1, CInt(New SqlCommand("select count(*) from Iva where Iva = 21 and attivo = 1", c).ExecuteScalar()))
        End Using
        SqlConnection.ClearAllPools()
        TrasfertTests.Master("DROP DATABASE " & nome)
    End Sub
End Class
