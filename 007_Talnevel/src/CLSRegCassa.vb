' Collects the lines of a cash-register receipt in an array of StrOperazione records, writes them
' to a text file, and can run an external register program; it also prints a pre-bill through a
' PrintDocument. Sales enter through add, and discounts, surcharges, service, subtotal and refunds
' enter through the write-only properties. All of these pass through AddOperazione, which either
' replaces a matching record or appends a new one. InviaNoFiscale, InviaFattura and
' ChiudiScontrino each write the records to ScontrinoCassa.txt and then empty the list.
' StampaPreconto must fill the str array before calling Print, because the PrintPage handler draws
' only from str and the stored settings.
Imports System.Drawing.Printing

Public Class CLSRegCassa

    ''' <summary>
    ''' Nothing means an empty receipt. Every reader checks for Nothing before indexing, and the
    ''' methods that send or clear the receipt reset the list to Nothing rather than to an empty
    ''' array.
    ''' </summary>
    Private _operazioni() As StrOperazione
    Private WithEvents pDoc As New PrintDocument
    Private _Impostazioni As StrImpostazioniPreconto
    ''' <summary>
    ''' Lines of the pre-bill, rebuilt by StampaPreconto and read by the PrintPage handler.
    ''' </summary>
    Private str(100) As String
    ''' <summary>
    ''' When above zero, the pre-bill shows this number in large type above the text. It also ends
    ''' with a note to collect the receipt at the till instead of the greeting.
    ''' </summary>
    Private _ContaPizza As Integer = 0

    Public Property ContaPizza() As Integer
        Get
            Return _ContaPizza
        End Get
        Set(ByVal value As Integer)
            _ContaPizza = value
        End Set
    End Property

    ''' <summary>
    ''' Reports zero for the Nothing list, so callers can loop to Count - 1 without checking for
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property Count()
        Get
            If _operazioni Is Nothing Then
                Return 0
            Else
                Return _operazioni.Length
            End If
        End Get
    End Property


    Public Sub add(ByVal Transazione As Transazione, ByVal TypeOperazione As EnuOperazione) 'nuova transazione


        ' Items whose category is marked non-fiscal are dropped. When the ScontrinoNoFiscale
        ' setting is on, every item is recorded.
        If ListCatego.CategoField(Transazione.Articolo.IDCatego, CategoSys.campo.NoFiscale) = False Or _
            SetVendita.Default.ScontrinoNoFiscale Then
            Dim tm As New StrOperazione

            With Transazione

                tm.IDArt = .Articolo.ID
                tm.Descrizione = .Articolo.Descrizione.Trim
                tm.Operazione = TypeOperazione
                tm.Prezzo = .prezzo
                tm.Quantita = .Quantita
                ' A half portion is recorded as one unit at the line total. For example, price 8
                ' with quantity 0.5 becomes price 4 with quantity 1.
                If .MezzaPorzione Then
                    tm.Prezzo = .prezzo * .Quantita
                    tm.Quantita = 1
                End If
                tm.Reparto = .Reparto
                ' Marking the record as RistoSupple stops AddOperazione from merging it with an
                ' equal earlier record.
                If .IfRistora IsNot Nothing Then tm.RistoSupple = True
                AddOperazione(tm)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Removes every record whose trimmed description and price match the transaction, whatever its
    ''' operation type or quantity.
    ''' </summary>
    Public Sub Del(ByVal Value As Transazione)
        'cerco

        If _operazioni Is Nothing Then
            Exit Sub

        ElseIf _operazioni.Length = 1 Then
            _operazioni = Nothing
            Exit Sub
        End If


        Dim ra(_operazioni.Length - 2) As StrOperazione

        Dim x As Short
        x = 0
        For r As Short = 0 To _operazioni.Length - 1
            If _operazioni(r).Descrizione.Trim = Value.Descrizione.Trim And _
                _operazioni(r).Prezzo = CDbl(Value.prezzo) Then
            Else
                ' ra has one slot fewer than the list, so x reaches its length only when no record
                ' has matched and another non-match remains. In that case the method leaves the
                ' list unchanged.
                If x = ra.Length Then Exit Sub
                ra(x) = _operazioni(r)
                x += 1
            End If
        Next
        If x = 0 Then
            _operazioni = Nothing
            Exit Sub
        End If
        ' When more than one record matched, this shrinks ra to the records that were kept.
        ReDim Preserve ra(x - 1)
        _operazioni = ra
    End Sub

    ''' <summary>
    ''' Shared insert used by every entry point. A record equal to an existing one on description,
    ''' price, operation and a non-zero article ID replaces it, so the quantity is overwritten, not
    ''' summed. Anything else is appended.
    ''' </summary>
    Private Sub AddOperazione(ByVal value As StrOperazione)
        'cerco Transazione

        If _operazioni Is Nothing Then
            ReDim _operazioni(0)
            _operazioni(0) = value
            Exit Sub
        End If
        'se ....modifico la quantita
        Dim r As Short
        For r = 0 To _operazioni.Length - 1

            ' The discount, surcharge, service, subtotal and refund properties leave IDArt at 0,
            ' so their records always append as separate lines.
            If _operazioni(r).Descrizione.Trim = value.Descrizione.Trim And
                _operazioni(r).Prezzo = value.Prezzo And
                _operazioni(r).Operazione = value.Operazione And
                _operazioni(r).IDArt = value.IDArt And
                Not _operazioni(r).IDArt = 0 And
                Not _operazioni(r).RistoSupple And
                Not value.RistoSupple Then
                _operazioni(r) = value
                Exit Sub
            End If
        Next

        'verifico se è un sconto se vero prendo l'elemento con prezzo piu alto nel'array

        If value.Operazione = EnuOperazione.Abbuono Then
            Dim PrezzoMax As Double = 0
            Dim catetemp As Short = 1
            For r = 0 To _operazioni.Length - 1
                If _operazioni(r).Prezzo > PrezzoMax Then
                    PrezzoMax = _operazioni(r).Prezzo
                    catetemp = _operazioni(r).Reparto
                End If
            Next
            value.Reparto = catetemp
        End If

        ' Grows the array by one each time, and the new last slot receives the record.
        ReDim Preserve _operazioni(_operazioni.Length)
        _operazioni(_operazioni.Length - 1) = value

    End Sub

    Public Sub PrezzoCambia(ByVal Value As Transazione)
        If _operazioni Is Nothing Then
            Exit Sub
        End If
        For r As Short = 0 To _operazioni.Length - 1
            ' Matching uses the trimmed description and the quantity, and only the first match
            ' is changed.
            If _operazioni(r).Descrizione.Trim = Value.Articolo.Descrizione.Trim And
                _operazioni(r).Quantita = Value.Quantita Then
                _operazioni(r).Prezzo = CDbl(Value.prezzo)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Direct access by position. The list must be non-empty and Index must be below Count.
    ''' </summary>
    Default Public Property Item(ByVal Index As Short) As StrOperazione
        Get
            Return _operazioni(Index)
        End Get
        Set(ByVal value As StrOperazione)
            _operazioni(Index) = value
        End Set
    End Property

    Private Enum Enuallinea
        Left
        Center
        Right
    End Enum

    ''' <summary>
    ''' Each file record carries the member name in upper case as its fifth field, so renaming a
    ''' member changes the text written to ScontrinoCassa.txt.
    ''' </summary>
    Public Enum EnuOperazione
        Vendita 'soddisfatto
        Storno ' da fare
        ScontoPercentuale 'soddisfatto
        MaggiorazionePercentuale
        MaggiorazioneValore
        Abbuono 'soddisfatto
        Servizio
        SubTotale
        Azzeramento
        ApriCassetto

    End Enum

    ''' <summary>
    ''' One receipt line. For ScontoPercentuale, Quantita carries the percentage and Prezzo is 0.
    ''' </summary>
    Public Structure StrOperazione
        Public IDArt As Integer
        Public Descrizione As String
        Public Prezzo As Double
        Public Operazione As EnuOperazione
        Public Reparto As Short
        Public Quantita As Double
        Public RistoSupple As Boolean
    End Structure

    ''' <summary>
    ''' Refunds the first record with the same trimmed description and price by appending a Storno
    ''' record for one unit at that price and department. Nothing happens when no record matches.
    ''' Since IDArt stays 0, each repeated refund adds its own line.
    ''' </summary>
    Public WriteOnly Property STORNO() As Transazione
        Set(ByVal value As Transazione)
            If _operazioni Is Nothing Then
                Exit Property
            End If

            Dim temp As New StrOperazione
            'storno se trovo l'articolo lo storno che c.avolo be !
            For r As Short = 0 To _operazioni.Length - 1
                If _operazioni(r).Descrizione.Trim = value.Articolo.Descrizione.Trim And _
                    _operazioni(r).Prezzo = CDbl(value.prezzo) Then
                    temp.Descrizione = _operazioni(r).Descrizione
                    temp.Operazione = EnuOperazione.Storno
                    temp.Prezzo = _operazioni(r).Prezzo
                    temp.Quantita = 1
                    temp.Reparto = _operazioni(r).Reparto
                    AddOperazione(temp)
                    Exit Property
                End If
            Next
        End Set
    End Property

    Public WriteOnly Property SCONTOPERCENTUALE(ByVal reparto As Short) As Double
        Set(ByVal value As Double)
            Dim x As New StrOperazione
            x.Descrizione = "SCONTO"
            x.Operazione = EnuOperazione.ScontoPercentuale
            x.Prezzo = 0
            ' The percentage travels in Quantita, so a 10 percent discount is stored as quantity
            ' 10 and price 0.
            x.Quantita = value
            x.Reparto = reparto
            AddOperazione(x)
        End Set
    End Property

    Public WriteOnly Property SCONTOVALORE(ByVal reparto As Short) As Double
        Set(ByVal value As Double)
            Dim x As New StrOperazione
            x.Descrizione = "SCONTO"
            x.Operazione = EnuOperazione.Abbuono
            ' Stored as a positive amount, so -5 and 5 record the same discount.
            x.Prezzo = Math.Abs(value)
            x.Quantita = 1
            x.Reparto = reparto
            AddOperazione(x)
        End Set
    End Property

    Public WriteOnly Property MAGGIORAZIONEPERCENTUALE() As Double
        Set(ByVal value As Double)
            Dim x As New StrOperazione
            x.Descrizione = SetVendita.Default.TestoMaggiorazione
            x.Operazione = EnuOperazione.MaggiorazionePercentuale
            x.Prezzo = value
            x.Quantita = 1
            x.Reparto = 1
            AddOperazione(x)
        End Set
    End Property

    Public WriteOnly Property MAGGIORAZIONEVALORE(ByVal Reparto As Short) As Double
        Set(ByVal value As Double)
            Dim x As New StrOperazione
            x.Descrizione = SetVendita.Default.TestoMaggiorazione
            x.Operazione = EnuOperazione.MaggiorazioneValore
            x.Prezzo = value
            x.Quantita = 1
            x.Reparto = Reparto
            AddOperazione(x)
        End Set
    End Property

    Public WriteOnly Property ABBUONO() As Double
        Set(ByVal value As Double)
            Dim x As New StrOperazione
            x.Descrizione = SetVendita.Default.TestoAbbuono
            x.Operazione = EnuOperazione.Abbuono
            x.Prezzo = Math.Abs(value)
            x.Quantita = 1
            x.Reparto = 1
            AddOperazione(x)
        End Set
    End Property

    Public WriteOnly Property SERVIZIO(ByVal Reparto As Short, ByVal Quantita As Integer) As Double
        Set(ByVal value As Double)
            Dim x As New StrOperazione
            x.Descrizione = SetVendita.Default.TestoServizio
            ' Service is recorded as an ordinary sale with the configured service text, not with
            ' the Servizio type.
            x.Operazione = EnuOperazione.Vendita
            x.Prezzo = value
            x.Quantita = Quantita
            x.Reparto = Reparto
            AddOperazione(x)
        End Set
    End Property

    Public WriteOnly Property SUBTOTALE() As Double
        Set(ByVal value As Double)
            Dim x As New StrOperazione
            x.Descrizione = "SUBTOTALE"
            x.Operazione = EnuOperazione.SubTotale
            x.Prezzo = value
            x.Quantita = 1
            x.Reparto = 1
            AddOperazione(x)
        End Set
    End Property

    Public Structure StrImpostazioniPreconto

        Public Stampante As String
        Public CharSize As Integer
        Public CharFont As String
        Public CharRow As Integer
    End Structure

    Public Sub InviaNoFiscale()
        ' The previous file is deleted first, so an empty receipt leaves no file behind.
        Dim file As String = AppLocal & "ScontrinoCassa.txt"
        If IO.File.Exists(file) Then IO.File.Delete(file)

        If _operazioni Is Nothing Then
            Exit Sub
        End If

        If _operazioni.Length > 0 Then
            Dim ft As New FileText(file)
            ft.CharOpen = "["c
            ft.CharClose = "]"c
            ' Each record becomes five fields in this order: quantity, description, price,
            ' department and operation name.
            Dim oitem(4) As String
            For r As Short = 0 To _operazioni.Length - 1
                Dim x As Integer = r
                oitem(0) = CStr(_operazioni(x).Quantita)
                oitem(1) = _operazioni(x).Descrizione
                oitem(2) = CStr(_operazioni(x).Prezzo)
                oitem(3) = CStr(_operazioni(x).Reparto)
                oitem(4) = _operazioni(x).Operazione.ToString.ToUpper
                ft.Append(oitem)
            Next
            ft.save()
        End If


        ' The list is emptied whether or not the register program runs, so the same receipt can't
        ' be written twice.
        _operazioni = Nothing
        If SetVendita.Default.MisuratoreFiscale Then
            ' The file is already saved at this point, so the external program starts only after
            ' ScontrinoCassa.txt exists.
            ShellExe(AppLocal & "Cassa\reg_nofiscale.exe")
        End If
    End Sub

    Public Sub InviaFattura()
        Dim file As String = AppLocal & "ScontrinoCassa.txt"
        If IO.File.Exists(file) Then IO.File.Delete(file)
        If _operazioni Is Nothing Then
            Exit Sub
        End If

        If _operazioni.Length > 0 Then
            Dim ft As New FileText(file)
            ft.CharOpen = "["c
            ft.CharClose = "]"c
            Dim oitem(4) As String
            For r As Short = 0 To _operazioni.Length - 1
                Dim x As Integer = r
                oitem(0) = CStr(_operazioni(x).Quantita)
                oitem(1) = _operazioni(x).Descrizione
                oitem(2) = CStr(_operazioni(x).Prezzo)
                oitem(3) = CStr(_operazioni(x).Reparto)
                oitem(4) = _operazioni(x).Operazione.ToString.ToUpper
                ft.Append(oitem)
            Next
            ft.save()
        End If


        _operazioni = Nothing
        If SetVendita.Default.MisuratoreFiscale Then
            Try
                ShellExe(AppLocal & "Cassa\regfattura.exe")
            Catch ex As Exception
                ' A failure to start the program is shown to the user instead of propagating. The
                ' list has already been cleared by then.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Public Sub ChiudiScontrino()
        Dim file As String = AppLocal & "ScontrinoCassa.txt"
        Try
            If IO.File.Exists(file) Then IO.File.Delete(file)
        Catch ex As Exception
            MsgBox("Non Trovo ScontrinoCassa.txt. " & file)
        End Try

        ' With nothing to send, the drawer is opened instead. ApriCassetto adds one ApriCassetto
        ' record and calls back here, and on that second pass the list is no longer Nothing, so
        ' the call ends there.
        If _operazioni Is Nothing Then
            ApriCassetto()
            Exit Sub
        End If

        If _operazioni.Length > 0 Then
            Dim ft As New FileText(file)
            ft.CharOpen = "["c
            ft.CharClose = "]"c
            Dim oitem(4) As String
            For r As Short = 0 To _operazioni.Length - 1
                Dim x As Integer = r
                ' Before writing, accented letters become plain ones, apostrophes are removed and
                ' ampersands become "e". The stored records are changed too, though the list is
                ' cleared right after.
                _operazioni(x).Descrizione = Replace(_operazioni(x).Descrizione, "à", "a")
                _operazioni(x).Descrizione = Replace(_operazioni(x).Descrizione, "è", "e")
                _operazioni(x).Descrizione = Replace(_operazioni(x).Descrizione, "é", "e")
                _operazioni(x).Descrizione = Replace(_operazioni(x).Descrizione, "ù", "u")
                _operazioni(x).Descrizione = Replace(_operazioni(x).Descrizione, "ò", "o")
                _operazioni(x).Descrizione = Replace(_operazioni(x).Descrizione, "'", "")
                _operazioni(x).Descrizione = Replace(_operazioni(x).Descrizione, "&", "e")

                oitem(0) = CStr(_operazioni(x).Quantita)
                oitem(1) = _operazioni(x).Descrizione
                oitem(2) = CStr(_operazioni(x).Prezzo)
                oitem(3) = CStr(_operazioni(x).Reparto)
                oitem(4) = _operazioni(x).Operazione.ToString.ToUpper
                ft.Append(oitem)
            Next
            ft.save()
        End If

        _operazioni = Nothing
        If SetVendita.Default.MisuratoreFiscale Then

            ' Unlike the other two senders, this one runs the program hidden and waits for it to
            ' exit, so the caller blocks until it finishes.
            Dim myProcessStart As New ProcessStartInfo(AppLocal & "Cassa\regcassa.exe")
            myProcessStart.WindowStyle = ProcessWindowStyle.Hidden
            myProcessStart.UseShellExecute = False
            Dim myProcess As New Process
            myProcess.StartInfo = myProcessStart
            myProcess.StartInfo.CreateNoWindow = True
            myProcess.Start()
            myProcess.WaitForExit()
            myProcess.Dispose()

        End If
    End Sub

    Public Sub Clear()
        _operazioni = Nothing
    End Sub


    Public Sub ChiudiGiornata()
        ' Appends a zeroing record to whatever is pending, so any unsent items are written in the
        ' same file as the close-of-day record.
        Dim xx As New StrOperazione
        xx.Quantita = 0
        xx.Descrizione = ""
        xx.Prezzo = 0
        xx.Reparto = 0
        xx.Operazione = EnuOperazione.Azzeramento
        AddOperazione(xx)
        ChiudiScontrino()
    End Sub

    Public Sub ApriCassetto()
        ' Pending records are discarded, so the file holds only the drawer record.
        Clear()
        Dim xx As New StrOperazione
        xx.Quantita = 0
        xx.Descrizione = ""
        xx.Prezzo = 0
        xx.Reparto = 0
        xx.Operazione = EnuOperazione.ApriCassetto
        AddOperazione(xx)
        ChiudiScontrino()
    End Sub

    ''' <summary>
    ''' Builds the pre-bill from the transactions, not from the recorded operations, so discounts
    ''' and refunds recorded in this class don't appear on it.
    ''' </summary>
    Public Sub StampaPreconto(ByVal Impostazioni As StrImpostazioniPreconto, ByVal _Transazione As Transazioni)
        _Impostazioni = Impostazioni

        ' The 101 slots hold the header and footer lines, and one more slot is added per item.
        ReDim str(100 + _Transazione.count)
        Dim y As Short = 0
        ' Header lines are centred to CharRow characters, and the second company line is skipped
        ' when it is empty.
        str(y) = ReturnNumCharString(SetDocumenti.Default.NomeRagioneRiga1, _Impostazioni.CharRow)
        y += 1
        If SetDocumenti.Default.NomeRagioneRiga2 <> "" Then
            str(y) = ReturnNumCharString(SetDocumenti.Default.NomeRagioneRiga2, _Impostazioni.CharRow)
            y += 1
        End If

        str(y) = ReturnNumCharString(SetUte.Default.indirizzo, _Impostazioni.CharRow)
        y += 1
        str(y) = ReturnNumCharString("p.iva " & SetUte.Default.piva, _Impostazioni.CharRow)
        y += 1
        str(y) = ReturnNumCharString("tel." & SetUte.Default.telefono, _Impostazioni.CharRow)
        y += 1
        str(y) = " "
        y += 1
        Dim Descrizione As String = ""
        Dim r As Short
        For r = 0 To _Transazione.count - 1
            Descrizione = _Transazione.Item(r).Articolo.Descrizione
            ' Each item shows its quantity, the description padded or cut to CharRow - 8, and the
            ' line total. For example, price 2.5 with quantity 3 prints 7.50.
            str(y) = _Transazione(r).Quantita & " " & _
                ReturnNumCharString(Descrizione, _Impostazioni.CharRow - 8, Enuallinea.Left) & _
                " " & Format(CDbl(_Transazione.Item(r).prezzo) * _Transazione.Item(r).Quantita, "###0.00")
            y += 1
        Next
        str(y) = ReturnNumCharString("--------------------------------", _Impostazioni.CharRow)
        y += 1
        ' The label "TOTALE €." is nine characters, so the amount is right-aligned in CharRow - 9
        ' to fill the row.
        str(y) = "TOTALE €." & ReturnNumCharString(Format(_Transazione.Totale, "###0.00"), _Impostazioni.CharRow - 9, Enuallinea.Right)
        y += 1
        str(y) = " "
        y += 1
        If _ContaPizza > 0 Then
            str(y) = ReturnNumCharString("Ritirare scontrino", _Impostazioni.CharRow)
            y += 1
            str(y) = ReturnNumCharString("alla cassa", _Impostazioni.CharRow)
        Else
            str(y) = " Arrivederci e Grazie"
        End If
        y += 1
        str(y) = " "
        y += 1

        ' Cuts the array to the lines actually filled, so PrintPage draws no empty slots.
        ReDim Preserve str(y - 1)

        ' No screen chooses the pre-bill's printer (Preconto_StampanteSel): without one, the default printer
        ' that the document starts with.
        If Impostazioni.Stampante <> "" Then pDoc.PrinterSettings.PrinterName = Impostazioni.Stampante
        ' Print raises PrintPage, which reads the str lines and _Impostazioni set above.
        pDoc.Print()
        pDoc.Dispose()
    End Sub

    ''' <summary>
    ''' Cuts a longer string to numchar characters and returns an equal-length one unchanged. A
    ''' shorter one is padded with spaces on the chosen side, and centring splits the padding, so
    ''' "AB" at width 6 gets two spaces on each side.
    ''' </summary>
    Private Function ReturnNumCharString(ByVal Stringa As String, ByVal numchar As Short, ByVal Allineamento As Enuallinea) As String
        'torna una stringa lunga "NumChar" allineata a destra a sinistra e centrale
        If Stringa.Length > numchar Then
            Stringa = Stringa.Substring(0, numchar)
            Return Stringa
        ElseIf Stringa.Length = numchar Then
            Return Stringa
        End If
        'calcolo le lettere mancanti
        Dim diff As Short = numchar - Stringa.Length
        Dim tempStringa As String = ""
        Select Case Allineamento
            Case Enuallinea.Center
                ' diff / 2 is a Double and Space takes an Integer, so for an odd difference the
                ' implicit conversion rounds the result.
                tempStringa = Space(diff / 2) & Stringa & Space(diff / 2)
            Case Enuallinea.Left
                tempStringa = Stringa & Space(diff)
            Case Enuallinea.Right
                tempStringa = Space(diff) & Stringa
        End Select
        Return tempStringa
    End Function


    ''' <summary>
    ''' Overload used for the header and footer lines, which are centred.
    ''' </summary>
    Private Function ReturnNumCharString(ByVal Stringa As String, ByVal numchar As Short) As String
        'torna una stringa lunga "NumChar" allineata Centrale
        Return ReturnNumCharString(Stringa, numchar, Enuallinea.Center)
    End Function


    ''' <summary>
    ''' Draws all pre-bill lines on one page, starting 10 units from the top and left edges, with
    ''' the line spacing taken from the Preconto_DistanzaVerticale setting.
    ''' </summary>
    Private Sub pDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pDoc.PrintPage
        'intertlinea minima stampante a matrice 4

        Dim interlinea As Integer = SetVendita.Default.Preconto_DistanzaVerticale
        Dim marguesopra As Integer = 10
        Dim margueSin As Integer = 10
        Dim PM As Integer
        Dim y As Integer
        PM = 0 'posizione Memory

        ' The number is drawn first, and the text then starts 80 units lower.
        If _ContaPizza > 0 Then
            e.Graphics.DrawString(ReturnNumCharString(_ContaPizza, _Impostazioni.CharRow, Enuallinea.Center), _
                   New Font("Arial", 36, FontStyle.Bold), Brushes.Black, marguesopra, margueSin + PM)
            y = 80
        Else
            y = 0
        End If

        For r As Short = 0 To str.Length - 1
            ' Line r lands at 10 + interlinea * r + offset. For example, interlinea 15, r 2 and a
            ' number shown give 10 + 30 + 80 = 120.
            PM = (interlinea * r) + y

            e.Graphics.DrawString(str(r), New Font(_Impostazioni.CharFont, _Impostazioni.CharSize, FontStyle.Regular), _
                Brushes.Black, marguesopra, margueSin + PM)

        Next
    End Sub


End Class
