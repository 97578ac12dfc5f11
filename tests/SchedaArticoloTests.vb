Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports Xunit

' Talnevel's article card (FrmSchedaArticolo), filled and saved as a user does, and the till's own lookup
' (ArtVendita.OpenArticolo, which the till's entry box hands a barcode): it reads back the article saved, with its
' category, department's VAT, price, stock and label. Talnevel's Generale is set up as its Splash does (the
' database, then AggiornaAllDtable's lookups) on TalnevelArch through the SQL Server stand-in. Also the till's PLU
' (FrmPlu) and a price list added in Listini (FrmListini), offered by the card in the same run.
Public Class SchedaArticoloTests

    Private Shared Function Campo(ByVal f As Form, ByVal nome As String) As Object
        Dim t As Type = f.GetType
        Dim p As PropertyInfo = t.GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(p IsNot Nothing, p.GetValue(f), t.GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    ' Talnevel's Generale as Splash leaves it: its folder found by "Lanlara Software" in the application-data path, as
    ' CodBarTests, the database, then AggiornaAllDtable's lookups.
    Friend Shared Sub ImpostaGenerale()
        Dim xdg As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".config", "Lanlara Software"))
        GalvaLin.Generale.AppLocal = QueryTests.AppLocal() & "\"
        GalvaLin.Generale.Dbase = New GalvaLin.DBNet("TalnevelArch", ".\SQLEXPRESS")
        Dim generale As Type = GetType(Talnevel.FrmSchedaArticolo).Assembly.GetType("Talnevel.Generale")
        generale.GetField("Dbase").SetValue(Nothing, GalvaLin.Generale.Dbase)
        generale.GetMethod("AggiornaAllDtable").Invoke(Nothing, Nothing)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", xdg)
    End Sub

    <Fact>
    Public Sub Scheda_LaCassaLeggeLArticoloSalvato()
        Dim idCat, idArt As Integer
        Using c As SqlConnection = QueryTests.Connessione()
            Dim cmd As New SqlCommand("insert into Reparti (Reparto, Desc_Reparto, IvaVendita) values (99, @nome, 10); " &
                                     "insert into Categorie (Categoria, IDReparto, IDTipologia) values (@nome, SCOPE_IDENTITY(), 1); select SCOPE_IDENTITY()", c)
            cmd.Parameters.AddWithValue("@nome", "SCHEDA")
            idCat = CInt(cmd.ExecuteScalar())
            cmd = New SqlCommand("insert into Sottocatego (IDCatego, Sottocategoria) values (@id, @nome)", c)
            cmd.Parameters.AddWithValue("@id", idCat)
            cmd.Parameters.AddWithValue("@nome", "SCHEDA")
            cmd.ExecuteNonQuery()
            Try
                ImpostaGenerale()
                Using f As New Talnevel.FrmSchedaArticolo(0)
                    f.Show()
                    Dim categorie As ComboBox = Campo(f, "ComboCategoria")
                    categorie.SelectedIndex = categorie.Items.IndexOf("SCHEDA")
                    CType(Campo(f, "TextDescrizione"), TextBox).Text = "PROVA SCHEDA"
                    CType(Campo(f, "TextCodBar"), TextBox).Text = "8001234000017"
                    CType(Campo(f, "TextQuantita"), TextBox).Text = "7"
                    CType(Campo(f, "TextEtichetta"), TextBox).Text = "Prova"
                    CType(Campo(f, "_Prezzi"), List(Of TextBox))(0).Text = (2.35).ToString
                    CType(Campo(f, "ButtonSalva"), Button).PerformClick()
                    idArt = f.Articolo.ID
                End Using
                Dim art As Talnevel.ClsArticolo = New Talnevel.ArtVendita().OpenArticolo("8001234000017")
                Assert.Equal(idArt, art.ID)
                Assert.Equal("PROVA SCHEDA", art.Descrizione)
                Assert.Equal(idCat, art.IDCatego)
                Assert.Equal(10.0, art.IvaAcquisto)
                Assert.Equal(7.0, art.Quantita)
                Assert.Equal("Prova", art.etichetta)
                Assert.Equal(2.35D, art.PrezziVendita.Single().PrezzoVendita)
            Finally
                cmd = New SqlCommand("delete from CodBar where IDArt = @art; delete from PrzVendita where IDArt = @art; delete from Touch_Img where IDArt = @art; " &
                                     "delete from Qu_Ordinario where IDArt = @art; delete from Art_Confezioni where IDArt = @art; delete from Articolo where ID = @art; " &
                                     "delete from Sottocatego where IDCatego = @id; delete from Categorie where ID = @id; delete from Reparti where Desc_Reparto = @nome", c)
                cmd.Parameters.AddWithValue("@art", idArt)
                cmd.Parameters.AddWithValue("@id", idCat)
                cmd.Parameters.AddWithValue("@nome", "SCHEDA")
                cmd.ExecuteNonQuery()
            End Try
        End Using
    End Sub

    ' Six enabled categories: PLU fills Dati\PuntLibero.csb with the first six IDs and labels its buttons with them. With
    ' nothing typed at the till its keypad lies inside the window, as the form is scaled; with a price typed, only the buttons.
    <Fact>
    Public Sub Plu_SeiCategorieAbilitate_IBottoniHannoLeLoroEtichette()
        Dim file As String = Path.Combine(QueryTests.AppLocal(), "Dati", "PuntLibero.csb")
        Dim vuoto As String = IO.File.ReadAllText(file)
        VenditaFixture.Valore("update Categorie set abilita = 1 where ID between 1 and 6")
        Try
            ImpostaGenerale()
            For Each numeri As Boolean In {True, False}
                Using f As New Talnevel.FrmPlu With {.VisualizzaNumeri = numeri}
                    f.Show()
                    Assert.Equal({"BAR", "FERRAMENTA", "LIBRERIA", "LOTTERIE", "RISTORANTE", "TABACCHI"}, Enumerable.Range(1, 6).Select(Function(i) f.Controls.Find("Rep" & i, True)(0).Text))
                    Assert.Equal(numeri, f.Controls.Find("Panel2", True)(0).Right <= f.ClientSize.Width)
                    Assert.True(f.Controls.Find("Rep1", True)(0).Right <= f.ClientSize.Width)
                End Using
            Next
        Finally
            VenditaFixture.Valore("update Categorie set abilita = 0 where ID between 1 and 6")
            IO.File.WriteAllText(file, vuoto)
        End Try
    End Sub

    ' A price list added in Listini is offered by the article card in the same run, and no more once deleted.
    <Fact>
    Public Sub Listini_AggiuntoEdEliminato_LaSchedaLoOffreSubito()
        ImpostaGenerale()
        Dim offerto As Func(Of Boolean) = Function()
                                             Using f As New Talnevel.FrmSchedaArticolo(0)
                                                 Return f.Controls.Cast(Of Control).Any(Function(c) c.Text = "Prezzo TEST INGROSSO")
                                             End Using
                                         End Function
        Using l As New Talnevel.FrmListini
            l.Show()
            l.Controls.Find("TextBox2", True)(0).Text = "TEST INGROSSO"
            CType(l.Controls.Find("Button4", True)(0), Button).PerformClick()
            Try
                Assert.True(offerto())
                CType(l.Controls.Find("ListBox1", True)(0), ListBox).SelectedItem = "TEST INGROSSO"
                CType(l.Controls.Find("Button1", True)(0), Button).PerformClick()
                Assert.False(offerto())
            Finally
                VenditaFixture.Valore("delete from PrzVendita_Listini where Listino = @p0", "TEST INGROSSO")
            End Try
        End Using
    End Sub
End Class
