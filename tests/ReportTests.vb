Imports System.Data.SqlClient
Imports System.Linq
Imports CrystalDecisions.CrystalReports.Engine
Imports Xunit

' The prints: a form fills a typed DataTable from its list, hands it to the report (SetDataSource) and
' opens FormReport on it; the Crystal Reports stand-in keeps that data, which its viewer shows.
Public Class ReportTests

    ' 008's FrmDifformita lists the discrepancies of TalnevelArch (named query Edicola_Difformita); its print
    ' (Button5) puts one report row for each, in the report's order: description, issue, QB, QC, note, date.
    <Fact>
    Public Sub FrmDifformita_Stampa_PassaAlReportUnaRigaPerDifformita()
        Dim g As Type = GetType(GalvaLin.QueryGest).Assembly.GetType("GalvaLin.Generale")
        g.GetField("AppLocal").SetValue(Nothing, QueryTests.AppLocal() & "\")
        g.GetField("Dbase").SetValue(Nothing, New GalvaLin.DBNet("TalnevelArch", ".\SQLEXPRESS"))
        Using c As SqlConnection = QueryTests.Connessione()
            Try
                ' The table that 007's migrations add (Generale.VerificaAggiornamentiSplash).
                Call New SqlCommand("Create Table Edicola_Difformita (ID INTEGER PRIMARY KEY IDENTITY NOT NULL, IDEdicArtBol INTEGER NOT NULL, QC SMALLINT NOT NULL)", c).ExecuteNonQuery()
            Catch ex As SqlException
            End Try
            Dim idBolla As Integer = CInt(New SqlCommand("insert into Edicola_Bolle (NumBolla, DataBolla) values (4711, '2026-12-14'); select SCOPE_IDENTITY()", c).ExecuteScalar())
            Dim idArtBol As Integer = CInt(New SqlCommand("insert into Edicola_ArtBol (IDBolla, IDArt, Descrizione, Uscita, QB, QM) values (" & idBolla & ", 1, 'PROVA STAMPA', 12, 10, 10); select SCOPE_IDENTITY()", c).ExecuteScalar())
            Call New SqlCommand("insert into Edicola_Difformita (IDEdicArtBol, QC) values (" & idArtBol & ", 7)", c).ExecuteNonQuery()
            Dim frm As New GalvaLin.FrmDifformita
            Try
                frm.Show()
                Dim lista As ListView = CType(frm.Controls.Find("ListView1", True)(0), ListView)
                CType(frm.Controls.Find("Button5", True)(0), Button).PerformClick()
                Dim report As GalvaLin.FormReport = Application.OpenForms.OfType(Of GalvaLin.FormReport)().Single()
                Dim righe As DataTable = CType(report.CrystalReportViewer1.ReportSource, ReportDocument).Data.Tables(0)
                report.Close()
                Assert.Equal(lista.Items.Count, righe.Rows.Count)
                Dim riga As DataRow = righe.Select("Descrizione = 'PROVA STAMPA'").Single()
                Assert.Equal({"PROVA STAMPA", "12", "10", "7", "4711"}, riga.ItemArray.Take(5).Select(Function(v) v.ToString()).ToArray())
            Finally
                frm.Close()
                Call New SqlCommand("delete from Edicola_Difformita where IDEdicArtBol = " & idArtBol & "; delete from Edicola_ArtBol where ID = " & idArtBol & "; delete from Edicola_Bolle where ID = " & idBolla, c).ExecuteNonQuery()
            End Try
        End Using
    End Sub
End Class
