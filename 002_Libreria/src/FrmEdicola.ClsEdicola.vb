' Reloads, lists, sorts and prints the carico and reso lines of a bolla, and declares the enums
' and structures those lines are built from. ClsEdicola also converts a cadence between its enum
' and the 1 to 24 codes, and tee fetches a table of unreturned articles on a BackgroundWorker and
' hands it out through DTResi once the work is done. RecuperaBollaTmp reads two brace-delimited
' text files whose paths sit in NomeFCaricoTmp and NomeFResoTmp, which BollaTmpRinomina derives
' from _Bolla's number and date whenever either control changes. Each reloaded line goes into
' _ClasseArticolo and onto ListView1 or ListView2. The column-click handlers rebuild those lists
' from _ClasseArticolo's arrays, and the two menu handlers copy the visible rows into typed
' DataTables for Crystal reports.
Partial Public Class FrmEdicola
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#Region "mytee"
    Class tee
        ''' <summary>
        ''' Holds Nothing until DoWork has run, then either the cached table from Dbase.myDataSet or
        ''' the freshly queried one.
        ''' </summary>
        Dim dtDaRendere As DataTable


        ''' <summary>
        ''' Read only inside DoWork, so it must be set before startBackgroundTask to affect the
        ''' query.
        ''' </summary>
        Private _TipoBolla As FrmEdicola.ClsEdicola.EnuTipoBolla
        Property TipoBolla() As FrmEdicola.ClsEdicola.EnuTipoBolla
            Get
                Return _TipoBolla
            End Get
            Set(ByVal Value As FrmEdicola.ClsEdicola.EnuTipoBolla)
                _TipoBolla = Value
            End Set
        End Property

        ''' <summary>
        ''' Read this only after IsWorking turns False, because DoWork assigns the field on the
        ''' worker thread.
        ''' </summary>
        ReadOnly Property DTResi() As DataTable
            Get
                Return dtDaRendere
            End Get
        End Property

        ''' <summary>
        ''' Runs on a thread-pool thread, and an exception here is not thrown to the caller but
        ''' arrives as e.Error in RunWorkerCompleted.
        ''' </summary>
        Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

            ' The DataTableCollection indexer returns Nothing for a missing name, so the query
            ' runs only when no "ArtNoResiEdicolaInf" table is cached yet; with a cached table,
            ' neither TipoBolla nor the six-month cutoff is applied again.
            dtDaRendere = Dbase.myDataSet.Tables("ArtNoResiEdicolaInf")
            If dtDaRendere Is Nothing Then
                Dim oArr_Articoli As New QueryGest("Edicola_Inforiv_Resi", "ArtNoResiEdicolaInf")
                ' The first parameter is 0 for Quotidiani and 1 for both Illustrati and Libreria,
                ' so the values sent differ from the enum values (Illustrati is 2 in the enum).
                ' Any other TipoBolla leaves the parameter unset.
                Select Case _TipoBolla
                    Case ClsEdicola.EnuTipoBolla.Quotidiani
                        oArr_Articoli(0).Valore = 0
                    Case ClsEdicola.EnuTipoBolla.Illustrati
                        oArr_Articoli(0).Valore = 1
                    Case ClsEdicola.EnuTipoBolla.Libreria
                        oArr_Articoli(0).Valore = 1
                End Select
                ' The cutoff is six calendar months before today. From the 31st of a month,
                ' DateAdd clamps to the last day of the target month, as it does for any month
                ' that is shorter.
                oArr_Articoli(1).Valore = DateAdd(DateInterval.Month, -6, Date.Today)
                dtDaRendere = oArr_Articoli.Dtable
            End If
        End Sub

        ''' <summary>
        ''' WithEvents is what lets the two Handles clauses bind DoWork and RunWorkerCompleted to
        ''' this instance.
        ''' </summary>
        Private WithEvents BackgroundWorker1 As New System.ComponentModel.BackgroundWorker()


        Private tegutseb As Boolean = False

        ''' <summary>
        ''' RunWorkerAsync throws InvalidOperationException while the worker is still busy, so
        ''' callers should check IsWorking before starting again.
        ''' </summary>
        Public Sub startBackgroundTask()
            tegutseb = True
            ' "h" is a 12-hour hour with no AM/PM marker, and the milliseconds are not padded:
            ' 3:04:05 plus 7 ms is written as "Started : 3:04:05.7".
            StartedAt = "Started : " & Format(Now, "h:mm:ss") & "." & Now.Millisecond

            BackgroundWorker1.RunWorkerAsync()
        End Sub
        Private StartedAt As String
        Private EndedAt As String
        Private Notifieonend As Boolean

        ''' <summary>
        ''' BackgroundWorker raises this on the synchronization context that called RunWorkerAsync,
        ''' so the message boxes appear on the UI thread when the task is started from the form.
        ''' </summary>
        Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
            tegutseb = False
            EndedAt = "Ended   : " & Format(Now, "h:mm:ss") & "." & Now.Millisecond
            ' A failed DoWork still reaches this point, so DTResi may then hold Nothing or the
            ' partly set table.
            If e.Error IsNot Nothing Then MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Protsess Done")
            If Notifieonend Then MsgBox(Timestamp, , "Protsess Done")
        End Sub

        ''' <summary>
        ''' The two stamps are joined with vbCr, so the message box shows them on two lines.
        ''' </summary>
        ReadOnly Property Timestamp() As String
            Get
                Return StartedAt & vbCr & EndedAt
            End Get
        End Property

        ''' <summary>
        ''' True from startBackgroundTask until RunWorkerCompleted has begun, including while an
        ''' error message box is open.
        ''' </summary>
        ReadOnly Property IsWorking() As Boolean
            Get
                IsWorking = tegutseb
            End Get
        End Property

        ''' <summary>
        ''' Checked only when the work completes, so setting it afterwards has no effect on a run
        ''' that has already finished.
        ''' </summary>
        Property Notifie_on_end() As Boolean
            Get
                Return Notifieonend
            End Get
            Set(ByVal Value As Boolean)
                Notifieonend = Value
            End Set
        End Property
    End Class


    Class ClsEdicola
        ''' <summary>
        ''' These values are not the numbers DoWork sends to its query; see the Select Case there.
        ''' </summary>
        Enum EnuTipoBolla As Integer
            Quotidiani = 0
            Libreria = 1
            Illustrati = 2
        End Enum
        ''' <summary>
        ''' The numbering here is separate from the distributor codes. Convert with
        ''' returnCadenzaTalnevel and returnCadenzaTalnevelNum rather than casting.
        ''' </summary>
        Enum EnuTipoCadenza As Integer
            ''' <summary>
            ''' Values 0 to 9 are this enum's own numbering. Casting a distributor code to this type
            ''' gives the wrong cadence, because code 7 means Settimanale (1) while the enum value 7
            ''' is Semestrale.
            ''' </summary>
            Quotidiano = 0
            Settimanale = 1
            Quindicinale = 2
            Mensile = 3
            Bimestrale = 4
            Trimestrale = 5
            Quadrimestrale = 6
            Semestrale = 7
            Annuale = 8
            ''' <summary>
            ''' returnCadenzaTalnevelNum has no case for this member.
            ''' </summary>
            Conto_Deposito = 9

            ''' <summary>
            ''' Values 10 to 24 follow a different order from the codes that returnCadenzaTalnevel
            ''' maps to them (code 2 becomes 10, code 8 becomes 15).
            ''' </summary>
            Plurisettimanale = 10
            Bisettimanale = 11
            Trisettimanale = 12
            Quadrisettimanale = 13
            Pentasettimanale = 14
            Decadale = 15
            Quattordicinale = 16
            Bimensile = 17
            Biennale = 18
            Triennale = 19
            Quadriennale = 20
            Supplemento = 21
            Varia = 22
            Unico = 23
            Per_usi_futuri = 24
            ' Cadences that ReturnCadenza dates and the distributor codes do not number.
            ConsegSimultanee = 25
            Quinquennale = 26
            Libreria = 27
        End Enum
        ''' <summary>
        ''' A value type, so assigning it copies every field. RecuperaBollaTmp resets it with
        ''' Nothing for each file line, so any field that a line does not set stays at its default.
        ''' </summary>
        Structure StrArticoloEdicola
            Dim ID As Integer
            Dim IDArt As Integer

            Dim IDBolla As Integer
            Dim BollaNum As Integer
            Dim BollaData As Date
            Dim IDFornitore As Integer
            Dim IDReso As Integer
            Dim CodiceArticolo As String
            Dim Descrizione As String
            Dim Uscita As Integer
            ''' <summary>
            ''' Holds the enum value, not the distributor code. Convert with the two return
            ''' functions when a code is needed.
            ''' </summary>
            Dim Cadenza As FrmEdicola.ClsEdicola.EnuTipoCadenza
            Dim PrzAcquisto As Double
            Dim PrzVendita As Double
            Dim QBolla As Integer
            Dim QMagazzino As Integer
            Dim QResa As Integer
            Dim QConsegnata As Integer
            Dim Reso As Boolean
            Dim Scadenza As Date
            Dim IDSottoCategoria As Integer
            Dim SottoCategoria As String
            Dim SottoTitolo As String
            Dim CodiceBarre As String
            Dim CopieCollezione As Short
            Dim ContoDeposito As Boolean

            ''' <summary>
            ''' RecuperaBollaTmp never fills this, so after a reload its four strings stay Nothing.
            ''' </summary>
            Dim Libreria As ClsEdicola.StrLibreria
        End Structure

        Structure StrBolla
            Dim ID As Integer
            Dim TipoBolla As ClsEdicola.EnuTipoBolla
            Dim Num As Integer
            Dim DataBolla As Date
            Dim ResaBolla As Boolean
            Dim IDFornitore As Integer

        End Structure
        Structure StrLibreria
            Dim Autore As String
            Dim IDAutore As String
            Dim Editore As String
            Dim IDEditore As String
        End Structure

        ''' <summary>
        ''' Pairs the carico and reso article arrays with the bolla header they belong to.
        ''' </summary>
        Structure StrOpenBolla
            Dim ArtsCarico() As StrArticoloEdicola
            Dim ArtsReso() As StrArticoloEdicola
            Dim Bolla As StrBolla

        End Structure

        ''' <summary>
        ''' Maps the codes 1 to 24 to the enum. For example, 7 returns Settimanale, whose enum value
        ''' is 1.
        ''' </summary>
        Function returnCadenzaTalnevel(ByVal Cadenza As Short) As ClsEdicola.EnuTipoCadenza
            Select Case Cadenza
                Case 1
                    Return ClsEdicola.EnuTipoCadenza.Quotidiano
                Case 2
                    Return ClsEdicola.EnuTipoCadenza.Plurisettimanale
                Case 3
                    Return ClsEdicola.EnuTipoCadenza.Bisettimanale
                Case 4
                    Return ClsEdicola.EnuTipoCadenza.Trisettimanale
                Case 5
                    Return ClsEdicola.EnuTipoCadenza.Quadrisettimanale
                Case 6
                    Return ClsEdicola.EnuTipoCadenza.Pentasettimanale
                Case 7
                    Return ClsEdicola.EnuTipoCadenza.Settimanale
                Case 8
                    Return ClsEdicola.EnuTipoCadenza.Decadale
                Case 9
                    Return ClsEdicola.EnuTipoCadenza.Quattordicinale
                Case 10
                    Return ClsEdicola.EnuTipoCadenza.Quindicinale
                Case 11
                    Return ClsEdicola.EnuTipoCadenza.Bimensile
                Case 12
                    Return ClsEdicola.EnuTipoCadenza.Mensile
                Case 13
                    Return ClsEdicola.EnuTipoCadenza.Bimestrale
                Case 14
                    Return ClsEdicola.EnuTipoCadenza.Trimestrale
                Case 15
                    Return ClsEdicola.EnuTipoCadenza.Quadrimestrale
                Case 16
                    Return ClsEdicola.EnuTipoCadenza.Semestrale
                Case 17
                    Return ClsEdicola.EnuTipoCadenza.Annuale
                Case 18
                    Return ClsEdicola.EnuTipoCadenza.Biennale
                Case 19
                    Return ClsEdicola.EnuTipoCadenza.Triennale
                Case 20
                    Return ClsEdicola.EnuTipoCadenza.Quadriennale
                Case 21
                    Return ClsEdicola.EnuTipoCadenza.Supplemento
                Case 22
                    Return ClsEdicola.EnuTipoCadenza.Varia
                Case 23
                    Return ClsEdicola.EnuTipoCadenza.Unico
                Case 24
                    Return ClsEdicola.EnuTipoCadenza.Per_usi_futuri
                ' Zero, negative and values above 24 all land here and come back as Unico, the
                ' same result as code 23, so callers cannot tell an unknown code from a real 23.
                Case Else
                    Return ClsEdicola.EnuTipoCadenza.Unico
            End Select
        End Function


        ''' <summary>
        ''' Inverse of returnCadenzaTalnevel. Conto_Deposito has no distributor code and falls to
        ''' Else, so it becomes 23, and 23 maps back to Unico. A round trip through both functions
        ''' turns Conto_Deposito into Unico.
        ''' </summary>
        Function returnCadenzaTalnevelNum(ByVal Cadenza As ClsEdicola.EnuTipoCadenza) As Short

            Select Case Cadenza
                Case EnuTipoCadenza.Quotidiano
                    Return 1
                Case EnuTipoCadenza.Plurisettimanale
                    Return 2
                Case EnuTipoCadenza.Bisettimanale
                    Return 3
                Case EnuTipoCadenza.Trisettimanale
                    Return 4
                Case EnuTipoCadenza.Quadrisettimanale
                    Return 5
                Case EnuTipoCadenza.Pentasettimanale
                    Return 6
                Case EnuTipoCadenza.Settimanale
                    Return 7
                Case EnuTipoCadenza.Decadale
                    Return 8
                Case EnuTipoCadenza.Quattordicinale
                    Return 9
                Case EnuTipoCadenza.Quindicinale
                    Return 10
                Case EnuTipoCadenza.Bimensile
                    Return 11
                Case EnuTipoCadenza.Mensile
                    Return 12
                Case EnuTipoCadenza.Bimestrale
                    Return 13
                Case EnuTipoCadenza.Trimestrale
                    Return 14
                Case EnuTipoCadenza.Quadrimestrale
                    Return 15
                Case EnuTipoCadenza.Semestrale
                    Return 16
                Case EnuTipoCadenza.Annuale
                    Return 17
                Case EnuTipoCadenza.Biennale
                    Return 18

                Case EnuTipoCadenza.Triennale
                    Return 19
                Case EnuTipoCadenza.Quadriennale
                    Return 20
                Case EnuTipoCadenza.Supplemento
                    Return 21
                Case EnuTipoCadenza.Varia
                    Return 22
                Case EnuTipoCadenza.Unico
                    Return 23
                Case EnuTipoCadenza.Per_usi_futuri
                    Return 24
                ' ConsegSimultanee, Quinquennale and Libreria also fall here and become 23, so a
                ' round trip turns each of them into Unico as well.
                Case Else
                    Return 23

            End Select
        End Function

        Sub New(ByVal Tipo As ClsEdicola.EnuTipoBolla)

        End Sub
        Sub New()
        End Sub

    End Class

    Partial Public Class ClsBolleEdicole
        Private DTArticoliNonResi As DataTable
        Private DTAnagrafeEdicola As DataTable
        Private DTSottoCategorie As DataTable
        Private BollaCaricoTmp() As ClsEdicola.StrArticoloEdicola
        Private BollaResoTmp() As ClsEdicola.StrArticoloEdicola


        Private DTFornitoriRapporto As DataTable

        Private _artModificato As ClsEdicola.StrArticoloEdicola

    End Class

    Dim lvwColumnSorter As ClsListviewColumnSorter

#End Region

#End Region

#Region "Caricamento Bolla"

    ''' <summary>
    ''' Rebuilds the bolla in progress from NomeFCaricoTmp and NomeFResoTmp. A missing file is
    ''' skipped, so either half can be restored without the other.
    ''' </summary>
    Private Sub RecuperaBollaTmp()
        Dim ArtEdicola As ClsEdicola.StrArticoloEdicola
        If System.IO.File.Exists(NomeFCaricoTmp) Then
            Dim cFile As New FileText(NomeFCaricoTmp)
            With cFile
                ' The opening and closing characters are set before Open so that FileText reads
                ' each line's fields with them. The column positions used below must match the
                ' order the files were written in.
                .CharOpen = "{"
                .CharClose = "}"
                .Open()

                For FileLine = 0 To .numeroRighe - 1
                    ' Resetting to Nothing zeroes every field, so no value read from the previous
                    ' line carries into this one.
                    ArtEdicola = Nothing
                    ArtEdicola.ID = .Riga(FileLine, 0)
                    ArtEdicola.IDArt = .Riga(FileLine, 1)
                    ArtEdicola.Descrizione = .Riga(FileLine, 2)
                    ArtEdicola.Uscita = .Riga(FileLine, 3)
                    ArtEdicola.CodiceBarre = .Riga(FileLine, 4)
                    ArtEdicola.CodiceArticolo = .Riga(FileLine, 5)
                    ArtEdicola.Cadenza = .Riga(FileLine, 6)
                    ArtEdicola.ContoDeposito = .Riga(FileLine, 7)
                    ArtEdicola.CopieCollezione = .Riga(FileLine, 8)
                    ArtEdicola.IDFornitore = .Riga(FileLine, 9)
                    ArtEdicola.IDReso = .Riga(FileLine, 10)
                    ArtEdicola.IDSottoCategoria = .Riga(FileLine, 11)

                    ArtEdicola.PrzAcquisto = .Riga(FileLine, 12)
                    ArtEdicola.PrzVendita = .Riga(FileLine, 13)
                    ArtEdicola.QBolla = .Riga(FileLine, 14)
                    ArtEdicola.QMagazzino = .Riga(FileLine, 15)
                    ArtEdicola.QResa = .Riga(FileLine, 16)
                    ArtEdicola.Reso = .Riga(FileLine, 17)
                    ArtEdicola.Scadenza = .Riga(FileLine, 18)
                    ArtEdicola.SottoCategoria = .Riga(FileLine, 19)
                    ArtEdicola.SottoTitolo = .Riga(FileLine, 20)

                    'aggiunto x potere lavorare
                    ArtEdicola.BollaData = .Riga(FileLine, 21)
                    ArtEdicola.BollaNum = .Riga(FileLine, 22)
                    ArtEdicola.IDBolla = .Riga(FileLine, 23)
                    ArtEdicola.QConsegnata = .Riga(FileLine, 24)

                    ' Each line is both registered in _ClasseArticolo and added to ListView1
                    ' through AggiungiinListView. The list is not cleared here, unlike ListView2
                    ' in the reso branch.
                    _ClasseArticolo.CaricoAdd = ArtEdicola
                    AggiungiinListView(ArtEdicola)
                Next
            End With
        End If

        If System.IO.File.Exists(NomeFResoTmp) Then
            Dim cFile As New FileText(NomeFResoTmp)
            With cFile

                .CharOpen = "{"
                .CharClose = "}"
                .Open()
                ' Clearing first keeps a second reload from duplicating rows, and the totals below
                ' start again from zero.
                ListView2.Items.Clear()
                ' Ten columns; MenuItem2_Click later copies all of them one-to-one into the reso
                ' report table.
                Dim str(9) As String
                Dim TotQResa As Double
                Dim TotCosto As Double
                Dim TotAcquisto As Double

                TotQResa = 0
                TotCosto = 0
                TotAcquisto = 0

                ' The reso lines stop at column 23, so QConsegnata is not restored for them and
                ' stays 0.
                For FileLine = 0 To .numeroRighe - 1
                    ArtEdicola = Nothing
                    ArtEdicola.ID = .Riga(FileLine, 0)
                    ArtEdicola.IDArt = .Riga(FileLine, 1)
                    ArtEdicola.Descrizione = .Riga(FileLine, 2)
                    ArtEdicola.Uscita = .Riga(FileLine, 3)
                    ArtEdicola.CodiceBarre = .Riga(FileLine, 4)
                    ArtEdicola.CodiceArticolo = .Riga(FileLine, 5)
                    ArtEdicola.Cadenza = .Riga(FileLine, 6)
                    ArtEdicola.ContoDeposito = .Riga(FileLine, 7)
                    ArtEdicola.CopieCollezione = .Riga(FileLine, 8)
                    ArtEdicola.IDFornitore = .Riga(FileLine, 9)
                    ArtEdicola.IDReso = .Riga(FileLine, 10)
                    ArtEdicola.IDSottoCategoria = .Riga(FileLine, 11)

                    ArtEdicola.PrzAcquisto = .Riga(FileLine, 12)
                    ArtEdicola.PrzVendita = .Riga(FileLine, 13)
                    ArtEdicola.QBolla = .Riga(FileLine, 14)
                    ArtEdicola.QMagazzino = .Riga(FileLine, 15)
                    ArtEdicola.QResa = .Riga(FileLine, 16)
                    ArtEdicola.Reso = .Riga(FileLine, 17)
                    ArtEdicola.Scadenza = .Riga(FileLine, 18)
                    ArtEdicola.SottoCategoria = .Riga(FileLine, 19)
                    ArtEdicola.SottoTitolo = .Riga(FileLine, 20)

                    'aggiunto x potere lavorare
                    ArtEdicola.BollaData = .Riga(FileLine, 21)
                    ArtEdicola.BollaNum = .Riga(FileLine, 22)
                    ArtEdicola.IDBolla = .Riga(FileLine, 23)
                    _ClasseArticolo.ResoAdd = ArtEdicola

                    str(0) = ArtEdicola.Descrizione
                    str(1) = Format(ArtEdicola.Uscita, "00000")
                    str(2) = ArtEdicola.QBolla
                    str(3) = ArtEdicola.QResa
                    ' TotCosto is valued at selling price and TotAcquisto at purchase price. For
                    ' example, QResa 3 at selling 2.00 and purchase 1.50 adds 6.00 and 4.50, and
                    ' Label31 shows the difference, 1.50.
                    TotQResa += ArtEdicola.QResa
                    TotCosto += ArtEdicola.QResa * ArtEdicola.PrzVendita
                    TotAcquisto += ArtEdicola.QResa * ArtEdicola.PrzAcquisto
                    str(4) = ArtEdicola.QMagazzino
                    str(5) = ArtEdicola.PrzVendita
                    str(6) = ArtEdicola.PrzAcquisto
                    ' This column shows five decimals, so 1.5 × 3 displays as 4.50000, while the
                    ' summary labels below use two.
                    str(7) = Format(ArtEdicola.PrzAcquisto * ArtEdicola.QResa, "###0.00000")
                    str(8) = ArtEdicola.Scadenza
                    str(9) = ArtEdicola.CodiceBarre
                    Dim it As ListViewItem = New ListViewItem(str)
                    ListView2.Items.Add(it)
                Next
                Label27.Text = TotQResa
                Label25.Text = Format(TotAcquisto, "###0.00")
                Label29.Text = Format(TotCosto, "###0.00")
                Label31.Text = Format(TotCosto - TotAcquisto, "###0.00")

            End With
        End If
    End Sub

    Private Sub BollaTmpRinomina()
        Dim NomefTmpCalculate As String

        ' The name is the number padded to seven digits, then the year in four digits and the
        ' month and day in two each, then the suffix. Number 42 gives "0000042" followed by
        ' YYYYMMDD and "_Carico.txt".
        NomefTmpCalculate = Format(_Bolla.Num, "0000000") & Format(_Bolla.DataBolla.Year, "0000") & Format(_Bolla.DataBolla.Month, "00") & Format(_Bolla.DataBolla.Day, "00") & "_Carico.txt"
        ' The current path is kept whenever its file already exists, so once a temporary file has
        ' been written, later changes to the number or date do not move it to a new name.
        If NomeFCaricoTmp = "" Or System.IO.File.Exists(NomeFCaricoTmp) = False Then
            ' The path is built by plain concatenation, so AppLocal has to end with a directory
            ' separator for the file to land inside the Edicola folder.
            NomeFCaricoTmp = AppLocal & "Edicola\" & NomefTmpCalculate
        Else
        End If

        NomefTmpCalculate = Format(_Bolla.Num, "0000000") & Format(_Bolla.DataBolla.Year, "0000") & Format(_Bolla.DataBolla.Month, "00") & Format(_Bolla.DataBolla.Day, "00") & "_Reso.txt"
        If NomeFResoTmp = "" Or System.IO.File.Exists(NomeFResoTmp) = False Then
            NomeFResoTmp = AppLocal & "Edicola\" & NomefTmpCalculate
        Else
        End If

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Every date change recomputes the temporary paths, but only for paths whose file does not
        ' exist yet.
        _Bolla.DataBolla = DateTimePicker1.Value
        BollaTmpRinomina()
    End Sub

    ''' <summary>
    ''' Runs when the box loses focus rather than on each keystroke, so the number is applied once
    ''' the user leaves the field.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        _Bolla.Num = TextBox1.Text
        BollaTmpRinomina()
    End Sub


    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim dd As Edicola_Magazzino
        dd = New Edicola_Magazzino
        ' The dialog gets this form's owner rather than this form. ShowDialog blocks until it
        ' closes.
        dd.Owner = Me.Owner
        dd.ShowDialog()
    End Sub
#End Region
    ''' <summary>
    ''' e is not read, so every column header sorts the carico array the same way, with
    ''' SortArrayDescrizione, and the list and totals are then rebuilt from it.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        System.Array.Sort(_ClasseArticolo.BollaCaricoArray, New SortArrayDescrizione)

        If _ClasseArticolo.BollaCaricoArray.Length > 0 Then
            ' The two labels double as running totals. They are reset to 0 and then read back and
            ' added to on each row.
            Label12.Text = 0
            Label13.Text = 0
            ListView1.Items.Clear()

            Dim str(8) As String
            For ii As Short = 0 To _ClasseArticolo.BollaCaricoArray.Length - 1
                str(0) = _ClasseArticolo.BollaCaricoArray(ii).CodiceArticolo
                str(1) = _ClasseArticolo.BollaCaricoArray(ii).Descrizione
                str(2) = Format(_ClasseArticolo.BollaCaricoArray(ii).Uscita, "00000")
                str(3) = _ClasseArticolo.BollaCaricoArray(ii).QBolla
                str(4) = _ClasseArticolo.BollaCaricoArray(ii).QMagazzino
                str(5) = _ClasseArticolo.BollaCaricoArray(ii).PrzVendita
                str(6) = _ClasseArticolo.BollaCaricoArray(ii).PrzAcquisto
                ' Extends each line at purchase price; the same formatted value feeds the Label13
                ' total below.
                str(7) = Format(_ClasseArticolo.BollaCaricoArray(ii).PrzAcquisto * _ClasseArticolo.BollaCaricoArray(ii).QBolla, "###0.00000")
                str(8) = _ClasseArticolo.BollaCaricoArray(ii).Cadenza.ToString

                Dim it As ListViewItem = New ListViewItem(str)
                ListView1.Items.Add(it)

                Label12.Text = CInt(Label12.Text) + _ClasseArticolo.BollaCaricoArray(ii).QBolla
                ' The total adds each line's value after rounding it to five decimals. For
                ' example, 3 × 1.333333 = 3.999999 is formatted as 4.00000 and adds 4. Format and
                ' CDbl both use the current culture, so the text converts back to a number.
                Label13.Text = CDbl(Label13.Text) + CDbl(Format(_ClasseArticolo.BollaCaricoArray(ii).PrzAcquisto * _ClasseArticolo.BollaCaricoArray(ii).QBolla, "###0.00000"))

            Next
        End If
    End Sub

    ''' <summary>
    ''' A failed sort leaves the handler silently, and ListView2 keeps its current order.
    ''' </summary>
    Private Sub ListView2_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView2.ColumnClick
        Try
            System.Array.Sort(_ClasseArticolo.BollaResoArray, New SortArrayDescrizione)
        Catch ex As Exception
            Exit Sub
        End Try

        ' Reads as IsNot Nothing. CaricaArtInreso runs only when there is at least one reso line.
        If _ClasseArticolo.BollaResoArray Is Nothing = False Then
            If _ClasseArticolo.BollaResoArray.Length > 0 Then
                CaricaArtInreso()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prints the carico list by copying its rows into a fresh DTTmpCaricoDataTable and binding
    ''' that table to RPTStampaCarico in FormReport.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If ListView1.Items.Count = 0 Then
            MsgBox("Nessun Dato da Stampare", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim MyNRow As DataRow
        Dim MyDT As DataTable = New DSEdicola.DTTmpCaricoDataTable

        For i As Short = 0 To ListView1.Items.Count - 1
            MyNRow = MyDT.NewRow()
            ' Table column iCol takes sub-item iCol + 1, so the first list column is left out and
            ' the loop stops one column early. With 9 list columns, sub-items 1 to 8 fill table
            ' columns 0 to 7.
            For iCol As Short = 0 To ListView1.Columns.Count - 2
                MyNRow(iCol) = ListView1.Items(i).SubItems(iCol + 1).Text
            Next
            MyDT.Rows.Add(MyNRow)
        Next

        Dim mRep As New RPTStampaCarico
        mRep.SetDataSource(MyDT)
        FormReport.CrystalReportViewer1.ReportSource = mRep
        FormReport.Show()

    End Sub

    ''' <summary>
    ''' Same flow as MenuItem1_Click, but every ListView2 column is copied to the matching column of
    ''' DTTmpResoDataTable, with no offset.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        If ListView2.Items.Count = 0 Then
            MsgBox("Nessun Dato da Stampare", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim MyNRow As DataRow
        Dim MyDT As DataTable = New DSEdicola.DTTmpResoDataTable

        For i As Short = 0 To ListView2.Items.Count - 1
            MyNRow = MyDT.NewRow()
            For iCol As Short = 0 To ListView2.Columns.Count - 1
                MyNRow(iCol) = ListView2.Items(i).SubItems(iCol).Text
            Next
            MyDT.Rows.Add(MyNRow)
        Next


        Dim mRep As New RPTStampaReso
        ' Chr(34) wraps the text in double quotes so the formula field receives it as a string
        ' literal, giving for example "Bolla n.42 del <date and time> - ". DateTimePicker1.Value
        ' is turned into text in the current culture, including its time part.
        mRep.DataDefinition.FormulaFields.Item("UnboundString1").Text = "" & Chr(34) & "Bolla n." & TextBox1.Text & " del " & DateTimePicker1.Value & " - " & Chr(34) & ""

        mRep.SetDataSource(MyDT)
        FormReport.CrystalReportViewer1.ReportSource = mRep
        FormReport.Show()

    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub
End Class
