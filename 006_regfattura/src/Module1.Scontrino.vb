Partial Module Module1

    ' Il misuratore attivo è la riga di ECR\cassa.txt con il secondo campo a 1 ([NOME][0|1]);
    ' le righe stanno nell'ordine di EnuMisuratore
    Private Sub IndividuaCassa()
        Dim FileCassa As New FileText(DatiPath & "cassa.txt")
        ' Fields are delimited by square brackets, so Riga(I, n) returns the n-th bracketed field,
        ' counted from 0.
        FileCassa.CharOpen = "["c
        FileCassa.CharClose = "]"c
        FileCassa.Open()
        For I As Short = 0 To FileCassa.numeroRighe - 1
            If FileCassa.Riga(I, 1) = "1" Then
                ' Only the first row marked 1 counts; if no row is marked, _Misuratore keeps
                ' whatever value it had before.
                _Misuratore = I
                Exit For
            End If
        Next
    End Sub

    ' ScontrinoCassa.txt, scritto da Talnevel: una riga per operazione
    ' [Quantita][Descrizione][Prezzo][Reparto][OPERAZIONE]; senza file non c'è nulla da inviare
    Private Sub LeggiScontrino()
        ' End stops the whole program, not just this Sub, when the file is missing.
        If Not IO.File.Exists(pathECR) Then End
        Dim Scontrino As New FileText(pathECR)
        Scontrino.CharOpen = "["c
        Scontrino.CharClose = "]"c
        Scontrino.Open()
        ' One slot per file row; an empty file gives bounds 0 To -1, an empty array, and the loop
        ' never runs.
        ReDim _Operazioni(Scontrino.numeroRighe - 1)
        For I As Short = 0 To Scontrino.numeroRighe - 1
            ' CDbl and CShort follow the current culture and throw on a non-numeric field.
            _Operazioni(I).Quantita = CDbl(Scontrino.Riga(I, 0))
            _Operazioni(I).Descrizione = Scontrino.Riga(I, 1)
            _Operazioni(I).Prezzo = CDbl(Scontrino.Riga(I, 2))
            _Operazioni(I).Reparto = CShort(Scontrino.Riga(I, 3))
            ' An unlisted operation name matches no case, so that row's TipoOperazione keeps its
            ' default value.
            Select Case Scontrino.Riga(I, 4)
                Case "VENDITA"
                    _Operazioni(I).TipoOperazione = EnuTipoOperazione.Vendita
                Case "SCONTOPERCENTUALE"
                    _Operazioni(I).TipoOperazione = EnuTipoOperazione.Sconto
                ' A percentage surcharge and a value surcharge both become Maggiorazione, so the
                ' difference between them is not kept.
                Case "MAGGIORAZIONEPERCENTUALE", "MAGGIORAZIONEVALORE"
                    _Operazioni(I).TipoOperazione = EnuTipoOperazione.Maggiorazione
                Case "ABBUONO"
                    _Operazioni(I).TipoOperazione = EnuTipoOperazione.abbuono
                Case "STORNO"
                    _Operazioni(I).TipoOperazione = EnuTipoOperazione.storno
                Case "SUBTOTALE"
                    _Operazioni(I).TipoOperazione = EnuTipoOperazione.SubTotale
            End Select
        Next
    End Sub

End Module
