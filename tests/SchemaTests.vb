Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

' The TalnevelArch database. scripts/steps/30-database.sh runs AddDB.exe, which attaches it through
' DBNet.AgganciaDatabase with its data file under <AppLocal>\Dati\TalnevelDB; the SQL Server stand-in makes that
' file from 007_Talnevel/src/Dati/TalnevelArch.sql. Every table that the code names is read back through
' DBNet.EseguiQuery, as the code reads it (each is first probed without DBNet, whose errors are message boxes).
Public Class SchemaTests

    ' The tables named by the SQL text, SQLAddrecord/SQLUpdateRecord calls and named queries of 002, 005, 007 and 008;
    ' those that 007's migrations create (Doc_*_Convertiti, Edicola_Difformita, Ristora_Formato/Formati/Supplementi) come later.
    Private Shared ReadOnly Tabelle() As String = {
        "Articolo", "Touch_Img", "Qu_Ordinario", "CodBar", "Art_Confezioni", "PrzVendita_Listini", "PrzVendita",
        "Categorie", "Sottocatego", "Reparti", "Iva", "Tipologia", "TipoVendita", "Ubicazione", "Garanzia",
        "Aggio_Variabile", "Riordino", "Magazzini", "Magazzini_Qu", "Bar_Dose", "Bar_Dosi", "Bar_Dosi_PrzVendita",
        "Bar_Composti", "Movimenti", "Corrispettivi", "Lotterie_Vincite", "Comuni", "Clienti", "Fornitori",
        "Clienti_SchedaPagamenti", "Fornitori_SchedaPagamenti", "Clienti_Spese", "Fornitori_Spese",
        "Clienti_Destinazioni", "Zone_Vendita", "Agenti", "Agenti_TipoProvvigioni", "Agenti_Provvigioni", "Operatori",
        "Operatori_Gruppi", "operatori_TipoPermessi", "Operatori_AssoPermessi", "Doc_Vendita", "Doc_Acquisti",
        "Doc_Vendita_Articoli", "Doc_Acquisti_Articoli", "Doc_Vendita_SchedaPagamenti",
        "Doc_Acquisti_SchedaPagamenti", "Doc_Vendita_PagamentiDilazionati", "Doc_Acquisti_PagamentiDilazionati",
        "Doc_Trasporto_Vendita", "Doc_Trasporto_Acquisti", "Spese_RiferimentiLex", "Spese",
        "Spese_SchedaPagamenti_Vendita", "Spese_SchedaPagamenti_Acquisti", "PrimaNota", "PrimaNota_Banche",
        "PrimaNota_Carte", "PrimaNota_Conti", "PrimaNota_Categorie", "PrimaNota_Sottocatego", "PrimaNota_Suddividi",
        "PrimaNota_Trasferimenti", "Edicola_Bolle", "Edicola_ArtBol", "Edicola_Resi", "Edicola_Provvisori",
        "Edicola_Rapporto", "Edicola_Collezione", "Edicola_StatoCollezioni", "Lib_Autore", "Lib_Editore", "Lib_ArtAE",
        "Ristora_Tav_Sale", "Ristora_Tav_Camerieri",
        "Ristora_Transazioni_Elenco", "Ristora_Transazioni", "Ristora_Trans_Supple"}

    <Fact>
    Public Sub AddDB_LasciaTalnevelArch_ConOgniTabellaCheIlCodiceNomina()
        Assert.True(File.Exists(Path.Combine(QueryTests.AppLocal(), "Dati", "TalnevelDB", "TalnevelArch_dat.mdf")))
        Dim mancanti As New List(Of String)
        Using c As SqlConnection = QueryTests.Connessione()
            For Each t As String In Tabelle
                Try
                    Call New SqlCommand("select * from " & t & " where 1 = 0", c).ExecuteReader().Close()
                Catch ex As SqlException
                    mancanti.Add(t & ": " & ex.Message)
                End Try
            Next
            ' The VAT rates that the migrations look up by value: ID 1 is 20%, which they turn off for 21%.
            Assert.Equal(20.0, CDbl(New SqlCommand("select Iva from Iva where ID = 1", c).ExecuteScalar()))
        End Using
        Assert.Empty(mancanti)
        Dim Dbase As New Trasfert.DBNet("TalnevelArch", "SQLEXPRESS")
        For Each t As String In Tabelle
            Dim r As SqlDataReader = Dbase.EseguiQuery("select * from " & t)
            Assert.True(r.FieldCount > 1, t)
            r.Close()
        Next
        Dbase.closeDB()
    End Sub

    ' The reference rows at the IDs and names by which the code reads them, read through GalvaLin's CategoSys and
    ' CLListini (Query\Categorie, Query\Listini) as Talnevel and Libreria read them.
    <Fact>
    Public Sub RigheDiRiferimento_AgliIDCheIlCodiceLegge()
        QueryTests.ImpostaGenerale()
        Dim cat As New GalvaLin.RoutForm.CategoSys
        ' 1 the tobacco order's and FrmUpdate's, 6 FrmVincite's, 8 Libreria's, 9 the till's discount and surcharge line:
        ' system categories of their type with a department (CaricaTransazione takes it as a Short, SalvaVincite by name)
        Dim attesi As New Dictionary(Of Integer, GalvaLin.ClsArticolo.CatTipology) From {
            {1, GalvaLin.ClsArticolo.CatTipology.Tabacchi}, {6, GalvaLin.ClsArticolo.CatTipology.Lotterie},
            {8, GalvaLin.ClsArticolo.CatTipology.Edicola}, {9, GalvaLin.ClsArticolo.CatTipology.Ordinario}}
        For Each kv As KeyValuePair(Of Integer, GalvaLin.ClsArticolo.CatTipology) In attesi
            Assert.True(cat.CategoSistema(kv.Key), CStr(kv.Key))
            Assert.Equal(kv.Value, cat.Tipologia(kv.Key))
            Assert.True(CShort(cat.CategoField(kv.Key, GalvaLin.RoutForm.CategoSys.campo.Reparto)) > 0, CStr(kv.Key))
            ' the till's button text
            Assert.Equal(cat.CategoField(kv.Key, GalvaLin.RoutForm.CategoSys.campo.Categoria), cat.CategoField(kv.Key, GalvaLin.RoutForm.CategoSys.campo.Etichetta))
        Next
        Assert.Equal("LOTTERIE", cat.CategoField(6, GalvaLin.RoutForm.CategoSys.campo.Categoria))
        ' FrmVincite pays on the first subcategory of 6; the tobacco order has a tab for each of 1's, Libreria a genre of 8's
        For Each id As Integer In {1, 6, 8}
            cat.CaricaSottoCatego(id)
            Assert.True(cat.CountST > 0, CStr(id))
        Next
        ' VarVendita's list: ID 1, DETTAGLIO
        Dim listino As GalvaLin.RoutForm.CLListini.Listini = New GalvaLin.RoutForm.CLListini().Item(0)
        Assert.Equal(1, listino.IDListino)
        Assert.Equal("DETTAGLIO", listino.Listino)
    End Sub
End Class
