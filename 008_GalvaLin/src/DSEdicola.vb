' Extends the nested DTDifformitaDataTable with a handler for its own row-changing event.
Partial Public Class DSEdicola
    Partial Public Class DTDifformitaDataTable
        ''' <summary>
        ''' Raised before each row change is applied; with an empty body, changes pass through
        ''' unaltered.
        ''' </summary>
        Private Sub DTDifformitaDataTable_DTDifformitaRowChanging(ByVal sender As System.Object, ByVal e As DTDifformitaRowChangeEvent) Handles Me.DTDifformitaRowChanging

        End Sub
    End Class
End Class
