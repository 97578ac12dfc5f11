Imports System.Data.SqlClient
Imports System.IO
Imports System.Linq
Imports Xunit

' The till's sale, rung up once by ApriMDIGo (tests/ApriMDIGo/Cassa.vb) behind the licence check, as a
' cashier does: an article entered and taken off again with -, then sold 3 times, one returned, one at 3,50 with 10 + Sconto, one at two price lists and the
' Fattura made from that sale. The register is set to one that is neither RCH nor Ditron (as ConfigReg does), so that
' Crea Documento offers the documents; a department, a category with a subcategory, category 9 (the discount's) when
' it is missing, the articles with their stock, a second price list and a customer are the test's own.
Public Class VenditaFixture
    Implements IDisposable

    ''' <summary>
    ''' The tab-split lines that ApriMDIGo printed: a name such as Incasso, Messaggi, Sconto or
    ''' Listini, then its value. The constructor fills it once, and all tests read it.
    ''' </summary>
    Public ReadOnly Righe As New List(Of String())
    ''' <summary>
    ''' Maps each barcode to the ID of the article created for it.
    ''' </summary>
    Public ReadOnly Art As New Dictionary(Of String, Integer)
    Public ReadOnly IDCli As Integer
    ''' <summary>
    ''' The IDs of the fixture's own rows, which Dispose deletes.
    ''' </summary>
    Private ReadOnly IDRep, IDCat, IDSt, IDList As Integer
    ''' <summary>
    ''' True only when category 9 was missing and the fixture inserted it; Dispose deletes ID 9 only
    ''' in that case.
    ''' </summary>
    Private ReadOnly Cat9 As Boolean
    Private ReadOnly CassaTxt As String = Path.Combine(QueryTests.AppLocal(), "Cassa", "ECR", "cassa.txt")
    ''' <summary>
    ''' The register file's text as found, written back in Dispose.
    ''' </summary>
    Private ReadOnly Registro As String
    Private ReadOnly Movimenti As String = Path.Combine(QueryTests.AppLocal(), "movimenti")
    ''' <summary>
    ''' True only when neither spelling of the folder existed, so Dispose removes only a folder the
    ''' fixture created.
    ''' </summary>
    Private ReadOnly NuoviMovimenti As Boolean

    Public Shared Function Id(ByVal sql As String, ByVal ParamArray p() As Object) As Integer
        Using c As SqlConnection = QueryTests.Connessione()
            Dim cmd As New SqlCommand(sql & "; select SCOPE_IDENTITY()", c)
            For i As Integer = 0 To p.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, p(i))
            Next
            Dim r As Object = cmd.ExecuteScalar()
            Return If(IsDBNull(r), 0, CInt(r))
        End Using
    End Function

    ''' <summary>
    ''' Binds its arguments as Id does and returns the first column of the first row unconverted.
    ''' </summary>
    Public Shared Function Valore(ByVal sql As String, ByVal ParamArray p() As Object) As Object
        Using c As SqlConnection = QueryTests.Connessione()
            Dim cmd As New SqlCommand(sql, c)
            For i As Integer = 0 To p.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, p(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub Articolo(ByVal nome As String, ByVal codbar As String, ByVal ParamArray prezzi() As Double)
        ' The barcode also serves as the article code; every article gets VAT 1 and type 1, in the
        ' test's category and subcategory.
        Dim a As Integer = Id("insert into Articolo (CodiceArticolo, Descrizione, IDCatego, IDSottoCatego, IDTipologia, IDIva) values (@p0, @p1, @p2, @p3, 1, 1)", codbar, nome, IDCat, IDSt)
        Id("insert into CodBar (IDArt, CodBar) values (@p0, @p1)", a, codbar)
        ' Every article starts with 10 in stock in both tables, so the sale test expects 10 - 3 =
        ' 7 and 10 + 1 = 11.
        Id("insert into Qu_Ordinario (IDArt, Quantita) values (@p0, 10)", a)
        Id("insert into Magazzini_Qu (IDArt, IDMaga, Quantita, Predefinito) values (@p0, 1, 10, 1)", a)
        ' Price list 1 always gets the first price. Only an article given a second price gets one
        ' in the test's list, as TEST LISTINI does at 1 and 1.3.
        Id("insert into PrzVendita (IDArt, IDListino, PrzVendita) values (@p0, 1, @p1)", a, prezzi(0))
        If prezzi.Length > 1 Then Id("insert into PrzVendita (IDArt, IDListino, PrzVendita) values (@p0, @p1, @p2)", a, IDList, prezzi(1))
        Art(codbar) = a
    End Sub

    Public Sub New()
        ' Department 98 also lets Dispose delete the takings this sale books under it.
        IDRep = Id("insert into Reparti (Reparto, Desc_Reparto, IvaVendita) values (98, @p0, 20)", "TEST CASSA")
        IDCat = Id("insert into Categorie (Categoria, IDReparto, IDTipologia, etichetta) values (@p0, @p1, 1, @p0)", "TEST CASSA", IDRep)
        IDSt = Id("insert into Sottocatego (IDCatego, Sottocategoria, IDReparto) values (@p0, @p1, @p2)", IDCat, "TEST CASSA", IDRep)
        Cat9 = CInt(Valore("select count(*) from Categorie where ID = 9")) = 0
        ' identity_insert forces the ID to 9; the category is marked invisible and placed in the
        ' test department.
        If Cat9 Then Id("set identity_insert Categorie on; insert into Categorie (ID, Categoria, IDReparto, IDTipologia, invisibile) values (9, @p0, @p1, 1, 1); set identity_insert Categorie off", "TEST SCONTI", IDRep)
        IDList = Id("insert into PrzVendita_Listini (Listino) values (@p0)", "TEST BANCO")
        IDCli = Id("insert into Clienti (RagioneSoc) values (@p0)", "TEST CASSA")
        Articolo("TEST VENDUTO", "9990000000101", 1)
        Articolo("TEST RESO", "9990000000102", 2)
        Articolo("TEST SCONTATO", "9990000000103", 3.5)
        Articolo("TEST LISTINI", "9990000000104", 1, 1.3)
        Registro = File.ReadAllText(CassaTxt)
        ' Every flag written as "][1]" becomes "][0]". The second Replace then sets only the entry
        ' it names back to 1.
        File.WriteAllText(CassaTxt, System.Text.RegularExpressions.Regex.Replace(Registro, "\]\[1\]", "][0]").Replace("[EPSON][0]", "[EPSON][1]"))
        ' the journal's folder (until the data files lay it out)
        NuoviMovimenti = Not Directory.Exists(Movimenti) AndAlso Not Directory.Exists(Path.Combine(QueryTests.AppLocal(), "Movimenti"))
        If NuoviMovimenti Then Directory.CreateDirectory(Movimenti)
        ' The helper's settings are reset, so the licence check comes up as on a first start.
        TalnevelDesktopTests.ImpostazioniDelHelper()

        ' ApriMDIGo gets "Cassa", the article barcodes, and then the names of the test's price
        ' list and customer, each quoted as one argument; it has at most 300 seconds.
        Righe.AddRange(TalnevelDesktopTests.ApriMDIGo("Cassa " & String.Join(" ", Art.Keys) & " ""TEST BANCO"" ""TEST CASSA""", 300))
    End Sub

    ' The day's takings after each step of the sale.
    Public Function Incassi() As Double()
        ' The value of each Incasso line in output order, parsed with the current culture.
        Return Righe.Where(Function(r) r(0) = "Incasso").Select(Function(r) CDbl(r(1))).ToArray()
    End Function

    Public Function Riga(ByVal nome As String) As String
        ' Looks for the first line with that name; "(none)" stands in for a missing line, so a
        ' failed assertion shows it.
        Dim r As String() = Righe.FirstOrDefault(Function(x) x(0) = nome)
        Return If(r Is Nothing, "(none)", r(1))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Rows are deleted children first: barcodes, stock, prices and movements before each
        ' article, document lines before documents, then subcategory, category and department.
        File.WriteAllText(CassaTxt, Registro)
        If NuoviMovimenti Then Directory.Delete(Movimenti, True)
        TalnevelDesktopTests.ImpostazioniDelHelper()
        Using c As SqlConnection = QueryTests.Connessione()
            For Each a As Integer In Art.Values
                Dim cmd As New SqlCommand("delete from CodBar where IDArt = @a; delete from Qu_Ordinario where IDArt = @a; delete from Magazzini_Qu where IDArt = @a; " &
                                          "delete from PrzVendita where IDArt = @a; delete from Movimenti where IDArt = @a; delete from Articolo where ID = @a", c)
                cmd.Parameters.AddWithValue("@a", a)
                cmd.ExecuteNonQuery()
            Next
            Dim d As New SqlCommand("delete from Doc_Vendita_Articoli where IDDoc in (select ID from Doc_Vendita where IDFornitore = @cli); delete from Doc_Vendita where IDFornitore = @cli; " &
                                    "delete from Clienti where ID = @cli; delete from PrzVendita_Listini where ID = @list; delete from Corrispettivi where Reparto = 98; " &
                                    "delete from Sottocatego where ID = @st; delete from Categorie where ID = @cat" & If(Cat9, " or ID = 9", "") & "; delete from Reparti where ID = @rep", c)
            d.Parameters.AddWithValue("@cli", IDCli)
            d.Parameters.AddWithValue("@list", IDList)
            d.Parameters.AddWithValue("@st", IDSt)
            d.Parameters.AddWithValue("@cat", IDCat)
            d.Parameters.AddWithValue("@rep", IDRep)
            d.ExecuteNonQuery()
        End Using
        ' Pooled connections are released, so none stays open on the database after the run.
        SqlConnection.ClearAllPools()
    End Sub
End Class

Public Class VenditaTests
    Implements IClassFixture(Of VenditaFixture)

    ''' <summary>
    ''' xUnit builds the fixture once and passes that same instance to every test of this class.
    ''' </summary>
    Private ReadOnly F As VenditaFixture

    Public Sub New(ByVal f As VenditaFixture)
        Me.F = f
    End Sub

    <Fact>
    Public Sub VenditaDi3_ResoDi1_LaGiacenzaScendeDi3ESaleDi1()
        ' no message box on the way but the document's
        Assert.True(F.Righe.Where(Function(r) r(0) = "Messaggi").All(Function(r) r(1) = "" OrElse r(1) = "Documento salvato"), String.Join(" ", F.Righe.Select(Function(r) String.Join(":", r))))
        ' Both stock tables must agree: the sold article went from 10 to 7, and the returned one
        ' from 10 to 11.
        For Each tabella As String In {"Qu_Ordinario", "Magazzini_Qu"}
            Assert.Equal(7.0, CDbl(F.Valore("select Quantita from " & tabella & " where IDArt = @p0", F.Art("9990000000101"))))
            Assert.Equal(11.0, CDbl(F.Valore("select Quantita from " & tabella & " where IDArt = @p0", F.Art("9990000000102"))))
        Next
    End Sub

    <Fact>
    Public Sub DieciPiuSconto_StessoTotaleSulRegistratoreNeiCorrispettivi()
        ' 3.50 less 10% is 3.15. The third reading of the takings less the second must equal that,
        ' to two decimal places.
        Assert.Equal(Format(3.15, "0.00"), F.Riga("Sconto"))
        Dim incassi() As Double = F.Incassi()
        Assert.Equal(3.15, incassi(2) - incassi(1), 2)
        ' the receipt: the article, then the percentage that the register takes off
        Dim giornale() As String = File.ReadAllLines(Path.Combine(QueryTests.AppLocal(), "Cassa", "GiornaleFiscale.txt"))
        ' The journal holds every run, so the last line for the article is the one from this sale.
        Dim i As Integer = Array.FindLastIndex(giornale, Function(l) l.Contains("[TEST SCONTATO]"))
        ' CStr gives 3.5 in the current culture's form, the same form the journal is expected to
        ' hold.
        Assert.StartsWith("[1][TEST SCONTATO][" & CStr(3.5) & "]", giornale(i))
        Assert.StartsWith("[10][SCONTO][0]", giornale(i + 1))
    End Sub

    <Fact>
    Public Sub FatturaDaUnaVenditaADuePrezzi_HaLeDueRigheEIlTotale()
        ' 1 from list 1 plus 1.3 from the test list makes 2.3. The invoice must total that and
        ' carry two lines for the article.
        Assert.Equal(Format(2.3, "0.00"), F.Riga("Listini"))
        Assert.Equal(2.3, CDbl(F.Valore("select Totale from Doc_Vendita where IDFornitore = @p0", F.IDCli)), 2)
        Assert.Equal(2, CInt(F.Valore("select count(*) from Doc_Vendita_Articoli a inner join Doc_Vendita d on d.ID = a.IDDoc where d.IDFornitore = @p0 and a.IDArt = @p1", F.IDCli, F.Art("9990000000104"))))
    End Sub
End Class
