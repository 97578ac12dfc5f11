' Turns a list of invoice lines into a text file of commands for one of several fiscal register
' models, then delivers that file to the model's driver. Delivery either copies the file to a
' location the driver reads or starts a helper program. Main calls IndividuaCassa, LeggiScontrino
' and InviaEcr in that order. InviaEcr reads the shared _Misuratore and _Operazioni fields, so it
' runs last. InviaEcr fills a single command array in three stages: header lines chosen by model,
' one or two lines per invoice line, then closing lines followed by delivery. File locations come
' from the module-level path fields and from small text files in the ECR folder beside the
' executable.
Partial Module Module1

    ' 1. Individua la Cassa
    ' 2. Carica i Dati Regcassa
    ' 3. Costruisce lo Scontrino
    ' 4. Invia lo Scontrino al Misuratore

    Dim AppPath As String = My.Application.Info.DirectoryPath & "\"
    ''' <summary>
    ''' Folder beside the executable. It holds the per-model configuration files (RCHPath.txt,
    ''' DitronConf.txt, Fasypath.txt, MicrelecRep.txt) and the generated Scontrino.txt.
    ''' </summary>
    Dim DatiPath As String = AppPath & "ECR\"
    ''' <summary>
    ''' 1-based position of "regfattura" in the per-user application data path, or 0 when that text
    ''' is absent.
    ''' </summary>
    Dim PosLanlara As Integer = InStr(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "regfattura")
    ''' <summary>
    ''' Keeps the part of the application data path before the separator that precedes "regfattura".
    ''' For "D:\Data\regfattura\x", InStr gives 9 and Substring(0, 7) yields "D:\Data". If
    ''' "regfattura" is missing, the length becomes -2 and Substring throws while the module
    ''' initializes.
    ''' </summary>
    Public MyPercorsoProtect As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.Substring(0, PosLanlara - 2)
    ''' <summary>
    ''' Drive of the system directory plus a fixed folder. For example, "C:" taken from
    ''' "C:\Windows\system32" gives "C:\Talnevel\". It is the delivery folder used by the Micrelec
    ''' branch.
    ''' </summary>
    Dim DriveLab As String = Left(Environment.SystemDirectory, 2) & "\Talnevel\"
    Dim pathECR As String = MyPercorsoProtect & "\Lanlara\Talnevel\ScontrinoCassa.txt"
    ''' <summary>
    ''' Register models that InviaEcr branches on in its header, per-line and closing Select blocks.
    ''' Altro matches no branch in any of them, so it gets no commands and no file paths.
    ''' </summary>
    Enum EnuMisuratore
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
    ''' Register model for this run; every Select in InviaEcr is decided by this value.
    ''' </summary>
    Private _Misuratore As EnuMisuratore
    ''' <summary>
    ''' Invoice lines to translate, processed in array order. Each one yields zero, one or two
    ''' commands depending on the model and the line type.
    ''' </summary>
    Private _Operazioni() As StrOperazione


    ''' <summary>
    ''' Kind of invoice line. SubTotale is handled by no Select in InviaEcr, so such lines emit no
    ''' command.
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
    ''' One invoice line. For Sconto lines, Quantita carries the discount percentage instead of a
    ''' count, and the Ditron and RCH discount commands ignore Prezzo.
    ''' </summary>
    Private Structure StrOperazione
        Dim Quantita As Double
        Dim Descrizione As String
        Dim Reparto As Short
        Dim Prezzo As Double

        Dim TipoOperazione As EnuTipoOperazione

    End Structure


    ''' <summary>
    ''' Runs the three steps in a fixed order, then ends the process with End. InviaEcr also calls
    ''' End itself after delivery and for the models it refuses.
    ''' </summary>
    Sub Main()

        IndividuaCassa()
        LeggiScontrino()
        InviaEcr()

        End

    End Sub

    ''' <summary>
    ''' Collects commands in Comandi, where C is always the next free slot and, at the end, the
    ''' number of lines. The array has 101 slots, so a longer document raises
    ''' IndexOutOfRangeException, which lands in the Catch. Missing configuration files or lines end
    ''' there too. TotDoc accumulates the document total used by some models' closing lines, and
    ''' RecProg and RChReg drive the RCH line counter.
    ''' </summary>
    Private Sub InviaEcr()
        Try

            Dim Comandi(0 To 100) As String
            Dim C As Short = 0
            Dim Descrizione As String = ""
            Dim TotDoc As Double = 0
            Dim RecProg As Short = 0
            Dim RChReg As Short = 0
            Dim DatiRCH() As String = Nothing
            Dim Reparti() As String = Nothing
            ' Header commands, written before any invoice line.
            Select Case _Misuratore
                Case EnuMisuratore.Ditron
                    ' Ditron opens the invoice with a fixed type and four empty name fields.
                    Comandi(C) = "Fattura tipo=2, nome1='', nome2='', nome3='', nome4=''"
                    C += 1
                ' Epson stops here: the warning is shown and End terminates the whole process, so
                ' no file is written.
                Case EnuMisuratore.Epson
                    MsgBox("Cassa Epson non Abilitata a Fattura!", MsgBoxStyle.Exclamation)
                    End
                    Dim FattEpson As ProcessStartInfo
                    FattEpson = New ProcessStartInfo(AppPath & "Epson.exe")
                    FattEpson.WindowStyle = ProcessWindowStyle.Hidden
                    End
                Case EnuMisuratore.RCH
                    DatiRCH = IO.File.ReadAllLines(DatiPath & "RCHPath.txt")
                    Comandi(C) = DatiRCH(3)
                    C += 1
                    Comandi(C) = DatiRCH(2)
                    C += 1
                    ' Placeholder at index RecProg, which is 2. Before writing, it is overwritten
                    ' with RChReg, the number of lines that follow it.
                    Comandi(C) = "10"
                    RecProg = C
                    C += 1
                    Comandi(C) = "=k"
                    C += 1
                    Comandi(C) = "=C1"
                    C += 1
                    Comandi(C) = "=" & Chr(34) & "/(Descrizione opz. in Testa)"
                    C += 1
                    Comandi(C) = "=F/*4/(................................)/(................................)/(................................)/(................................)/(................................)"
                    C += 1
                    ' Counts the four "=" lines just added after the placeholder. Each later RCH
                    ' line adds one, so a document with one sale ends with a count of 4 + 1 + 3
                    ' closing lines = 8.
                    RChReg = 4

                ' Micrelec also stops here, with a warning and End.
                Case EnuMisuratore.Micrelec
                    MsgBox("Cassa Micrelec non Abilitata a Fattura!", MsgBoxStyle.Exclamation)
                    End
                    Reparti = IO.File.ReadAllLines(DatiPath & "MicrelecRep.txt")
            End Select

            ' One pass per invoice line. An empty array skips the loop, leaving only header and
            ' closing lines.
            For I As Short = 0 To _Operazioni.Length - 1

                ' Splitting the formatted price by position works with either decimal separator.
                ' 12.5 becomes "12.50" (or "12,50"), giving Decimali "50", intero "12" and prezzo
                ' "1250". Likewise 0.5 gives "050" and -3.2 gives "-320". The format has no
                ' grouping, so 1234.5 gives "123450".
                Dim strCons As String = Format$(_Operazioni(I).Prezzo, "###0.00")
                Dim Decimali As String = Microsoft.VisualBasic.Right$(strCons, 2)
                Dim intero As String = Microsoft.VisualBasic.Left$(strCons, Len(strCons) - 3)
                Dim prezzo As Object = intero & Decimali
                Select Case _Misuratore
                    ' SWEDA shows a warning and terminates at the first invoice line, so it
                    ' reaches the closing section only when there are no lines.
                    Case EnuMisuratore.SWEDA
                        MsgBox("Cassa SWEDA non Abilitata a Fattura!", MsgBoxStyle.Exclamation)
                        End
                        Select Case _Operazioni(I).TipoOperazione
                            Case EnuTipoOperazione.Vendita
                                If _Operazioni(I).Quantita > 1 Then
                                    Comandi(C) = "KX" & _Operazioni(I).Quantita & "*"
                                    C += 1
                                End If
                                If _Operazioni(I).Descrizione.Length > 15 Then
                                    Descrizione = _Operazioni(I).Descrizione.Substring(0, 15)
                                Else
                                    Descrizione = _Operazioni(I).Descrizione
                                End If
                                Comandi(C) = "KX" & prezzo & "R" & _Operazioni(I).Reparto & Descrizione
                                C += 1
                            Case EnuTipoOperazione.abbuono
                                Comandi(C) = "KX-"
                                C += 1
                                Comandi(C) = "KX" & prezzo & "R" & _Operazioni(I).Reparto & _Operazioni(I).Descrizione
                                C += 1
                            Case EnuTipoOperazione.Sconto
                                Dim sconto As Double = _Operazioni(I).Quantita
                                Comandi(C) = "KXST"
                                C += 1
                                Comandi(C) = "KX-"
                                C += 1
                                Comandi(C) = "KX" & sconto & "%"
                                C += 1
                            Case EnuTipoOperazione.Maggiorazione
                                Comandi(C) = "KX" & prezzo & "R" & _Operazioni(I).Reparto & _Operazioni(I).Descrizione
                                C += 1
                            Case EnuTipoOperazione.storno
                                Comandi(C) = "KX-"
                                C += 1
                                If _Operazioni(I).Descrizione.Length > 15 Then
                                    Descrizione = _Operazioni(I).Descrizione.Substring(0, 15)
                                Else
                                    Descrizione = _Operazioni(I).Descrizione
                                End If
                                Comandi(C) = "KX" & prezzo & "R" & _Operazioni(I).Reparto & Descrizione
                                C += 1
                        End Select
                    Case EnuMisuratore.Ditron
                        ' Ditron takes the price with a dot, e.g. "12.50". It is rebuilt from the
                        ' two parts so the locale separator never appears.
                        prezzo = intero & "." & Decimali
                        Select Case _Operazioni(I).TipoOperazione
                            Case EnuTipoOperazione.Vendita
                                ' Descriptions are cut to 15 characters; the Maggiorazione command
                                ' below passes the full text.
                                If _Operazioni(I).Descrizione.Length > 15 Then
                                    Descrizione = _Operazioni(I).Descrizione.Substring(0, 15)
                                Else
                                    Descrizione = _Operazioni(I).Descrizione
                                End If
                                ' Example: Reparto 3, price 12.5, quantity 2 and "Pane" give "VEND
                                ' REP=3,PRE= 12.50,DES='Pane',QTY=2". TotDoc grows by price times
                                ' quantity.
                                Comandi(C) = "VEND REP=" & Convert.ToInt32(_Operazioni(I).Reparto) & ",PRE= " & prezzo & ",DES='" & Descrizione & "',QTY=" & _Operazioni(I).Quantita & ""
                                TotDoc += _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                C += 1
                            ' Abbuono reuses the sale command with the STORNO flag and no
                            ' quantity, and takes price times quantity off TotDoc.
                            Case EnuTipoOperazione.abbuono
                                If _Operazioni(I).Descrizione.Length > 15 Then
                                    Descrizione = _Operazioni(I).Descrizione.Substring(0, 15)
                                Else
                                    Descrizione = _Operazioni(I).Descrizione
                                End If
                                TotDoc -= _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                Comandi(C) = "VEND REP=" & Convert.ToInt32(_Operazioni(I).Reparto) & ",PRE= " & prezzo & ",DES='" & Descrizione & "',STORNO"
                                C += 1
                            ' Percentage discount on the subtotal: a Quantita of 10 yields "PERCA
                            ' ALI=10,SUBTOT".
                            Case EnuTipoOperazione.Sconto
                                Dim sconto As Double = _Operazioni(I).Quantita
                                Comandi(C) = "PERCA ALI=" & sconto & ",SUBTOT"
                                C += 1
                            ' Surcharge is sent as a sale line with neither a quantity nor a flag.
                            Case EnuTipoOperazione.Maggiorazione
                                Comandi(C) = "VEND REP=" & Convert.ToInt32(_Operazioni(I).Reparto) & ",PRE= " & prezzo & ",DES='" & _Operazioni(I).Descrizione & "'"
                                C += 1
                            ' Storno sends the same STORNO command as abbuono, with the truncated
                            ' description.
                            Case EnuTipoOperazione.storno
                                TotDoc += _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                If _Operazioni(I).Descrizione.Length > 15 Then
                                    Descrizione = _Operazioni(I).Descrizione.Substring(0, 15)
                                Else
                                    Descrizione = _Operazioni(I).Descrizione
                                End If
                                Comandi(C) = "VEND REP=" & Convert.ToInt32(_Operazioni(I).Reparto) & ",PRE= " & prezzo & ",DES='" & Descrizione & "',STORNO"
                                C += 1
                        End Select

                    Case EnuMisuratore.Galdara
                        ' Galdara shows a warning and terminates at the first invoice line.
                        MsgBox("Cassa Galdara non Abilitata a Fattura!", MsgBoxStyle.Exclamation)
                        End
                        If _Operazioni(I).Descrizione.Length > 15 Then
                            Descrizione = _Operazioni(I).Descrizione.Substring(0, 15)
                        Else
                            Descrizione = _Operazioni(I).Descrizione
                        End If
                        Select Case _Operazioni(I).TipoOperazione
                            Case EnuTipoOperazione.Vendita
                                If _Operazioni(I).Quantita > 1 Then
                                    Comandi(C) = CStr(_Operazioni(I).Quantita) & "*" & prezzo & "H" & Chr(34) & Descrizione & Chr(34) & _Operazioni(I).Reparto & "R"
                                Else
                                    Comandi(C) = prezzo & "H" & Chr(34) & Descrizione & Chr(34) & _Operazioni(I).Reparto & "R"
                                End If
                                C += 1
                            Case EnuTipoOperazione.abbuono
                                Comandi(C) = "9M" & prezzo & "H" & Chr(34) & Descrizione & Chr(34) & _Operazioni(I).Reparto & "R"
                                C += 1
                            Case EnuTipoOperazione.Sconto
                                Dim sconto As Double = _Operazioni(I).Quantita
                                Comandi(C) = "=" & sconto & "*2M"
                                C += 1
                            Case EnuTipoOperazione.Maggiorazione
                                Comandi(C) = prezzo & "H" & Chr(34) & _Operazioni(I).Descrizione & Chr(34) & _Operazioni(I).Reparto & "R"
                                C += 1
                            Case EnuTipoOperazione.storno
                                Comandi(C) = "9M" & prezzo & "H" & Chr(34) & Descrizione & Chr(34) & _Operazioni(I).Reparto & "R"
                                C += 1
                        End Select
                    Case EnuMisuratore.DataProcess
                        ' DataProcess shows a warning and terminates at the first invoice line.
                        MsgBox("Cassa DataProcess non Abilitata a Fattura!", MsgBoxStyle.Exclamation)
                        End
                        Dim cons As String = prezzo
                        If cons.Length = 2 Then cons = "0" & cons
                        If _Operazioni(I).Descrizione.Length > 10 Then
                            Descrizione = _Operazioni(I).Descrizione.Substring(0, 10)
                        Else
                            Descrizione = _Operazioni(I).Descrizione
                        End If
                        Dim Quant As String = CInt(_Operazioni(I).Quantita)
                        If Quant.Length < 4 Then
                            Dim Diff As String = 4 - Quant.Length
                            For E As Short = 1 To Diff
                                Quant = Quant & "0"
                            Next
                        End If
                        Select Case _Operazioni(I).TipoOperazione
                            Case EnuTipoOperazione.Vendita
                                TotDoc += _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                Comandi(C) = "1" & Chr(&H7F) & Descrizione & Chr(&H7F) & Quant & Chr(&H7F) & LTrim(cons) & Chr(&H7F) & _Operazioni(I).Reparto & ""
                                C += 1
                            Case EnuTipoOperazione.storno
                                TotDoc -= _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                Comandi(C) = "9" & Chr(&H7F) & Descrizione & Chr(&H7F) & LTrim(cons) & Chr(&H7F) & _Operazioni(I).Reparto & ""
                                C += 1
                            Case EnuTipoOperazione.abbuono
                                TotDoc -= _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                Comandi(C) = "" & cons & ""
                                C += 1
                            Case EnuTipoOperazione.Maggiorazione
                                TotDoc += _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                Comandi(C) = "1" & Chr(&H7F) & Descrizione & Chr(&H7F) & Quant & Chr(&H7F) & LTrim(cons) & Chr(&H7F) & _Operazioni(I).Reparto & ""
                                C += 1
                            Case EnuTipoOperazione.Sconto
                                Dim sconto As Double = _Operazioni(I).Quantita
                        End Select
                    Case EnuMisuratore.Fasy
                        ' Fasy shows a warning and terminates at the first invoice line.
                        MsgBox("Cassa Fasy non Abilitata a Fattura!", MsgBoxStyle.Exclamation)
                        End
                        Dim Flag As Short = 1
                        If _Operazioni(I).Descrizione.Length > 15 Then
                            Descrizione = _Operazioni(I).Descrizione.Substring(0, 15)
                        Else
                            Descrizione = _Operazioni(I).Descrizione
                        End If
                        Dim cons As String = intero & "." & Decimali
                        Dim Diff As Short = 10 - cons.Length
                        Dim Lungh As Short = 42 - Descrizione.Length
                        Select Case _Operazioni(I).TipoOperazione
                            Case EnuTipoOperazione.Vendita
                                TotDoc += _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                Comandi(C) = "" & Flag & "                          " & LTrim(cons) & Space(Diff) & _Operazioni(I).Reparto & "  " & Descrizione & Space(Lungh) & _Operazioni(I).Quantita
                                C += 1
                            Case EnuTipoOperazione.storno
                                TotDoc -= _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                Flag = 2
                                Comandi(C) = "" & Flag & "                          " & LTrim(cons) & Space(Diff) & _Operazioni(I).Reparto & "  " & Descrizione & Space(Lungh) & _Operazioni(I).Quantita
                                C += 1
                            Case EnuTipoOperazione.abbuono
                                TotDoc -= _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                Flag = 2
                                Comandi(C) = "" & Flag & "                          " & LTrim(cons) & Space(Diff) & _Operazioni(I).Reparto & "  " & Descrizione & Space(Lungh) & _Operazioni(I).Quantita
                                C += 1
                            Case EnuTipoOperazione.Maggiorazione
                                TotDoc += _Operazioni(I).Prezzo * _Operazioni(I).Quantita
                                Comandi(C) = "" & Flag & "                          " & LTrim(cons) & Space(Diff) & _Operazioni(I).Reparto & "  " & Descrizione & Space(Lungh) & _Operazioni(I).Quantita
                                C += 1
                            Case EnuTipoOperazione.Sconto
                                TotDoc -= _Operazioni(I).Prezzo
                                Dim sconto As Double = _Operazioni(I).Quantita
                                Flag = 4
                                Comandi(C) = "" & Flag & "   " & Descrizione & Space(Lungh) & "1  0  " & sconto
                                C += 1
                        End Select

                    Case EnuMisuratore.RCH
                        ' RCH descriptions are cut to 15 characters before building the item line.
                        If _Operazioni(I).Descrizione.Length > 15 Then
                            Descrizione = _Operazioni(I).Descrizione.Substring(0, 15)
                        Else
                            Descrizione = _Operazioni(I).Descrizione
                        End If
                        Select Case _Operazioni(I).TipoOperazione
                            Case EnuTipoOperazione.Vendita
                                If _Operazioni(I).Quantita > 1 Then
                                    Comandi(C) = "R" & _Operazioni(I).Reparto & "/$" & prezzo & "/(" & Descrizione & ")/*" & _Operazioni(I).Quantita
                                Else
                                    Comandi(C) = "R" & _Operazioni(I).Reparto & "/$" & prezzo & "/(" & Descrizione & ")"
                                End If
                                C += 1
                                RChReg += 1
                            ' Storno is an "=s" line followed by the item line, which adds two
                            ' lines and two increments; no quantity is sent.
                            Case EnuTipoOperazione.storno
                                Comandi(C) = "=s"
                                C += 1
                                RChReg += 1
                                Comandi(C) = "R" & _Operazioni(I).Reparto & "/$" & prezzo & "/(" & Descrizione & ")"
                                C += 1
                                RChReg += 1
                            ' Abbuono produces exactly the same two lines as storno.
                            Case EnuTipoOperazione.abbuono
                                Comandi(C) = "=s"
                                C += 1
                                RChReg += 1
                                Comandi(C) = "R" & _Operazioni(I).Reparto & "/$" & prezzo & "/(" & Descrizione & ")"
                                C += 1
                                RChReg += 1
                            ' Surcharge is a single item line without quantity.
                            Case EnuTipoOperazione.Maggiorazione
                                Comandi(C) = "R" & _Operazioni(I).Reparto & "/$" & prezzo & "/(" & Descrizione & ")"
                                C += 1
                                RChReg += 1
                            Case EnuTipoOperazione.Sconto
                                Dim sconto As Double = _Operazioni(I).Quantita
                                Comandi(C) = "=s"
                                C += 1
                                RChReg += 1
                                Comandi(C) = "=%/*" & sconto
                                C += 1
                                RChReg += 1
                        End Select

                    Case EnuMisuratore.Epson

                    Case EnuMisuratore.Micrelec

                End Select

                If _Misuratore = EnuMisuratore.Micrelec Then
                    If _Operazioni(I).Descrizione.Length > 15 Then
                        Descrizione = _Operazioni(I).Descrizione.Substring(0, 15)
                    Else
                        Descrizione = _Operazioni(I).Descrizione
                    End If
                    Dim Asterisco As String = "S"
                    Dim Definizione As String = intero & "." & Decimali
                    Select Case _Operazioni(I).TipoOperazione
                        Case EnuTipoOperazione.Vendita
                            Comandi(C) = "3/" & Asterisco & "/" & Descrizione & "//" & _Operazioni(I).Quantita & ".000/" & Definizione & "/" & _Operazioni(I).Reparto & "/" & Reparti(_Operazioni(I).Reparto) & "/"
                            C += 1
                        Case EnuTipoOperazione.abbuono
                            Asterisco = "V"
                            Comandi(C) = "3/" & Asterisco & "/" & Descrizione & "//" & _Operazioni(I).Quantita & ".000/" & Definizione & "/" & _Operazioni(I).Reparto & "/" & Reparti(_Operazioni(I).Reparto) & "/"
                            C += 1
                        Case EnuTipoOperazione.Sconto
                            Dim sconto As Double = _Operazioni(I).Quantita
                            Comandi(C) = "4/" & Format$(sconto, "###0.00") & "/" & Descrizione & "%//0/1/0/"
                            C += 1
                        Case EnuTipoOperazione.storno
                            Asterisco = "V"
                            Comandi(C) = "3/" & Asterisco & "/" & Descrizione & "//" & _Operazioni(I).Quantita & ".000/" & Definizione & "/" & _Operazioni(I).Reparto & "/" & Reparti(_Operazioni(I).Reparto) & "/"
                            C += 1
                        Case EnuTipoOperazione.Maggiorazione
                            Comandi(C) = "3/" & Asterisco & "/" & Descrizione & "//" & _Operazioni(I).Quantita & ".000/" & Definizione & "/" & _Operazioni(I).Reparto & "/" & Reparti(_Operazioni(I).Reparto) & "/"
                            C += 1
                    End Select

                End If

            Next

            ' Path is the local copy of the commands. ExecPath is the delivery target or the
            ' program to start, depending on the model.
            Dim Path As String = ""
            Dim ExecPath As String = ""
            ' Closing lines and file locations per model. For Altro both paths stay empty, so
            ' creating the file below throws and the Catch shows its message.
            Select Case _Misuratore
                ' SWEDA total and close lines; Sweda.exe beside the executable is started to
                ' process them.
                Case EnuMisuratore.SWEDA
                    Comandi(C) = "KXT1"
                    C += 1
                    Comandi(C) = "KXAC"
                    C += 1
                    Path = DatiPath & "Scontrino.txt"
                    ExecPath = AppPath & "Sweda.exe"
                Case EnuMisuratore.Ditron
                    ' "chius" closes the Ditron document. The target is SCONTRINO.TXT in the
                    ' Micropos folder under Program Files, unless DitronConf.txt exists, in which
                    ' case its first line names the folder.
                    Comandi(C) = "chius"
                    C += 1
                    ExecPath = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Micropos\SCONTRINO.TXT"
                    Path = DatiPath & "Scontrino.txt"
                    If Not IO.File.Exists(DatiPath & "DitronConf.txt") Then
                        ExecPath = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Micropos\SCONTRINO.TXT"
                    Else
                        Dim Righe() As String = IO.File.ReadAllLines(DatiPath & "DitronConf.txt")
                        Dim Path1 As String = Righe(0)
                        ExecPath = Path1 & "\SCONTRINO.TXT"
                    End If

                Case EnuMisuratore.Galdara
                    Comandi(C) = "1T"
                    C += 1
                    Path = DatiPath & "Scontrino.txt"
                    ExecPath = AppPath & "Galdara.exe"
                ' DataProcess fields are separated by Chr(&H7F). A closing message line is
                ' followed by a payment line carrying TotDoc in default Double formatting.
                Case EnuMisuratore.DataProcess
                    Path = DatiPath & "Scontrino.txt"
                    ExecPath = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Dataprocess Europe Software\Fpconnector\data\inprocess\scontrino.txt"
                    Comandi(C) = "17" & Chr(&H7F) & "1" & Chr(&H7F) & "1" & Chr(&H7F) & "GRAZIE E ARRIVEDERCI !" & Chr(&H7F) & ""
                    C += 1
                    Comandi(C) = "2" & Chr(&H7F) & "3" & Chr(&H7F) & TotDoc & ""
                    C += 1
                ' Fasy payment line: TotDoc is formatted like the prices and padded to 10
                ' characters, then two more lines follow. The first line of Fasypath.txt names the
                ' engine subfolder under Program Files.
                Case EnuMisuratore.Fasy
                    Dim ContPagamento As String = Format$(TotDoc, "###0.00")
                    Dim Diff As Short = 10 - ContPagamento.Length
                    Comandi(C) = "6 " & ContPagamento & Space(Diff) & "CONTANTI                            1  0"
                    C += 1
                    Comandi(C) = "13"
                    C += 1
                    Comandi(C) = ""
                    C += 1
                    Path = DatiPath & "Scontrino.txt"
                    Dim DatiFasy() As String = IO.File.ReadAllLines(DatiPath & "Fasypath.txt")
                    ExecPath = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\" & "FseDrivers\Engine" & "\" & DatiFasy(0) & "\Tickets\" & "1" & "\" & "SCONTRINO.TXT"
                Case EnuMisuratore.RCH
                    Comandi(C) = "=" & Chr(34) & "/(Descrizione opz. in Coda)"
                    C += 1
                    RChReg += 1
                    Comandi(C) = "=S"
                    C += 1
                    RChReg += 1
                    Comandi(C) = "=T1"
                    C += 1
                    RChReg += 1
                    ' RChReg is a Short; assigning it to the String slot stores its text.
                    Comandi(RecProg) = RChReg
                    Path = DatiPath & "Scontrino.txt"
                    ExecPath = DatiRCH(0)
                Case EnuMisuratore.Micrelec
                    Comandi(C) = "5/1/0.00//1.000000/SALDO/"
                    C += 1
                    Path = DatiPath & "Scontrino.txt"
                    ExecPath = DriveLab & "scontrino.TX"
            End Select
            ' Shrinks the array to the C filled lines so no empty trailing slots are written. A C
            ' of 0 gives an empty array.
            ReDim Preserve Comandi(0 To C - 1)
            ' The previous local file is removed and recreated, then WriteAllLines writes one line
            ' per command.
            If IO.File.Exists(Path) Then IO.File.Delete(Path)
            IO.File.Create(Path).Close()
            IO.File.WriteAllLines(Path, Comandi)


            ' Delivery: file-based drivers get a copy at ExecPath, and program-based ones are
            ' launched with a hidden window.
            Select Case _Misuratore
                Case EnuMisuratore.Ditron
                    ' File.Copy without overwrite throws when the target exists, hence the delete
                    ' first.
                    If IO.File.Exists(ExecPath) Then IO.File.Delete(ExecPath)
                    IO.File.Copy(Path, ExecPath)
                Case EnuMisuratore.SWEDA
                    Shell(ExecPath, AppWinStyle.Hide)
                Case EnuMisuratore.Galdara
                    Shell(ExecPath, AppWinStyle.Hide) 'Programma Galdara
                    ' Galdara.exe is started a second time, also hidden.
                    Shell(ExecPath, AppWinStyle.Hide)
                Case EnuMisuratore.DataProcess
                    ' No overwrite here: if a previous file is still at ExecPath, Copy throws and
                    ' the Catch reports it.
                    IO.File.Copy(Path, ExecPath)
                Case EnuMisuratore.Fasy
                    IO.File.Copy(Path, ExecPath)
                Case EnuMisuratore.RCH
                    IO.File.Copy(Path, ExecPath, True)
                    Shell(DatiRCH(1), AppWinStyle.Hide)
                Case EnuMisuratore.Micrelec
                    If IO.File.Exists(ExecPath) Then IO.File.Delete(ExecPath)
                    IO.File.Copy(Path, ExecPath)

            End Select
            End

        Catch ex As Exception
            ' Reports any failure from building, writing or delivering the file. After InviaEcr
            ' returns, Main still ends the process.
            MsgBox("Errore Applicazione RegCassa:" & Chr(13) & ex.Message)
        End Try

    End Sub


End Module
