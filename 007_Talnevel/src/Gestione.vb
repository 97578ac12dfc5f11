''' <summary>
''' Stored category types (IDTipologia of Categorie and of an article) that the till compares
''' directly; the same IDs as ClsArticolo.ReturnTipology reads (4 Edicola: the magazines).
''' </summary>
Module Gestione
    Public Enum Typologia
        Rivista = 4
        Ristorante = 6
        Pizzeria = 7
        Abbonamenti = 16
    End Enum
End Module
