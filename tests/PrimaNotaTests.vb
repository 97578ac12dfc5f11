Imports System.Data.SqlClient
Imports System.IO
Imports System.Linq
Imports Xunit

' The prima nota, through tests/PrimaNotaProva: Talnevel's screens in a program with Talnevel's name, on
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

    Private Shared Function Esegui(ByVal c As SqlConnection, ByVal sql As String, ByVal ParamArray valori() As String) As Object
        Dim cmd As New SqlCommand(sql, c)
        For i As Integer = 0 To valori.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, valori(i))
        Next
        cmd.Parameters.AddWithValue("@merce", "PROVA MERCE")
        cmd.Parameters.AddWithValue("@luce", "PROVA LUCE")
        cmd.Parameters.AddWithValue("@conto", "PROVA CASSA")
        cmd.Parameters.AddWithValue("@banca", "PROVA BANCA")
        cmd.Parameters.AddWithValue("@carta", "PROVA CARTA")
        Return cmd.ExecuteScalar()
    End Function

    ' The expense's splits (category, subcategory, amount) as FrmSuddividi's Immetti hands them back: saved by Add
    ' under the movement, read back by openConto with the account's movements; a split with no subcategory keeps
    ' its row's category, and one whose name another category's subcategory shares is that of its row's category.
    <Theory>
    <InlineData("PROVA SCAFFALE")>
    <InlineData("")>
    Public Sub Movimento_SuddivisoSuDueCategorie_SalvatoERiletto(ByVal sottocatego As String)
        Using c As SqlConnection = QueryTests.Connessione()
            Esegui(c, "insert into PrimaNota_Conti (Descrizione, IDTipo, Principale, sistema, attivo) values (@conto, 0, 0, 0, 1); " &
                      "insert into PrimaNota_Categorie (Descrizione, entrata) values (@merce, 0); " &
                      "insert into PrimaNota_Sottocatego (IDCategoria, Descrizione) values (SCOPE_IDENTITY(), 'PROVA SCAFFALE'); " &
                      "insert into PrimaNota_Sottocatego (IDCategoria, Descrizione) select ID, 'PROVA BOLLETTA' from PrimaNota_Categorie where Descrizione = @merce; " &
                      "insert into PrimaNota_Categorie (Descrizione, entrata) values (@luce, 0); " &
                      "insert into PrimaNota_Sottocatego (IDCategoria, Descrizione) values (SCOPE_IDENTITY(), 'PROVA BOLLETTA')")
            Try
                Dim righe() As String = Prova("movimento", "PROVA CASSA", "PROVA FORNITORE", "PROVA MERCE;" & sottocatego & ";80", "PROVA LUCE;PROVA BOLLETTA;40,5")
                Assert.Equal({"Movimento" & vbTab & "PROVA FORNITORE" & vbTab & "Uscita" & vbTab & "120,5" & vbTab & "True",
                              "Suddivisione" & vbTab & "PROVA MERCE" & vbTab & sottocatego & vbTab & "80",
                              "Suddivisione" & vbTab & "PROVA LUCE" & vbTab & "PROVA BOLLETTA" & vbTab & "40,5"}, righe)
            Finally
                Esegui(c, "delete from PrimaNota_Suddividi where IDPrimaNota in (select ID from PrimaNota where IDConto in (select ID from PrimaNota_Conti where Descrizione = @conto)); " &
                          "delete from PrimaNota where IDConto in (select ID from PrimaNota_Conti where Descrizione = @conto); delete from PrimaNota_Conti where Descrizione = @conto; " &
                          "delete from PrimaNota_Sottocatego where IDCategoria in (select ID from PrimaNota_Categorie where Descrizione in (@merce, @luce)); " &
                          "delete from PrimaNota_Categorie where Descrizione in (@merce, @luce)")
            End Try
        End Using
    End Sub

    ' Salva on the Banche and on the Carte di Credito tab: each new account is linked to its own new bank or card; the
    ' new bank is in the list at once, and picked there, then Nuova scheda, leaves the initial balance open for the next bank.
    ' Modifica with no bank selected leaves the next bank to be saved as new; a bank without an IBAN, picked after one with
    ' it, is modified without it; Modifica on the card of the account picked renames that card, with no new card or account.
    <Fact>
    Public Sub ContoPM_NuovaBancaENuovaCarta_ContiCollegati()
        Using c As SqlConnection = QueryTests.Connessione()
            Try
                Assert.Equal({"Banca" & vbTab & "PROVA BANCA", "SaldoIniziale" & vbTab & "True"}, Prova("conti", "PROVA BANCA", "PROVA CARTA"))
                Assert.Equal(1, CInt(Esegui(c, "select count(*) from PrimaNota_Conti c join PrimaNota_Banche b on b.ID = c.IDBanca where c.Descrizione = @banca and b.Banca = @banca and c.IDTipo = 1")))
                Assert.Equal(1, CInt(Esegui(c, "select count(*) from PrimaNota_Banche where Banca = @p0 and isnull(IBAN, '') = ''", "PROVA BANCA 2")))
                Assert.Equal(1, CInt(Esegui(c, "select count(*) from PrimaNota_Conti c join PrimaNota_Carte k on k.ID = c.IDCarta where c.Descrizione = @carta and k.Descrizione = @p0 and c.IDTipo = 2", "PROVA CARTA 2")))
                Assert.Equal(1, CInt(Esegui(c, "select count(*) from PrimaNota_Carte where Descrizione in (@carta, @p0)", "PROVA CARTA 2")))
                Assert.Equal(1, CInt(Esegui(c, "select count(*) from PrimaNota_Conti where Descrizione in (@carta, @p0)", "PROVA CARTA 2")))
            Finally
                Esegui(c, "delete from PrimaNota_Conti where Descrizione in (@banca, @carta, @p0, @p1); delete from PrimaNota_Banche where Banca in (@banca, @p0); " &
                          "delete from PrimaNota_Carte where Descrizione in (@carta, @p1)", "PROVA BANCA 2", "PROVA CARTA 2")
            End Try
        End Using
    End Sub

    ' Through the desktop's "Prima nota: conti": two banks and two cards, then an account of type Banca with
    ' the second bank picked in the list and one of type Carta with the first card: each is linked to the one picked.
    <Fact>
    Public Sub ContoPM_BancaECartaScelteNellaLista_ContiCollegati()
        Dim p As Process = EmailAggiornamentiTests.Talnevel()
        Try
            EmailAggiornamentiTests.Comandi(p, "Voce|Prima nota: conti", "TabControl1|SelectedIndex|1", "TextBox4|Text|PROVA BANCA A", "Button6|PerformClick",
                "TextBox4|Text|PROVA BANCA B", "Button6|PerformClick", "TabControl1|SelectedIndex|2", "TextBox18|Text|PROVA CARTA A", "Button8|PerformClick",
                "TextBox18|Text|PROVA CARTA B", "Button8|PerformClick", "TabControl1|SelectedIndex|0", "TextBox1|Text|PROVA CONTO BANCA",
                "RadioButton2|Checked|True", "ComboBox1|Text|PROVA BANCA B", "Button2|PerformClick", "TextBox1|Text|PROVA CONTO CARTA",
                "RadioButton3|Checked|True", "ComboBox1|Text|PROVA CARTA A", "Button2|PerformClick", "Chiudi")
        Finally
            EmailAggiornamentiTests.Fine(p)
        End Try
        Using c As SqlConnection = QueryTests.Connessione()
            Try
                Assert.Equal("PROVA BANCA B", Esegui(c, "select b.Banca from PrimaNota_Conti c join PrimaNota_Banche b on b.ID = c.IDBanca where c.Descrizione = @p0", "PROVA CONTO BANCA"))
                Assert.Equal("PROVA CARTA A", Esegui(c, "select k.Descrizione from PrimaNota_Conti c join PrimaNota_Carte k on k.ID = c.IDCarta where c.Descrizione = @p0", "PROVA CONTO CARTA"))
            Finally
                Esegui(c, "delete from PrimaNota_Conti where Descrizione in (@p0, @p1, @p2, @p3, @p4, @p5); delete from PrimaNota_Banche where Banca in (@p0, @p1); " &
                          "delete from PrimaNota_Carte where Descrizione in (@p2, @p3)", "PROVA BANCA A", "PROVA BANCA B", "PROVA CARTA A", "PROVA CARTA B", "PROVA CONTO BANCA", "PROVA CONTO CARTA")
            End Try
        End Using
    End Sub
End Class
