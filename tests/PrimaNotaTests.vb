Imports System.Data.SqlClient
Imports System.IO
Imports System.Linq
Imports Xunit

' The prima nota (issue 27), through tests/PrimaNotaProva: Talnevel's screens in a program with Talnevel's name, on
' TalnevelArch. FrmPrimaNota saves an expense split through FrmSuddividi and a new ClsPrimaNota reads it back;
' FrmContoPM links a new bank's and a new card's account to them. Every test removes what it wrote.
Public Class PrimaNotaTests

    Private Shared Function Prova(ByVal ParamArray args() As String) As String()
        Dim bin As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(PrimaNotaTests).Assembly.Location), "..", "..", "bin"))
        Dim psi As New ProcessStartInfo("mono", "PrimaNotaProva.exe """ & String.Join(""" """, args) & """") With {
            .UseShellExecute = False, .WorkingDirectory = bin, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            Dim righe As Threading.Tasks.Task(Of String) = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(120000) Then p.Kill()
            Return righe.Result.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(r) r.Contains(vbTab)).ToArray()
        End Using
    End Function

    Private Shared Function Esegui(ByVal c As SqlConnection, ByVal sql As String) As Object
        Dim cmd As New SqlCommand(sql, c)
        cmd.Parameters.AddWithValue("@merce", "PROVA MERCE")
        cmd.Parameters.AddWithValue("@luce", "PROVA LUCE")
        cmd.Parameters.AddWithValue("@conto", "PROVA CASSA")
        cmd.Parameters.AddWithValue("@banca", "PROVA BANCA")
        cmd.Parameters.AddWithValue("@carta", "PROVA CARTA")
        Return cmd.ExecuteScalar()
    End Function

    ' The expense's splits (category, subcategory, amount) as FrmSuddividi's Immetti hands them back: saved by Add
    ' under the movement, read back by openConto with the account's movements.
    <Fact>
    Public Sub Movimento_SuddivisoSuDueCategorie_SalvatoERiletto()
        Using c As SqlConnection = QueryTests.Connessione()
            Esegui(c, "insert into PrimaNota_Conti (Descrizione, IDTipo, Principale, sistema, attivo) values (@conto, 0, 0, 0, 1); " &
                      "insert into PrimaNota_Categorie (Descrizione, entrata) values (@merce, 0); " &
                      "insert into PrimaNota_Sottocatego (IDCategoria, Descrizione) values (SCOPE_IDENTITY(), 'PROVA SCAFFALE'); " &
                      "insert into PrimaNota_Categorie (Descrizione, entrata) values (@luce, 0); " &
                      "insert into PrimaNota_Sottocatego (IDCategoria, Descrizione) values (SCOPE_IDENTITY(), 'PROVA BOLLETTA')")
            Try
                Dim righe() As String = Prova("movimento", "PROVA CASSA", "PROVA FORNITORE", "PROVA MERCE;PROVA SCAFFALE;80", "PROVA LUCE;PROVA BOLLETTA;40,5")
                Assert.Equal({"Movimento" & vbTab & "PROVA FORNITORE" & vbTab & "Uscita" & vbTab & "120,5" & vbTab & "True",
                              "Suddivisione" & vbTab & "PROVA MERCE" & vbTab & "PROVA SCAFFALE" & vbTab & "80",
                              "Suddivisione" & vbTab & "PROVA LUCE" & vbTab & "PROVA BOLLETTA" & vbTab & "40,5"}, righe)
            Finally
                Esegui(c, "delete from PrimaNota_Suddividi where IDPrimaNota in (select ID from PrimaNota where IDConto in (select ID from PrimaNota_Conti where Descrizione = @conto)); " &
                          "delete from PrimaNota where IDConto in (select ID from PrimaNota_Conti where Descrizione = @conto); delete from PrimaNota_Conti where Descrizione = @conto; " &
                          "delete from PrimaNota_Sottocatego where IDCategoria in (select ID from PrimaNota_Categorie where Descrizione in (@merce, @luce)); " &
                          "delete from PrimaNota_Categorie where Descrizione in (@merce, @luce)")
            End Try
        End Using
    End Sub

    ' Salva on the Banche and on the Carte di Credito tab: each new account is linked to its own new bank or card.
    <Fact>
    Public Sub ContoPM_NuovaBancaENuovaCarta_ContiCollegati()
        Using c As SqlConnection = QueryTests.Connessione()
            Try
                Prova("conti", "PROVA BANCA", "PROVA CARTA")
                Assert.Equal(1, CInt(Esegui(c, "select count(*) from PrimaNota_Conti c join PrimaNota_Banche b on b.ID = c.IDBanca where c.Descrizione = @banca and b.Banca = @banca and c.IDTipo = 1")))
                Assert.Equal(1, CInt(Esegui(c, "select count(*) from PrimaNota_Conti c join PrimaNota_Carte k on k.ID = c.IDCarta where c.Descrizione = @carta and k.Descrizione = @carta and c.IDTipo = 2")))
            Finally
                Esegui(c, "delete from PrimaNota_Conti where Descrizione in (@banca, @carta); delete from PrimaNota_Banche where Banca = @banca; delete from PrimaNota_Carte where Descrizione = @carta")
            End Try
        End Using
    End Sub
End Class
