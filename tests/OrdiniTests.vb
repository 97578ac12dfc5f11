Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

' Supplier orders, in Talnevel behind the licence check: ApriMDIGo (tests/ApriMDIGo) with Ordine saves a
' supplier's order through ClsDocumenti and reads it back as the order sheets reopen one (Query\Ordini_Open); with
' EsportaPatentino it has Patentino export a receipt, whose XML values ("12.5") the form reads under the Italian
' culture, as an order. Each test adds a customer (Patentino wants one), a supplier and an article. The various articles'
' order sheet opens in this process, on Talnevel's Generale as Splash leaves it (SchedaArticoloTests).
Public Class OrdiniTests

    Private Shared Function Aggiungi() As Integer()
        Using c As SqlConnection = QueryTests.Connessione()
            Dim cmd As New SqlCommand("insert into Clienti (RagioneSoc) values (@nome); insert into Fornitori (RagioneSoc) values (@nome); select SCOPE_IDENTITY()", c)
            cmd.Parameters.AddWithValue("@nome", "ORDINI")
            Dim idForn As Integer = CInt(cmd.ExecuteScalar())
            cmd = New SqlCommand("insert into Articolo (CodiceArticolo, Descrizione, IDCatego, IDSottoCatego, IDIva, UM, codDir, NumSerie) " &
                                 "values ('9001', @nome, 0, 0, 4, '', '', ''); select SCOPE_IDENTITY()", c)
            cmd.Parameters.AddWithValue("@nome", "ORDINI")
            Return {CInt(cmd.ExecuteScalar()), idForn}
        End Using
    End Function

    Private Shared Sub Elimina(ByVal id() As Integer)
        Using c As SqlConnection = QueryTests.Connessione()
            Dim cmd As New SqlCommand("delete from Doc_Acquisti_Articoli where IDArt = @art; delete from Doc_Acquisti where IDFornitore = @forn; " &
                                      "delete from CodBar where IDArt = @art; delete from PrzVendita where IDArt = @art; " &
                                      "delete from Articolo where ID = @art; delete from Fornitori where ID = @forn; delete from Clienti where RagioneSoc = @nome", c)
            cmd.Parameters.AddWithValue("@art", id(0))
            cmd.Parameters.AddWithValue("@forn", id(1))
            cmd.Parameters.AddWithValue("@nome", "ORDINI")
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' A supplier's document of the type given, with one line of the test's article (quantity, price), to its supplier, today.
    Private Shared Function Documento(ByVal tipo As Talnevel.ClsDocumenti.TypeDocumento, ByVal id() As Integer, ByVal quantita As Double, ByVal prezzo As Double) As Talnevel.ClsDocumenti
        Dim doc As New Talnevel.ClsDocumenti(tipo, Talnevel.ClsDocumenti.TypeDocModalita.Acquisto)
        doc.addArticolo(New Talnevel.ClsDocumenti.StructArtDocumento With {.Articolo = New Talnevel.ClsArticolo(id(0)), .Descrizione = "ORDINI", .Quantita = quantita, .Prezzo = prezzo})
        doc.Fornitore = doc.Fornitore_Return(id(1))
        doc.data = Today
        Return doc
    End Function

    ' A supplier's invoice saved through ClsDocumenti reopens (New ClsDocumenti(ID, modalità), as the documents' list
    ' opens one) as an invoice: the type read from IDTipoDoc is the one that the save wrote.
    <Fact>
    Public Sub Fattura_SalvataERiaperta_ResaFattura()
        SchedaArticoloTests.ImpostaGenerale()
        Dim id() As Integer = Aggiungi()
        Try
            Dim doc As Talnevel.ClsDocumenti = Documento(Talnevel.ClsDocumenti.TypeDocumento.Fattura, id, 1, 5.5)
            doc.save()
            Assert.Equal(Talnevel.ClsDocumenti.TypeDocumento.Fattura, New Talnevel.ClsDocumenti(doc.ID, Talnevel.ClsDocumenti.TypeDocModalita.Acquisto).tipodoc)
        Finally
            Elimina(id)
        End Try
    End Sub

    ' A supplier's credit note is stored negative, and stays so when the same note is saved again (after an edit):
    ' its amount and its line's quantity.
    <Fact>
    Public Sub NotaAccredito_SalvataDueVolte_RestaNegativa()
        SchedaArticoloTests.ImpostaGenerale()
        Dim id() As Integer = Aggiungi()
        Try
            Dim doc As Talnevel.ClsDocumenti = Documento(Talnevel.ClsDocumenti.TypeDocumento.NotaAccredito, id, 2, 5)
            doc.Imponibile = 10
            doc.save()
            doc.save()
            Using c As SqlConnection = QueryTests.Connessione()
                Dim cmd As New SqlCommand("select d.Imponibile, a.Quantita from Doc_Acquisti d inner join Doc_Acquisti_Articoli a on a.IDDoc = d.ID where d.ID = @id", c)
                cmd.Parameters.AddWithValue("@id", doc.ID)
                Using rd As SqlDataReader = cmd.ExecuteReader()
                    Assert.True(rd.Read())
                    Assert.Equal({-10.0, -2.0}, {CDbl(rd(0)), CDbl(rd(1))})
                End Using
            End Using
        Finally
            Elimina(id)
        End Try
    End Sub

    <Fact>
    Public Sub Ordine_SalvatoERilettoDaOrdiniOpen()
        Dim id() As Integer = Aggiungi()
        Try
            ' the line's article, the quantity ordered, the price
            Assert.Equal({"Ordine", CStr(id(0)), "40", CStr(5.5)}, TalnevelDesktopTests.ApriMDIGo("Ordine " & id(0) & " " & id(1), 120).Single(Function(l) l(0) = "Ordine"))
        Finally
            Elimina(id)
        End Try
    End Sub

    ' A receipt of 2 packs saved as one carton gives 2 packs a carton; saved as no carton (less than half of one), the
    ' article's own packaging (1 piece, as it has none).
    <Theory>
    <InlineData("1", 2.0)>
    <InlineData("0", 1.0)>
    Public Sub Patentino_EsportaInOrdine_TieneIPrezzi(ByVal stecche As String, ByVal confezione As Double)
        Dim id() As Integer = Aggiungi()
        Dim oggi As Date = Today
        Dim ricevuta As String = Path.Combine(QueryTests.AppLocal(), "Dati", "Patentini", "999" & oggi.ToString("yyMMdd") & ".xml")
        ' a receipt of 2 packs at 6,25, as FrmPatentino's Salva writes it
        Directory.CreateDirectory(Path.GetDirectoryName(ricevuta))
        File.WriteAllText(ricevuta, "<NewDataSet><DocPatentino><Numero>999</Numero><data>" & oggi.ToString("yyyy-MM-dd") & "T10:00:00</data>" &
            "<NumEsercente>0</NumEsercente><TotImporto>12.5</TotImporto><TotKg>0.04</TotKg><TotStecche>1</TotStecche><sconto>0</sconto>" &
            "<Netto>12.5</Netto><TotSconto>0</TotSconto><Ditta>ORDINI</Ditta><IDDitta>1</IDDitta><scaricato>false</scaricato></DocPatentino>" &
            "<DocElements><ID>" & id(0) & "</ID><CodiceArticolo>9001</CodiceArticolo><Descrizione>ORDINI</Descrizione><Quantita>0.04</Quantita>" &
            "<pacchetti>2</pacchetti><stecche>" & stecche & "</stecche><PrzVenditaKilo>312.5</PrzVenditaKilo><Importo>12.5</Importo></DocElements></NewDataSet>")
        Try
            Dim righe As List(Of String()) = TalnevelDesktopTests.ApriMDIGo("EsportaPatentino ORDINI", 120)
            Assert.Equal("Ordine salvato correttamente.", righe.Single(Function(l) l(0) = "Patentino")(2))
            ' the receipt reloaded and saved again leaves the counter of receipts where it was
            Dim contatore() As String = righe.Single(Function(l) l(0) = "Contatore")
            Assert.Equal(contatore(1), contatore(2))
            Using c As SqlConnection = QueryTests.Connessione()
                Dim cmd As New SqlCommand("select d.Totale, a.Prezzo, a.Quantita, a.Confezione from Doc_Acquisti d inner join Doc_Acquisti_Articoli a on a.IDDoc = d.ID " &
                                          "where d.IDFornitore = @forn and d.LettDoc = 'Pat' and d.NumDoc = 999", c)
                cmd.Parameters.AddWithValue("@forn", id(1))
                Using rd As SqlDataReader = cmd.ExecuteReader()
                    Assert.True(rd.Read())
                    ' the order's total, the price of a pack, the packs, the packs of a carton
                    Assert.Equal({12.5, 6.25, 2.0, confezione}, {rd.GetDouble(0), rd.GetDouble(1), rd.GetDouble(2), rd.GetDouble(3)})
                End Using
            End Using
        Finally
            File.Delete(ricevuta)
            Elimina(id)
        End Try
    End Sub

    ' The various articles' order sheet (from Scheda ordine) of a category whose subcategories' names sort otherwise
    ' than their IDs: 10 SPAGHETTI (PASTA) at 0,60 and 4 OLIO (CONDIMENTI) at 6,00, VAT 21%, typed in their tabs.
    <Fact>
    Public Sub SchedaOrdine_SottocategorieNonInOrdineDiNome_ITotaliDelleRigheOrdinate()
        SchedaArticoloTests.ImpostaGenerale()
        Dim cat As Integer = VenditaFixture.Id("insert into Categorie (Categoria, IDReparto, IDTipologia) values (@p0, 1, 1)", "TEST ORDINE")
        Dim righe As New List(Of Integer)
        Try
            For Each a As Object() In {New Object() {"PASTA", "SPAGHETTI", 0.6, 10}, New Object() {"CONDIMENTI", "OLIO", 6.0, 4}}
                Dim st As Integer = VenditaFixture.Id("insert into Sottocatego (IDCatego, Sottocategoria) values (@p0, @p1)", cat, a(0))
                VenditaFixture.Id("insert into Articolo (CodiceArticolo, Descrizione, IDCatego, IDSottoCatego, IDIva, PrzAcquistoNoDoc) values ('9038', @p0, @p1, @p2, 5, @p3)", a(1), cat, st, a(2))
                righe.Add(a(3))
            Next
            Using f As New Talnevel.FrmSchedaOrdineArticoliVari With {.IDCategoria = cat}
                f.Show()
                For i As Integer = 0 To 1
                    Dim g As DataGridView = f.Controls.Find("OrdDataV" & i, True)(0)
                    g.CurrentCell = g.Rows(0).Cells("Ordina")
                    g.CurrentCell.Value = righe(i)
                    f.GetType.GetMethod("OrdDataV_CellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {g, New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, 0)})
                Next
                Assert.Equal({"30,00", "6,30", "36,30"}, {"Label13", "Label11", "Label5"}.Select(Function(n) f.Controls.Find(n, True)(0).Text))
            End Using
        Finally
            VenditaFixture.Valore("delete from Articolo where IDCatego = @p0; delete from Sottocatego where IDCatego = @p0; delete from Categorie where ID = @p0", cat)
        End Try
    End Sub

    ' Patentino opened with the saved client's index past the list (a client removed since) opens with none chosen; a
    ' pack of 25 g added three times merges into one row of 0,075 kg and 3 packs; the receipt saved, the only one, and
    ' deleted leaves the receipts' list empty.
    <Fact>
    Public Sub Patentino_PacchettiInUnaRiga_RicevutaEliminata()
        Dim id() As Integer = Aggiungi()
        Try
            VenditaFixture.Valore("update Articolo set rapporto = 25 where ID = @p0; insert into CodBar (IDArt, CodBar) values (@p0, '8000000090017'); " &
                                  "insert into PrzVendita (IDArt, IDListino, PrzVendita) values (@p0, 1, 5)", id(0))
            Dim righe As List(Of String()) = TalnevelDesktopTests.ApriMDIGo("RicevutaPatentino ORDINI 9001", 120)
            Assert.Equal({"Cliente", "-1"}, righe.Single(Function(l) l(0) = "Cliente"))
            ' the rows, then the row: code, description, kilos, packs, cartons, amount
            Assert.Equal({"Righe", "1", "9001", "ORDINI", "0,075", "3", "3", "15,00"}, righe.Single(Function(l) l(0) = "Righe"))
            Assert.Equal({"Ricevute", "0"}, righe.Single(Function(l) l(0) = "Ricevute").Take(2))
        Finally
            Elimina(id)
        End Try
    End Sub
End Class
