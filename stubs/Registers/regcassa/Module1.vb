' Stand-in for regcassa.exe, the fiscal printer driver that Talnevel runs from <AppLocal>\Cassa\ to
' close a fiscal receipt, close the day or open the drawer (the first commit does not hold it).
' It prints what it is given, the lines of <AppLocal>\ScontrinoCassa.txt
' ([Quantita][Descrizione][Prezzo][Reparto][OPERAZIONE]), to the journal GiornaleFiscale.txt in its
' own folder.
Module Module1

    Sub Main()
        Dim Cartella As String = My.Application.Info.DirectoryPath & "\"
        Dim Scontrino As String = Cartella & "..\ScontrinoCassa.txt"
        Dim Giornale As New List(Of String)
        Giornale.Add("--- " & Now.ToString("yyyy-MM-dd HH:mm:ss"))
        If IO.File.Exists(Scontrino) Then Giornale.AddRange(IO.File.ReadAllLines(Scontrino))
        IO.File.AppendAllLines(Cartella & "GiornaleFiscale.txt", Giornale)
    End Sub

End Module
