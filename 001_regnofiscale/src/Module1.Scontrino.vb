Partial Module Module1

    'Il misuratore attivo è la riga di ECR\cassa.txt con il secondo campo a 1 ([NOME][0|1]);
    'le righe stanno nell'ordine di EnuMisuratore
    Private Sub IndividuaCassa()

        Dim FileCassa As New FileText(DatiPath & "cassa.txt")
        FileCassa.CharOpen = "["c
        FileCassa.CharClose = "]"c
        FileCassa.Open()

        Dim i As Short
        ' The first line whose second field is "1" wins, and its index becomes the misuratore.
        ' With no such line, _Misuratore keeps its earlier value.
        For i = 0 To FileCassa.numeroRighe - 1
            If FileCassa.Riga(i, 1) = "1" Then
                _Misuratore = i
                Exit For
            End If
        Next

    End Sub

    'ScontrinoCassa.txt, scritto da Talnevel: una riga per operazione
    '[Quantita][Descrizione][Prezzo][Reparto][OPERAZIONE]; senza file non c'è nulla da inviare
    Private Sub LeggiScontrino()

        ' End stops the whole program at once, not just this method.
        If Not IO.File.Exists(pathECR) Then End

        Dim Scontrino As New FileText(pathECR)
        Scontrino.CharOpen = "["c
        Scontrino.CharClose = "]"c
        Scontrino.Open()

        ' ReDim gives one element per line and discards earlier operations. An empty file gives an
        ' empty array.
        ReDim _Operazioni(Scontrino.numeroRighe - 1)

        Dim i As Short
        For i = 0 To Scontrino.numeroRighe - 1
            ' CDbl and CShort parse with the current culture and throw on text that is not a
            ' number.
            _Operazioni(i).Quantita = CDbl(Scontrino.Riga(i, 0))
            _Operazioni(i).Descrizione = Scontrino.Riga(i, 1)
            _Operazioni(i).Prezzo = CDbl(Scontrino.Riga(i, 2))
            _Operazioni(i).Reparto = CShort(Scontrino.Riga(i, 3))

            ' An unlisted keyword leaves TipoOperazione at the default value the ReDim gave it.
            Select Case Scontrino.Riga(i, 4)
                Case "VENDITA"
                    _Operazioni(i).TipoOperazione = EnuTipoOperazione.Vendita
                Case "SCONTOPERCENTUALE"
                    _Operazioni(i).TipoOperazione = EnuTipoOperazione.Sconto
                ' Percentage and value surcharges both become Maggiorazione, so the type alone no
                ' longer tells them apart.
                Case "MAGGIORAZIONEPERCENTUALE", "MAGGIORAZIONEVALORE"
                    _Operazioni(i).TipoOperazione = EnuTipoOperazione.Maggiorazione
                Case "ABBUONO"
                    _Operazioni(i).TipoOperazione = EnuTipoOperazione.abbuono
                Case "STORNO"
                    _Operazioni(i).TipoOperazione = EnuTipoOperazione.storno
                Case "SUBTOTALE"
                    _Operazioni(i).TipoOperazione = EnuTipoOperazione.SubTotale
            End Select
        Next

    End Sub

End Module
