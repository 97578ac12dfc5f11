' Adds a handler for the detail table's row-changing event to the typed dataset's partial class.
Partial Class DSCrediti
    Partial Class DtCreditiDettaglioDataTable

        ''' <summary>
        ''' The handler's body is empty, so row changes go through unaltered.
        ''' </summary>
        Private Sub DtCreditiDettaglioDataTable_DtCreditiDettaglioRowChanging(ByVal sender As System.Object, ByVal e As VedoCrediti.DSCrediti.DtCreditiDettaglioRowChangeEvent) Handles Me.DtCreditiDettaglioRowChanging

        End Sub

    End Class
End Class
