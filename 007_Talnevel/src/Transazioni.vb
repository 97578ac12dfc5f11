' Holds the lines of one sale in an array, merges repeats of the same article, and on closing
' posts each line to the stock, newsstand, movement and takings tables and to daily text files.
' Add lowers the article's in-memory quantity, then either raises the quantity of a matching line
' or appends a new one; a first slot holding Nothing marks the list as empty. ChiudiTransazione
' walks the lines in order and calls RegMov and RegistraCorrispettivi, which in turn calls RegCorr
' and SalvaSeriale; it then resets the Conto and ConsumoInterno flags and drops the list. Those
' two flags, the warehouse ID and the cached Aggio_Variabile table are shared state read by the
' posting methods, so they must be set before closing.
Imports System.Data        '<= permette di utilizzare la classe data
Public Class Transazioni

    ''' <summary>
    ''' Starts as a one-slot array whose slot is Nothing; count, Totale and Add all treat a Nothing
    ''' first slot as an empty sale. It becomes Nothing after Clear and after ChiudiTransazione.
    ''' </summary>
    Private _transazioni() As Transazione
    ''' <summary>
    ''' Cached length used by GetTransazione; only count, remove and AddOld refresh it.
    ''' </summary>
    Private _count As Integer
    ''' <summary>
    ''' Warehouse whose stock is adjusted on closing; 0 skips every warehouse update, while Qu_Ord
    ''' is still updated.
    ''' </summary>
    Private _IDMagazzino As Integer

    Public Sub New()
        ' One empty slot rather than Nothing, so Add can test slot 0 directly.
        ReDim _transazioni(0)
        _IDMagazzino = SetVendita.Default.IDMagazzino
        _Conto = False
        _ConsumoInterno = False
        _VincitaLotterie = False
        ' Aggio percentages per category are loaded once here; RegCorr reloads them only if the
        ' table is Nothing.
        dtAggio = Dbase.DatasetOpen("select Aggio, IDCatego from Aggio_Variabile", "DtAggio")
    End Sub
    Public Property AllTransazioni() As Transazione()
        Get
            Return _transazioni
        End Get
        Set(ByVal Value As Transazione())
            _transazioni = Value
        End Set
    End Property

    ''' <summary>
    ''' A Nothing list reads as Nothing; an index past the end throws.
    ''' </summary>
    Default Public Property Item(ByVal Index As Int16) As Transazione
        Get
            If _transazioni Is Nothing Then Return Nothing
            Return _transazioni(Index)
        End Get

        Set(ByVal Value As Transazione)
            _transazioni(Index) = Value

        End Set
    End Property

    ''' <summary>
    ''' Returns the line that now holds the sale: either an existing line whose quantity was
    ''' increased, or the argument itself once stored, so callers should keep the returned
    ''' reference. The article's stock figure is lowered before the merge test, whichever path is
    ''' then taken.
    ''' </summary>
    Public Function Add(ByVal TransazioneVendita As Transazione)

        Dim i As Int16
        '--scala le quantità dell'articolo in base alla dose di appartenenza
        Select Case TransazioneVendita.Articolo.TipoArticolo
            Case ClsArticolo.ArtTipo.Dosi
                ' Dose lines lower stock by the dose's share of a whole unit: dose 4 of a whole of
                ' 100 gives qu 0.04, and selling 3 takes a stock of 10 to 9.88.
                Dim qu As Double = TransazioneVendita.Articolo.Dosi(0).Quantita / TransazioneVendita.Articolo.Dosi(0).QuDoseIntera
                TransazioneVendita.Articolo.Quantita = TransazioneVendita.Articolo.Quantita - (qu * TransazioneVendita.Quantita)
                ' Only fractional results are rounded to two decimals by CtrlNDec.
                If TransazioneVendita.Articolo.Quantita > Fix(TransazioneVendita.Articolo.Quantita) Then
                    TransazioneVendita.Articolo.Quantita = CtrlNDec(TransazioneVendita.Articolo.Quantita, 2)
                End If
            Case ClsArticolo.ArtTipo.Composto
                ' A composite article's own quantity is set to zero; its components are moved on
                ' closing.
                TransazioneVendita.Articolo.Quantita = 0
            Case Else
                TransazioneVendita.Articolo.Quantita = TransazioneVendita.Articolo.Quantita - TransazioneVendita.Quantita
        End Select

        Dim NewTransVendita As New Transazione
        ' NewTransVendita ends up as the argument itself, so the list stores the caller's object,
        ' and later merges change that same object.
        NewTransVendita = TransazioneVendita
        i = 0


        If _transazioni Is Nothing OrElse _transazioni.Length = 0 Then
            ReDim _transazioni(0)
        End If

        ' Empty list: the sale goes into slot 0 without growing the array.
        If _transazioni(0) Is Nothing Then
            '------------------------------------------------------------
            _transazioni(i) = NewTransVendita
            i = i + 1
            '------------------------------------------------------------
            Return NewTransVendita

        Else

            ' se presente scrive x ora nel primo slot libero
            For Each Trans As Transazione In _transazioni
                ' Lines with article ID 0 never merge. A half-portion sale leaves the loop at the
                ' first line with a nonzero ID, and if every line has ID 0 the loop simply ends,
                ' so a half portion is always appended as its own line.
                If Trans.Articolo.ID <> 0 Then
                    If TransazioneVendita.MezzaPorzione = True Then Exit For
                    ' Merging needs the same article ID, price, discount and description, with
                    ' price and discount compared as Decimal. For example, the same coffee at 1.20
                    ' with no discount merges, while the same coffee at a different price becomes
                    ' a new line.
                    If Trans.Articolo.ID = NewTransVendita.Articolo.ID And CDec(Trans.prezzo) = CDec(NewTransVendita.prezzo) And CDec(Trans.sconto) = CDec(NewTransVendita.sconto) And Trans.Descrizione = NewTransVendita.Descrizione Then

                        If NewTransVendita.Articolo.Tipologia = ClsArticolo.CatTipology.Edicola Then
                            ' Newsstand lines also need the same issue (Uscita).
                            If NewTransVendita.IFEdicola.Uscita = Trans.IFEdicola.Uscita Then
                                Trans.Quantita = Trans.Quantita + NewTransVendita.Quantita
                                Return Trans
                            End If
                        Else

                            ' Other lines merge when neither carries IfRistora data, or when both
                            ' carry sequences with equal elements in the same order; a line with
                            ' such data never merges with one without.
                            If NewTransVendita.IfRistora Is Nothing And Trans.IfRistora Is Nothing Then
                                Trans.Quantita = Trans.Quantita + NewTransVendita.Quantita
                                Return Trans
                            End If
                            If Not NewTransVendita.IfRistora Is Nothing And Not Trans.IfRistora Is Nothing Then
                                If System.Linq.Enumerable.SequenceEqual(Trans.IfRistora, NewTransVendita.IfRistora) Then
                                    Trans.Quantita = Trans.Quantita + NewTransVendita.Quantita
                                    Return Trans
                                End If
                            End If

                        End If
                    End If

                End If
            Next

            '---------------------------------------------------------------
            ReDim Preserve _transazioni(_transazioni.Length)

            ' The ReDim Preserve above grows the array by one, so the sale goes into the last
            ' slot: with 2 lines the array becomes length 3 and slot 2 takes the sale.
            i = _transazioni.Length

            _transazioni(i - 1) = NewTransVendita

            '---------------------------------------------------------------
            Return NewTransVendita

        End If

        '###################################################################

    End Function

    ''' <summary>
    ''' Older merging rule: matches only on article ID, price and discount, with no description,
    ''' newsstand or IfRistora checks and no stock change, and it refreshes _count. It expects the
    ''' array to exist already.
    ''' </summary>
    Private Sub AddOld(ByVal TransazioneVendita As Transazione)

        Dim i As Int16
        Dim NewTransVendita As New Transazione

        NewTransVendita = TransazioneVendita

        i = 0


        If _transazioni(0) Is Nothing Then
            '------------------------------------------------------------
            _transazioni(i) = NewTransVendita
            i = i + 1
            '------------------------------------------------------------

        Else

            ' se presente scrive x ora nel primo slot libero
            For Each Trans As Transazione In _transazioni
                If Trans.Articolo.ID = NewTransVendita.Articolo.ID And CDec(Trans.prezzo) = CDec(NewTransVendita.prezzo) And CDec(Trans.sconto) = CDec(NewTransVendita.sconto) Then
                    Trans.Quantita = Trans.Quantita + NewTransVendita.Quantita
                    Exit Sub
                End If
            Next

            '---------------------------------------------------------------
            ReDim Preserve _transazioni(_transazioni.Length)

            i = _transazioni.Length

            _transazioni(i - 1) = NewTransVendita

            '---------------------------------------------------------------


        End If

        _count = i
    End Sub

    ''' <summary>
    ''' Copies every line except the given object, compared by reference, into an array one slot
    ''' shorter. The argument must be in the list exactly once for the copy to fit. Removing the
    ''' only line leaves a zero-length array, which count reports as 0.
    ''' </summary>
    Public Sub remove(ByVal TransazioneVendita As Transazione)

        Dim i As Int16
        Dim trans(_transazioni.Length - 2) As Transazione


        i = 0
        For Each tran As Transazione In _transazioni
            If tran IsNot TransazioneVendita Then
                trans(i) = tran
                i = i + 1
            End If
        Next

        _transazioni = trans
        Me._count = _transazioni.Length
    End Sub
    Private _Conto As Boolean
    Public Property Conto() As Boolean
        Get
            Return _Conto
        End Get
        Set(ByVal value As Boolean)
            _Conto = value
        End Set
    End Property
    Private _ConsumoInterno As Boolean
    Public Property ConsumoInterno() As Boolean
        Get
            Return _ConsumoInterno
        End Get
        Set(ByVal value As Boolean)
            _ConsumoInterno = value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 for a Nothing list, a zero-length list or an empty first slot; otherwise returns
    ''' the array length and also caches it in _count for GetTransazione.
    ''' </summary>
    Public ReadOnly Property count() As Integer
        Get
            If _transazioni Is Nothing Then Return 0
            If _transazioni.Length = 0 Then Return 0
            If _transazioni(0) Is Nothing Then Return 0
            _count = _transazioni.Length

            Return _count
        End Get
    End Property

    Public Function GetTransazione(ByVal Index As Short) As Transazione

        If Index > _count - 1 Then
            Index = _count - 1
        End If
        Return _transazioni(Index)

    End Function

    Public ReadOnly Property Totale() As Double
        Get
            Dim Tot As Double = 0
            Dim TmpVal As Double = 0
            Dim ScVal As Double = 0

            If _transazioni Is Nothing Then
                Return 0
            End If

            ' Any exception while summing returns 0 instead of propagating.
            Try
                If _transazioni(0) Is Nothing Then Return 0

                For Each Transazione As Transazione In _transazioni
                    ' A discount line already carries its amount as a negative price; its sconto, the
                    ' percentage, is for the register.
                    TmpVal = Transazione.prezzo * Transazione.Quantita

                    Tot = Tot + TmpVal
                Next

                Return Tot

            Catch ex As Exception

                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Overrides the settings default read in the constructor; 0 turns off warehouse updates on
    ''' closing.
    ''' </summary>
    Public Overloads Property Magazzino() As Integer
        Get
            Return _IDMagazzino
        End Get
        Set(ByVal value As Integer)
            _IDMagazzino = value
        End Set
    End Property
    Private _VincitaLotterie As Boolean
    '----------------------------------------------------------
    Public Sub PagaVincitaLotterie(ByVal TransazioneVendita As Transazione)
        ' The flag is raised only for this one call. The line is recorded through
        ' RegistraCorrispettivi alone, with no stock, newsstand or movement posting and no change
        ' to the list.
        _VincitaLotterie = True
        RegistraCorrispettivi(TransazioneVendita)
        _VincitaLotterie = False
    End Sub
    Dim dtAggio As System.Data.DataTable
    ''' <summary>
    ''' Posts every line and then empties the sale; the list must not be Nothing when this runs.
    ''' Each line gets fresh QueryGest objects, so parameters from the previous line do not carry
    ''' over.
    ''' </summary>
    Public Sub ChiudiTransazione()
        Dim query As QueryGest
        Dim queryMag As QueryGest
        Dim StatoIpod, StatoMag As Boolean


        Dim Quantita As Double = 0
        ' Counts lines fully posted; after a retry jump, the loop skips that many lines by
        ' position.
        Dim Registrate As Integer = 0
        Dim Indice As Integer


Fine:
        Indice = 0


        For Each trans As Transazione In _transazioni
            Indice = Indice + 1
            If Indice <= Registrate Then Continue For


            StatoIpod = False
            StatoMag = False

            query = New QueryGest("UPDATEQu_Ord") '<<carica lo statement della classe querygest dello scarico dell'articolo dalla tabella Qu_ord
            ' Both statements take the signed change as item 0 and the article ID as item 1; the
            ' warehouse statement also takes the warehouse ID as item 2.
            queryMag = New QueryGest("MagazzinoUpdateQuArt")

            '--recupera il dato dalla Transazione
            Quantita = trans.Quantita * -1

            ' Quantita above is negated because the update statements add a signed change: a sale
            ' lowers the stock, a return (negative quantity) raises it. Lines with ID 0 skip stock,
            ' newsstand and movements.
            If Not trans.Articolo.ID = 0 Then
                '--scrive le quantità attuali in magazzino da quelle vendite
                Select Case trans.Articolo.TipoArticolo

                    Case ClsArticolo.ArtTipo.Dosi

                        Dim VarQuDoseIntera As Double = trans.Articolo.Dosi(0).QuDoseIntera
                        ' A dose line moves a fraction of the whole: dose 4 of 100 with 2 sold
                        ' gives Quantita -2 and VarQuDose -0.08.
                        Dim VarQuDose As Double = trans.Articolo.Dosi(0).Quantita / VarQuDoseIntera * Quantita
                        If Not _IDMagazzino = 0 Then
                            '--recupera il valore dell'articolo con le dosi inserite
                            Dim Magazz As New ClsDocumenti.Magazzini

                            '--scrittura del stok
                            Dim Mq = Magazz.ReturnMagazzinoQSingle(_IDMagazzino, trans.Articolo.ID)
                            Dim VarQuMag As Double = Mq.Quantita
                            ' The warehouse change is capped so stock stops at zero: with 0.05 in
                            ' stock and -0.08 requested, -0.05 is sent. Qu_Ord below still gets
                            ' the full -0.08.
                            If VarQuMag + VarQuDose < 0 Then
                                ' Replace turns a decimal comma from the current culture into the
                                ' dot the SQL text expects.
                                queryMag.item(0).Valore = Replace(VarQuMag * -1, ",", ".")
                            Else
                                queryMag.item(0).Valore = Replace(VarQuDose, ",", ".")
                            End If
                            queryMag.item(1).Valore = trans.Articolo.ID
                            queryMag.item(2).Valore = _IDMagazzino
                            StatoMag = queryMag.commandbool()
                        End If
                        query.item(0).Valore = Replace(VarQuDose, ",", ".")
                        query.item(1).Valore = trans.Articolo.ID
                        StatoIpod = query.commandbool()

                    Case ClsArticolo.ArtTipo.Composto
                        ' Each component is moved separately. A composite with no components
                        ' counts as moved, so no retry prompt appears.
                        If Not trans.Articolo.Composti Is Nothing Then
                            For Each Comp As ClsComposti In trans.Articolo.Composti
                                ' IDDose 0 means the whole component unit moves by the line
                                ' quantity.
                                If Comp.IDDose = 0 Then

                                    If Not _IDMagazzino = 0 Then
                                        queryMag.item(0).Valore = Replace(Quantita, ",", ".")
                                        queryMag.item(1).Valore = Comp.IDArtIntero
                                        queryMag.item(2).Valore = _IDMagazzino
                                        StatoMag = queryMag.commandbool()
                                    End If

                                    query = New QueryGest("UPDATEQu_Ord") '<<carica lo statement della classe querygest dello scarico dell'articolo dalla tabella Qu_ord
                                    query.item(0).Valore = Replace(Quantita, ",", ".")
                                    query.item(1).Valore = Comp.IDArtIntero
                                    StatoIpod = query.commandbool()

                                Else
                                    Dim art As New ClsArticolo
                                    Dim VarQuDoseIntera As Double = 0
                                    ' Looks for the component's dose whose ID matches IDDose; if
                                    ' none matches, nothing is posted for this component and
                                    ' StatoIpod keeps its previous value.
                                    For Each Dose As ClsDosi In art.ReturnDosi(Comp.IDArtIntero)
                                        If Dose.ID = Comp.IDDose Then
                                            VarQuDoseIntera = Dose.QuDoseIntera
                                            Dim VarQuDose As Double = Comp.QuDose / VarQuDoseIntera * Quantita

                                            If Not _IDMagazzino = 0 Then
                                                '--recupera il valore dell'articolo con le dosi inserite
                                                Dim Magazz As New ClsDocumenti.Magazzini
                                                '--scrittura del stok
                                                Dim Mq = Magazz.ReturnMagazzinoQSingle(_IDMagazzino, Comp.IDArtIntero)
                                                Dim VarQuMag As Double = Mq.Quantita
                                                ' Here the capped value replaces VarQuDose itself,
                                                ' so when a warehouse is set, Qu_Ord below also
                                                ' receives the capped change, unlike the plain dose
                                                ' case.
                                                If VarQuMag + VarQuDose < 0 Then VarQuDose = VarQuMag * -1
                                                queryMag.item(0).Valore = Replace(VarQuDose, ",", ".")
                                                queryMag.item(1).Valore = Comp.IDArtIntero
                                                queryMag.item(2).Valore = _IDMagazzino
                                                StatoMag = queryMag.commandbool()
                                            End If

                                            query = New QueryGest("UPDATEQu_Ord") '<<carica lo statement della classe querygest dello scarico dell'articolo dalla tabella Qu_ord
                                            query.item(0).Valore = Replace(VarQuDose, ",", ".")
                                            query.item(1).Valore = Comp.IDArtIntero
                                            StatoIpod = query.commandbool()
                                            Exit For
                                        End If


                                    Next

                                End If
                            Next
                        Else
                            StatoIpod = True
                        End If
                    Case Else
                        ' Ordinary articles move by the whole signed quantity.
                        If Not _IDMagazzino = 0 Then
                            queryMag.item(0).Valore = Replace(Quantita, ",", ".")
                            queryMag.item(1).Valore = trans.Articolo.ID
                            queryMag.item(2).Valore = _IDMagazzino
                            StatoMag = queryMag.commandbool()
                        End If

                        query.item(0).Valore = Replace(Quantita, ",", ".")
                        query.item(1).Valore = trans.Articolo.ID
                        StatoIpod = query.commandbool()
                End Select

                ' Only the Qu_Ord result drives the prompt; a warehouse failure in StatoMag raises
                ' no message. Choosing Cancel goes on with the newsstand and movement posting for
                ' this line.
                If Not StatoIpod Then
                    Dim scelta As Short = MsgBox("Attenzione, Articolo non movimentato, riprovare l'invio? ", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation)
                    ' Retry jumps back to Fine; lines already posted are skipped, so the loop
                    ' resumes at the failed one.
                    If scelta = MsgBoxResult.Retry Then GoTo Fine

                End If


                '################# --------------------------------------------- REGISTRAZIONE EDICOLA ###############
                '---------------------------------------------------------------------------
                Select Case trans.Articolo.Tipologia

                    Case ClsArticolo.CatTipology.Edicola
                        ' A known newsstand item (nonzero IFEdicola.ID) is unloaded through
                        ' Edicola_Mov. An item with no ID but a nonzero issue number is queued in
                        ' Edicola_Provvisori instead.
                        If Not trans.IFEdicola.ID = 0 Then
                            '--uscita normale
                            query = New QueryGest("Edicola_Mov")
                            ' This passes trans.Quantita unsigned, unlike the stock updates above.
                            query.item(0).Valore = trans.Quantita
                            query.item(1).Valore = trans.IFEdicola.ID
                            StatoIpod = query.commandbool()

                            If Not StatoIpod Then
                                MsgBox("Attenzione, l'articolo selezionato non è stato Scaricato", MsgBoxStyle.Exclamation)
                            End If
                        Else
                            If Not trans.IFEdicola.Uscita = 0 Then
                                '-- Registra in Edicola_Provvisori dove viene gestita il ritiro stampa di servizio
                                Dbase.SQLField("IDArt") = trans.Articolo.ID
                                Dbase.SQLField("Descrizione") = trans.IFEdicola.Descrizione
                                Dbase.SQLField("Uscita") = trans.IFEdicola.Uscita
                                Dbase.SQLField("PrzAcquisto") = trans.IFEdicola.PrzAcquisto
                                Dbase.SQLField("PrzVendita") = trans.IFEdicola.PrzVendita
                                Dbase.SQLField("Qu") = trans.Quantita

                                Dbase.SQLAddrecord("Edicola_Provvisori")
                            End If

                        End If


                End Select
                '% ##################################################################################################


                RegMov(trans)

            End If 'FINE DI PER I SERVIZI SENZA ID
            ' Takings are recorded for every line, including ID 0 service lines, and Registrate
            ' advances only after that.
            RegistraCorrispettivi(trans)
            Registrate = Registrate + 1
        Next
        '############################################################################################
        _Conto = False
        _ConsumoInterno = False
        _transazioni = Nothing
    End Sub

    ''' <summary>
    ''' Records one line: RegCorr updates the database takings, a 17-field record is appended to the
    ''' day's text file, the running balance file is updated, and a lottery serial may be saved. It
    ''' reads Conto and ConsumoInterno, so they must still hold this sale's values.
    ''' </summary>
    Private Sub RegistraCorrispettivi(ByVal Trans As Transazione)

        RegCorr(Trans) 'Metodo per Memorizzare i Corrispettivi a DB

        Dim ReStr(16) As String
        Dim AnnoORA, MeseORA, GiornoORA As String
        ' The year keeps all its digits while month and day are padded to two, so the name has the
        ' form yyyyMMdd.
        AnnoORA = DateAndTime.Now.Year.ToString("00")
        MeseORA = DateAndTime.Now.Month.ToString("00")
        GiornoORA = DateAndTime.Now.Day.ToString("00")
        Dim FileNow As String = AnnoORA & MeseORA & GiornoORA

        Dim FileName As String
        ' Conto takes precedence over ConsumoInterno when both are set.
        If Me.Conto = True Then
            FileName = AppPath & "movimenti\conto\" & FileNow & ".txt"
        Else
            If Me.ConsumoInterno = True Then
                FileName = AppPath & "movimenti\ConsInt\" & FileNow & ".txt"
            Else
                FileName = AppPath & "movimenti\" & FileNow & ".txt"
            End If
        End If
        Dim Cassetto As New FileText(FileName)
        ' Field positions are fixed, from 0 for the article ID to 16 for the operator, so readers
        ' of these files depend on this order.
        ReStr(0) = Trans.Articolo.ID
        ReStr(1) = Trans.Articolo.Descrizione
        ' Dose lines use the dose's description; further down, newsstand lines replace the
        ' description and purchase price with the issue's values.
        If Trans.Articolo.TipoArticolo = ClsArticolo.ArtTipo.Dosi Then ReStr(1) = Trans.Articolo.Dosi(0).Descrizione
        ReStr(2) = Trans.prezzo
        ReStr(3) = Trans.Quantita
        ReStr(4) = Trans.Reparto
        ReStr(5) = Trans.Articolo.CodiceArticolo
        ReStr(6) = Trans.Articolo.IDCatego
        ReStr(7) = Trans.Articolo.IDSottocatego
        ReStr(8) = Trans.Articolo.IDTipologia
        ReStr(9) = Trans.Articolo.IDIva
        ReStr(10) = Trans.Articolo.IDTipoArticolo
        ReStr(11) = Trans.Articolo.IvaAcquisto
        ReStr(12) = Trans.Articolo.NumSerie
        ReStr(13) = Trans.Articolo.PrezzoAcquisto
        '**************************************** EDICOLA ******************
        If Trans.Articolo.Tipologia = ClsArticolo.CatTipology.Edicola Then
            ReStr(1) = Trans.IFEdicola.Descrizione
            ReStr(13) = Trans.IFEdicola.PrzAcquisto
        End If

        '*******************************************************************
        ReStr(14) = Trans.Articolo.rapporto
        ReStr(15) = DateAndTime.Now
        ReStr(16) = Trans.Operatore


        Try
            Cassetto.Append(ReStr)
        Catch ex As Exception
            Dim Scelta As Short = MsgBox("Conflitto di scrittura sullo stesso file, " & ex.Message, MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation)

            ' Retry makes one more attempt outside the Try, so a second failure propagates to the
            ' caller.
            If Scelta = MsgBoxResult.Retry Then Cassetto.Append(ReStr)
        End Try
        Dim DirSaldo As String
        ' SaldoComplessivo selects the shared data path over the local one.
        If SetCorrispettivi.Default.SaldoComplessivo = True Then
            DirSaldo = DatiPath
        Else
            DirSaldo = DatiLocal
        End If


        ' The balance file holds one running total on its first line. A missing file starts at
        ' this line's amount; otherwise the amount is added, for example 12.5 plus price 3 times
        ' quantity 2 gives 18.5.
        If Not IO.File.Exists(DirSaldo & "saldo.csb") Then
            Dim rightw(0) As String
            rightw(0) = CDbl(Trans.prezzo) * Trans.Quantita
            IO.File.WriteAllLines(DirSaldo & "saldo.csb", rightw)

        Else

            Dim RitLetto() As String = IO.File.ReadAllLines(DirSaldo & "saldo.csb")

            RitLetto(0) = CDbl(RitLetto(0)) + (CDbl(Trans.prezzo) * Trans.Quantita)

            Try
                IO.File.WriteAllLines(DirSaldo & "saldo.csb", RitLetto)

            Catch ex As Exception
                ' On a write failure the file is deleted, so the next line starts a new total from
                ' its own amount.
                MsgBox("Errore Nel file dei Saldi, il file verrà azzerato", MsgBoxStyle.Exclamation)
                IO.File.Delete(DirSaldo & "saldo.csb")
            End Try
        End If
        '-- REGISTRA I SERIALI DELLE LOTTERIE -#####################################
        If Trans.Articolo.IDTipologia = 11 And Not Trans.Articolo.NumSerie = "" And Not Trans.Articolo.NumSerie = "-" Then
            SalvaSeriale(Trans.Articolo.NumSerie)
        End If

    End Sub

    ''' <summary>
    ''' Adds the line to the movement totals: UpdateMov is tried first, and when it reports failure,
    ''' a new Movimenti row is inserted with the same values.
    ''' </summary>
    Private Sub RegMov(ByVal trans As Transazione)
        '--scrive i movimenti che sono in unitò di articolo
        Dim qm As New QueryGest("UpdateMov")
        Dim QuMov As Double = 0


        ' Dose lines are counted in whole-article units, for example dose 4 of 100 with 3 sold
        ' gives 0.12.
        If trans.Articolo.TipoArticolo = ClsArticolo.ArtTipo.Dosi Then
            Dim VarQuDoseIntera As Double = trans.Articolo.Dosi(0).QuDoseIntera
            Dim VarQuDose As Double = trans.Articolo.Dosi(0).Quantita / VarQuDoseIntera * trans.Quantita
            QuMov = VarQuDose
        Else
            QuMov = trans.Quantita

        End If


        ' Parameter order is amount, quantity, article ID, operator, date, then the Conto and
        ' ConsumoInterno flags as 1 or 0.
        qm.item(0).Valore = Replace(CDbl(trans.prezzo) * trans.Quantita, ",", ".")
        qm.item(1).Valore = Replace(QuMov, ",", ".")

        qm.item(2).Valore = trans.Articolo.ID
        qm.item(3).Valore = trans.Operatore
        qm.item(4).Valore = Now.Date
        If Conto Then
            qm.item(5).Valore = 1
        Else
            qm.item(5).Valore = 0

        End If
        If ConsumoInterno Then
            qm.item(6).Valore = 1

        Else
            qm.item(6).Valore = 0
        End If

        If Not qm.commandbool() Then

            Dbase.SQLField("IDArt") = trans.Articolo.ID
            Dbase.SQLField("Articolo") = trans.Articolo.Descrizione
            Dbase.SQLField("Qu", DBNet.typeField.Decimale) = Replace(QuMov, ",", ".")
            Dbase.SQLField("DataMov") = Now.Date
            Dbase.SQLField("Importo") = CDbl(trans.prezzo) * trans.Quantita
            Dbase.SQLField("Operatore") = trans.Operatore
            If Conto = True Then
                Dbase.SQLField("conto") = 1
            Else
                Dbase.SQLField("conto") = 0
            End If
            If ConsumoInterno = True Then
                Dbase.SQLField("ConsInt") = 1
            Else
                Dbase.SQLField("ConsInt") = 0
            End If

            Dbase.SQLAddrecord("Movimenti")

            If Not Dbase.SQLCommandResult Then MsgBox("Attenzione!! Articolo " & trans.Articolo.Descrizione & "  non inserito nei Movimenti!", MsgBoxStyle.Exclamation)
        End If

    End Sub
    '--- REGISTRA SULLA TABELLA Corrispettivi2
    Private Sub RegCorr(ByVal trans As Transazione)
        ' Writes the line's amount and its profit (Utili) to the takings by department, operator
        ' and date, updating first and inserting into Corrispettivi if the update fails.
        Dim qc As New QueryGest("UpdateCorr")
        qc.item(0).Valore = Replace(CDbl(trans.prezzo) * trans.Quantita, ",", ".")
        Dim Aggio As Double
        Dim Drs As Data.DataRow()


        ' Commission-type lines record only the commission as profit.
        If trans.Articolo.TipoArticolo = ClsArticolo.ArtTipo.Aggio Or trans.Articolo.Tipologia = ClsArticolo.CatTipology.Lotterie Or
            trans.Articolo.Tipologia = ClsArticolo.CatTipology.Postali Or trans.Articolo.Tipologia = ClsArticolo.CatTipology.Aggio Then
            '--scrive solo l'utile dell'articolo

            Aggio = 0
            If dtAggio Is Nothing Then

                dtAggio = Dbase.DatasetOpen("select Aggio, IDCatego from Aggio_Variabile", "DtAggio")
            End If

            ' Picks the percentage for the article's category; with no matching row it stays 0 and
            ' so does the profit. For example, price 10, quantity 5 and Aggio 8 give 50 / 100 * 8
            ' = 4.
            Drs = dtAggio.Select("IDCatego = " & trans.Articolo.IDCatego)
            If Drs.Length > 0 Then
                Aggio = Drs(0).item("Aggio")
            End If

            Dim Utili As Double = 0
            If Aggio > 0 Then Utili = CDbl(trans.prezzo) * trans.Quantita / 100 * Aggio
            qc.item(1).Valore = Replace(Utili, ",", ".")
        Else

            If trans.Articolo.TipoArticolo = ClsArticolo.ArtTipo.Dosi Then
                Dim Dta As Double = 0
                If trans.Articolo.PrezzoAcquisto > 0 And trans.Articolo.Dosi(0).QuDoseIntera > 0 Then
                    ' Cost of one dose: purchase price 20 for a whole of 100 and a dose of 4 gives
                    ' 0.80.
                    Dta = CDbl(trans.Articolo.PrezzoAcquisto) / trans.Articolo.Dosi(0).QuDoseIntera * trans.Articolo.Dosi(0).Quantita
                End If
                Dim iva As Double = Reparti.Iva(trans.Reparto)
                ' Removes VAT from the price: 2.44 at 22 gives 2.00. With quantity 3 and a dose
                ' cost of 0.80, profit is 6.00 - 0.80 = 5.20, and a negative result is stored as
                ' 0.
                Dim trasfprz As Double = CDbl(trans.prezzo) / ((100 + iva) / 100)
                Dim Totprz As Double = trasfprz * trans.Quantita - Dta
                If Totprz < 0 Then Totprz = 0

                qc.item(1).Valore = Replace(Totprz, ",", ".")

            Else
                Dim iva As Double = Reparti.Iva(trans.Reparto)
                Dim trasfprz As Double = CDbl(trans.prezzo) / ((100 + iva) / 100)
                ' Other articles record the gross amount minus purchase price times quantity, with
                ' VAT left in.
                qc.item(1).Valore = Replace(CDbl(trans.prezzo) * trans.Quantita - (CDbl(trans.Articolo.PrezzoAcquisto) * trans.Quantita), ",", ".")

            End If
        End If

        qc.item(2).Valore = trans.Reparto
        qc.item(3).Valore = trans.Operatore
        qc.item(4).Valore = Now.Date
        If Conto Then
            qc.item(5).Valore = 1
        Else
            qc.item(5).Valore = 0

        End If
        If ConsumoInterno Then
            qc.item(6).Valore = 1

        Else
            qc.item(6).Valore = 0
        End If

        If Not qc.commandbool() Then

            Dbase.SQLField("Datacorri") = Now.Date
            Dbase.SQLField("Reparto") = trans.Reparto
            ' The insert path also stores the department's VAT rate.
            Dbase.SQLField("Aliquota") = Reparti.Iva(trans.Reparto)
            Dbase.SQLField("Importo") = trans.Quantita * CDbl(trans.prezzo)
            ' Utili here is computed from gross prices; when Dosi exists but the purchase price or
            ' whole size is 0, no Utili value is set.
            If Not trans.Articolo.Dosi Is Nothing Then
                If trans.Articolo.PrezzoAcquisto > 0 And trans.Articolo.Dosi(0).QuDoseIntera > 0 Then
                    Dim PRZacquistoReale As Double = CDbl(trans.Articolo.PrezzoAcquisto) / trans.Articolo.Dosi(0).QuDoseIntera * trans.Articolo.Dosi(0).Quantita
                    Dbase.SQLField("Utili") = trans.Quantita * CDbl(trans.prezzo) - (trans.Quantita * PRZacquistoReale)
                End If
            Else
                Dbase.SQLField("Utili") = trans.Quantita * CDbl(trans.prezzo) - trans.Quantita * CDbl(trans.Articolo.PrezzoAcquisto)
            End If

            Dbase.SQLField("Operatore") = trans.Operatore
            If Conto = True Then
                Dbase.SQLField("conto") = 1
            Else
                Dbase.SQLField("conto") = 0
            End If
            If ConsumoInterno = True Then
                Dbase.SQLField("ConsInt") = 1
            Else
                Dbase.SQLField("ConsInt") = 0
            End If

            Dbase.SQLAddrecord("Corrispettivi")
            If Not Dbase.SQLCommandResult Then MsgBox("Attenzione!! Articolo " & trans.Articolo.Descrizione & "  non inserito nei corrispettivi!", MsgBoxStyle.Exclamation)
        End If


    End Sub
    '###################################################################################################################3
    Public Sub Clear()
        ' Add re-creates the array on the next sale.
        _transazioni = Nothing


    End Sub

    Private Sub SalvaSeriale(ByVal seriale As String)
        If Not IsNumeric(seriale) Then
            '-- Vengono registrati solo i seriali numerici
            Exit Sub
        End If
        Dim Righe(1) As String

        ' The file is named after the first four characters of the serial, so the serial must be
        ' at least four characters long for Substring to succeed.
        Dim y As String = AppPath & "Movimenti\Lotterie\" & seriale.Substring(0, 4) & ".txt"


        ' Each record holds the serial and today's date, with the writer's CharOpen and CharClose
        ' set to square brackets.
        Dim Lotterie As New FileText(y)
        Lotterie.CharOpen = "["
        Lotterie.CharClose = "]"
        Righe(0) = seriale
        Righe(1) = Date.Today
        Lotterie.Append(Righe)

    End Sub
End Class
