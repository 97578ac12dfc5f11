' Hooks the Anagrafe table's row-changing event; the empty handler leaves every change unaltered.
Partial Class DSAnagrafe
    Partial Class AnagrafeDataTable

        ''' <summary>
        ''' Fires before a row change is committed, so checks added here could reject it.
        ''' </summary>
        Private Sub AnagrafeDataTable_AnagrafeRowChanging(ByVal sender As System.Object, ByVal e As AnagrafeRowChangeEvent) Handles Me.AnagrafeRowChanging

        End Sub

    End Class
End Class
