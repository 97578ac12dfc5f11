' Handles the touch sales form's pizza supplements, the pizza format list, the half-pizza toggle,
' sending or reloading an order and opening the tables form. VedoSupplementi shows the add and
' removal supplements in a dialog and turns the checked ones into TRistoraSupplementocorrente. It
' then attaches them to the cart line that matches _TransazioneUltima. Throughout,
' TransazioneInCorso, the rows of ListView1, the regcassa register and LabTot are kept in step.
' InviaComanda hands the cart to FrmRistoComanda and acts on the operation that dialog closes
' with. RiprendiTransazione rebuilds the list and the register from a kept sale. PanelCat is a
' cursor over the category list: each property reads one field of the row at IndexCat.
Partial Public Class FrmTouch
    Inherits Form

#Region "Header comanda"

    Public Class PanelCat
        ''' <summary>
        ''' Taken from Generale.ListCatego when the panel is created; every property and
        ''' sub-category call reads through it.
        ''' </summary>
        Private Catego As RoutForm.CategoSys = Generale.ListCatego
        Private IndexCat As Short = 0
        Private MCtrl() As Button
        ''' <summary>
        ''' Only stored and returned by STIndex; the ST functions below take their index as a
        ''' parameter and do not read it.
        ''' </summary>
        Private IndexST As Short
        Public ReadOnly Property ID() As Integer
            Get
                Return CInt(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.ID))
            End Get
        End Property
        Public ReadOnly Property Count() As Short
            Get
                Count = Catego.count
            End Get
        End Property
        ''' <summary>
        ''' Reads the same Posizione field as the Posizione property further down.
        ''' </summary>
        Public ReadOnly Property PosizioneCat() As Short
            Get
                Return CShort(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.Posizione))
            End Get
        End Property
        Public ReadOnly Property ImgIndex() As Short
            Get
                Return CShort(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.ImgIndex))
            End Get
        End Property
        Public ReadOnly Property Text() As String
            Get
                Return CStr(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.Categoria))
            End Get
        End Property
        Public ReadOnly Property Etichetta() As String
            Get
                Return CStr(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.Etichetta))
            End Get
        End Property
        Public ReadOnly Property Invisibile() As Boolean
            Get
                Return CBool(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.invisibile))
            End Get
        End Property
        Public ReadOnly Property abilita() As Boolean
            Get
                Return CBool(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.abilita))
            End Get
        End Property
        Public ReadOnly Property IvaVendita() As Double
            Get
                Return CDbl(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.IvaVendita))
            End Get
        End Property
        Public ReadOnly Property NoFiscale() As Boolean
            Get
                Return CBool(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.NoFiscale))
            End Get
        End Property
        Public ReadOnly Property Posizione() As Short
            Get
                Return CShort(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.Posizione))
            End Get
        End Property
        Public ReadOnly Property Reparto() As Short
            Get
                Return CShort(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.Reparto))
            End Get
        End Property

        Public ReadOnly Property Tipologia() As String
            Get
                Return CStr(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.Tipologia))
            End Get
        End Property
        Public ReadOnly Property IDTipologia() As Integer
            Get
                Return CInt(Catego.CategoField(IndexCat, RoutForm.CategoSys.campo.IDTipologia))
            End Get
        End Property
        ''' <summary>
        ''' The setter clamps only from above: with 5 categories, a value of 9 sets IndexCat to 4.
        ''' Negative values are stored as given. With 0 categories any larger value sets -1.
        ''' </summary>
        Public Property row() As Short
            Get
                Return IndexCat
            End Get
            Set(ByVal value As Short)
                If value > (Catego.count - 1) Then
                    IndexCat = Catego.count - 1
                Else
                    IndexCat = value
                End If
            End Set
        End Property
        Public Sub reset()
            IndexCat = 0
        End Sub

        ''' <summary>
        ''' Loads the sub-categories of the category at IndexCat; CountST and the ST functions below
        ''' read what this call loaded.
        ''' </summary>
        Public Sub SottoCatOpen()
            Catego.CaricaSottoCatego(Catego(IndexCat))
        End Sub
        ''' <summary>
        ''' An index past the last sub-category returns the last valid index itself, not a position.
        ''' For example, with CountST 3 an Index of 7 returns 2. STVisibile, STID and STName follow
        ''' the same rule.
        ''' </summary>
        Public Function STPosition(ByVal Index As Short) As Object
            If Index > (Catego.CountST - 1) Then
                Return Catego.CountST - 1
            Else
                Return (Catego.PosizioST(Index))
            End If
        End Function
        Public Function STVisibile(ByVal Index As Short) As Object
            If Index > (Catego.CountST - 1) Then
                Return Catego.CountST - 1
            Else
                Return (Catego.VisibileST(Index))
            End If
        End Function
        Public Function STID(ByVal Index As Short) As Object
            If Index > (Catego.CountST - 1) Then
                Return Catego.CountST - 1
            Else
                Return (Catego.IDSottoCat(Index))
            End If
        End Function
        Public Function STName(ByVal Index As Short) As Object
            If Index > (Catego.CountST - 1) Then
                Return Catego.CountST - 1
            Else
                Return Catego.SottoCategoria(Index)
            End If
        End Function
        Public Property STIndex() As Short
            Get
                Return IndexST
            End Get
            Set(ByVal value As Short)
                IndexST = value
            End Set
        End Property
        ''' <summary>
        ''' Declared without a type, so the count comes back as Object.
        ''' </summary>
        Public ReadOnly Property STCount()
            Get
                Return Catego.CountST
            End Get
        End Property
    End Class

#End Region
#Region "Gestione Listview con la rotella"


    ''' <summary>
    ''' Declares the user32 SendMessage call together with the list-view scroll message, whose
    ''' wParam and lParam are the horizontal and vertical scroll amounts.
    ''' </summary>
    Private Class Win32
        Public Const LVM_SCROLL As Long = 4116

        Declare Function SendMessage Lib "user32" Alias _
            "SendMessage" (ByVal hWnd As IntPtr, _
            ByVal Msg As Integer, _
            ByVal wParam As Integer, _
            ByVal lParam As Integer) As Integer

    End Class

    ''' <summary>
    ''' Mirrors the Win32 SCROLLINFO layout field by field; the field order must not change, and
    ''' cbSize has to hold the structure size before the structure is passed to the scroll-bar API.
    ''' </summary>
    Public Structure SCROLLINFO
        Public cbSize As Integer
        Public fMask As Integer
        Public nMin As Integer
        Public nMax As Integer
        Public nPage As Integer
        Public nPos As Integer
        Public nTrackPos As Integer
    End Structure

#End Region

#Region "Evento da gestire:"

    ''' <summary>
    ''' Fills the dialog so that each row's position equals its index in _SuppleAdd or _suppleRem;
    ''' the loops after ShowDialog rely on this to map a checked row back to its supplement.
    ''' </summary>
    Private Sub VedoSupplementi()
        Dim frm As New FrmVedoSupplementi
        Dim ListItem As ListViewItem
        With frm
            Dim Riga(0) As String
            If _SuppleAdd.Length > 0 Then
                For index As Short = 0 To _SuppleAdd.Length - 1
                    Riga(0) = _SuppleAdd(index).Descrizione
                    ListItem = New ListViewItem(Riga)
                    .ListView1.Items.Add(ListItem)
                Next
            End If
            If _suppleRem.Length > 0 Then
                For index As Short = 0 To _suppleRem.Length - 1
                    Riga(0) = _suppleRem(index).Descrizione
                    ListItem = New ListViewItem(Riga)
                    .ListView2.Items.Add(ListItem)
                Next
            End If
            .ShowDialog()
            ' Ok is read after the modal dialog returns; if the dialog is cancelled, nothing is
            ' changed and the dialog is only closed and disposed.
            If .Ok Then
                Dim j As Short = 0
                'controllo quali suppplementi sono stato scelti
                If .ListView1.CheckedItems.Count > 0 Then
                    ' The array starts with one free slot. Each checked row fills slot j and then
                    ' grows the array by one, so one spare slot always remains until the trim
                    ' after both loops.
                    If TRistoraSupplementocorrente Is Nothing Then ReDim TRistoraSupplementocorrente(0)
                    For index As Short = 0 To .ListView1.Items.Count - 1

                        If .ListView1.Items(index).Checked Then
                            Dim tr As New Transazione.StrRistoraTransazione
                            tr.Aggiunta = True
                            tr.Descrizione = _SuppleAdd(index).Descrizione
                            tr.IDSupple = _SuppleAdd(index).ID
                            ' The supplement price scales with the last sale's multiplier: a 1.50
                            ' supplement with a multiplier of 2 is stored as 3.00.
                            tr.prezzo = (_SuppleAdd(index).PrzSupple * _TransazioneUltima.PizzaMoltiplicaPanetta)
                            TRistoraSupplementocorrente(j) = tr
                            ' Length + 1 - 1 is the new upper bound, so the size grows by one. For
                            ' example, after the first checked row the size goes from 1 to 2.
                            ReDim Preserve TRistoraSupplementocorrente(TRistoraSupplementocorrente.Length + 1 - 1)
                            j = j + 1
                        End If
                    Next
                End If
                If .ListView2.CheckedItems.Count > 0 Then
                    ' j is not reset here, so removal supplements are stored after the additions
                    ' in the same array.
                    If TRistoraSupplementocorrente Is Nothing Then ReDim TRistoraSupplementocorrente(0)
                    For index As Short = 0 To (.ListView2.Items.Count - 1)
                        If .ListView2.Items(index).Checked Then
                            Dim tr As New Transazione.StrRistoraTransazione
                            tr.Aggiunta = False
                            tr.Descrizione = _suppleRem(index).Descrizione
                            tr.IDSupple = _suppleRem(index).ID
                            tr.prezzo = (_suppleRem(index).PrzSupple * _TransazioneUltima.PizzaMoltiplicaPanetta)
                            TRistoraSupplementocorrente(j) = tr
                            ReDim Preserve TRistoraSupplementocorrente(TRistoraSupplementocorrente.Length + 1 - 1)
                            j = j + 1
                        End If
                    Next
                End If
                'se ci sono più supplemeni devo ridimenzionare l'array
                'riduco di un elemento
                ReDim Preserve TRistoraSupplementocorrente(j - 1)
                'se è stato scelto un supplemento lo aggiungo a tutti
                'gli elementi precedenti se il prodotto precedente è lo stesso
                If TransazioneInCorso.count > 0 And TRistoraSupplementocorrente.Length > 0 Then
                    'recupero la posizione dell'oggetto precede e
                    'l'ultima aggiunta
                    Dim u As Short = 0
                    ' From here, the new supplements are matched to a cart line. The target is the
                    ' first line with the same article ID, price and trimmed description as the
                    ' last sale, and it must not have supplements yet.
                    Dim Aggiunto As Boolean = False
                    Dim AggSuppleUt As Boolean = False
                    Dim Ultima As Transazione = _TransazioneUltima
                    ' Precede starts as the last sale; it becomes the new split-off line when the
                    ' quantities differ.
                    Dim Precede As Transazione = _TransazioneUltima
                    For index As Short = 0 To TransazioneInCorso.count - 1
                        If _TransazioneUltima.Articolo.ID = TransazioneInCorso(index).Articolo.ID And _TransazioneUltima.prezzo = TransazioneInCorso(index).prezzo And _
                           _TransazioneUltima.Articolo.Descrizione.Trim = TransazioneInCorso(index).Articolo.Descrizione.Trim And TransazioneInCorso(index).IfRistora Is Nothing Then
                            AggSuppleUt = True
                            Ultima = TransazioneInCorso(index)
                            ' With equal quantities, the matching line itself takes the
                            ' supplements, and only additions with a price above zero raise its
                            ' unit price. For example, 6.00 with additions of 1.00 and 0.50 plus a
                            ' removal becomes 7.50.
                            If TransazioneInCorso(index).Quantita = _TransazioneUltima.Quantita Then
                                TransazioneInCorso(index).IfRistora = TRistoraSupplementocorrente
                                Dim tot As Double = 0
                                For ric As Short = 0 To TRistoraSupplementocorrente.Length - 1
                                    If TRistoraSupplementocorrente(ric).Aggiunta And TRistoraSupplementocorrente(ric).prezzo > 0 Then
                                        tot = tot + TRistoraSupplementocorrente(ric).prezzo
                                    End If
                                Next
                                'aggiuingo al prezzo di riga il prezzo del supplemento
                                TransazioneInCorso(index).prezzo = CDbl(TransazioneInCorso(index).prezzo) + tot

                                ' The total is refreshed only after the line price has changed, so
                                ' it includes the supplements.
                                LabTot.Text = CtrlNUEuro(CStr(TransazioneInCorso.Totale))
                                'carico l'ultimo elemento del carrello e la sua posizione
                                u = index
                                'modifico la riga di prodotto
                                Me.ListView1.Items(index).SubItems(3).Text = TransazioneInCorso(index).prezzo
                                ' Column 3 holds the unit price and column 4 holds unit price
                                ' times quantity; both are rewritten to match the new price.
                                Me.ListView1.Items(index).SubItems(4).Text = (CDbl(Me.TransazioneInCorso(index).prezzo) * Me.TransazioneInCorso(index).Quantita)
                                'aggiungo il prezzo del prodotto alla registrazione cassa.
                                'è il primo prodotto in ordine di tempo che intercetto
                                For rg As Short = 0 To (CShort(regcassa.Count - 1))
                                    ' Only the first register entry for this article and
                                    ' description that is not yet flagged RistoSupple takes the
                                    ' new price. Setting the flag stops a later supplement from
                                    ' matching that entry again.
                                    If regcassa(rg).IDArt = TransazioneInCorso(index).Articolo.ID And regcassa(rg).Descrizione.Trim = TransazioneInCorso(index).Descrizione.Trim _
                                        And regcassa(rg).RistoSupple = False Then
                                        ' The entry is changed through a local copy and written
                                        ' back by index.
                                        Dim Operazione As CLSRegCassa.StrOperazione = regcassa(rg)
                                        Operazione.Prezzo = TransazioneInCorso(index).prezzo
                                        Operazione.RistoSupple = True
                                        regcassa(rg) = Operazione
                                        Exit For
                                    End If
                                Next
                                ' Only the first matching cart line is changed.
                                Exit For
                            Else
                                ' With different quantities, the line is split. The existing line
                                ' loses the last sale's quantity, and the last sale is added again
                                ' as its own line carrying the supplements. For example, quantity
                                ' 3 with a last sale of 1 leaves 2 plain and adds 1 with
                                ' supplements.
                                Aggiunto = True
                                TransazioneInCorso(index).Quantita = TransazioneInCorso(index).Quantita - _TransazioneUltima.Quantita
                                Me.ListView1.Items(index).SubItems(2).Text = TransazioneInCorso(index).Quantita
                                Me.ListView1.Items(index).SubItems(3).Text = TransazioneInCorso(index).prezzo
                                Me.ListView1.Items(index).SubItems(4).Text = CDbl(Me.TransazioneInCorso(index).prezzo) * Me.TransazioneInCorso(index).Quantita
                                Dim tot As Double = 0
                                For ric As Short = 0 To TRistoraSupplementocorrente.Length - 1
                                    If TRistoraSupplementocorrente(ric).Aggiunta And TRistoraSupplementocorrente(ric).prezzo > 0 Then
                                        tot = tot + TRistoraSupplementocorrente(ric).prezzo
                                    End If
                                Next
                                ' As in the equal-quantity case, only priced additions raise the
                                ' price. The article's PrezzoVendita is set to the same amount.
                                Precede.prezzo = CDbl(Precede.prezzo) + tot
                                Precede.Articolo.PrezzoVendita = Precede.prezzo
                                Precede.IfRistora = TRistoraSupplementocorrente
                                TransazioneInCorso.Add(Precede)
                                LabTot.Text = CtrlNUEuro(CStr(TransazioneInCorso.Totale))
                                Dim RigaAgg(4) As String
                                RigaAgg(0) = Precede.Articolo.ID
                                ' The description column is filled from LabDescrizione, not from
                                ' the sale's own description.
                                RigaAgg(1) = LabDescrizione.Text
                                RigaAgg(2) = Precede.Quantita
                                RigaAgg(3) = Precede.prezzo
                                RigaAgg(4) = CDbl(Precede.prezzo) * Precede.Quantita
                                Dim ItemAgg As New ListViewItem(RigaAgg)
                                Me.ListView1.Items.Add(ItemAgg)
                                ' The first plain register entry with a quantity above 1 is
                                ' reduced by the quantity moved to the new line, so the register
                                ' matches the reduced cart line.
                                For rg As Short = 0 To (CShort(regcassa.Count - 1))
                                    If regcassa(rg).IDArt = TransazioneInCorso(index).Articolo.ID And regcassa(rg).Descrizione.Trim = TransazioneInCorso(index).Descrizione.Trim _
                                        And regcassa(rg).Quantita > 1 And regcassa(rg).RistoSupple = False Then
                                        Dim Operazione As CLSRegCassa.StrOperazione = regcassa(rg)
                                        Operazione.Quantita = Operazione.Quantita - _TransazioneUltima.Quantita
                                        regcassa(rg) = Operazione
                                        Exit For
                                    End If
                                Next
                                ' The register line takes the sale line's description, with the format's short
                                ' name, for this add only: the shared article keeps its plain description.
                                Dim strDesc As String = Precede.Articolo.Descrizione
                                Precede.Articolo.Descrizione = Precede.Descrizione
                                regcassa.add(Precede, CLSRegCassa.EnuOperazione.Vendita)
                                Precede.Articolo.Descrizione = strDesc
                                ' Stops after the first matching line, like the equal-quantity
                                ' branch.
                                Exit For
                            End If
                        End If
                    Next
                    ' When no cart line matched, the selection is discarded and the routine leaves
                    ' after Dispose without reaching the Close below.
                    If Not AggSuppleUt Then
                        MsgBox("Selezionare un articolo a cui aggiungere al supplemento...!!!", MsgBoxStyle.Exclamation)
                        TRistoraSupplementocorrente = Nothing
                        .Dispose()
                        Exit Sub
                    End If
                End If
                ' The pending selection is cleared, so the next call starts again from a
                ' single-slot array.
                TRistoraSupplementocorrente = Nothing
            End If
            .Close()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' With an empty cart, the dialog opens on its second tab and is not given the current sale.
    ''' </summary>
    Private Sub InviaComanda()
        If TransazioneInCorso.count = 0 Then
            Dim frm As New FrmRistoComanda
            frm.TabControl1.SelectedIndex = 1
            frm.ShowDialog()
            If frm.OperazioneChiusura = FrmRistoComanda.EnuApplicaOperazione.SalvaTransazione Then
                frm.Close()
                If TransazioneInCorso.count > 0 Then
                    For index As Short = 0 To (TransazioneInCorso.count - 1)
                        ' Before the cart is cleared, each line's quantity is added to its
                        ' article's Quantita.
                        TransazioneInCorso(index).Articolo.Quantita = TransazioneInCorso(index).Articolo.Quantita + TransazioneInCorso(index).Quantita
                    Next
                End If
                TransazioneInCorso.Clear()
                ' Saving always ends with a cleared cart and a restarted sale.
                InizializzaVendita()
            ElseIf frm.OperazioneChiusura = FrmRistoComanda.EnuApplicaOperazione.Stampa Then
                ' Printing a reloaded order replaces the current one.
                RiprendiTransazione(frm.Transazioni)
                'bilanciamento pizze
                _ContaPizza = frm.Contatore
                ' The pizza counter is taken from the dialog after the reloaded order has become
                ' the current one.
                frm.Close()
            ElseIf frm.OperazioneChiusura = FrmRistoComanda.EnuApplicaOperazione.Chiusura Then
                frm.Close()
            End If
        Else
            Dim frm As New FrmRistoComanda
            ' With items in the cart, the dialog receives the current sale. Printing here only
            ' updates the pizza counter and does not reload the sale.
            frm.Transazioni = TransazioneInCorso
            frm.ShowDialog()
            If frm.OperazioneChiusura = FrmRistoComanda.EnuApplicaOperazione.SalvaTransazione Then
                frm.Close()
                If TransazioneInCorso.count > 0 Then
                    For index As Short = 0 To (TransazioneInCorso.count - 1)
                        TransazioneInCorso(index).Articolo.Quantita = TransazioneInCorso(index).Articolo.Quantita + TransazioneInCorso(index).Quantita
                    Next
                End If
                TransazioneInCorso.Clear()
                InizializzaVendita()
            Else
                If frm.OperazioneChiusura = FrmRistoComanda.EnuApplicaOperazione.Stampa Then
                    _ContaPizza = frm.Contatore
                    frm.Close()
                End If
                If frm.OperazioneChiusura = FrmRistoComanda.EnuApplicaOperazione.Chiusura Then
                    frm.Close()
                End If
            End If
        End If

    End Sub
#Region "Funziona che mi consentono di gestire l'evidenzia formati pizza"

    Private Structure StrFormati
        Public IDFormato As Integer
        Public Formato As String
        Public DescBreve As String
        Public moltiplica As Short
        Public big As Boolean
        Public Mini As Boolean
    End Structure

#End Region

    ''' <summary>
    ''' Opens the supplement dialog for the last sold item.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        VedoSupplementi()
    End Sub

    ''' <summary>
    ''' Toggles the format list. The list is filled through AzionaFormato only while it is empty, so
    ''' the formats load once.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        If FormatoAttivo = False Then
            If ListBox1.Items.Count = 0 Then AzionaFormato(e)
            ListBox1.Visible = True
            FormatoAttivo = True
            Exit Sub
        Else
            FormatoAttivo = False
            ListBox1.Visible = False
            Exit Sub
        End If
    End Sub
    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click

        ' SelectedIndex is -1 when no row is selected; the guard stops _formati from being indexed
        ' with -1.
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        ' List rows and _formati share positions, so both must keep the same order.
        FormatoCorrente = _formati(ListBox1.SelectedIndex)
    End Sub
#Region "imposto il supplemento"

    ''' <summary>
    ''' PrzSupple is the base price that VedoSupplementi multiplies by the last sale's multiplier.
    ''' Aggiunta separates supplements that add from those that remove.
    ''' </summary>
    Private Structure StrSupplementi
        Public ID As Integer
        Public Descrizione As String
        Public Aggiunta As Boolean
        Public PrzSupple As Double
    End Structure

#End Region
    ''' <summary>
    ''' Toggles half-pizza mode; a yellow button shows that the mode is on, and the system control
    ''' colour shows that it is off.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        If Me._MezzaPizza = False Then
            Me._MezzaPizza = True
            Button29.BackColor = Color.Yellow
        Else
            Me._MezzaPizza = False
            Button29.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' Makes a kept sale (an order reloaded by FrmRistoComanda, a table's sale from FrmTavoli) the current one:
    ''' the register and the list are rebuilt from scratch to stay aligned with it.
    ''' </summary>
    Friend Sub RiprendiTransazione(ByVal Transazione As Transazioni)
        ' The list and the register are cleared before the loop, so the kept sale's lines replace
        ' the old ones instead of adding to them.
        TransazioneInCorso = Transazione
        Me.ListView1.Items.Clear()
        regcassa.Clear()
        For index As Short = 0 To (TransazioneInCorso.count - 1)
            ' Every line is registered again as a sale, so any RistoSupple flags set earlier on
            ' the old entries are dropped.
            regcassa.add(TransazioneInCorso(index), CLSRegCassa.EnuOperazione.Vendita)
            Dim riga(4) As String
            With TransazioneInCorso(index)
                riga(0) = .Articolo.ID
                riga(1) = .Descrizione
                riga(2) = .Quantita
                riga(3) = .prezzo
                ' The fifth column is unit price times quantity, the same layout VedoSupplementi
                ' writes.
                riga(4) = CDbl(.prezzo) * .Quantita
                Dim ListItem As New ListViewItem(riga)
                Me.ListView1.Items.Add(ListItem)
            End With
        Next
        ' The total is computed once, after all lines have been loaded.
        Me.LabTot.Text = CtrlNUEuro(CStr(TransazioneInCorso.Totale))
    End Sub

    ''' <summary>
    ''' The tables form opens without blocking and is owned by this form, so it stays in front of
    ''' it. Focus is then moved back by SpostaFocus.
    ''' </summary>
    Private Sub Button36_ClicK(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        Dim frm As New FrmTavoli
        With frm
            .Owner = Me
            .Show()
        End With
        SpostaFocus()

    End Sub
#End Region


End Class
