Imports System.IO
Imports Xunit

' A pizzeria's sale, rung up by ApriMDIGo (its Pizza, tests/ApriMDIGo/Cassa.vb) on the till behind the
' licence check: a pizza of 6,00 in its second format (×2), with an extra of 1,50 (×2 in that format); two more in that
' format, one line of two, the extra on one of them, which splits the line; then the same pizza plainly.
' The category (type Pizzeria), its formats and extra and the pizza are the test's own.
Public Class PizzeriaTests

    <Fact>
    Public Sub FormatoESupplemento_LaRigaDelRegistratoreHaIlPrezzoDellaVendita()
        Dim righe As List(Of String())
        Dim giornale As String = Path.Combine(QueryTests.AppLocal(), "Cassa", "GiornaleFiscale.txt")
        Dim prima As Integer = If(File.Exists(giornale), File.ReadAllLines(giornale).Length, 0)
        Dim cat As Integer = VenditaFixture.Id("insert into Categorie (Categoria, IDReparto, IDTipologia, etichetta, abilita) values (@p0, 1, 7, @p0, 1)", "PIZZE39")
        Dim st As Integer = VenditaFixture.Id("insert into Sottocatego (IDCatego, Sottocategoria, IDReparto) values (@p0, @p1, 1)", cat, "PIZZA39")
        Dim art As Integer = VenditaFixture.Id("insert into Articolo (CodiceArticolo, Descrizione, IDCatego, IDSottoCatego, IDTipologia, IDIva) values (@p0, @p0, @p1, @p2, 7, 1)", "PIZZA39", cat, st)
        VenditaFixture.Id("insert into PrzVendita (IDArt, IDListino, PrzVendita) values (@p0, 1, 6); insert into Qu_Ordinario (IDArt, Quantita) values (@p0, 10)", art)
        For Each f As String() In {New String() {"NORMALE", "1", "0"}, New String() {"MAXI", "2", "1"}}
            Dim idF As Integer = VenditaFixture.Id("insert into Ristora_Formato (Descrizione, IDCatego, costosupp, Big, MezzaPorzio) values (@p0, @p1, @p2, @p3, 0)", f(0), cat, CInt(f(1)), CInt(f(2)))
            VenditaFixture.Id("insert into Ristora_Formati (IDArticolo, IDFormato) values (@p0, @p1)", art, idF)
        Next
        VenditaFixture.Id("insert into Ristora_Supplementi (Descrizione, Supplemento, Esclusione, PrzSupp, IDCatego, PosSupp, PosEscl) values (@p0, 1, 0, 1.5, @p1, 1, 0)", "Bufala", cat)
        Try
            righe = TalnevelDesktopTests.ApriMDIGo("Pizza PIZZE39", 120)
        Finally
            VenditaFixture.Valore("delete from Ristora_Formati where IDArticolo in (select ID from Articolo where IDCatego = @p0); delete from Ristora_Formato where IDCatego = @p0; " &
                                  "delete from Ristora_Supplementi where IDCatego = @p0; delete from PrzVendita where IDArt in (select ID from Articolo where IDCatego = @p0); " &
                                  "delete from Qu_Ordinario where IDArt in (select ID from Articolo where IDCatego = @p0); delete from Movimenti where IDArt in (select ID from Articolo where IDCatego = @p0); " &
                                  "delete from Articolo where IDCatego = @p0; " &
                                  "delete from Sottocatego where IDCatego = @p0; delete from Categorie where ID = @p0", cat)
        End Try

        Assert.Equal(Format(9, "0.00"), righe.Find(Function(r) r(0) = "Pizza")(1))
        Assert.Equal(Format(9 + 6 + 9, "0.00"), righe.Find(Function(r) r(0) = "Pizze")(1))
        Dim scontrino() As String = File.ReadAllLines(giornale).Skip(prima).Where(Function(l) l.StartsWith("[")).ToArray
        Assert.Equal({"[1][PIZZA39 MAX][9][1][VENDITA]", "[1][PIZZA39 MAX][6][1][VENDITA]", "[1][PIZZA39 MAX][9][1][VENDITA]", "[1][PIZZA39][6][1][VENDITA]"}, scontrino)
    End Sub
End Class
