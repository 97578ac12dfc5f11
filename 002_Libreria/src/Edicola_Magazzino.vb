''' <summary>
''' The newsagent's stock screen (GalvaLin.Edicola_Magazzino), named here for Libreria's callers.
''' </summary>
Public Class Edicola_Magazzino
    Inherits GalvaLin.Edicola_Magazzino
End Class
