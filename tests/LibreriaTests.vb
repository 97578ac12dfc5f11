Imports System.Data.SqlClient
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine
Imports Libreria
Imports Xunit

' 002 Libreria's delivery notes: FrmEdicola's note class ClsBolleEdicole (load, returns, save,
' reopen) and the screens FrmEdicola opens, on TalnevelArch through the SQL Server stand-in. Libreria's Generale is
' set as Inizio leaves it (folders under HOME, the connection, the caches), with a supplier, a "Libri" subcategory
' (category 8) and two books of their own; every test removes what it wrote.
Public Class LibreriaTests
    Implements IDisposable

    Private Shared ReadOnly Gen As Type = GetType(FrmEdicola).Assembly.GetType("Libreria.Generale")
    Private ReadOnly c As SqlConnection = QueryTests.Connessione()
    Private ReadOnly IDForn, IDSotto, IDArt1, IDArt2 As Integer

    Public Sub New()
        Try
            ' The table that 007's migrations add (Generale.VerificaAggiornamentiSplash), which ApriBolla reads.
            Esegui("Create Table Edicola_Difformita (ID INTEGER PRIMARY KEY IDENTITY NOT NULL, IDEdicArtBol INTEGER NOT NULL, QC SMALLINT NOT NULL)")
        Catch ex As SqlException
        End Try
        IDForn = Id("insert into Fornitori (RagioneSoc) values ('TEST LIBRI')")
        IDSotto = Id("insert into Sottocatego (IDCatego, Sottocategoria) values (8, 'TEST NARRATIVA')")
        IDArt1 = Libro("TEST ROSA", "9990000000011", 15, 10.5)
        IDArt2 = Libro("TEST STORIA", "9990000000028", 13, 9)
        Dim app As String = QueryTests.AppLocal() & "\"
        For Each g As Type In {Gen, GetType(GalvaLin.QueryGest).Assembly.GetType("GalvaLin.Generale")}
            g.GetField("AppPath").SetValue(Nothing, app)
            g.GetField("AppLocal").SetValue(Nothing, app)
            g.GetField("DatiPath").SetValue(Nothing, app & "Dati\")
            g.GetField("DatiLocal").SetValue(Nothing, app & "Dati\")
        Next
        Gen.GetField("Dbase").SetValue(Nothing, New Libreria.DBNet("TalnevelArch", ".\SQLEXPRESS", ""))
        Gen.GetMethod("AggiornaAllDtable").Invoke(Nothing, Nothing)
        GetType(GalvaLin.QueryGest).Assembly.GetType("GalvaLin.Generale").GetField("Dbase").SetValue(Nothing, New GalvaLin.DBNet("TalnevelArch", ".\SQLEXPRESS"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Esegui("delete from Edicola_Resi where IDArtBol in (select ID from Edicola_ArtBol where IDArt in (" & IDArt1 & "," & IDArt2 & "))")
        Esegui("delete from Edicola_Bolle where IDFornitore = " & IDForn)
        For Each t As String In {"Edicola_ArtBol", "CodBar", "PrzVendita", "Qu_Ordinario"}
            Esegui("delete from " & t & " where IDArt in (" & IDArt1 & "," & IDArt2 & ")")
        Next
        Esegui("delete from Articolo where ID in (" & IDArt1 & "," & IDArt2 & "); delete from Sottocatego where ID = " & IDSotto & "; delete from Fornitori where ID = " & IDForn)
        c.Dispose()
    End Sub

    Private Function Id(ByVal sql As String) As Integer
        Return CInt(New SqlCommand(sql & "; select SCOPE_IDENTITY()", c).ExecuteScalar())
    End Function

    ' A control that the form declares Friend (WithEvents), as the form's own code reaches it.
    Private Shared Function Ctl(Of T)(ByVal frm As Object, ByVal nome As String) As T
        Return CType(frm.GetType().GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm), T)
    End Function

    Private Sub Esegui(ByVal sql As String)
        Call New SqlCommand(sql, c).ExecuteNonQuery()
    End Sub

    Private Function Libro(ByVal titolo As String, ByVal codbar As String, ByVal vendita As Double, ByVal acquisto As Double) As Integer
        Dim a As Integer = Id("insert into Articolo (CodiceArticolo, Descrizione, IDCatego, IDSottoCatego, IDTipologia, PrzAcquistoNoDoc) values ('" & titolo.Substring(5, 3) & "', '" & titolo & "', 8, " & IDSotto & ", 5, " & acquisto.ToString(Globalization.CultureInfo.InvariantCulture) & ")")
        Esegui("insert into CodBar (IDArt, CodBar) values (" & a & ", '" & codbar & "'); insert into PrzVendita (IDArt, IDListino, PrzVendita) values (" & a & ", 1, " & vendita & ")")
        Return a
    End Function

    ' A note of this test's supplier: the book found by its barcode, as TextBox2 finds it, on the load list as
    ' Aggiungi (Button21) puts it there (on consignment).
    Private Function Nota(ByVal ParamArray codbar() As String) As FrmEdicola.ClsBolleEdicole
        Dim cl As New FrmEdicola.ClsBolleEdicole(FrmEdicola.ClsEdicola.EnuTipoBolla.Libreria)
        cl.IDFornitore = IDForn
        Dim b As FrmEdicola.ClsEdicola.StrBolla = cl.Bolla
        b.Num = 7
        b.DataBolla = Date.Today
        b.TipoBolla = FrmEdicola.ClsEdicola.EnuTipoBolla.Libreria
        cl.Bolla = b
        For Each cb As String In codbar
            Dim art As FrmEdicola.ClsEdicola.StrArticoloEdicola = cl.ArticoloNew(CInt(Gen.GetMethod("CodbarIDArt").Invoke(Nothing, {cb})))
            art.QBolla = 2
            art.QMagazzino = 2
            art.QConsegnata = 2
            art.ContoDeposito = True
            art.Cadenza = FrmEdicola.ClsEdicola.EnuTipoCadenza.Conto_Deposito
            cl.CaricoAdd = art
        Next
        Return cl
    End Function

    ' A barcode finds the book and its price, Save writes Edicola_Bolle and Edicola_ArtBol, and the
    ' note reopens (ApriBolla, as FrmVediBolle and Print reopen it) with its rows, number and supplier.
    <Fact>
    Public Sub Carico_CodiceABarre_SalvaERiapreLaBolla()
        Dim cl As FrmEdicola.ClsBolleEdicole = Nota("9990000000011")
        Assert.Equal("TEST ROSA", cl.CaricoArticoliTmp(0).Descrizione)
        Assert.Equal(15.0, cl.CaricoArticoliTmp(0).PrzVendita)
        cl.CaricoSave()
        Dim idBolla As Integer = cl.Bolla.ID
        Assert.Equal(7, CInt(New SqlCommand("select NumBolla from Edicola_Bolle where ID = " & idBolla, c).ExecuteScalar()))
        Assert.Equal(2, CInt(New SqlCommand("select QB from Edicola_ArtBol where IDBolla = " & idBolla & " and IDArt = " & IDArt1, c).ExecuteScalar()))
        Dim aperta As FrmEdicola.ClsEdicola.StrOpenBolla = New FrmEdicola.ClsBolleEdicole(FrmEdicola.ClsEdicola.EnuTipoBolla.Libreria).ApriBolla(idBolla)
        Assert.Equal(IDForn, aperta.Bolla.IDFornitore)
        Dim riga As FrmEdicola.ClsEdicola.StrArticoloEdicola = aperta.ArtsCarico.Single()
        Assert.Equal({"TEST ROSA", "7", "9990000000011"}, {riga.Descrizione, CStr(riga.BollaNum), riga.CodiceBarre})
    End Sub

    ' The load list holds each article and issue once: the same book and issue again replaces its line (and tells
    ' the form to replace its row), another issue is a line of its own. Returns match on the line's ID as well.
    <Fact>
    Public Sub CaricoEReso_StessoArticoloEUscita_UnaRiga()
        Dim cl As FrmEdicola.ClsBolleEdicole = Nota("9990000000011", "9990000000028", "9990000000011")
        Assert.Equal(2, cl.CaricoArticoliTmp.Length)
        Assert.True(cl.modificatoCaricoArt)
        Dim altra As FrmEdicola.ClsEdicola.StrArticoloEdicola = cl.CaricoArticoliTmp(0)
        altra.Uscita = 1
        cl.CaricoAdd = altra
        Assert.Equal(3, cl.CaricoArticoliTmp.Length)

        Dim r As FrmEdicola.ClsEdicola.StrArticoloEdicola = cl.CaricoArticoliTmp(1)
        r.ID = 10
        cl.ResoAdd = r
        r.QResa = 1
        cl.ResoAdd = r
        r.ID = 11
        r.QResa = 2
        cl.ResoAdd = r
        Assert.Equal({1, 2}, cl.ResoArticoliTmp.Select(Function(a) CInt(a.QResa)).ToArray())
    End Sub

    ' What the returns search by title offers (Edicola_ArtNoResiTxt) is the delivered lines not yet
    ' returned; the row checked in FrmSelezionaArtEdicola reaches the return list (ListView2), the other does not.
    <Fact>
    Public Sub Resi_RigaSpuntataInSeleziona_VaNellaListaResi()
        Dim cl As FrmEdicola.ClsBolleEdicole = Nota("9990000000011", "9990000000028")
        cl.CaricoSave()
        Esegui("insert into Edicola_ArtBol (IDBolla, IDArt, Descrizione, Uscita, IDCadenza, IDSottoCatego, QB, QM, Reso, Scadenza) values (" & cl.Bolla.ID & ", " & IDArt1 & ", 'TEST ROSA RESO', 3, 9, " & IDSotto & ", 1, 1, 1, '2030-01-01')")
        Dim frm As New FrmEdicola
        Dim arts() As FrmEdicola.ClsEdicola.StrArticoloEdicola = cl.ReturnAltriArticoli("TEST", FrmEdicola.ClsBolleEdicole.EnuTipoRicercaIDArticolo.Testo)
        Assert.Equal({"TEST ROSA", "TEST STORIA"}, arts.Select(Function(a) a.Descrizione).ToArray())
        frm._ClasseArticolo = cl
        GetType(FrmEdicola).GetField("NomeFResoTmp", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, Path.GetTempFileName())
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As FrmSelezionaArtEdicola In Application.OpenForms.OfType(Of FrmSelezionaArtEdicola)().ToList()
                                   t.Stop()
                                   Ctl(Of ListView)(f, "ListView1").Items(1).Checked = True
                                   f.DialogResult = DialogResult.OK
                               Next
                           End Sub
        t.Start()
        GetType(FrmEdicola).GetMethod("visualizzaArticolidaRendere", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {arts, ""})
        t.Dispose()
        Assert.Equal({"TEST STORIA"}, Ctl(Of ListView)(frm, "ListView2").Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        frm.Dispose()
    End Sub

    ' The "Conto Deposito" tab lists the consignment lines not yet returned that fall due within a week.
    <Fact>
    Public Sub ContoDeposito_SoloLeRigheInScadenza()
        Dim cl As FrmEdicola.ClsBolleEdicole = Nota("9990000000011", "9990000000028")
        cl.CaricoArticoliTmp(0).Scadenza = Date.Today.AddDays(3)
        cl.CaricoSave()
        Dim arts() As FrmEdicola.ClsEdicola.StrArticoloEdicola = cl.ReturnArticoliNoResiCDEposito()
        Assert.Equal({"TEST ROSA"}, arts.Where(Function(a) a.Descrizione.StartsWith("TEST")).Select(Function(a) a.Descrizione).ToArray())
    End Sub

    ' FrmVediBolle lists the saved notes of the supplier and type it is given, and Apri hands back the
    ' chosen note's ID.
    <Fact>
    Public Sub FrmVediBolle_ElencaLeBolleDelFornitore()
        Dim cl As FrmEdicola.ClsBolleEdicole = Nota("9990000000028")
        cl.CaricoSave()
        Dim altro As Integer = Id("insert into Edicola_Bolle (NumBolla, DataBolla, IDFornitore, TipoBolla) values (8, '2026-01-01', " & IDForn + 1000 & ", 1)")
        Dim frm As New FrmVediBolle
        Try
            frm.IDFornitore = IDForn
            frm.TipoBolla = FrmEdicola.ClsEdicola.EnuTipoBolla.Libreria
            frm.Show()
            Dim lista As ListView = Ctl(Of ListView)(frm, "ListView1")
            Assert.Equal({"7"}, lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
            lista.Items(0).Selected = True
            Ctl(Of Button)(frm, "OK_Button").PerformClick()
            Assert.Equal(cl.Bolla.ID, frm.IDBolla)
        Finally
            frm.Close()
            Esegui("delete from Edicola_Bolle where ID = " & altro)
        End Try
    End Sub

    ' The stock screen lists the delivered lines not yet returned, and prints them as the inventory.
    <Fact>
    Public Sub Magazzino_ElencaINonResiEStampaLInventario()
        Dim cl As FrmEdicola.ClsBolleEdicole = Nota("9990000000011", "9990000000028")
        cl.CaricoSave()
        Esegui("update Edicola_ArtBol set Reso = 1 where IDArt = " & IDArt2)
        Dim frm As New Libreria.Edicola_Magazzino
        Try
            frm.Show()
            Dim lista As ListView = Ctl(Of ListView)(frm, "ListView1")
            Assert.Equal({"TEST ROSA"}, lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).Where(Function(s) s.StartsWith("TEST")).ToArray())
            Ctl(Of Button)(frm, "Button1").PerformClick()
            Dim report As GalvaLin.FormReport = Application.OpenForms.OfType(Of GalvaLin.FormReport)().Single()
            Dim righe As DataTable = CType(report.CrystalReportViewer1.ReportSource, ReportDocument).Data.Tables(0)
            report.Close()
            Dim riga As DataRow = righe.Select("Descrizione like 'TEST%'").Single()
            Assert.Equal({"ROS", "TEST ROSA", "2", "TEST LIBRI"}, {riga("CodArt"), riga("Descrizione"), riga("QM").ToString, riga("Fornitore")})
        Finally
            frm.Close()
        End Try
    End Sub

    ' Nuovo Articolo (FrmEdicola's NewArticolo, its card filled and confirmed) links the new book to its
    ' author and publisher, so that it reopens with them (ClsLibreria.Open, as ModificaArticolo reads it).
    <Fact>
    Public Sub NuovoArticolo_RiapreConAutoreEdEditore()
        Dim frm As New FrmEdicola
        Dim scheda As New Timer With {.Interval = 200}
        AddHandler scheda.Tick, Sub()
                                    Dim f As FrmSchedaArticoloEdicola = Application.OpenForms.OfType(Of FrmSchedaArticoloEdicola)().FirstOrDefault()
                                    If f Is Nothing OrElse Not f.Visible Then Exit Sub
                                    scheda.Stop()
                                    Ctl(Of TextBox)(f, "TextBox2").Text = "TEST GIALLO"
                                    Ctl(Of TextBox)(f, "TextBox4").Text = "9990000000035"
                                    Ctl(Of TextBox)(f, "TextBox6").Text = "12"
                                    Ctl(Of ComboBox)(f, "ComboBox1").Text = "TEST NARRATIVA"
                                    Ctl(Of ComboBox)(f, "ComboBox2").Text = "TEST AUTORE"
                                    Ctl(Of ComboBox)(f, "ComboBox3").Text = "TEST EDITORE"
                                    Ctl(Of Button)(f, "OK_Button").PerformClick()
                                End Sub
        Dim idArt As Integer = 0
        Try
            ' the note class that the form's Load makes (its Load also starts Generale, which the constructor has set)
            frm._ClasseArticolo = New FrmEdicola.ClsBolleEdicole(FrmEdicola.ClsEdicola.EnuTipoBolla.Libreria)
            scheda.Start()
            frm.GetType().GetMethod("NewArticolo", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, Nothing)
            idArt = CInt(New SqlCommand("select ID from Articolo where Descrizione = 'TEST GIALLO'", c).ExecuteScalar())
            Dim libro As Libreria.ClsLibreria.StrLibreria = New Libreria.ClsLibreria().Open(idArt)
            Assert.Equal({"TEST AUTORE", "TEST EDITORE"}, {libro.Autore, libro.Editore})
        Finally
            scheda.Dispose()
            frm.Close()
            For Each t As String In {"Lib_ArtAE", "CodBar", "PrzVendita", "Qu_Ordinario"}
                Esegui("delete from " & t & " where IDArt = " & idArt)
            Next
            Esegui("delete from Articolo where ID = " & idArt & "; delete from Lib_Autore where Autore = 'TEST AUTORE'; delete from Lib_Editore where Editore = 'TEST EDITORE'")
        End Try
    End Sub
End Class
