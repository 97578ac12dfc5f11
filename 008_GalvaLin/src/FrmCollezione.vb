''' <summary>
''' Customers' standing collection orders (Edicola_Collezione): which customer keeps which article.
''' </summary>
Public Class FrmCollezione
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListView1 As New System.Windows.Forms.ListView()

    Public Sub New()
        ' The list fills the whole client area and resizes with the form.
        ListView1.Dock = DockStyle.Fill
        ListView1.View = System.Windows.Forms.View.Details
        ListView1.FullRowSelect = True
        ListView1.Columns.Add("Articolo", 300)
        ListView1.Columns.Add("Cliente", 300)
        Me.Controls.Add(ListView1)
        Me.ClientSize = New Size(620, 400)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Collezioni"
    End Sub

    Private Sub FrmCollezione_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Generale.Inizio is called first when Generale.Dbase is Nothing, before Dbase is used
        ' below.
        If Generale.Dbase Is Nothing Then
            Generale.Inizio()
        End If
        If Dbase.myDataSet.Tables("DTFrmCollezione") IsNot Nothing Then Dbase.myDataSet.Tables("DTFrmCollezione").Clear()
        ' The inner joins drop any collection row whose article or customer is missing. Each
        ' remaining collection row becomes one line, so an article kept by several customers is
        ' listed once per customer.
        Dim dt As DataTable = Dbase.DatasetOpen("SELECT a.Descrizione, c.RagioneSoc FROM Edicola_Collezione ec INNER JOIN Articolo a ON a.ID = ec.IDArt INNER JOIN Clienti c ON c.ID = ec.IDCliente ORDER BY a.Descrizione", "DTFrmCollezione")
        For Each r As DataRow In dt.Rows
            ' Both texts are trimmed and shown in query order, which is by article description.
            ListView1.Items.Add(New ListViewItem(New String() {r("Descrizione").ToString.Trim, r("RagioneSoc").ToString.Trim}))
        Next
    End Sub
End Class
