' Shows an order ticket dialog for a list of transactions handed in by the caller. It lists the
' lines with their add-ons and total, and lets the user pick a customer, time slot, note and
' printer. The user can then print the ticket, save the order to the database, or reload and
' delete a saved order. Load fills the customer, time, printer and saved-order lists and bumps a
' persistent ticket counter before the transactions are shown. Printing builds text lines into
' stringaStampa with settings copied into _Impostazioni, PrintPage draws them and EndPrint closes
' the dialog; the caller reads OperazioneChiusura and DialogResult to learn how it ended.
Option Explicit On
Imports System.Drawing.Printing

Public Class FrmRistoComanda
    ''' <summary>
    ''' Ticket text, one entry per printed line. Button5_Click fills it from index 0 and trims it to
    ''' the used length; PrintPage draws every entry. Its 201 slots cap how many lines one ticket
    ''' can hold.
    ''' </summary>
    Private stringaStampa(200) As String
    ''' <summary>
    ''' Print settings snapshot taken in Button5_Click and read again by PrintPage, so both use the
    ''' same printer, font and row width for one job.
    ''' </summary>
    Private _Impostazioni As StrImpostazioniPreconto
    ''' <summary>
    ''' Nonzero only after a saved order has been reloaded by Button9_Click; Button3_Click refuses
    ''' to save again while it is set.
    ''' </summary>
    Private _IDTransazione As Integer = 0
    ''' <summary>
    ''' Ticket number read from and written back to ContaPizza.csb while the printers are set up,
    ''' then printed large at the top of the ticket.
    ''' </summary>
    Private _Contatore As Integer
    ''' <summary>
    ''' Read by the caller after the dialog closes: Chiusura by default or on Button10, Stampa after
    ''' a print job ends, SalvaTransazione after a save.
    ''' </summary>
    Public ReadOnly Property OperazioneChiusura() As EnuApplicaOperazione
        Get
            Return _OperazioneChiusura
        End Get
    End Property
    ''' <summary>
    ''' Must be set before the form loads, because Load lists these transactions; Button9_Click may
    ''' replace the array inside it with a reloaded order.
    ''' </summary>
    Public Property Transazioni() As Transazioni
        Get
            Return _Transazioni
        End Get
        Set(ByVal value As Transazioni)
            _Transazioni = value
        End Set
    End Property
    Public ReadOnly Property Contatore() As Integer
        Get
            Return _Contatore
        End Get
    End Property
    Private _Transazioni As Transazioni
    Private Sub FrmRistoComanda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Gives the time combo a selection first, so hours that ImpostaOrarioCorrente does not
        ' match still leave a valid slot.
        ComboBox1.SelectedIndex = 0
        Carica_Fornitori()
        ImpostaOrarioCorrente()
        ' Also advances the ticket counter, so every opening of the form uses up a number even if
        ' nothing is printed.
        ImpostaStampanti()
        carica_Transazione()
        CaricaTransazioniSalvate()
    End Sub
    Private Sub ImpostaStampanti()
        Dim nomestampante As String
        Dim Indx As Short


        'imposto le stampanti presenti.
        '-------------------------------------
        For Each nomestampante In PrinterSettings.InstalledPrinters
            ' inserisco la stampante nuova nella combo
            ComboBox3.Items.Add(nomestampante)
        Next
        ' With no saved printer, the first installed printer is preselected; a saved name that is
        ' no longer installed leaves whatever was selected before.
        If SetRistoImpoStampa.Default.Stampante = "" And ComboBox3.Items.Count > 0 Then
            ComboBox3.SelectedIndex = 0
        End If
        'cerco la stampante  salvata e imposto in combo
        If SetRistoImpoStampa.Default.Stampante <> "" Then
            For Indx = 0 To CShort(ComboBox3.Items.Count - 1)
                If ComboBox3.Items.Item(Indx) = SetRistoImpoStampa.Default.Stampante Then
                    ComboBox3.SelectedIndex = Indx
                    Exit For
                End If
            Next
        End If
        ComboBox4.Text = CStr(SetRistoImpoStampa.Default.CharSize)
        TextBox2.Text = CStr(SetRistoImpoStampa.Default.CharRow)
        TextBox3.Text = CStr(SetRistoImpoStampa.Default.FineRiga)

        Dim ArrRighe() As String
        Dim Elenco As FileText
        ' The file keeps the last ticket number in the first field of its first row, delimited by
        ' angle brackets.
        Elenco = New FileText(DatiPath & "ContaPizza.csb")
        _Contatore = 0
        With Elenco
            .CharOpen = "<"c
            .CharClose = ">"c
            .Open()
            ' Existing number: add one and write it back, wrapping to 1 once it passes 200, so
            ' stored 200 gives 201, which becomes 1. Empty file: start at 1 and append a row
            ' holding it.
            If .numeroRighe > 0 Then
                _Contatore = CInt(.Riga(0, 0)) + 1
                .Riga(0, 0) = CStr(_Contatore)
                If _Contatore > 200 Then
                    _Contatore = 1
                    .Riga(0, 0) = CStr(_Contatore)
                End If
            Else
                _Contatore = 1
                ReDim ArrRighe(0)
                ArrRighe(0) = CStr(_Contatore)
                .Append(ArrRighe)
            End If
            ' Saved at once, so the next opening of the form reads the number just issued.
            .save()
            Label7.Text = CStr(_Contatore)
        End With
    End Sub
    ''' <summary>
    ''' Maps the current hour to a time-slot index: 10 gives 0, each later hour adds 2, up to 2 in
    ''' the morning giving 32. Minutes 16 to 44 move two entries further, so 13:20 gives 6 + 2 = 8.
    ''' Hours 3 to 9 match no case and keep the current selection.
    ''' </summary>
    Private Sub ImpostaOrarioCorrente()
        Select Case Now.Hour
            Case Is < -1
                ComboBox1.SelectedIndex = 0
            Case 10
                ComboBox1.SelectedIndex = 0
            Case 11
                ComboBox1.SelectedIndex = 2
            Case 12
                ComboBox1.SelectedIndex = 4
            Case 13
                ComboBox1.SelectedIndex = 6
            Case 14
                ComboBox1.SelectedIndex = 8
            Case 15
                ComboBox1.SelectedIndex = 10
            Case 16
                ComboBox1.SelectedIndex = 12
            Case 17
                ComboBox1.SelectedIndex = 14
            Case 18
                ComboBox1.SelectedIndex = 16
            Case 19
                ComboBox1.SelectedIndex = 18
            Case 20
                ComboBox1.SelectedIndex = 20
            Case 21
                ComboBox1.SelectedIndex = 22
            Case 22
                ComboBox1.SelectedIndex = 24
            Case 23
                ComboBox1.SelectedIndex = 26
            Case 0
                ComboBox1.SelectedIndex = 28
            Case 1
                ComboBox1.SelectedIndex = 30
            Case 2
                ComboBox1.SelectedIndex = 32
        End Select
        If Now.Minute > 15 And Now.Minute < 45 Then
            ComboBox1.SelectedIndex = ComboBox1.SelectedIndex + 2
        End If
    End Sub
    ''' <summary>
    ''' Customer list whose item order matches ComboBox2's entries, so Button5_Click can fetch the
    ''' selected customer's address by the combo index.
    ''' </summary>
    Private _clienti As New ClsIntestatario()
    Private Sub Carica_Fornitori()
        _clienti = New ClsIntestatario(ClsIntestatario.EnuTipology.Clienti)
        _clienti.Load()

        ' With no customers the combo keeps its old items and selection.
        If _clienti.Count = 0 Then Exit Sub

        ComboBox2.Items.Clear()
        For Indx As Short = 0 To _clienti.Count - 1
            ' Entries are added in the list's own order, keeping each combo index equal to the
            ' matching item index in _clienti.
            ComboBox2.Items.Add(_clienti.Item(CShort(Indx)).RagioneSociale.Trim)
        Next
        ComboBox2.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Fills ListView1 with one row per transaction, one khaki row per add-on and a bold gold total
    ''' row. The total is the sum of quantity times price; add-on prices are not included.
    ''' </summary>
    Private Sub carica_Transazione()
        If _Transazioni Is Nothing Then Exit Sub
        If _Transazioni.count = 0 Then Exit Sub
        Dim subitems(3) As String
        Dim riga As ListViewItem
        Dim Totalefat As Double = 0

        ListView1.Items.Clear()
        For Indx As Short = 0 To CShort(_Transazioni.count - 1)
            subitems(0) = CStr(_Transazioni.Item(Indx).Quantita)

            ' The MIN or FAM suffix is written into the transaction itself, so the printed ticket
            ' and the saved record carry it as well. Calling this again on the same items adds it
            ' again.
            If _Transazioni.Item(Indx).Ristora_Mini = True Then _Transazioni.Item(Indx).Descrizione = _Transazioni.Item(Indx).Descrizione & " MIN"
            If _Transazioni.Item(Indx).Ristora_Big = True Then _Transazioni.Item(Indx).Descrizione = _Transazioni.Item(Indx).Descrizione & " FAM"

            subitems(1) = _Transazioni.Item(Indx).Descrizione
            subitems(2) = ""
            ' Columns are quantity, description, add-on text and line amount; a 2 × 6.50 line
            ' shows 13 in the last column.
            subitems(3) = CStr(_Transazioni.Item(Indx).Quantita * _Transazioni.Item(Indx).prezzo)
            Totalefat = Totalefat + (_Transazioni.Item(Indx).Quantita * _Transazioni.Item(Indx).prezzo)
            riga = New ListViewItem(subitems)
            ListView1.Items.Add(riga)
            If _Transazioni.Item(Indx).IfRistora IsNot Nothing Then
                For IndxSupple As Short = 0 To CShort(_Transazioni.Item(Indx).IfRistora.Length - 1)
                    subitems(0) = ""
                    subitems(1) = ""
                    ' Add-ons show "+ " when added and "- " when removed, in the third column
                    ' only.
                    If _Transazioni.Item(Indx).IfRistora(IndxSupple).Aggiunta = True Then
                        subitems(2) = "+ " & _Transazioni.Item(Indx).IfRistora(IndxSupple).Descrizione
                    Else
                        subitems(2) = "- " & _Transazioni.Item(Indx).IfRistora(IndxSupple).Descrizione
                    End If
                    subitems(3) = ""
                    riga = New ListViewItem(subitems)
                    riga.BackColor = Color.Khaki
                    ListView1.Items.Add(riga)
                Next
            End If
        Next
        subitems(0) = ""
        subitems(1) = ""
        subitems(2) = ""
        subitems(3) = Format$(Totalefat, "###0.00")
        riga = New ListViewItem(subitems)
        riga.BackColor = Color.Gold
        riga.Font = New Font(riga.Font.FontFamily, 9, FontStyle.Bold)
        ListView1.Items.Add(riga)


    End Sub
    ''' <summary>
    ''' Moves the note panel into view and selects its text so typing replaces the old note.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel1.Visible = True
        Panel1.Left = 324
        TextBox1.SelectAll()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' The confirmed note goes to Label2, which the ticket prints and Button3 saves; the panel is
    ''' then moved aside and hidden.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Label2.Text = TextBox1.Text
        Panel1.Left = 700
        Panel1.Visible = False
    End Sub
    ''' <summary>
    ''' Builds the ticket text, then prints it. A successful job closes the dialog through EndPrint.
    ''' If Print throws, only a message is shown and the dialog stays open.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If _Transazioni Is Nothing Then Exit Sub
        With SetRistoImpoStampa.Default
            _Impostazioni.CharFont = .CharFont
            _Impostazioni.CharRow = .CharRow
            _Impostazioni.CharSize = .CharSize
            ' With no saved printer, the combo's current text is used and also written into the
            ' settings object.
            If .Stampante = "" Then .Stampante = ComboBox3.Text
            _Impostazioni.Stampante = .Stampante
        End With

        ' Reallocating clears any lines left over from an earlier print in the same session.
        ReDim stringaStampa(200)
        Dim Stringa As String
        Dim Indx As Short = 0
        ' Hour and minute are joined without padding, so 9:05 prints as "9:5".
        stringaStampa(Indx) = Now.Hour & ":" & Now.Minute
        Indx = CShort(Indx + 1)

        stringaStampa(Indx) = ComboBox2.Text
        ' Long customer names are cut into CharRow-wide pieces. With CharRow 8 and a 20-character
        ' name, Fix(20 / 8) = 2 full pieces (characters 0–7 and 8–15) are written, then the last 4
        ' characters. A length that is an exact multiple ends with an empty piece.
        If stringaStampa(Indx).Length > _Impostazioni.CharRow Then
            Dim list As String = stringaStampa(Indx)
            Dim PartialIndx As Int32 = 0
            Dim PartialIndx2 As Short = 1
            Dim NumPartial As Int32 = CInt(Fix(list.Length / _Impostazioni.CharRow))
            While PartialIndx2 <= NumPartial
                stringaStampa(Indx) = list.Substring(PartialIndx, _Impostazioni.CharRow)
                Indx = CShort(Indx + 1)
                PartialIndx = PartialIndx + _Impostazioni.CharRow
                PartialIndx2 = CShort(PartialIndx2 + 1)
            End While
            stringaStampa(Indx) = list.Substring(PartialIndx, list.Length - PartialIndx)
        End If

        Indx = CShort(Indx + 1)
        ' Address, postcode with city and phone lines come only when a listed customer is
        ' selected, each centred or cut to CharRow through the two-argument overload.
        If ComboBox2.SelectedIndex > -1 Then
            With _clienti.Item(CShort(ComboBox2.SelectedIndex))
                stringaStampa(Indx) = ReturnNumCharString(.Indirizzo, CShort(_Impostazioni.CharRow))
                Indx = CShort(Indx + 1)
                stringaStampa(Indx) = ReturnNumCharString(.Cap & " " & .Citta, CShort(_Impostazioni.CharRow))
                Indx = CShort(Indx + 1)
                stringaStampa(Indx) = ReturnNumCharString("tel" & .Telefono & " " & .telcom, CShort(_Impostazioni.CharRow))
                Indx = CShort(Indx + 1)
            End With
        End If
        stringaStampa(Indx) = "Ora " & ComboBox1.Text & " Data " & CStr(DateTimePicker1.Value.Date)
        Indx = CShort(Indx + 1)
        Stringa = ""
        ' Delivery and deferred orders each get a three-line asterisk banner.
        If CheckBox1.Checked = True Then
            Stringa = "***********************"
            stringaStampa(Indx) = Stringa
            Indx = CShort(Indx + 1)
            Stringa = "** A DOMICILIO  ** "
            stringaStampa(Indx) = Stringa
            Indx = CShort(Indx + 1)
            Stringa = "*********************** "
            stringaStampa(Indx) = Stringa
            Indx = CShort(Indx + 1)
        End If
        If CheckBox2.Checked = True Then
            Stringa = "***********************"
            stringaStampa(Indx) = Stringa
            Indx = CShort(Indx + 1)
            Stringa = "** DIFFERITA  ** "
            stringaStampa(Indx) = Stringa
            Indx = CShort(Indx + 1)
            Stringa = "***********************"
            stringaStampa(Indx) = Stringa
            Indx = CShort(Indx + 1)
        End If

        ' This repeats the last banner line, or writes an empty line when neither box is checked,
        ' because Stringa was reset to "" above.
        stringaStampa(Indx) = Stringa
        Indx = CShort(Indx + 1)
        stringaStampa(Indx) = " "
        Indx = CShort(Indx + 1)

        Dim Ristorante As String = ""
        Dim Totalefat As Double = 0
        ' Pizza counts by size: index 0 for lines with neither flag, 1 for FAM (Big), 2 for MINI.
        ' A line with both flags set is counted in none.
        Dim tipo(2) As Double
        Dim totpanetti As Double = 0

        For Indx2 As Short = 0 To CShort(_Transazioni.count - 1)
            Dim Panetti As Double = 1
            ' Only Pizzeria and Ristorante items are printed and counted; other items add nothing
            ' to the ticket lines, the total or the dough counts.
            If _Transazioni.Item(Indx2).Articolo.Tipologia = ClsArticolo.CatTipology.Pizzeria Or _Transazioni.Item(Indx2).Articolo.Tipologia = ClsArticolo.CatTipology.Ristorante Then
                If _Transazioni.Item(Indx2).Ristora_Mini = False And _Transazioni.Item(Indx2).Ristora_Big = False Then
                    tipo(0) = tipo(0) + _Transazioni.Item(Indx2).Quantita
                End If
                If _Transazioni.Item(Indx2).Ristora_Mini = False And _Transazioni.Item(Indx2).Ristora_Big = True Then
                    tipo(1) = tipo(1) + _Transazioni.Item(Indx2).Quantita
                End If
                If _Transazioni.Item(Indx2).Ristora_Mini = True And _Transazioni.Item(Indx2).Ristora_Big = False Then
                    tipo(2) = tipo(2) + _Transazioni.Item(Indx2).Quantita
                End If
                ' Dough balls per line. A multiplier above 1 gives quantity × multiplier, so 3 × 2
                ' = 6. Otherwise MINI counts half, so quantity 3 gives 1.5, and any other line
                ' counts its quantity.
                If _Transazioni.Item(Indx2).PizzaMoltiplicaPanetta > 1 Then
                    Panetti = _Transazioni.Item(Indx2).Quantita * _Transazioni.Item(Indx2).PizzaMoltiplicaPanetta
                Else
                    If _Transazioni.Item(Indx2).Ristora_Mini = True Then
                        Panetti = _Transazioni.Item(Indx2).Quantita / 2
                    Else
                        Panetti = _Transazioni.Item(Indx2).Quantita
                    End If

                End If
                totpanetti = totpanetti + Panetti
                Ristorante = _Transazioni.Item(Indx2).Descrizione
                Totalefat = Totalefat + _Transazioni.Item(Indx2).Quantita * _Transazioni.Item(Indx2).prezzo
                If _Transazioni.Item(Indx2).MezzaPorzione = True Then
                    ' The layout is quantity, space, name padded to CharRow-8, space, then the
                    ' line's amount.
                    stringaStampa(Indx) = _Transazioni.Item(Indx2).Quantita & "-(1/2) " & ReturnNumCharString(Ristorante, CShort(_Impostazioni.CharRow - 8), Enuallinea.Left) & " " & Format$(_Transazioni.Item(Indx2).prezzo * _Transazioni.Item(Indx2).Quantita, "###0.00")
                Else
                    stringaStampa(Indx) = _Transazioni.Item(Indx2).Quantita & " " & ReturnNumCharString(Ristorante, CShort(_Impostazioni.CharRow - 8), Enuallinea.Left) & " " & Format$(_Transazioni.Item(Indx2).prezzo * _Transazioni.Item(Indx2).Quantita, "###0.00")
                End If
                Indx = CShort(Indx + 1)
                If _Transazioni.Item(Indx2).IfRistora IsNot Nothing Then
                    ' Each add-on becomes a centred line starting with asterisks and its + or -
                    ' sign.
                    For Indx3 As Short = 0 To CShort(_Transazioni.Item(Indx2).IfRistora.Length - 1)
                        Dim segno As String = ""
                        If _Transazioni.Item(Indx2).IfRistora(Indx3).Aggiunta = True Then
                            segno = "+"
                        Else
                            segno = "-"
                        End If
                        stringaStampa(Indx) = ReturnNumCharString("*****  " & segno & " " & _Transazioni.Item(Indx2).IfRistora(Indx3).Descrizione, CShort(_Impostazioni.CharRow))
                        Indx = CShort(Indx + 1)
                    Next Indx3
                End If
            End If
        Next Indx2
        stringaStampa(Indx) = ReturnNumCharString("--------------------------------", CShort(_Impostazioni.CharRow))
        Indx = CShort(Indx + 1)

        ' The label takes 9 characters, so the amount is right-aligned in the remaining CharRow -
        ' 9; Math.Max keeps the width from going negative when CharRow is under 9.
        stringaStampa(Indx) = "TOTALE €." & ReturnNumCharString(Format$(Totalefat, "###0.00"), CShort(Math.Max(_Impostazioni.CharRow - 9, 0)), Enuallinea.Right)
        Indx = CShort(Indx + 1)
        stringaStampa(Indx) = "TOT PANETTI: " & CStr(totpanetti)
        Indx = CShort(Indx + 1)
        stringaStampa(Indx) = "__________________"
        Indx = CShort(Indx + 1)
        stringaStampa(Indx) = "TOT PANETTI NORM: " & CStr(tipo(0))
        Indx = CShort(Indx + 1)
        stringaStampa(Indx) = "TOT PANETTI FAM: " & CStr(tipo(1))
        Indx = CShort(Indx + 1)
        stringaStampa(Indx) = "TOT PANETTI MINI: " & CStr(tipo(2))
        Indx = CShort(Indx + 1)
        ' Wraps the note at CharRow. With CharRow 8 and a 20-character note, the loop runs from 0
        ' to CShort(2.5) = 2. It writes characters 0–7, then 8–15, then the last 4, setting finito
        ' on the remainder and leaving on the pass after it.
        If Label2.Text.Length > 0 Then
            If Label2.Text.Length > _Impostazioni.CharRow Then
                Dim list As String = Label2.Text.Substring(0, _Impostazioni.CharRow)
                Dim lista As String = Label2.Text
                Dim finito As Boolean = False
                Dim partialindx2 As Short
                For partialindx2 = 0 To CShort(Label2.Text.Length / _Impostazioni.CharRow)
                    stringaStampa(Indx) = list
                    Indx = CShort(Indx + 1)
                    ' lista is cut down to the text not yet written, and list becomes its next
                    ' CharRow-wide piece.
                    If lista.Length - list.Length > _Impostazioni.CharRow Then
                        lista = lista.Substring(list.Length, lista.Length - list.Length)
                        list = lista.Substring(0, _Impostazioni.CharRow)
                    ElseIf finito = True Then
                        Exit For
                    Else
                        list = lista.Substring(list.Length, lista.Length - list.Length)
                        finito = True
                    End If
                Next
            Else
                stringaStampa(Indx) = Label2.Text
                Indx = CShort(Indx + 1)
            End If
        End If
        stringaStampa(Indx) = ReturnNumCharString("******************", CShort(_Impostazioni.CharRow), Enuallinea.Center)
        Indx = CShort(Indx + 1)
        ' Adds FineRiga + 1 filler lines, since the loop bound is inclusive.
        For i As Short = 0 To SetRistoImpoStampa.Default.FineRiga
            stringaStampa(Indx) = ". "
            Indx = CShort(Indx + 1)
        Next

        ' Trims the array to the lines filled, so PrintPage's loop stops at the last one.
        ReDim Preserve stringaStampa(Indx - 1)

        'usa printer per stampare
        PrintDocument1.PrinterSettings.PrinterName = _Impostazioni.Stampante
        Try
            PrintDocument1.Print()
        Catch ex As Exception
            MsgBox("errore di stampa")
        End Try
        
    End Sub
    Private Enum Enuallinea
        Left = 0
        Center = 1
        Right = 2
    End Enum

    ''' <summary>
    ''' Fits a string to exactly numchar characters. Longer strings are cut from the left end, equal
    ''' ones are returned as they are, and shorter ones are padded by alignment. Centre splits the
    ''' gap with CInt, which rounds halves to even: a gap of 5 gives 2 + 2 spaces and a gap of 3
    ''' gives 2 + 2, so the result can be one short or one over.
    ''' </summary>
    Private Function ReturnNumCharString(ByVal Stringa As String, ByVal numchar As Short, ByVal Allineamento As Enuallinea) As String
        Dim numcharx As Short
        Dim StringaRit As String
        If Stringa.Length > numchar Then
            Stringa = Stringa.Substring(0, numchar)
            Return Stringa
        ElseIf Stringa.Length = numchar Then
            Return Stringa
        Else
            numcharx = CShort(numchar - Stringa.Length)
            StringaRit = ""
            Select Case Allineamento
                Case Enuallinea.Center
                    StringaRit = Space(CInt(numcharx / 2)) & Stringa & Space(CInt(numcharx / 2))
                Case Enuallinea.Left
                    StringaRit = Stringa & Space(numcharx)
                Case Enuallinea.Right
                    StringaRit = Space(numcharx) & Stringa
            End Select
            Return StringaRit
        End If
    End Function
    ''' <summary>
    ''' Defaults to centred alignment; used for the address, add-on and separator lines.
    ''' </summary>
    Private Function ReturnNumCharString(ByVal Stringa As String, ByVal numchar As Short) As String
        Return ReturnNumCharString(Stringa, numchar, Enuallinea.Center)
    End Function
    ''' <summary>
    ''' Copy of the saved print settings held for one print job.
    ''' </summary>
    Public Structure StrImpostazioniPreconto
        Public Stampante As String
        Public CharSize As Integer
        Public CharFont As String
        Public CharRow As Integer
    End Structure

    'pulsante stampante
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Checks run before anything is written, so the settings are saved only when a printer is
        ' chosen and the line-end value is numeric.
        If ComboBox3.Items.Count = 0 Then

            MsgBox("Attenzione, nessuna stampante installata!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If ComboBox3.SelectedIndex < 0 Then
            MsgBox("Attenzione, selezionare una stampante!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Not IsNumeric(TextBox3.Text) Then
            MsgBox("Attenzione, valore di fine riga non valido!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        With SetRistoImpoStampa.Default
            .Stampante = CStr(ComboBox3.Items.Item(ComboBox3.SelectedIndex))
            ' Uses the selected item of the size combo, not its typed text.
            .CharSize = CInt(ComboBox4.Items.Item(ComboBox4.SelectedIndex))

            ' TextBox2 is kept numeric by its TextChanged handler, so this conversion gets a
            ' number.
            .CharRow = CInt(TextBox2.Text)
            .FineRiga = CInt(TextBox3.Text)
            .Save()
        End With
    End Sub
    Public Enum EnuApplicaOperazione
        Chiusura
        Stampa
        SalvaTransazione
    End Enum
    Private _OperazioneChiusura As EnuApplicaOperazione = EnuApplicaOperazione.Chiusura

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Any non-numeric text is replaced at once with 8, so the characters-per-row box always
        ' holds a number.
        If Not IsNumeric(sender.text) Then
            sender.text = "8"
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Not Panel2.Visible Then
            Panel2.Visible = True
        Else
            Panel2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the new-customer form as a dialog, then reloads the customer list so the new entry can
    ''' be picked.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim anagrafica As New FrmClientiFornitori()
        anagrafica.Icon = Me.Icon
        anagrafica.Text = "Scheda nuovo Cliente"
        anagrafica.ImpostaAgente = FrmClientiFornitori.EnumIntestatario.Cliente
        anagrafica.ShowDialog()
        anagrafica.Dispose()
        Carica_Fornitori()
    End Sub

    ''' <summary>
    ''' Saves the order as one header row in Ristora_Transazioni_Elenco, one row per line in
    ''' Ristora_Transazioni linked by IDTrans, and one row per add-on in Ristora_Trans_Supple linked
    ''' by the line's ID. It then closes the dialog with SalvaTransazione.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If _Transazioni Is Nothing Then Exit Sub
        ' An order reloaded by Button9 is not saved a second time.
        If _IDTransazione <> 0 Then Exit Sub
        Dim i As Integer = 0
        Dim idTrans As Integer = 0
        ' Names over 80 characters are stored as their first 79.
        If ComboBox2.Text.Length > 80 Then
            Generale.Dbase.SQLField("Cliente") = ComboBox2.Text.Substring(0, 79)
        Else
            Generale.Dbase.SQLField("Cliente") = ComboBox2.Text

        End If
        Generale.Dbase.SQLField("DataT") = DateTimePicker1.Value.Date
        ' Splits the time text: a 4-character value such as "9:30" gives hour "9", anything else
        ' takes the first two characters, so "12:30" gives "12". Minutes are always the last two
        ' characters.
        If ComboBox1.Text.Length = 4 Then
            Generale.Dbase.SQLField("Ora") = ComboBox1.Text.Substring(0, 1)
        Else
            Generale.Dbase.SQLField("Ora") = ComboBox1.Text.Substring(0, 2)
        End If
        Generale.Dbase.SQLField("Minuti") = ComboBox1.Text.Substring(ComboBox1.Text.Length - 2, 2)
        Generale.Dbase.SQLField("Domicilio") = CheckBox1.Checked
        Generale.Dbase.SQLField("Differita") = CheckBox2.Checked
        ' The operator comes from the first line; if reading it throws, the field is left as it
        ' was.
        Try
            Generale.Dbase.SQLField("Operatore") = _Transazioni.Item(0).Operatore
        Catch ex As Exception
        End Try

        Generale.Dbase.SQLField("Note") = Label2.Text
        Generale.Dbase.SQLAddrecord("Ristora_Transazioni_Elenco")
        ' The new header's ID is read right after the insert and put on every line row below.
        idTrans = CInt(Generale.Dbase.LastID("Ristora_Transazioni_Elenco"))

        For Indx As Short = 0 To CShort(_Transazioni.count - 1)
            Generale.Dbase.SQLField("Qu") = _Transazioni.Item(Indx).Quantita
            Generale.Dbase.SQLField("Descrizione") = _Transazioni.Item(Indx).Descrizione
            Generale.Dbase.SQLField("Prezzo") = _Transazioni.Item(Indx).prezzo
            Generale.Dbase.SQLField("IDArticolo") = _Transazioni.Item(Indx).Articolo.ID
            Generale.Dbase.SQLField("Sconto") = _Transazioni.Item(Indx).sconto
            Generale.Dbase.SQLField("Reparto") = _Transazioni.Item(Indx).Reparto
            Generale.Dbase.SQLField("IDTrans") = idTrans
            Generale.Dbase.SQLField("Big") = _Transazioni.Item(Indx).Ristora_Big
            Generale.Dbase.SQLField("Mini") = _Transazioni.Item(Indx).Ristora_Mini
            Generale.Dbase.SQLField("Porzio") = _Transazioni.Item(Indx).MezzaPorzione
            Generale.Dbase.SQLAddrecord("Ristora_Transazioni")
            ' Each line's new ID links its add-on rows.
            i = CInt(Generale.Dbase.LastID("Ristora_Transazioni"))
            If _Transazioni.Item(Indx).IfRistora IsNot Nothing Then
                For Indx2 As Short = 0 To CShort(_Transazioni.Item(Indx).IfRistora.Length - 1)
                    Generale.Dbase.SQLField("IDTransazione") = i
                    Generale.Dbase.SQLField("Descrizione") = _Transazioni.Item(Indx).IfRistora(Indx2).Descrizione
                    Generale.Dbase.SQLField("IDSupple") = _Transazioni.Item(Indx).IfRistora(Indx2).IDSupple
                    Generale.Dbase.SQLField("Prezzo") = _Transazioni.Item(Indx).IfRistora(Indx2).prezzo
                    Generale.Dbase.SQLField("Aggiunta") = _Transazioni.Item(Indx).IfRistora(Indx2).Aggiunta
                    Generale.Dbase.SQLAddrecord("Ristora_Trans_Supple")
                Next
            End If
        Next
        _OperazioneChiusura = EnuApplicaOperazione.SalvaTransazione
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Lists saved order headers as ID, customer, date and time, with minutes padded to two digits
    ''' (9 and 5 give "9:05"). If the query throws, the list is left as it was.
    ''' </summary>
    Private Sub CaricaTransazioniSalvate()
        Dim dttabella As DataTable
        Try
            dttabella = CType(Generale.Dbase.DatasetOpen("select * from Ristora_Transazioni_Elenco ", "DtElencoTrans"), DataTable)
        Catch ex As Exception
            Exit Sub
        End Try
        ListView2.Items.Clear()
        If dttabella.Rows.Count > 0 Then
            Dim items(3) As String
            Dim rigamod As DataRow
            Dim riga As ListViewItem
            For Each rigamod In dttabella.Rows
                items(0) = CStr(rigamod.Item("ID"))
                items(1) = rigamod.Item("Cliente").ToString.Trim
                items(2) = CStr(CDate(rigamod.Item("DataT")).Date)
                items(3) = CStr(rigamod.Item("ora") & ":" & Format$(rigamod.Item("minuti"), "00"))
                riga = New ListViewItem(items)

                ListView2.Items.Add(riga)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected saved header by the ID held in its first column, after confirmation,
    ''' and refreshes the list.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ListView2.Items.Count = 0 Then Exit Sub '<-------------------- exit
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub

        Dim Indx As Short = CShort(ListView2.SelectedIndices.Item(0))
        Dim idtrans As Integer = CInt(ListView2.Items(Indx).SubItems(0).Text)

        If MsgBox("Sei sicuro di eliminare la Transazione selezionata?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
            Generale.Dbase.EseguiComando("delete from Ristora_Transazioni_Elenco where ID = " & CStr(idtrans))
            CaricaTransazioniSalvate()
        End If
    End Sub

    ''' <summary>
    ''' Reloads a saved order into the form: header fields into the controls, then lines and add-ons
    ''' into new transactions that replace the current array. The saved header is then deleted and
    ''' the list refreshed.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If ListView2.Items.Count = 0 Then Exit Sub '<-------------------- exit
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub

        Dim Indx As Short = CShort(ListView2.SelectedIndices.Item(0))
        Dim idtrans As Integer = CInt(ListView2.Items(Indx).SubItems(0).Text)
        Dim dttabella As DataTable
        Dim dtArticoli As DataTable

        ' Disabled before the lookup, so an ID with no rows still leaves saving off.
        Button3.Enabled = False

        dttabella = CType(Generale.Dbase.DatasetOpen("select * from Ristora_Transazioni_Elenco where ID = " & CStr(idtrans), "DTTransEle"), DataTable)

        If dttabella.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim rigamod As DataRow = dttabella.Rows(0)
        ' Marks the form as holding a reloaded order, which Button3_Click checks.
        _IDTransazione = CType(rigamod.Item("ID").ToString.Trim, Integer)
        ComboBox2.Text = rigamod.Item("Cliente").ToString.Trim
        CheckBox1.Checked = CType(rigamod.Item("Domicilio"), Boolean)
        CheckBox2.Checked = CType(rigamod.Item("Differita"), Boolean)
        Label2.Text = rigamod.Item("Note").ToString.Trim
        DateTimePicker1.Value = CDate(rigamod.Item("DataT")).Date
        Dim orario As String = CStr(rigamod.Item("Ora") & ":" & Format$(rigamod.Item("Minuti"), "00"))
        ComboBox1.Text = orario

        rigamod = Nothing

        ' The named table in the shared dataset is emptied first, so it holds only this order's
        ' lines.
        If Not Generale.Dbase.myDataSet.Tables("DtArtsTra") Is Nothing Then Generale.Dbase.myDataSet.Tables("DtArtsTra").Clear()
        dtArticoli = CType(Generale.Dbase.DatasetOpen("select * from Ristora_Transazioni where IDTrans = " & CStr(idtrans), "DtArtsTra"), DataTable)
        If dtArticoli.Rows.Count > 0 Then
            Dim Transa(dtArticoli.Rows.Count - 1) As Transazione
            Dim Tran As Transazione
            Dim IndxTran As Int16 = 0
            For Each rigamod In dtArticoli.Rows
                Tran = New Transazione
                With Tran
                    .Articolo = New ClsArticolo(CInt(rigamod.Item("IDArticolo")))

                    ' Every line takes the operator stored on the header.
                    .Operatore = dttabella.Rows(0).Item("Operatore").ToString.Trim
                    .prezzo = CDec(rigamod.Item("Prezzo"))
                    .Quantita = CDbl(rigamod.Item("qu"))
                    .Reparto = CShort(rigamod.Item("Reparto"))
                    .sconto = CDec(rigamod.Item("sconto"))
                    .Ristora_Big = CType(rigamod.Item("Big"), Boolean)
                    .Ristora_Mini = CType(rigamod.Item("Mini"), Boolean)
                    .MezzaPorzione = CType(rigamod.Item("Porzio"), Boolean)

                    Dim IDTranDeb As Integer = CInt(rigamod.Item("ID"))
                    Tran.IfRistora = Nothing
                    ' caricoIfRistora
                    If Not Generale.Dbase.myDataSet.Tables("DTSuppp") Is Nothing Then Generale.Dbase.myDataSet.Tables("DTSuppp").Clear()

                    Dim Dttabsuppl As DataTable = CType(Generale.Dbase.DatasetOpen("select * from Ristora_Trans_Supple where IDTransazione = " & CStr(IDTranDeb), "DTSuppp"), DataTable)
                    If Dttabsuppl.Rows.Count > 0 Then
                        Dim IfRist(Dttabsuppl.Rows.Count - 1) As Transazione.StrRistoraTransazione
                        Tran.IfRistora = IfRist
                        Dim indxIf As Short = 0
                        Dim Ifmod As DataRow
                        Dim RistRistora As Transazione.StrRistoraTransazione
                        For Each Ifmod In Dttabsuppl.Rows
                            RistRistora = New Transazione.StrRistoraTransazione
                            RistRistora.IDSupple = CInt(Ifmod.Item("IDSupple"))
                            RistRistora.Descrizione = Ifmod.Item("Descrizione").ToString.Trim
                            RistRistora.prezzo = CDbl(Ifmod.Item("Prezzo"))
                            RistRistora.Aggiunta = CType(Ifmod.Item("Aggiunta"), Boolean)
                            Tran.IfRistora(indxIf) = RistRistora
                            indxIf = CShort(indxIf + 1)
                        Next
                    End If

                End With
                Transa(IndxTran) = Tran
                IndxTran = CShort(IndxTran + 1)
            Next
            If _Transazioni Is Nothing Then _Transazioni = New Transazioni
            ' A form opened without transactions gets a new collection here; either way the
            ' reloaded lines replace what was shown.
            _Transazioni.AllTransazioni = Transa
        End If

        ' After the lines are shown, the header is deleted and the list refreshed, then the first
        ' tab is brought back.
        carica_Transazione()
        Generale.Dbase.EseguiComando("delete from Ristora_Transazioni_Elenco where ID = " & CStr(idtrans))
        CaricaTransazioniSalvate()
        TabControl1.SelectedIndex = 0
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Closing without printing or saving reports Chiusura with Cancel.
        _OperazioneChiusura = EnuApplicaOperazione.Chiusura
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The dialog ends only after a print job ends. The caller then sees Stampa.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        _OperazioneChiusura = EnuApplicaOperazione.Stampa
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Line spacing in pixels comes from the sales settings, not from the ticket settings.
        Dim distanzaverticale As Int32 = SetVendita.Default.Preconto_DistanzaVerticale
        Dim xpos As Int32
        Dim ypos As Int32
        Dim deltaY As Integer

        xpos = 10
        ypos = 10
        deltaY = 0
        Using fontNumero As New Font("Arial", 36, FontStyle.Bold)
            ' The ticket number is drawn in 36-point bold, centred by padding it to CharRow
            ' characters.
            e.Graphics.DrawString(ReturnNumCharString(CStr(_Contatore), CShort(_Impostazioni.CharRow), Enuallinea.Center), fontNumero, Brushes.Black, xpos, ypos + deltaY)
        End Using

        Dim beginy As Integer = 80
        Using fontRiga As New Font(_Impostazioni.CharFont, _Impostazioni.CharSize, FontStyle.Bold)
            For i As Int16 = 0 To CShort(stringaStampa.Length - 1)
                deltaY = (distanzaverticale * i) + beginy
                e.Graphics.DrawString(stringaStampa(i), fontRiga, Brushes.Black, xpos, ypos + deltaY)
            Next
        End Using

    End Sub
End Class
