Partial Public Class DBNet
    ''' <summary>
    ''' Adds to an existing table the foreign key that TableCreate writes for its Relazione.
    ''' </summary>
    Sub CreaRelazione(ByVal NomeTabella As String, ByVal Relazione As StrCreateTableRelazione)
        EseguiComando("ALTER TABLE " & NomeTabella & " ADD CONSTRAINT Vl_" & NomeTabella & "_" & Relazione.NomeTabellaDestinazione & _
            "_" & Relazione.NomeCampoDestinazione & " FOREIGN KEY (" & Relazione.NomeCampo & _
            ") REFERENCES " & Relazione.NomeTabellaDestinazione & "(" & Relazione.NomeCampoDestinazione & ")")
    End Sub
End Class
