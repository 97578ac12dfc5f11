''' <summary>
''' The typed DataSet of the print of the articles not transferred by an update (RptArtNoT): FrmUpdate
''' fills DTArtNoT by position with the three columns of FrmArtNoTraf's list.
''' </summary>
Public Class DSetArtNoT
    Inherits Global.System.Data.DataSet

    Public Class DTArtNoTDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("DTArtNoT")
            Me.Columns.Add("Codice", GetType(String))
            Me.Columns.Add("Descrizione", GetType(String))
            Me.Columns.Add("Prezzo", GetType(String))
        End Sub
    End Class
End Class
