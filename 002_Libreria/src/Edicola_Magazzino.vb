''' <summary>
''' The newsagent's stock screen (GalvaLin.Edicola_Magazzino), named here for Libreria's callers.
''' Button1 prints the inventory (RptInventario): one row for each delivered line not yet returned,
''' the same rows that the screen lists, with code, prices, stock quantity and the note's supplier.
''' </summary>
Public Class Edicola_Magazzino
    Inherits GalvaLin.Edicola_Magazzino

    Friend WithEvents Button1 As New System.Windows.Forms.Button()

    Public Sub New()
        Button1.Text = "Stampa Inventario"
        Button1.Location = New Point(420, 8)
        Button1.Size = New Size(150, 25)
        Me.Controls.Add(Button1)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rpt As New RptInventario
        rpt.SetDataSource(Inventario())
        With FormReport
            .Text = "Inventario"
            .CrystalReportViewer1.ReportSource = rpt
        End With
        FormReport.Show()
    End Sub

    Friend Function Inventario() As DataTable
        Dim dt As DataTable = New DSEdicola.DtInventarioDataTable
        If Generale.Dbase.myDataSet.Tables("DTInventario") IsNot Nothing Then Generale.Dbase.myDataSet.Tables("DTInventario").Clear()
        Dim righe As DataTable = Generale.Dbase.DatasetOpen("select ab.ID, a.CodiceArticolo, ab.Descrizione, ab.PrzAcquisto, ab.PrzVendita, ab.QM, f.RagioneSoc from Edicola_ArtBol ab" & _
            " inner join Edicola_Bolle b on b.ID = ab.IDBolla left join Articolo a on a.ID = ab.IDArt left join Fornitori f on f.ID = b.IDFornitore" & _
            " where ab.Reso = 0 order by ab.Descrizione, ab.Uscita", "DTInventario")
        For Each r As DataRow In righe.Rows
            dt.Rows.Add(r("ID"), r("CodiceArticolo").ToString.Trim, r("Descrizione").ToString.Trim, r("PrzAcquisto"), r("PrzVendita"), r("QM"), r("RagioneSoc").ToString.Trim)
        Next
        Return dt
    End Function
End Class
