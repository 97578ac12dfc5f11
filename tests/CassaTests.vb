Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

' Talnevel's till (FrmTouch) as the program joins it, behind the licence check: ApriMDIGo (its Crediti, tests/ApriMDIGo/Cassa.vb) opens it
' from the desktop and makes two sales through its own controls, on the folders that the setup lays out.
' The first: three articles by their codes, closed with TOTALE (Enter on the empty entry box). The second: one
' article, SubTotale, payment CREDITO for a customer, closed with Scontrino; then VedoCrediti's window lists the
' debtors. The articles (two categories, each with its type and department, so that each sale's takings stand in
' a department of their own) are added here and taken away at the end.
Public Class CassaTests
    Implements IClassFixture(Of CassaTests.Vendite)

    Public Class Vendite
        Implements IDisposable

        Public ReadOnly Righe As New List(Of String())
        Public ReadOnly ID(3) As Integer
        Public Const Cliente As String = "CASSA22 CLIENTE"

        Private Shared Function Comando(ByVal c As SqlConnection, ByVal sql As String, ParamArray valori() As Object) As Object
            Dim cmd As New SqlCommand(sql, c)
            For i As Integer = 0 To valori.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valori(i))
            Next
            Return cmd.ExecuteScalar()
        End Function

        Public Sub New()
            Dim prezzi() As Double = {1.5, 1.1, 2.5, 2.5}
            Using c As SqlConnection = QueryTests.Connessione()
                Pulisci(c)
                Dim cat(1) As Integer
                For k As Integer = 0 To 1
                    Dim rep As Object = Comando(c, "insert into Reparti (Reparto, Desc_Reparto, IvaVendita) values (@p0, @p1, 22); select SCOPE_IDENTITY()", 17 + k, "CASSA22")
                    cat(k) = CInt(Comando(c, "insert into Categorie (Categoria, IDReparto, IDTipologia, etichetta) values (@p0, @p1, 1, @p0); select SCOPE_IDENTITY()", "CASSA22 " & k, rep))
                    Comando(c, "insert into Sottocatego (IDCatego, Sottocategoria, IDReparto) values (@p0, @p1, @p2)", cat(k), "CASSA22", rep)
                Next
                For i As Integer = 0 To 3
                    ID(i) = CInt(Comando(c, "insert into Articolo (CodiceArticolo, Descrizione, IDCatego, IDSottoCatego, IDTipologia, IDIva) " &
                                         "values (@p0, @p1, @p2, (select max(ID) from Sottocatego where IDCatego = @p2), 1, 1); select SCOPE_IDENTITY()",
                                         "C22" & i, "CASSA22 ARTICOLO " & i, cat(i \ 3)))
                    Comando(c, "insert into CodBar (IDArt, CodBar) values (@p0, @p1); insert into PrzVendita (IDArt, IDListino, PrzVendita) values (@p0, 1, @p2); " &
                               "insert into Qu_Ordinario (IDArt, Quantita) values (@p0, 10)", ID(i), "2200000" & i, prezzi(i))
                Next
            End Using
            Righe.AddRange(TalnevelDesktopTests.ApriMDIGo("Crediti 22000000,22000001,22000002 22000003 """ & Cliente & """ 22000003", 180))
        End Sub

        Private Sub Pulisci(ByVal c As SqlConnection)
            Comando(c, "delete from Movimenti where IDArt in (select ID from Articolo where CodiceArticolo like 'C22%'); " &
                       "delete from CodBar where CodBar like '2200000%'; delete from PrzVendita where IDArt in (select ID from Articolo where CodiceArticolo like 'C22%'); " &
                       "delete from Qu_Ordinario where IDArt in (select ID from Articolo where CodiceArticolo like 'C22%'); delete from Articolo where CodiceArticolo like 'C22%'; " &
                       "delete from Sottocatego where Sottocategoria = @p0; delete from Categorie where Categoria like 'CASSA22%'; delete from Reparti where Desc_Reparto = @p0; " &
                       "delete from Corrispettivi where Reparto in (17, 18)", "CASSA22")
        End Sub

        Public Function Messaggi() As String
            Return String.Join(" | ", Righe.Where(Function(r) r(0) = "Messaggi" AndAlso r(1) <> "").Select(Function(r) r(1)))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Using c As SqlConnection = QueryTests.Connessione()
                Pulisci(c)
            End Using
        End Sub
    End Class

    Private ReadOnly V As Vendite

    Public Sub New(ByVal v As Vendite)
        Me.V = v
    End Sub

    <Fact>
    Public Sub Totale_OgniRigaNeiMovimentiNeiCorrispettiviENelGiornale_LaCassaRestaAperta()
        Assert.True(V.Righe.Any(Function(r) r(0) = "Cassa" AndAlso r(1) = "aperta"), "the till closed; messages: " & V.Messaggi())
        ' the day's file under Movimenti, which the till writes as movimenti\<yyyymmdd>.txt: one line per sold line
        Dim giorno() As String = File.ReadAllLines(Path.Combine(QueryTests.AppLocal(), "Movimenti", Format(Today, "yyyyMMdd") & ".txt"))
        Dim giornale As String = File.ReadAllText(Path.Combine(QueryTests.AppLocal(), "Cassa", "GiornaleFiscale.txt"))
        For i As Integer = 0 To 2
            Assert.Single(giorno, Function(l) l.StartsWith("{" & V.ID(i) & "}{CASSA22 ARTICOLO " & i & "}"))
            Assert.Contains("[CASSA22 ARTICOLO " & i & "]", giornale)
        Next
        Using c As SqlConnection = QueryTests.Connessione()
            Dim cmd As New SqlCommand("select sum(Importo) from Corrispettivi where Reparto = @r", c)
            cmd.Parameters.AddWithValue("@r", 17)
            Assert.Equal(5.1, CDbl(cmd.ExecuteScalar()), 6)
        End Using
    End Sub

    <Fact>
    Public Sub Credito_FinisceInXMLDebitiEVedoCreditiLoElenca()
        Dim debiti As New DataSet
        debiti.ReadXml(Path.Combine(QueryTests.AppLocal(), "Movimenti", "subtotale", "XMLDebiti.xml"))
        Dim righe() As DataRow = debiti.Tables("Debiti").Select("Nome = '" & Vendite.Cliente & "'")
        ' a row for the article, then the amount's
        Assert.Contains("CASSA22 ARTICOLO 3", righe.Select(Function(r) r("Causale").ToString))
        Assert.Equal(2.5, righe.Sum(Function(r) Xml.XmlConvert.ToDouble(r("Importo").ToString)), 6)
        Dim elencato As String() = V.Righe.SingleOrDefault(Function(r) r(0) = "Credito" AndAlso r(1) = Vendite.Cliente)
        Assert.True(elencato IsNot Nothing, "VedoCrediti does not list the credit; messages: " & V.Messaggi())
        Assert.Equal(2.5, CDbl(elencato(2)), 6)
    End Sub

    ' The till's open sale left on free table 1, the next on table 3 (red, the till emptied, the table's line
    ' listed), table 3's sale taken back into the empty till (the table free again), a line added, closed with TOTALE.
    <Fact>
    Public Sub Tavoli_LaVenditaLasciataSulTavoloTornaAllaCassa()
        Dim riga As String = "1 x CASSA22 ARTICOLO 3"
        Assert.Equal({"Tavolo 1/LightCoral/0/" & riga, "Tavolo 3/LightCoral/0/" & riga, "Tavolo 3/PaleGreen/1/", "Tavoli/0/LightCoral/PaleGreen"},
                     V.Righe.Where(Function(r) r(0).StartsWith("Tavol")).Select(Function(r) String.Join("/", r)).ToArray())
    End Sub
End Class
