''' <summary>
''' Names that the code passes as text: EnuFornCli_Tab's names are the tables of suppliers and
''' customers (the query Intestatario takes one of them).
''' </summary>
Module Costanti
    Public Enum EnuFornCli_Tab
        Fornitori
        Clienti
    End Enum
End Module
