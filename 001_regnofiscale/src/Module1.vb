' Builds a non-fiscal receipt from a list of sale operations and delivers it to one of several
' cash-register drivers. Main runs IndividuaCassa, LeggiScontrino and InviaEcr in that order.
' InviaEcr only reads the shared fields _Misuratore and _Operazioni, so both must be filled before
' it runs. It turns each operation into a line in the syntax of the selected register, adds a
' header and a trailer, and writes the lines to ECR\Scontrino.txt. It then copies that file to the
' driver's folder or launches a helper program. Several register kinds show a warning and end the
' program instead of printing.
Option Explicit On

Imports System.IO


Module Module1

    'Nomi utilizzati nelle variabili
    'Oper => Operazione
    'Prz  => Prezzo
    'Cod  => CodArt
    'Dex  => Descrizione 
    'Inf  => Info - Operazione di Cambio
    'Base => Importo senza IVA se prezzi ivati è lo stesso di quello con IVA
    'Imp  => Importo (Prz * Qta
    'Totale => Imponibile "totale" del "Documento" 
    'Doc => documento
    Public Enum EnuMisuratore
        ''' <summary>
        ''' Register kind read by InviaEcr; each value picks its own line syntax, output location
        ''' and delivery method, and Altro has no branch at all.
        ''' </summary>
        SWEDA = 0
        Galdara = 1
        Ditron = 2
        DataProcess = 3
        RCH = 4
        Fasy = 5
        Epson = 6
        Micrelec = 7
        Altro = 8
    End Enum


    ''' <summary>
    ''' Kind of receipt line; every register branch in InviaEcr switches on it to choose the line
    ''' format and whether the running total goes up or down.
    ''' </summary>
    Private Enum EnuTipoOperazione
        Vendita = 0
        Sconto = 1
        Maggiorazione = 2
        abbuono = 3
        storno = 4
        SubTotale = 5
    End Enum


    ''' <summary>
    ''' One receipt operation as consumed by InviaEcr, which reads all five fields.
    ''' </summary>
    Private Structure StrOperazione

        ''' <summary>
        ''' For Sconto operations this field is read as the discount percentage, not as a quantity;
        ''' for other kinds it multiplies Prezzo into the running total.
        ''' </summary>
        Public Quantita As Double
        Public Descrizione As String
        Public Reparto As Short
        ''' <summary>
        ''' Unit price; the output lines format it with two decimals and, for most registers,
        ''' without a decimal separator.
        ''' </summary>
        Public Prezzo As Double
        Public TipoOperazione As EnuTipoOperazione

    End Structure

    ''' <summary>
    ''' Folder of the executable with a trailing backslash; helper programs such as Sweda.exe and
    ''' Galdara.exe are looked up here.
    ''' </summary>
    Private AppPath As String = My.Application.Info.DirectoryPath & "\"
    ''' <summary>
    ''' Working folder for the generated Scontrino.txt and for the per-register settings files
    ''' RCHPath.txt, DitronConf.txt and Fasypath.txt.
    ''' </summary>
    Private DatiPath As String = AppPath & "ECR\"
    Private _Misuratore As EnuMisuratore
    Private _Operazioni() As StrOperazione

    ''' <summary>
    ''' InStr is 1-based and returns 0 when "reg_nofiscale" does not occur in the per-user
    ''' application data path.
    ''' </summary>
    Private PosLanlara As Integer = InStr(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "reg_nofiscale")
    ''' <summary>
    ''' Keeps the path up to the separator before "reg_nofiscale": for "C:\A\reg_nofiscale" InStr
    ''' gives 6 and Substring(0, 4) yields "C:\A". If the text is absent, the length is -2 and
    ''' module initialization fails before Main runs.
    ''' </summary>
    Public MyPercorsoProtect As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.Substring(0, PosLanlara - 2)
    ''' <summary>
    ''' Left of the system directory gives its drive, e.g. "C:", so this becomes "C:\Talnevel\"; it
    ''' is the Micrelec destination folder.
    ''' </summary>
    Private DriveLab As String = Left(System.Environment.SystemDirectory, 2) & "\Talnevel\"
    Dim pathECR As String = MyPercorsoProtect & "\Lanlara\Talnevel\ScontrinoCassa.txt"


    ''' <summary>
    ''' Order matters: InviaEcr works on whatever register kind and operation list the two earlier
    ''' calls leave in the module fields.
    ''' </summary>
    Sub Main()

        Call IndividuaCassa()

        Call LeggiScontrino()
        ' On success InviaEcr ends the process itself, so the End below is reached only after
        ' InviaEcr's Catch has shown an error.
        Call InviaEcr()

        End

    End Sub


    ''' <summary>
    ''' Builds the receipt lines for _Misuratore from _Operazioni, writes them to
    ''' DatiPath\Scontrino.txt and hands the file to the register; any exception is shown in a
    ''' message box, and the normal path ends the process.
    ''' </summary>
    Private Sub InviaEcr()

        Try
            ' Fixed buffer of 101 lines, trimmed later to the lines written; a receipt needing
            ' more lines throws IndexOutOfRangeException, which the Catch reports.
            Dim Doc(100) As String
            ' Index of the next free line in Doc; after the trailer it equals the number of lines
            ' written.
            Dim Riga As Short = 0
            Dim Descrizione As String = ""
            ' Running amount built from Prezzo * Quantita, lowered by returns and discounts; only
            ' the Ditron, RCH, DataProcess and Fasy trailers print it.
            Dim TotaleDocumento As Double = 0
            ' RCH only: index of the header line whose text is replaced by the line count once all
            ' lines are known.
            Dim PosVocePerStampaNonFiscale As Short = 0
            ' RCH only: counts the lines written after the count line, so the register knows how
            ' many follow.
            Dim PosVoceNonFiscale As Short = 0
            ' RCH only: lines of RCHPath.txt, kept for the header here, the destination path and
            ' the command launched at the end.
            Dim Contenuto() As String = Nothing
            Dim ContenutoArrayFisso() As String = Nothing

            ' First pass: header lines and register-specific setup done once before the
            ' operations.
            Select Case _Misuratore

                ' Opens the Ditron non-fiscal block; the trailer closes it with "nofis chiudi".
                Case EnuMisuratore.Ditron
                    Doc(Riga) = "nofis apri"
                    Riga = Riga + 1

                ' Epson shows a warning and End terminates the whole process at once, so no
                ' receipt file is written.
                Case EnuMisuratore.Epson

                    MsgBox("Cassa Epson non Abilitata a Scontrino Non Fiscale!", MsgBoxStyle.Exclamation)
                    End


                    Dim startInfo As New System.Diagnostics.ProcessStartInfo(AppPath & "Epson.exe")
                    startInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden
                    End

                Case EnuMisuratore.RCH


                    Contenuto = System.IO.File.ReadAllLines(DatiPath & "RCHPath.txt")

                    Doc(Riga) = Contenuto(3)
                    Riga = Riga + 1

                    Doc(Riga) = Contenuto(2)
                    Riga = Riga + 1

                    ' Placeholder at index 2, overwritten with PosVoceNonFiscale in the RCH
                    ' trailer.
                    Doc(Riga) = "10"
                    PosVocePerStampaNonFiscale = Riga

                    Riga = Riga + 1
                    Doc(Riga) = "=C1"
                    Riga = Riga + 1
                    Doc(Riga) = "=o/*1"
                    Riga = Riga + 1

                    PosVoceNonFiscale = 2

                Case EnuMisuratore.Micrelec

                    ' Micrelec, like Epson, stops the program here before any operation is
                    ' processed.
                    MsgBox("Cassa Micrelec non Abilitata a Scontrino Non Fiscale!", MsgBoxStyle.Exclamation)
                    End

                    ContenutoArrayFisso = System.IO.File.ReadAllLines(DatiPath & "MicrelecRep.txt")

            End Select

            Dim i As Short
            ' An empty list skips the loop and only header and trailer are written; if _Operazioni
            ' is Nothing, reading Length throws and the Catch reports it.
            For i = 0 To _Operazioni.Length - 1

                ' Amount digits without a separator, whatever decimal character the current
                ' culture gives: 12.5 formats as "12.50", Right gives "50", Left of length minus 3
                ' gives "12", so PrzPerFile is "1250"; 0.5 gives "050".
                Dim PrzString As String = Format(_Operazioni(i).Prezzo, "###0.00")
                Dim CentString As String = Right(PrzString, 2)
                Dim DiecimilaString As String = Left(PrzString, Len(PrzString) - 3)
                Dim PrzPerFile = DiecimilaString & CentString

                Select Case _Misuratore

                    ' SWEDA warns and ends the program on the first operation, so a non-empty list
                    ' never gets past this point for this register.
                    Case EnuMisuratore.SWEDA

                        MsgBox("Cassa SWEDA non Abilitata a Scontrino Non Fiscale!", MsgBoxStyle.Exclamation)
                        End

                        Select Case _Operazioni(i).TipoOperazione

                            Case EnuTipoOperazione.Vendita

                                If _Operazioni(i).Quantita > 1 Then
                                    Doc(Riga) = "KX" & CType(_Operazioni(i).Quantita, String) & "*"
                                    Riga = Riga + 1
                                End If

                                If _Operazioni(i).Descrizione.Length > 15 Then
                                    Descrizione = _Operazioni(i).Descrizione.Substring(0, 15)
                                Else
                                    Descrizione = _Operazioni(i).Descrizione
                                End If

                                Doc(Riga) = "KX" & PrzPerFile & "R" & _Operazioni(i).Reparto & Descrizione
                                Riga = Riga + 1
                            Case EnuTipoOperazione.abbuono

                                Doc(Riga) = "KX-"
                                Riga = Riga + 1

                                Doc(Riga) = "KX" & PrzPerFile & "R" & _Operazioni(i).Reparto & _Operazioni(i).Descrizione
                                Riga = Riga + 1
                            Case EnuTipoOperazione.Sconto

                                Dim sconto As Double = _Operazioni(i).Quantita

                                Doc(Riga) = "KXST"
                                Riga = Riga + 1

                                Doc(Riga) = "KX-"
                                Riga = Riga + 1

                                Doc(Riga) = "KX" & sconto & "%"
                                Riga = Riga + 1

                            Case EnuTipoOperazione.Maggiorazione

                                Doc(Riga) = "KX" & PrzPerFile & "R" & _Operazioni(i).Reparto & _Operazioni(i).Descrizione
                                Riga = Riga + 1

                            Case EnuTipoOperazione.storno

                                Doc(Riga) = "KX-"
                                Riga = Riga + 1

                                If _Operazioni(i).Descrizione.Length > 15 Then
                                    Descrizione = _Operazioni(i).Descrizione.Substring(0, 15)
                                Else
                                    Descrizione = _Operazioni(i).Descrizione
                                End If

                                Doc(Riga) = "KX" & PrzPerFile & "R" & _Operazioni(i).Reparto & Descrizione
                                Riga = Riga + 1
                        End Select

                    ' Ditron shows the price with a dot: 12.5 becomes "12.50". PrzPerFile is
                    ' recomputed at the top of every iteration, so this override lasts one
                    ' operation only.
                    Case EnuMisuratore.Ditron

                        PrzPerFile = DiecimilaString & "." & CentString

                        Select Case _Operazioni(i).TipoOperazione

                            ' Descriptions are cut to 15 characters. Example: Quantita 2, Prezzo
                            ' 3.5, "PANE" gives "nofis riga='2 X E.3.50  PANE'" and adds 7 to the
                            ' total.
                            Case EnuTipoOperazione.Vendita

                                If _Operazioni(i).Descrizione.Length > 15 Then
                                    Descrizione = _Operazioni(i).Descrizione.Substring(0, 15)
                                Else
                                    Descrizione = _Operazioni(i).Descrizione
                                End If

                                Doc(Riga) = "nofis riga='" & _Operazioni(i).Quantita & " X " & "E." & PrzPerFile & "  " & Descrizione & "'"
                                TotaleDocumento = TotaleDocumento + _Operazioni(i).Prezzo * _Operazioni(i).Quantita
                                Riga = Riga + 1


                            ' Same line layout as a sale, but the amount is subtracted from the
                            ' total.
                            Case EnuTipoOperazione.abbuono

                                If _Operazioni(i).Descrizione.Length > 15 Then
                                    Descrizione = _Operazioni(i).Descrizione.Substring(0, 15)
                                Else
                                    Descrizione = _Operazioni(i).Descrizione
                                End If

                                TotaleDocumento = TotaleDocumento - _Operazioni(i).Prezzo * _Operazioni(i).Quantita
                                Doc(Riga) = "nofis riga='" & _Operazioni(i).Quantita & " X " & "E." & PrzPerFile & "  " & Descrizione & "'"

                                Riga = Riga + 1

                            ' Quantita holds the percentage here. With a total of 50 and a
                            ' discount of 10, the total becomes 50 - 50 / 100 * 10 = 45; the
                            ' discount applies only to what has been accumulated so far.
                            Case EnuTipoOperazione.Sconto

                                Dim sconto As Double = _Operazioni(i).Quantita

                                ' Nothing in this case sets Descrizione, so the line carries the
                                ' description last set by an earlier operation.
                                Doc(Riga) = "nofis riga='" & "€." & PrzPerFile & "  " & Descrizione & "'"
                                TotaleDocumento = TotaleDocumento - TotaleDocumento / 100 * sconto

                                Riga = Riga + 1

                            ' The line shows only the unit price, while the total grows by Prezzo
                            ' * Quantita; Descrizione again comes from an earlier operation.
                            Case EnuTipoOperazione.Maggiorazione

                                Doc(Riga) = "nofis riga='" & "E." & PrzPerFile & "  " & Descrizione & "'"
                                TotaleDocumento = TotaleDocumento + _Operazioni(i).Prezzo * _Operazioni(i).Quantita
                                Riga = Riga + 1

                            ' The total is reduced by the full line amount, and the printed line
                            ' shows the unit price with no sign.
                            Case EnuTipoOperazione.storno

                                TotaleDocumento = TotaleDocumento - _Operazioni(i).Prezzo * _Operazioni(i).Quantita

                                If _Operazioni(i).Descrizione.Length > 15 Then
                                    Descrizione = _Operazioni(i).Descrizione.Substring(0, 15)
                                Else
                                    Descrizione = _Operazioni(i).Descrizione
                                End If

                                Doc(Riga) = "nofis riga='" & "E." & PrzPerFile & "  " & Descrizione & "'"

                                Riga = Riga + 1


                        End Select

                    ' Galdara warns and ends the program on the first operation.
                    Case EnuMisuratore.Galdara

                        MsgBox("Cassa Galdara non Abilitata a Scontrino Non Fiscale!", MsgBoxStyle.Exclamation)
                        End

                        If _Operazioni(i).Descrizione.Length > 15 Then
                            Descrizione = _Operazioni(i).Descrizione.Substring(0, 15)
                        Else
                            Descrizione = _Operazioni(i).Descrizione
                        End If

                        Select Case _Operazioni(i).TipoOperazione

                            Case EnuTipoOperazione.Vendita
                                If _Operazioni(i).Quantita > 1 Then

                                    Doc(Riga) = (CType(_Operazioni(i).Quantita, String) & "*") & PrzPerFile & "H" & Chr(34) & Descrizione & Chr(34) & _Operazioni(i).Reparto & "R"
                                Else
                                    Doc(Riga) = PrzPerFile & "H" & Chr(34) & Descrizione & Chr(34) & _Operazioni(i).Reparto & "R"

                                End If


                                Riga = Riga + 1

                            Case EnuTipoOperazione.abbuono

                                Doc(Riga) = "9M" & PrzPerFile & "H" & Chr(34) & Descrizione & Chr(34) & _Operazioni(i).Reparto & "R"
                                Riga = Riga + 1

                            Case EnuTipoOperazione.Sconto
                                Dim sconto As Double = _Operazioni(i).Quantita
                                Doc(Riga) = "=" & sconto & "*2M"
                                Riga = Riga + 1

                            Case EnuTipoOperazione.Maggiorazione
                                Doc(Riga) = PrzPerFile & "H" & Chr(34) & _Operazioni(i).Descrizione & Chr(34) & _Operazioni(i).Reparto & "R"
                                Riga = Riga + 1

                            Case EnuTipoOperazione.storno
                                Doc(Riga) = "9M" & PrzPerFile & "H" & Chr(34) & Descrizione & Chr(34) & _Operazioni(i).Reparto & "R"
                                Riga = Riga + 1

                        End Select

                    ' DataProcess warns and ends the program on the first operation.
                    Case EnuMisuratore.DataProcess


                        MsgBox("Cassa DataProcess non Abilitata a Scontrino Non Fiscale!", MsgBoxStyle.Exclamation)
                        End

                        Dim Reparto As String = PrzPerFile
                        If Reparto.Length = 2 Then Reparto = "0" & Reparto

                        If _Operazioni(i).Descrizione.Length > 10 Then
                            Descrizione = _Operazioni(i).Descrizione.Substring(0, 10)
                        Else
                            Descrizione = _Operazioni(i).Descrizione
                        End If

                        Dim Quantita As String = CType(_Operazioni(i).Quantita, Integer)

                        If Quantita.Length < 4 Then
                            Dim NumZeriDaMettere As String = CType(4 - Quantita.Length, String)

                            Dim j As Short
                            For j = 1 To NumZeriDaMettere
                                Quantita += "0"
                            Next
                        End If

                        Select Case _Operazioni(i).TipoOperazione
                            Case EnuTipoOperazione.Vendita


                                Doc(Riga) = "1" & Chr(127) & Descrizione & Chr(127) & Quantita & Chr(127) & LTrim(Reparto) & Chr(127) & _Operazioni(i).Reparto & ""

                                Riga = Riga + 1

                                TotaleDocumento = TotaleDocumento + (_Operazioni(i).Prezzo * _Operazioni(i).Quantita)


                            Case EnuTipoOperazione.storno

                                Doc(Riga) = "9" & Chr(127) & Descrizione & Chr(127) & LTrim(Reparto) & Chr(127) & _Operazioni(i).Reparto & ""

                                Riga = Riga + 1
                                TotaleDocumento = TotaleDocumento - (_Operazioni(i).Prezzo * _Operazioni(i).Quantita)

                            Case EnuTipoOperazione.abbuono
                                Doc(Riga) = "" & Reparto & ""
                                Riga = Riga + 1
                                TotaleDocumento = TotaleDocumento - (_Operazioni(i).Prezzo * _Operazioni(i).Quantita)

                            Case EnuTipoOperazione.Maggiorazione
                                Doc(Riga) = "1" & Chr(127) & Descrizione & Chr(127) & Quantita & Chr(127) & LTrim(Reparto) & Chr(127) & _Operazioni(i).Reparto & ""
                                Riga = Riga + 1
                                TotaleDocumento = TotaleDocumento + (_Operazioni(i).Prezzo * _Operazioni(i).Quantita)

                            Case EnuTipoOperazione.Sconto
                                Dim sconto As Double = _Operazioni(i).Quantita
                                'Perché questo qua non fa nulla ?!....

                        End Select
                    ' Fasy warns and ends the program on the first operation.
                    Case EnuMisuratore.Fasy
                        MsgBox("Cassa Fasy non Abilitata a Scontrino Non Fiscale!", MsgBoxStyle.Exclamation)
                        End


                        Dim CodReparto As Short = 1

                        If _Operazioni(i).Descrizione.Length > 15 Then
                            Descrizione = _Operazioni(i).Descrizione.Substring(0, 15)
                        Else
                            Descrizione = _Operazioni(i).Descrizione
                        End If


                        Dim PrzFinale As String = DiecimilaString & "." & CentString
                        Dim newPosPrz As Short = 10 - PrzFinale.Length
                        Dim newPosDesc As Short = 42 - Descrizione.Length

                        Select Case _Operazioni(i).TipoOperazione
                            Case EnuTipoOperazione.Vendita

                                TotaleDocumento = TotaleDocumento + _Operazioni(i).Prezzo * _Operazioni(i).Quantita
                                Doc(Riga) = CodReparto & "                          " & LTrim(PrzFinale) & Space(newPosPrz) & _Operazioni(i).Reparto & "  " & Descrizione & Space(newPosDesc) & _Operazioni(i).Quantita
                                Riga = Riga + 1


                            Case EnuTipoOperazione.storno

                                TotaleDocumento = TotaleDocumento - _Operazioni(i).Prezzo * _Operazioni(i).Quantita
                                CodReparto = 2
                                Doc(Riga) = CodReparto & "                          " & LTrim(PrzFinale) & Space(newPosPrz) & _Operazioni(i).Reparto & "  " & Descrizione & Space(newPosDesc) & _Operazioni(i).Quantita
                                Riga = Riga + 1

                            Case EnuTipoOperazione.abbuono
                                TotaleDocumento = TotaleDocumento - _Operazioni(i).Prezzo * _Operazioni(i).Quantita
                                CodReparto = 2
                                Doc(Riga) = CodReparto & "                          " & LTrim(PrzFinale) & Space(newPosPrz) & _Operazioni(i).Reparto & "  " & Descrizione & Space(newPosDesc) & _Operazioni(i).Quantita
                                Riga = Riga + 1

                            Case EnuTipoOperazione.Maggiorazione

                                TotaleDocumento = TotaleDocumento + _Operazioni(i).Prezzo * _Operazioni(i).Quantita
                                Doc(Riga) = CodReparto & "                          " & LTrim(PrzFinale) & Space(newPosPrz) & _Operazioni(i).Reparto & "  " & Descrizione & Space(newPosDesc) & _Operazioni(i).Quantita
                                Riga = Riga + 1

                            Case EnuTipoOperazione.Sconto

                                TotaleDocumento = TotaleDocumento - _Operazioni(i).Prezzo
                                Dim sconto As Double = _Operazioni(i).Quantita


                                CodReparto = 4
                                Doc(Riga) = CodReparto & "   " & Descrizione & Space(newPosDesc) & "1  0  " & sconto

                                Riga = Riga + 1

                        End Select

                    ' RCH lines use the "=" and Chr(34) double-quote syntax, and each line written
                    ' here bumps PosVoceNonFiscale so the count stays exact.
                    Case EnuMisuratore.RCH

                        If _Operazioni(i).Descrizione.Length > 15 Then
                            Descrizione = _Operazioni(i).Descrizione.Substring(0, 15)
                        Else
                            Descrizione = _Operazioni(i).Descrizione
                        End If


                        ' For more than one unit the printed amount is the line total: 3 at 2.50
                        ' prints "7.50". A fractional quantity such as 0.5 keeps the unit price.
                        If _Operazioni(i).Quantita > 1 Then
                            Dim PrzQtaString As String = Format(_Operazioni(i).Prezzo * _Operazioni(i).Quantita, "###0.00")
                            CentString = Right(PrzQtaString, 2)
                            DiecimilaString = Left(PrzQtaString, Len(PrzQtaString) - 3)
                        End If



                        Dim PrzConPunt As String = DiecimilaString & "." & CentString

                        Select Case _Operazioni(i).TipoOperazione


                            ' Example: 3 of "PANE" at 2.50 gives "=\"/(€.7.50 3 x PANE)" and adds
                            ' 7.50 to the total.
                            Case EnuTipoOperazione.Vendita
                                If _Operazioni(i).Quantita > 1 Then
                                    Doc(Riga) = "=" & Chr(34) & "/(€." & PrzConPunt & " " & _Operazioni(i).Quantita & " x " & Descrizione & ")"
                                Else
                                    Doc(Riga) = "=" & Chr(34) & "/(€." & PrzConPunt & " " & Descrizione & ")"
                                End If

                                Riga = Riga + 1

                                PosVoceNonFiscale = PosVoceNonFiscale + 1

                                TotaleDocumento = TotaleDocumento + _Operazioni(i).Prezzo * _Operazioni(i).Quantita


                            ' A return takes two lines, "=s" and the negative amount labelled
                            ' STORNO, and each adds one to the count.
                            Case EnuTipoOperazione.storno

                                Doc(Riga) = "=s"
                                Riga = Riga + 1
                                PosVoceNonFiscale = PosVoceNonFiscale + 1

                                Doc(Riga) = "=" & Chr(34) & "/(€.-" & PrzConPunt & " " & "STORNO)"
                                Riga = Riga + 1
                                PosVoceNonFiscale = PosVoceNonFiscale + 1

                                TotaleDocumento = TotaleDocumento - _Operazioni(i).Prezzo * _Operazioni(i).Quantita


                            ' A single line with a minus sign before the amount; the total drops
                            ' by Prezzo * Quantita.
                            Case EnuTipoOperazione.abbuono

                                Doc(Riga) = "=" & Chr(34) & "/(€.-" & PrzConPunt & " " & "ABBUONO)"
                                Riga = Riga + 1

                                PosVoceNonFiscale = PosVoceNonFiscale + 1

                                TotaleDocumento = TotaleDocumento - _Operazioni(i).Prezzo * _Operazioni(i).Quantita


                            Case EnuTipoOperazione.Maggiorazione

                                Doc(Riga) = "=" & Chr(34) & "/(€." & PrzConPunt & " " & "MAGGIORAZ.)"
                                Riga = Riga + 1
                                PosVoceNonFiscale = PosVoceNonFiscale + 1

                                TotaleDocumento = TotaleDocumento + _Operazioni(i).Prezzo * _Operazioni(i).Quantita


                            Case EnuTipoOperazione.Sconto

                                Dim Sconto As Double = _Operazioni(i).Quantita

                                Doc(Riga) = "=s"

                                Riga = Riga + 1
                                PosVoceNonFiscale = PosVoceNonFiscale + 1

                                Doc(Riga) = "=%/*" & Sconto
                                TotaleDocumento = TotaleDocumento - TotaleDocumento / 100 * Sconto

                                Riga = Riga + 1
                                PosVoceNonFiscale = PosVoceNonFiscale + 1

                        End Select

                    ' Micrelec has no per-register work here; Case Else skips the rest of the loop
                    ' body for Altro.
                    Case EnuMisuratore.Micrelec
                    Case Else
                        Continue For
                End Select

                If _Misuratore <> EnuMisuratore.Micrelec Then Continue For
                If _Operazioni(i).Descrizione.Length > 15 Then
                    Descrizione = _Operazioni(i).Descrizione.Substring(0, 15)
                Else
                    Descrizione = _Operazioni(i).Descrizione
                End If

                Dim CodTipoRiga As String = "S"
                Dim PrzString1 As String = DiecimilaString & "." & CentString
                Select Case _Operazioni(i).TipoOperazione
                    Case EnuTipoOperazione.Vendita

                        Doc(Riga) = "3/" & CodTipoRiga & "/" & Descrizione & "//" & _Operazioni(i).Quantita & ".000/" & PrzString1 & "/" & _Operazioni(i).Reparto & "/" & ContenutoArrayFisso(_Operazioni(i).Reparto) & "/"

                        Riga = Riga + 1

                    Case EnuTipoOperazione.abbuono

                        CodTipoRiga = "V"
                        Doc(Riga) = "3/" & CodTipoRiga & "/" & Descrizione & "//" & _Operazioni(i).Quantita & ".000/" & PrzString1 & "/" & _Operazioni(i).Reparto & "/" & ContenutoArrayFisso(_Operazioni(i).Reparto) & "/"

                        Riga = Riga + 1

                    Case EnuTipoOperazione.Sconto
                        Dim PercSconto = _Operazioni(i).Quantita
                        Doc(Riga) = "4/" & Format(PercSconto, "###0.00") & "/" & Descrizione & "%//0/1/0/"

                        Riga = Riga + 1

                    Case EnuTipoOperazione.storno
                        CodTipoRiga = "V"
                        Doc(Riga) = "3/" & CodTipoRiga & "/" & Descrizione & "//" & _Operazioni(i).Quantita & ".000/" & PrzString1 & "/" & _Operazioni(i).Reparto & "/" & ContenutoArrayFisso(_Operazioni(i).Reparto) & "/"
                        Riga = Riga + 1

                    Case EnuTipoOperazione.Maggiorazione
                        Doc(Riga) = "3/" & CodTipoRiga & "/" & Descrizione & "//" & _Operazioni(i).Quantita & ".000/" & PrzString1 & "/" & _Operazioni(i).Reparto & "/" & ContenutoArrayFisso(_Operazioni(i).Reparto) & "/"
                        Riga = Riga + 1
                End Select

            Next


            ' Local receipt file path, set only by a trailer case; Altro leaves it unset, so
            ' File.Create below fails and the Catch reports it.
            Dim PathScontrino As String = ""

            ' Either the driver file that receives a copy of the receipt, or the program to
            ' launch, depending on the register.
            Dim FileByte As String = ""
            Select Case _Misuratore

                ' Reached only when the operation list is empty, because any operation ends the
                ' program in the loop for SWEDA.
                Case EnuMisuratore.SWEDA

                    Doc(Riga) = "KXT1"
                    Riga = Riga + 1

                    Doc(Riga) = "KXAC"
                    Riga = Riga + 1

                    PathScontrino = DatiPath & "Scontrino.txt"

                    FileByte = AppPath & "Sweda.exe"

                Case EnuMisuratore.Ditron

                    ' Total with two decimals, two empty note lines, then the closing command that
                    ' pairs with "nofis apri".
                    Doc(Riga) = "nofis riga='" & "TOT." & Format(TotaleDocumento, "###0.00") & "'"
                    Riga = Riga + 1

                    Doc(Riga) = "nofis riga='" & "'"
                    Riga = Riga + 1

                    Doc(Riga) = "nofis riga='" & "'"
                    Riga = Riga + 1

                    Doc(Riga) = "nofis chiudi"
                    Riga = Riga + 1

                    FileByte = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Micropos\SCONTRINO.TXT"

                    PathScontrino = DatiPath & "Scontrino.txt"

                    ' Without DitronConf.txt the receipt goes to Micropos under Program Files;
                    ' otherwise the first line of that file is used as the target folder.
                    If Not File.Exists(DatiPath & "DitronConf.txt") Then

                        FileByte = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Micropos\SCONTRINO.TXT"

                    Else

                        Dim ContenutoConf() As String = System.IO.File.ReadAllLines(DatiPath & "DitronConf.txt")
                        Dim PercorsoRinnovato As String = ContenutoConf(0)
                        FileByte = PercorsoRinnovato & "\SCONTRINO.TXT"
                    End If


                ' Reached only with an empty operation list, for the same reason as SWEDA.
                Case EnuMisuratore.Galdara
                    Doc(Riga) = "1T"
                    Riga = Riga + 1
                    PathScontrino = DatiPath & "Scontrino.txt"
                    FileByte = AppPath & "Galdara.exe"
                ' Reached only with an empty operation list; the total line uses CType without a
                ' fixed format.
                Case EnuMisuratore.DataProcess
                    PathScontrino = DatiPath & "Scontrino.txt"
                    FileByte = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Dataprocess Europe Software\Fpconnector\data\inprocess\scontrino.txt"


                    Doc(Riga) = "17" & Chr(127) & "1" & Chr(127) & "1" & Chr(127) & "GRAZIE E ARRIVEDERCI !" & Chr(127)
                    Riga = Riga + 1

                    Doc(Riga) = "2" & Chr(127) & "3" & Chr(127) & CType(TotaleDocumento, String) & ""
                    Riga = Riga + 1

                ' Reached only with an empty operation list. The total is padded to a 10-character
                ' column: "0.00" has 4 characters and gets 6 spaces.
                Case EnuMisuratore.Fasy
                    Dim TotDoc As String = Format(TotaleDocumento, "###0.00")
                    Dim newPosTotal As Short = 10 - TotDoc.Length
                    Doc(Riga) = "6 " & TotDoc & Space(newPosTotal) & "CONTANTI                            1  0"
                    Riga = Riga + 1

                    Doc(Riga) = "13"
                    Riga = Riga + 1

                    Doc(Riga) = ""
                    Riga = Riga + 1
                    PathScontrino = DatiPath & "Scontrino.txt"
                    ' The first line of Fasypath.txt names the engine subfolder that holds
                    ' Tickets\1\SCONTRINO.TXT.
                    Dim contenutoFile() As String = System.IO.File.ReadAllLines(DatiPath & "Fasypath.txt")
                    Dim PercorsoRinnovato As String = contenutoFile(0)

                    FileByte = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\FseDrivers\Engine\" & PercorsoRinnovato & "\Tickets\1\SCONTRINO.TXT"

                ' Three trailer lines, each counted. With one sale: 2 + 1 + 3 = 6, and indices 3
                ' to 8 indeed follow the count line.
                Case EnuMisuratore.RCH


                    Doc(Riga) = "=" & Chr(34) & "/(---------------)"
                    PosVoceNonFiscale = PosVoceNonFiscale + 1
                    Riga = Riga + 1

                    Doc(Riga) = "=" & Chr(34) & "/(€. " & Format(TotaleDocumento, "###0.00") & " T0TALE)"
                    PosVoceNonFiscale = PosVoceNonFiscale + 1
                    Riga = Riga + 1

                    Doc(Riga) = "=c"
                    PosVoceNonFiscale = PosVoceNonFiscale + 1
                    Riga = Riga + 1

                    ' Replaces the "10" placeholder now that the number of following lines is
                    ' final.
                    Doc(PosVocePerStampaNonFiscale) = CType(PosVoceNonFiscale, String)


                    PathScontrino = DatiPath & "Scontrino.txt"

                    FileByte = Contenuto(0)

                Case EnuMisuratore.Micrelec
                    Doc(Riga) = "5/1/0.00//1.000000/SALDO/"
                    Riga = Riga + 1

                    PathScontrino = DatiPath & "Scontrino.txt"

                    FileByte = DriveLab & "scontrino.TX"

            End Select


            ' Trims the 101-slot buffer to the Riga lines actually written, so no blank lines are
            ' written from unused slots.
            ReDim Preserve Doc(Riga - 1)

            If File.Exists(PathScontrino) Then
                File.Delete(PathScontrino)
            End If

            ' Create returns an open stream; closing it at once frees the file before
            ' WriteAllLines opens it again.
            File.Create(PathScontrino).Close()


            ' WriteAllLines without an encoding argument writes UTF-8, so the € signs in Ditron
            ' and RCH lines are stored as multi-byte sequences.
            File.WriteAllLines(PathScontrino, Doc)

            ' Delivery step; the copy targets are removed first where present because File.Copy
            ' without overwrite throws if the destination exists.
            Select Case _Misuratore

                Case EnuMisuratore.Ditron

                    If File.Exists(FileByte) Then
                        File.Delete(FileByte)
                    End If
                    File.Copy(PathScontrino, FileByte)

                Case EnuMisuratore.SWEDA

                    ' Shell starts the helper hidden and does not wait, so the process can end
                    ' while the helper is still running.
                    Shell(FileByte, AppWinStyle.Hide)

                Case EnuMisuratore.Galdara

                    Shell(FileByte, AppWinStyle.Hide)

                Case EnuMisuratore.DataProcess

                    ' No delete first here: an existing destination file makes File.Copy throw,
                    ' and the Catch shows the error.
                    File.Copy(PathScontrino, FileByte)

                Case EnuMisuratore.Fasy
                    File.Copy(PathScontrino, FileByte)

                Case EnuMisuratore.RCH
                    If File.Exists(FileByte) Then
                        File.Delete(FileByte)
                    End If
                    File.Copy(PathScontrino, FileByte)

                    Shell(Contenuto(1), AppWinStyle.Hide)
                Case EnuMisuratore.Micrelec
                    If File.Exists(FileByte) Then
                        File.Delete(FileByte)
                    End If
                    File.Copy(PathScontrino, FileByte)
            End Select

            End

        Catch ex As Exception
            ' Chr(13) puts the exception text on its own line; after this message InviaEcr returns
            ' to Main, which ends the process.
            MsgBox("Errore Applicazione RegCassa:" & Chr(13) & ex.Message)

        End Try

    End Sub

End Module
