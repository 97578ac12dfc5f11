''' <summary>
''' The price-list rows that found no article: the caller fills ListView1 (code, description,
''' price) and prints them when the dialog ends with OK (Stampa).
''' </summary>
Public Class FrmArtNoTraf

End Class
