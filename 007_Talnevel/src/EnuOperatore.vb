''' <summary>
''' Operator permission IDs (Opera_Permessi) that the till checks by name; an operator's default
''' property takes them, e.g. _Operatore(EnuOperatore.ModificaTotale).
''' </summary>
Public Enum EnuOperatore
    ''' <summary>Closing the sale as a bill (Conto); the same permission enables its button.</summary>
    ModificaTotale = 30
End Enum

''' <summary>
''' The till's permission IDs for its discount keys.
''' </summary>
Public Class SetUten
    Public Enum Enabled
        ''' <summary>The discount key (Button41); the same permission enables it.</summary>
        Sconto = 2
    End Enum
End Class
