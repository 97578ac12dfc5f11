''' <summary>
''' The typed DataSet of the winnings print (RepStampaVincite): FrmVincite fills DtVincite by position
''' with the three columns of its list.
''' </summary>
Public Class DsVincite
    Inherits Global.System.Data.DataSet

    Public Class DtVinciteDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("DtVincite")
            Me.Columns.Add("Biglietto", GetType(String))
            Me.Columns.Add("Venduti", GetType(String))
            Me.Columns.Add("Pagati", GetType(String))
        End Sub
    End Class
End Class
