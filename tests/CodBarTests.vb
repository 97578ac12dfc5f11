Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

' CodBar (005): FrmCodBar.EAN13's bars, and the print queue that FrmCodBar fills from the articles of a
' subcategory (GalvaLin's Generale, the named queries, TalnevelArch through the SQL Server stand-in).
Public Class CodBarTests

    ' 4006381333931: first digit 4 picks the sets ABAABB for 0,0,6,3,8,1; then 3,3,3,9,3 and the check digit 1.
    Private Const Barre4006381333931 As String = "101" & "0001101" & "0100111" & "0101111" & "0111101" & "0001001" & "0110011" &
        "01010" & "1000010" & "1000010" & "1000010" & "1110100" & "1000010" & "1100110" & "101"

    <Fact>
    Public Sub EAN13_UnModuloPerPixelConIlControlloESenzaBarrePerUnCodiceNonNumerico()
        Using f As New Global.CodBar.FrmCodBar()
            Dim bmp As Bitmap = f.EAN13("4006381333931", 0, 0, 100, 30, "", "", "", True, 197, 197)
            Dim letto As New System.Text.StringBuilder
            For x As Integer = 0 To 95
                letto.Append(If(bmp.GetPixel(x, 45).R < 128, "1", "0"))
            Next
            Assert.Equal(Barre4006381333931 & "0", letto.ToString())
            Assert.Null(f.EAN13("40063813339X1", 0, 0, 100, 30, "", "", "", True, 197, 197))
        End Using
    End Sub

    <Fact>
    Public Sub Coda_ICodiciDegliArticoliSpuntatiEntranoUnaVoltaConUnaCopia()
        Dim codici() As String = {"4006381333931", "5901234123457"}
        Dim ids(1) As Integer
        Dim xdg As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Using c As SqlConnection = QueryTests.Connessione()
            Dim idCat As Integer = CInt(New SqlCommand("insert into Categorie (Categoria) values ('PROVA CODBAR'); select SCOPE_IDENTITY()", c).ExecuteScalar())
            Dim idSt As Integer = CInt(New SqlCommand("insert into Sottocatego (IDCatego, Sottocategoria) values (" & idCat & ", 'ETICHETTE'); select SCOPE_IDENTITY()", c).ExecuteScalar())
            For i As Integer = 0 To 1
                ids(i) = CInt(New SqlCommand("insert into Articolo (CodiceArticolo, Descrizione, IDCatego, IDSottoCatego) values ('PC" & i & "', 'PROVA CODBAR " & i & "', " & idCat & ", " & idSt & "); select SCOPE_IDENTITY()", c).ExecuteScalar())
                Call New SqlCommand("insert into CodBar (IDArt, CodBar, conf) values (" & ids(i) & ", '" & codici(i) & "', 0); insert into PrzVendita (IDArt, IDListino, PrzVendita) values (" & ids(i) & ", 1, 1.5)", c).ExecuteNonQuery()
            Next
            Try
                ' CodBar.exe's application-data folder is <config>/Lanlara Software/CodBar/<version>, where Inizio cuts it.
                Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".config", "Lanlara Software"))
                ' What Inizio's first run sets up (the connection, then AggiornaAllDtable), on .\SQLEXPRESS.
                GalvaLin.Generale.AppLocal = QueryTests.AppLocal() & "\"
                GalvaLin.Generale.Dbase = New GalvaLin.DBNet("TalnevelArch", ".\SQLEXPRESS")
                GalvaLin.Generale.AggiornaAllDtable()
                Using f As New Global.CodBar.FrmCodBar()
                    f.Show()
                    Dim categorie As ComboBox = CType(f.Controls.Find("ComboBox1", True)(0), ComboBox)
                    categorie.SelectedIndex = categorie.Items.IndexOf("PROVA CODBAR")
                    Dim articoli As ListView = CType(f.Controls.Find("ListView1", True)(0), ListView)
                    Assert.Equal(2, articoli.Items.Count)
                    For Each it As ListViewItem In articoli.Items
                        it.Checked = True
                    Next
                    Dim accoda As Button = CType(f.Controls.Find("Button2", True)(0), Button)
                    accoda.PerformClick()
                    accoda.PerformClick()
                    Dim coda As ListView = CType(f.Controls.Find("ListView2", True)(0), ListView)
                    Assert.Equal(2, coda.Items.Count)
                    For i As Integer = 0 To 1
                        Assert.Equal(codici(i), coda.Items(i).SubItems(2).Text)
                        Assert.Equal("1", coda.Items(i).SubItems(3).Text)
                        Assert.Equal(CStr(ids(i)), coda.Items(i).SubItems(5).Text)
                    Next
                    Assert.True(f.Controls.Find("Button5", True)(0).Enabled)
                End Using
            Finally
                Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", xdg)
                Call New SqlCommand("delete from CodBar where IDArt in (" & ids(0) & ", " & ids(1) & "); delete from PrzVendita where IDArt in (" & ids(0) & ", " & ids(1) & "); " &
                                    "delete from Articolo where IDCatego = " & idCat & "; delete from Sottocatego where ID = " & idSt & "; delete from Categorie where ID = " & idCat, c).ExecuteNonQuery()
            End Try
        End Using
    End Sub

    ' The pages that the A4 sheet (PrintDocument1) prints for the form's queue, through a print preview.
    Private Shared Function PagineA4(ByVal f As Global.CodBar.FrmCodBar) As Printing.PreviewPageInfo()
        Dim doc As Printing.PrintDocument = CType(f.GetType().GetProperty("PrintDocument1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Printing.PrintDocument)
        Dim anteprima As New Printing.PreviewPrintController
        doc.PrintController = anteprima
        doc.Print()
        Return anteprima.GetPreviewPageInfo()
    End Function

    ' The A4 sheet (PrintDocument1, 20 labels a page with the default settings): 19 copies of one code and 2 of
    ' another, so the first page ends on the second code's first copy; the second page holds its second copy alone,
    ' in the first slot.
    <Fact>
    Public Sub StampaA4_RigaACavalloDiDuePagine_OgniCopiaUnaVolta()
        Using f As New Global.CodBar.FrmCodBar()
            Dim coda As ListView = CType(f.Controls.Find("ListView2", True)(0), ListView)
            coda.Items.Add(New ListViewItem({"A", "PROVA A", "4006381333931", "19", "1,50"}))
            coda.Items.Add(New ListViewItem({"B", "PROVA B", "5901234123457", "2", "1,50"}))
            Dim pagine() As Printing.PreviewPageInfo = PagineA4(f)
            Assert.Equal(2, pagine.Length)
            ' the columns that the second page draws on: one label's width
            Dim pagina As Bitmap = CType(pagine(1).Image, Bitmap)
            Dim colonne As New List(Of Integer)
            For x As Integer = 0 To pagina.Width - 1 Step 2
                For y As Integer = 0 To pagina.Height - 1 Step 4
                    If pagina.GetPixel(x, y).R < 128 Then colonne.Add(x) : Exit For
                Next
            Next
            Assert.InRange(colonne.Max() - colonne.Min(), 50, 200)
        End Using
    End Sub

    ' The A4 sheet's first label at the position chosen in ComboBox3 (1 is the page's first slot): one code, one copy, at
    ' position 1 and at position 2; on the first page it lies one label further on at 2.
    <Fact>
    Public Sub StampaA4_PosizioneIniziale_IlPrimoCodiceNelPostoScelto()
        Dim inizio As New List(Of Integer)
        For Each posizione As String In {"1", "2"}
            Using f As New Global.CodBar.FrmCodBar()
                CType(f.Controls.Find("ListView2", True)(0), ListView).Items.Add(New ListViewItem({"A", "PROVA A", "4006381333931", "1", "1,50"}))
                f.Controls.Find("ComboBox3", True)(0).Text = posizione
                Dim pagina As Bitmap = CType(PagineA4(f)(0).Image, Bitmap)
                inizio.Add(Enumerable.Range(0, pagina.Width).First(Function(x) Enumerable.Range(0, pagina.Height \ 4).Any(Function(y) pagina.GetPixel(x, y * 4).R < 128)))
            End Using
        Next
        Assert.InRange(inizio(1) - inizio(0), 150, 300)
    End Sub

    ' 38 copies from position 6 (5 slots left empty) take three pages of 20 labels: 15, 20 and 3; the third page holds
    ' its 3 labels in its first row alone.
    <Fact>
    Public Sub StampaA4_PosizioneIniziale_TrePagine_LUltimaConIlResto()
        Using f As New Global.CodBar.FrmCodBar()
            CType(f.Controls.Find("ListView2", True)(0), ListView).Items.Add(New ListViewItem({"A", "PROVA A", "4006381333931", "38", "1,50"}))
            f.Controls.Find("ComboBox3", True)(0).Text = "6"
            Dim pagine() As Printing.PreviewPageInfo = PagineA4(f)
            Assert.Equal(3, pagine.Length)
            Dim pagina As Bitmap = CType(pagine(2).Image, Bitmap)
            Dim fondo As Integer = Enumerable.Range(0, pagina.Height \ 4).Last(Function(y) Enumerable.Range(0, pagina.Width \ 2).Any(Function(x) pagina.GetPixel(x * 2, y * 4).R < 128)) * 4
            Assert.InRange(fondo, 0, pagina.Height \ 4)
        End Using
    End Sub
End Class
