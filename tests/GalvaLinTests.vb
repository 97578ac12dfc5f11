Imports System.Data.SqlClient
Imports System.IO
Imports System.Linq
Imports Xunit

' 008 GalvaLin's newsagent jobs: frmInforiv reads a distributor's delivery-note file (*.dat under
' SetEdicola.PathInforiv, the distributor chosen from <DatiPath>agenzie.csb) and RecuperaBolla parses its
' fixed-width lines into ArtsIn (delivered) and ArtsOut (returned); FrmDifformita accepts a discrepancy.
Public Class GalvaLinTests

    ' A fixed-width line: spaces, with each text put at its column (column, text, column, text, ...).
    Private Shared Function Riga(ByVal lunghezza As Integer, ByVal ParamArray campi() As Object) As String
        Dim c() As Char = New String(" "c, lunghezza).ToCharArray()
        For k As Integer = 0 To campi.Length - 1 Step 2
            Dim s As String = CStr(campi(k + 1))
            s.CopyTo(0, c, CInt(campi(k)), s.Length)
        Next
        Return New String(c)
    End Function

    ' An article line (AP) and its detail line (FO delivered, RR returned), as RecuperaBolla reads them.
    Private Shared Function Articolo(ByVal dettaglio As String, ByVal descrizione As String, ByVal codbar As String, ByVal codice As String, ByVal quantita As String) As String()
        Return {Riga(160, 0, "AP", 9, "000001", 27, "000000001", 36, "00042", 44, "20261214", 52, descrizione, 92, "01",
                     94, "000150", 100, "0001200000", 111, codice, 120, "00042", 125, codbar),
                Riga(140, 0, dettaglio, 19, "0000004711", 29, "000000001", 61, quantita, 82, "0000003", 129, "NN", 131, "20261221")}
    End Function

    ' The note's summary line (BC): date, number, kind, copies, amount (25,05).
    Private Shared ReadOnly Chiusura As String = Riga(70, 0, "BC", 2, "001", 9, "20261214", 17, "C", 19, "0000004711", 29, "BOLLA CONSEGNA", 49, "00000200", 57, "000025", 63, "05")

    ' Writes the .dat file (its name: yymmdd, then the distributor's code) in a folder of its own, points
    ' PathInforiv at it, opens frmInforiv on the first distributor of agenzie.csb, picks the note and loads it.
    Private Shared Function Importa(ByVal righe As IEnumerable(Of String)) As GalvaLin.frmInforiv
        Dim dati As String = Path.Combine(QueryTests.AppLocal(), "Dati")
        GalvaLin.Generale.DatiPath = dati & "\"
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "inforiv" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim codice As String = File.ReadAllLines(Path.Combine(dati, "agenzie.csb"))(0).Split("<"c, ">"c)(1)
        File.WriteAllLines(Path.Combine(cartella, Date.Today.ToString("yyMMdd") & codice & ".dat"), righe)
        GalvaLin.SetEdicola.Default.PathInforiv = cartella
        GalvaLin.SetEdicola.Default.UscitaInforiv = 0
        Dim frm As New GalvaLin.frmInforiv
        frm.Show()
        Dim bolle As ListView = CType(frm.Controls.Find("ListView1", True)(0), ListView)
        Assert.Equal(1, bolle.Items.Count)
        bolle.Items(0).Selected = True
        CType(frm.Controls.Find("Button1", True)(0), Button).PerformClick()
        Return frm
    End Function

    ' Delivered articles (FO, and FB on consignment, FU): each pair becomes an ArtsIn entry (raw columns kept) and a
    ' row of the detail list (issue, description, quantity, prices as numbers); the list of notes shows the note's
    ' amount, and the summary line names it; Button2 hands it on.
    <Fact>
    Public Sub FrmInforiv_ImportaGliArticoliConsegnati()
        Dim righe As New List(Of String)
        righe.AddRange(Articolo("FO", "GAZZETTA PROVA", "9771120498008", "GAZZ00001", "0000010"))
        righe.AddRange(Articolo("FO", "SETTIMANALE PROVA", "9771120498015", "SETT00002", "0000004"))
        righe.AddRange(Articolo("FB", "MENSILE PROVA", "9771120498022", "MENS00003", "0000002"))
        righe.AddRange(Articolo("FU", "QUINDICINALE PROVA", "9771120498039", "QUIN00004", "0000003"))
        righe.Add(Chiusura)
        Dim frm As GalvaLin.frmInforiv = Importa(righe)
        Try
            Assert.Equal("25,05", CType(frm.Controls.Find("ListView1", True)(0), ListView).Items(0).SubItems(6).Text)
            Assert.Equal({"FO", "FO", "FB", "FU"}, frm.ArtsIn.Select(Function(a) a.Tipologia2).ToArray())
            Assert.True(frm.ArtsIn(2).ContoDeposito)
            Assert.Null(frm.ArtsOut)
            Assert.Equal("SETTIMANALE PROVA", frm.ArtsIn(1).Descrizione)
            Assert.Equal("9771120498015", frm.ArtsIn(1).Codbar)
            Assert.Equal("0000004", frm.ArtsIn(1).ConsegnatoIN)
            Assert.Equal(New Date(2026, 12, 21), frm.ArtsIn(1).Scadenza)
            Assert.Equal("0000004711", frm.ArtsIn(1).NumBolla)
            Dim dettaglio As ListView = CType(frm.Controls.Find("ListView2", True)(0), ListView)
            Assert.Equal(4, dettaglio.Items.Count)
            Assert.Equal({"00042", "GAZZETTA PROVA", "10", "1,50", "1,200000"}, Enumerable.Range(0, 5).Select(Function(i) dettaglio.Items(0).SubItems(i).Text).ToArray())
            Assert.Equal(4711, frm._Bolla.NumBolla)
            Assert.Equal(New Date(2026, 12, 14), frm._Bolla.DataBolla)
            CType(frm.Controls.Find("Button2", True)(0), Button).PerformClick()
            Assert.True(frm.Esporta)
        Finally
            frm.Close()
        End Try
    End Sub

    ' A delivered and a returned article with the same barcode share one row of the detail list: the returned
    ' one (RR) goes to ArtsOut with its supplied quantity and code.
    <Fact>
    Public Sub FrmInforiv_ResoStessoCodiceABarreSullaStessaRiga()
        Dim righe As New List(Of String)
        righe.AddRange(Articolo("FO", "GAZZETTA PROVA", "9771120498008", "GAZZ00001", "0000010"))
        righe.AddRange(Articolo("RR", "GAZZETTA PROVA", "9771120498008", "GAZZ00009", "0000000"))
        righe.Add(Chiusura)
        Dim frm As GalvaLin.frmInforiv = Importa(righe)
        Try
            Assert.Equal(1, frm.ArtsIn.Length)
            Assert.Equal(1, frm.ArtsOut.Length)
            Dim dettaglio As ListView = CType(frm.Controls.Find("ListView2", True)(0), ListView)
            Assert.Equal(1, dettaglio.Items.Count)
            Assert.Equal("GAZZETTA PROVA", dettaglio.Items(0).SubItems(1).Text)
            Assert.Equal("GAZZ00009", dettaglio.Items(0).SubItems(6).Text)
            Assert.Equal("3", dettaglio.Items(0).SubItems(9).Text)
        Finally
            frm.Close()
        End Try
    End Sub

    ' Two articles on one side with the barcode of one on the other side, whichever side the note lists first: the
    ' first pairs with it, the second has a row of its own, and each shows (per row of the detail list, the delivered
    ' article's description, then the returned one's). With another barcode (015) none pairs: each has a row of its own.
    <Theory>
    <InlineData("FO", "RR", "008", "GAZZETTA UNO|GAZZETTA DUE/|GAZZETTA TRE")>
    <InlineData("RR", "FO", "008", "GAZZETTA DUE|GAZZETTA UNO/GAZZETTA TRE|")>
    <InlineData("FO", "RR", "015", "GAZZETTA UNO|/|GAZZETTA DUE/|GAZZETTA TRE")>
    <InlineData("RR", "FO", "015", "|GAZZETTA UNO/GAZZETTA DUE|/GAZZETTA TRE|")>
    Public Sub FrmInforiv_DueArticoliStessoCodiceABarre_UnaRigaCiascuno(ByVal primo As String, ByVal altri As String, ByVal codbarAltri As String, ByVal attese As String)
        Dim righe As New List(Of String)
        righe.AddRange(Articolo(primo, "GAZZETTA UNO", "9771120498008", "GAZZ00001", "0000010"))
        righe.AddRange(Articolo(altri, "GAZZETTA DUE", "9771120498" & codbarAltri, "GAZZ00002", "0000010"))
        righe.AddRange(Articolo(altri, "GAZZETTA TRE", "9771120498" & codbarAltri, "GAZZ00003", "0000010"))
        righe.Add(Chiusura)
        Dim frm As GalvaLin.frmInforiv = Importa(righe)
        Try
            Dim dettaglio As ListView = CType(frm.Controls.Find("ListView2", True)(0), ListView)
            Assert.Equal(attese, String.Join("/", dettaglio.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text & "|" & r.SubItems(8).Text)))
        Finally
            frm.Close()
        End Try
    End Sub

    ' FrmDifformita's "Bilancia" (Button1) on the selected discrepancy: fewer counted than the note (QB 10, QC 7)
    ' puts the difference on QM and the article's stock (Qu_Ordinario) becomes the sum of its QM; more counted
    ' (QC 12) raises QB. Either way the discrepancy row goes.
    <Theory>
    <InlineData(7, 10, 13)>
    <InlineData(12, 12, 10)>
    Public Sub FrmDifformita_Bilancia_AggiornaLeQuantita(ByVal qc As Integer, ByVal qbAttesa As Integer, ByVal qmAttesa As Integer)
        GalvaLin.Generale.AppLocal = QueryTests.AppLocal() & "\"
        GalvaLin.Generale.Dbase = New GalvaLin.DBNet("TalnevelArch", ".\SQLEXPRESS")
        Using c As SqlConnection = QueryTests.Connessione()
            Try
                Call New SqlCommand("Create Table Edicola_Difformita (ID INTEGER PRIMARY KEY IDENTITY NOT NULL, IDEdicArtBol INTEGER NOT NULL, QC SMALLINT NOT NULL)", c).ExecuteNonQuery()
            Catch ex As SqlException
            End Try
            Dim idArt As Integer = 900000 + qc
            Dim idBolla As Integer = CInt(New SqlCommand("insert into Edicola_Bolle (NumBolla, DataBolla) values (4712, '2026-12-14'); select SCOPE_IDENTITY()", c).ExecuteScalar())
            Dim idArtBol As Integer = CInt(New SqlCommand("insert into Edicola_ArtBol (IDBolla, IDArt, Descrizione, Uscita, QB, QM) values (" & idBolla & ", " & idArt & ", 'PROVA BILANCIA', 12, 10, 10); select SCOPE_IDENTITY()", c).ExecuteScalar())
            Call New SqlCommand("insert into Edicola_Difformita (IDEdicArtBol, QC) values (" & idArtBol & ", " & qc & "); insert into Qu_Ordinario (IDArt, Quantita) values (" & idArt & ", 0)", c).ExecuteNonQuery()
            Dim frm As New GalvaLin.FrmDifformita
            Try
                frm.Show()
                Dim lista As ListView = CType(frm.Controls.Find("ListView1", True)(0), ListView)
                Dim riga As ListViewItem = lista.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(7).Text = CStr(idArtBol))
                riga.Selected = True
                CType(frm.Controls.Find("Button1", True)(0), Button).PerformClick()
                Assert.DoesNotContain(lista.Items.Cast(Of ListViewItem)(), Function(i) i.SubItems(7).Text = CStr(idArtBol))
                Using r As SqlDataReader = New SqlCommand("select QB, QM from Edicola_ArtBol where ID = " & idArtBol, c).ExecuteReader()
                    r.Read()
                    Assert.Equal({qbAttesa, qmAttesa}, {CInt(r(0)), CInt(r(1))})
                End Using
                Assert.Equal(0, CInt(New SqlCommand("select count(*) from Edicola_Difformita where IDEdicArtBol = " & idArtBol, c).ExecuteScalar()))
                Dim scorta As Double = CDbl(New SqlCommand("select Quantita from Qu_Ordinario where IDArt = " & idArt, c).ExecuteScalar())
                Assert.Equal(If(qc < 10, qmAttesa, 0), scorta)
            Finally
                frm.Close()
                Call New SqlCommand("delete from Edicola_Difformita where IDEdicArtBol = " & idArtBol & "; delete from Edicola_ArtBol where ID = " & idArtBol & "; delete from Edicola_Bolle where ID = " & idBolla & "; delete from Qu_Ordinario where IDArt = " & idArt, c).ExecuteNonQuery()
            End Try
        End Using
    End Sub
End Class
