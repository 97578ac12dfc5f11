''' <summary>
''' A touch-screen payment dialog splits a transaction's total across payment methods and records
''' the amounts for each operator and method. Load reads the payment methods and debtor names from
''' bracketed text files, then opens the daily file and a temporary file. Each partial payment and
''' each closing button calls Registra. Registra adds the amount to the temporary file and, for the
''' CREDITO method, writes credit rows to XMLDebiti.xml. Chiudi_Form then either merges the
''' temporary rows into the daily file, or deletes them and removes this session's credits. Load
''' reads Transazione, Registra reads Operatore, and the caller reads TipoChiusura once the dialog
''' returns.
''' </summary>
Public Class FrmSubtotale
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Records how the dialog was closed; Niente is the starting value and sends Chiudi_Form down
    ''' its discard branch.
    ''' </summary>
    Public Enum EnuTipoPagamento
        Scontrino
        Conto
        Fattura
        Niente
    End Enum
    ''' <summary>
    ''' Load reads this transaction's Totale and item count, and Registra reads its items when
    ''' writing credits.
    ''' </summary>
    Private _TransazioneInCorso As Transazioni
    Public Property Transazione() As Transazioni
        Get
            Return _TransazioneInCorso
        End Get
        Set(ByVal Value As Transazioni)
            _TransazioneInCorso = Value
        End Set
    End Property

    ''' <summary>
    ''' Keypad digits typed so far, read as cents; cleared by the CA key and after each partial
    ''' payment.
    ''' </summary>
    Private _ImportoTast As String = ""
    Private _operatore As String
    Public Property Operatore() As String
        Get
            Return _operatore
        End Get
        Set(ByVal value As String)
            _operatore = value
        End Set
    End Property
    ''' <summary>
    ''' Only the three closing buttons change this value, so Cancel and the Load guards leave it at
    ''' Niente.
    ''' </summary>
    Private _TipoChiusura As EnuTipoPagamento = EnuTipoPagamento.Niente
    Public ReadOnly Property TipoChiusura() As EnuTipoPagamento
        Get
            Return _TipoChiusura
        End Get
    End Property
    ''' <summary>
    ''' Computed once when the form is created, so a dialog left open past midnight keeps using the
    ''' earlier day's file names.
    ''' </summary>
    Private Fdata As String = Now.Year.ToString("00") + Now.Month.ToString("00") + Now.Day.ToString("00")
    Private FILE_NAME As String = Generale.AppPath & "Movimenti\subtotale\" & Fdata & ".txt"
    ''' <summary>
    ''' The temporary file sits under AppLocal, while the daily file and the other lists sit under
    ''' AppPath.
    ''' </summary>
    Private FILE_NAME_TMP As String = Generale.AppLocal & "Movimenti\subtotale\" & Fdata & ".tmp"
    ''' <summary>
    ''' Rows in both analytic files hold operator, payment method and amount in columns 0, 1 and 2.
    ''' </summary>
    Private FlAnalitico As FileText
    Private FlAnalitico_TMP As FileText
    ''' <summary>
    ''' Debtor names, one per row; new names typed in ComboBox1 are appended here.
    ''' </summary>
    Private flDeb As FileText
    ' The ID of the first credit that this dialog wrote to XMLDebiti.xml, 0 while it wrote none.
    Private _PrimoIDCredito As Integer = 0
    ''' <summary>
    ''' Cancelling discards any partial payments already made: they live only in the temporary file
    ''' until a closing button is pressed, and Chiudi_Form takes out the credits they wrote.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        _TipoChiusura = EnuTipoPagamento.Niente
        Chiudi_Form()
    End Sub

    ''' <summary>
    ''' Applies the display colours from the TouchForm settings to the total, price and description
    ''' labels.
    ''' </summary>
    Private Sub ImpostaColori()
        With TouchForm.Default
            LabTot.BackColor = .ColorDisplaySfondo
            LabPrezzo.BackColor = .ColorDisplaySfondo
            Label2.BackColor = .ColorDisplaySfondo
            LabDescrizione.BackColor = .ColorDisplaySfondo

            LabTot.ForeColor = .ColorDisplayFore
            LabPrezzo.ForeColor = .ColorDisplayFore
            Label2.ForeColor = .ColorDisplayFore
            LabDescrizione.ForeColor = .ColorDesc
        End With
    End Sub
    ''' <summary>
    ''' Load must open FlAnalitico_TMP and flDeb before any button runs, because Registra and
    ''' Chiudi_Form use them without checking.
    ''' </summary>
    Private Sub FrmSubtotale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ImpostaColori()
        ' When credit handling is off, the debtor group is hidden, so ComboBox1 cannot be filled
        ' and Registra skips its credit branch.
        If SetVendita.Default.AbilitaGestioneCrediti = False Then
            GroupBox1.Visible = False
        End If
        If Not IO.Directory.Exists(Generale.AppPath & "Movimenti\subtotale") Then
            IO.Directory.CreateDirectory(Generale.AppPath & "Movimenti\subtotale")
        End If

        'Carica File Analitico
        FlAnalitico = New FileText(FILE_NAME)
        FlAnalitico_TMP = New FileText(FILE_NAME_TMP)


        ' voci.csb keeps the payment methods as bracket-delimited rows; only column 0 of each row
        ' is shown.
        Dim FC As New FileText(Generale.AppPath & "Movimenti\subtotale\voci.csb")
        With FC
            .CharOpen = "["
            .CharClose = "]"
            .Open()
            ' An empty or new file is seeded with five default methods, so the list always has
            ' entries to select.
            If .numeroRighe = 0 Then
                Dim RRL(0) As String
                RRL(0) = "CONTANTI"
                .Append(RRL)
                RRL(0) = "CARTA CREDITO"
                .Append(RRL)
                RRL(0) = "BANCOMAT"
                .Append(RRL)
                RRL(0) = "CREDITO"
                .Append(RRL)
                RRL(0) = "BUONI PASTO"
                .Append(RRL)
            End If
            ListBox1.Items.Clear()
            For c As Int16 = 0 To .numeroRighe - 1
                ListBox1.Items.Add(.Riga(c, 0))
            Next
            ' Selecting the first method up front means Registra always finds a method, unless the
            ' user clears the selection.
            ListBox1.SelectedIndex = 0
        End With


        FlAnalitico.Open()
        FlAnalitico_TMP.Open()

        ' Each guard runs Chiudi_Form with TipoChiusura still Niente, which deletes the temporary
        ' file and sets DialogResult.
        If _TransazioneInCorso Is Nothing Then
            Chiudi_Form()
        End If
        If _TransazioneInCorso.count = 0 Then
            Chiudi_Form()
        End If
        If _TransazioneInCorso.Totale = 0 Then
            Chiudi_Form()
        End If
        ' LabTot keeps the balance still owed, and LabPrezzo the amount to apply next, which
        ' starts as the whole total.
        LabTot.Text = _TransazioneInCorso.Totale
        LabPrezzo.Text = LabTot.Text


        'DIALOG CREDITI 
        Dim VocFile As String = Generale.AppPath & "Movimenti\subtotale\debitori.csb"
        flDeb = New FileText(Generale.AppPath & "Movimenti\subtotale\debitori.csb")


        With flDeb
            .CharOpen = "["
            .CharClose = "]"
            .Open()
            ComboBox1.Items.Clear()
            ' These names feed the autocomplete in ComboBox1_TextChanged and the duplicate check
            ' in Registra.
            If .numeroRighe > 0 Then
                For c As Int16 = 0 To .numeroRighe - 1
                    ComboBox1.Items.Add(.Riga(c, 0))
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Characters 3 and 4 of the button name pick the key: BU07 gives "07" and appends 7, BU_0
    ''' appends 0, BU00 appends two zeros, and BUCA clears the entry.
    ''' </summary>
    Private Sub Tastiera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BU00.Click, BU_0.Click, BUCA.Click, BU09.Click, BU08.Click, BU07.Click, BU06.Click, BU05.Click, BU01.Click, BU02.Click, BU03.Click, BU04.Click
        Dim NomeTasto As Object = sender.Name.Substring(2, 2)
        Select Case NomeTasto
            Case "01"
                _ImportoTast = _ImportoTast & "1"
            Case "02"
                _ImportoTast = _ImportoTast & "2"
            Case "03"
                _ImportoTast = _ImportoTast & "3"
            Case "04"
                _ImportoTast = _ImportoTast & "4"
            Case "05"
                _ImportoTast = _ImportoTast & "5"
            Case "06"
                _ImportoTast = _ImportoTast & "6"
            Case "07"
                _ImportoTast = _ImportoTast & "7"
            Case "08"
                _ImportoTast = _ImportoTast & "8"
            Case "09"
                _ImportoTast = _ImportoTast & "9"
            Case "_0"
                _ImportoTast = _ImportoTast & "0"
            Case "00"
                _ImportoTast = _ImportoTast & "00"
            Case "CA"
                _ImportoTast = ""
        End Select

        ' The entry is read as cents: keys 1, 2, 5 give "125", which shows as 1.25. After CA the
        ' entry is empty and not numeric, so LabPrezzo keeps its last value.
        If IsNumeric(_ImportoTast) = True Then
            Dim Prz As Double
            Prz = CDbl(_ImportoTast) / 100
            LabPrezzo.Text = Format(Prz, "###0.00")
        End If
    End Sub
    ''' <summary>
    ''' Records one partial payment. With a total of 30.00 and a typed 10.00, LabTot drops to 20.00,
    ''' Registra records the 10.00, and LabPrezzo then offers 20.00 for the next method.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If ListBox1.SelectedIndex = -1 Then
            MsgBox("Selezionare una modalità di pagamento prima di continuare!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        LabTot.Text = Format(CDbl(LabTot.Text) - CDbl(LabPrezzo.Text), "###0.00")
        ' Registra must run before LabPrezzo is reset, because it records the amount LabPrezzo
        ' holds.
        Registra()
        LabPrezzo.Text = LabTot.Text
        ' Sets the method back to the first entry and clears the keypad so the next payment starts
        ' fresh.
        ListBox1.SelectedIndex = 0
        _ImportoTast = ""
    End Sub

    ''' <summary>
    ''' Each closing button records the current LabPrezzo under the selected method, then closes
    ''' with its own closing type.
    ''' </summary>
    Private Sub ButtonScontrino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScontrino.Click
        _TipoChiusura = EnuTipoPagamento.Scontrino
        Registra()
        Chiudi_Form()
    End Sub
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        _TipoChiusura = EnuTipoPagamento.Conto
        Registra()
        Chiudi_Form()
    End Sub
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        _TipoChiusura = EnuTipoPagamento.Fattura
        Registra()
        Chiudi_Form()
    End Sub
    ''' <summary>
    ''' Adds LabPrezzo to the temporary file under the operator and the selected method. When a
    ''' debtor is named, it also updates the debtor list and, for CREDITO, the credits file.
    ''' </summary>
    Private Sub Registra()
        If ListBox1.SelectedIndex = -1 Or ListBox1.Items.Count = 0 Then
            Exit Sub
        End If
        Dim PagamentoIN As String = ListBox1.Text
        '
        'Convalida Pagamento
        'Aggiorna File di Appoggio
        '

        Dim Importato As Boolean = False
        ' Payments with the same operator and method add up in one row: cash payments of 5.00 and
        ' 3.00 leave a single row of 8.00. The file is saved at once.
        If FlAnalitico_TMP.numeroRighe > 0 Then
            For c As Int16 = 0 To FlAnalitico_TMP.numeroRighe - 1
                With FlAnalitico_TMP
                    If .Riga(c, 0) = _operatore And PagamentoIN = .Riga(c, 1) Then
                        .Riga(c, 2) = CDbl(.Riga(c, 2)) + CDbl(LabPrezzo.Text)
                        .save()
                        Importato = True
                        Exit For
                    End If
                End With
            Next
        End If
        If Importato = False Then
            ' Declares four slots, but only the first three are filled.
            Dim RRL(3) As String
            RRL(0) = _operatore
            RRL(1) = PagamentoIN
            RRL(2) = LabPrezzo.Text
            FlAnalitico_TMP.Append(RRL)
        End If


        ' Runs whenever a debtor is chosen from the list or typed in.
        If ComboBox1.SelectedIndex <> -1 Or ComboBox1.Text <> "" Then
            Dim RRL(0) As String

            RRL(0) = ComboBox1.Text
            Dim Inserisci As Boolean = False
            ' Inserisci becomes True when the name is already listed, so only new names reach
            ' debitori.csb.
            For c As Int16 = 0 To ComboBox1.Items.Count - 1
                If ComboBox1.Items.Item(c) = RRL(0) Then
                    Inserisci = True
                    Exit For
                End If

            Next

            If Inserisci = False Then
                flDeb.Append(RRL)
                flDeb.save()
            End If



            ' A credit is stored as one row per transaction item, with Importo 0 and the item's
            ' quantity, plus one summary row carrying the amount. All of these rows share a single
            ' ID.
            If PagamentoIN = "CREDITO" Then
                'Inserimento crediti in XML
                Dim id As Integer = 1

                Dim dtdebiti As DataTable = New DataTable("Debiti")
                dtdebiti.Columns.Add("ID", Type.GetType("System.Int32"))
                dtdebiti.Columns.Add("Nome", Type.GetType("System.String"))
                dtdebiti.Columns.Add("DataCredito", Type.GetType("System.DateTime"))
                dtdebiti.Columns.Add("Importo", Type.GetType("System.Double"))
                dtdebiti.Columns.Add("Causale", Type.GetType("System.String"))
                dtdebiti.Columns.Add("Quantita", Type.GetType("System.Double"))
                dtdebiti.Columns.Add("Pagato", Type.GetType("System.Boolean"))
                If IO.File.Exists(Generale.AppPath & "movimenti\subtotale\XMLDebiti.xml") Then


                    dtdebiti.ReadXml(Generale.AppPath & "movimenti\subtotale\XMLDebiti.xml")
                    If dtdebiti.Rows.Count > 0 Then
                        ' The new ID is the last row's ID plus one; a missing or empty file starts
                        ' at 1.
                        id = CInt(dtdebiti.Rows(dtdebiti.Rows.Count - 1)("ID")) + 1
                    End If
                End If
                ' Only the first ID written in this session is kept, so a cancel can remove every
                ' credit row from that ID upward.
                If _PrimoIDCredito = 0 Then _PrimoIDCredito = id
                Dim newRow As DataRow

                For i As Int16 = 0 To _TransazioneInCorso.count - 1
                    newRow = dtdebiti.NewRow()

                    newRow("ID") = id
                    newRow("Nome") = ComboBox1.Text
                    newRow("DataCredito") = Date.Now
                    ' The DataRow converts the string "0" to the column's Double type.
                    newRow("Importo") = "0"
                    newRow("Causale") = _TransazioneInCorso.Item(i).Articolo.Descrizione
                    newRow("Quantita") = _TransazioneInCorso.Item(i).Quantita
                    newRow("Pagato") = 0
                    dtdebiti.Rows.Add(newRow)


                Next

                newRow = dtdebiti.NewRow()

                newRow("ID") = id
                newRow("Nome") = ComboBox1.Text
                newRow("DataCredito") = Date.Now
                ' The summary row stores the amount text in both Importo and Causale.
                newRow("Importo") = LabPrezzo.Text
                newRow("Causale") = LabPrezzo.Text
                newRow("Quantita") = 0
                newRow("Pagato") = 0
                dtdebiti.Rows.Add(newRow)

                ' Writes the whole table back, replacing the file with the earlier rows plus the
                ' new ones.
                dtdebiti.WriteXml(Generale.AppPath & "movimenti\subtotale\XMLDebiti.xml")
            End If




        End If


    End Sub
    ''' <summary>
    ''' With Niente, every amount registered in this session, partial payments included, is thrown
    ''' away with the temporary file, and the credits written since _PrimoIDCredito leave
    ''' XMLDebiti.xml. Any other closing type adds each temporary row into the daily file, matched
    ''' on operator and method, before the temporary file is deleted.
    ''' </summary>
    Private Sub Chiudi_Form()
        Select Case _TipoChiusura
            Case EnuTipoPagamento.Niente
                'Cancella File di Appoggio
                IO.File.Delete(FILE_NAME_TMP)
                If _PrimoIDCredito <> 0 Then
                    Dim debiti As New DataSet
                    debiti.ReadXml(Generale.AppPath & "movimenti\subtotale\XMLDebiti.xml")
                    ' Convert makes the filter compare IDs as numbers. If _PrimoIDCredito is 12,
                    ' rows 12, 13 and any higher ones are deleted before the table is written
                    ' back.
                    For Each r As DataRow In debiti.Tables("Debiti").Select("Convert(ID, 'System.Int32') >= " & _PrimoIDCredito)
                        r.Delete()
                    Next
                    debiti.Tables("Debiti").WriteXml(Generale.AppPath & "movimenti\subtotale\XMLDebiti.xml")
                End If
                ' Both branches set DialogResult to OK, so the caller tells cancel from payment
                ' only through TipoChiusura.
                Me.DialogResult = DialogResult.OK
            Case Else
                '
                'Trasferisce dal File di Appoggio al File Analitico 
                'Cancella File di Appoggio
                '
                Dim Importato As Boolean = False
                ' Each temporary row is added into the daily row with the same operator and
                ' method, or appended as a new row when there is none.
                If FlAnalitico_TMP.numeroRighe > 0 Then
                    For c As Int16 = 0 To FlAnalitico_TMP.numeroRighe - 1
                        Importato = False
                        If FlAnalitico.numeroRighe > 0 Then
                            For c1 As Int16 = 0 To FlAnalitico.numeroRighe - 1
                                If FlAnalitico_TMP.Riga(c, 0) = FlAnalitico.Riga(c1, 0) And FlAnalitico_TMP.Riga(c, 1) = FlAnalitico.Riga(c1, 1) Then
                                    FlAnalitico.Riga(c1, 2) = CDbl(FlAnalitico.Riga(c1, 2)) + CDbl(FlAnalitico_TMP.Riga(c, 2))
                                    FlAnalitico.save()
                                    Importato = True
                                    Exit For
                                End If
                            Next
                        End If
                        If Importato = False Then
                            ' Declares four slots, of which three are copied from the temporary
                            ' row.
                            Dim RRL(3) As String
                            RRL(0) = FlAnalitico_TMP.Riga(c, 0)
                            RRL(1) = FlAnalitico_TMP.Riga(c, 1)
                            RRL(2) = FlAnalitico_TMP.Riga(c, 2)
                            FlAnalitico.Append(RRL)
                        End If
                    Next
                Else
                End If
                'Importa Pagamento
                'Cancella File di Appoggio
                IO.File.Delete(FILE_NAME_TMP)
                Me.DialogResult = DialogResult.OK
        End Select
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Typed letters are uppercased so new names match the uppercase comparison used by the
        ' autocomplete.
        e.KeyChar = e.KeyChar.ToString.ToUpper

    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Autocomplete: the first item that starts with the typed text, ignoring case, fills in the
    ''' rest and selects the added part. Typing "CL" with an item "CLIENTE" shows "CLIENTE" with
    ''' "IENTE" selected, so the next key overwrites it.
    ''' </summary>
    Private Sub ComboBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged
        Dim Lunghezza As Int16 = 0
        For c As Int16 = 0 To sender.items.count - 1
            If sender.items(c).ToUpper.StartsWith(sender.text.ToString.ToUpper) = True Then
                Lunghezza = Len(sender.Text)
                sender.Text = sender.Text & sender.items(c).Substring(Lunghezza)
                sender.Select(Lunghezza, sender.items(c).Length - Lunghezza)
                Exit For
            End If
        Next
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Treats the first MDI child of MDIGo as a FrmTraspare and has it launch VedoCrediti.exe
        ' from the application folder.
        Dim frme As FrmTraspare = CType(My.Forms.MDIGo.MdiChildren(0), FrmTraspare)
        frme.ApriProgrammiExe(My.Application.Info.DirectoryPath & "\VedoCrediti.exe")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
