' Extends the typed dataset's Ordine_Tabacchi table so it can react to column edits before the new
' values are stored.
Partial Class DatasetCicco
    Partial Class Ordine_TabacchiDataTable

        Private Sub Ordine_TabacchiDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares by column name, so only edits to the QuxPrz column enter this branch.
            If (e.Column.ColumnName = Me.QuxPrzColumn.ColumnName) Then
            End If

        End Sub
    End Class
End Class
