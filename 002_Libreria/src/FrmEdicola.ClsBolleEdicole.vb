' Builds and fills the header and article lines of a bolla for one EnuTipoBolla, working against
' the shared Dbase data set. The constructor picks the supplier, loads the article master and
' supplier price-ratio tables into DTAnagrafeEdicola and DTFornitoriRapporto, and then numbers the
' bolla. ReturnIDArticolo turns a typed code or text into an article ID, showing
' FrmSelezionaArtEdicola when several articles match. ArticoloNew then expands that ID into a
' StrArticoloEdicola with prices, cadence, due date and author/editor data. These lookups read the
' tables that CaricaArticoli loads, so it must run first; the constructor calls it for that
' reason.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class FrmEdicola
    Inherits System.Windows.Forms.Form

    Partial Public Class ClsBolleEdicole
        ''' <summary>
        ''' Current bolla header. NumeroBolla fills its number, date, type and supplier, and the
        ''' IDFornitore setter keeps its supplier in step with _IDFornitore.
        ''' </summary>
        Private _Bolla As New ClsEdicola.StrBolla
        Private _TipoBolla As ClsEdicola.EnuTipoBolla = ClsEdicola.EnuTipoBolla.Libreria
        ''' <summary>
        ''' Starts from the first configured supplier. The constructor replaces it only for
        ''' Quotidiani and Libreria, so any other type, such as Illustrati, keeps this value.
        ''' </summary>
        Private _IDFornitore As Integer = SetEdicola.Default.IDFornitore1
        Private _modificatoCaricoArt As Boolean = False
        Private cl As New ClsEdicola
        ''' <summary>
        ''' The supplier is chosen before NumeroBolla runs because numbering filters by supplier.
        ''' CaricaArticoli loads the tables that the article lookups and RapportoPrezzi read.
        ''' </summary>
        Public Sub New(ByVal Tipo As ClsEdicola.EnuTipoBolla)
            _TipoBolla = Tipo
            If _TipoBolla = ClsEdicola.EnuTipoBolla.Quotidiani Then
                _IDFornitore = SetEdicola.Default.IDFornitoreQuotidiani1
            End If
            If _TipoBolla = ClsEdicola.EnuTipoBolla.Libreria Then
                _IDFornitore = SetEdicola.Default.IDFornitoreLiberia
            End If
            ' Fills ListCatego before any article list is built, because the selection dialogs and
            ' ArticoloNew resolve sub-category names through SottoCategoriaByID.
            ListCatego.CaricaSottoCatego(8)
            CaricaArticoli()
            NumeroBolla()
        End Sub
        ''' <summary>
        ''' Setting this only updates the supplier on the current bolla. The number is not
        ''' recomputed, so NumeroBolla must be called again to get a number for the new supplier.
        ''' </summary>
        Public Property IDFornitore() As Integer
            Get
                Return _IDFornitore
            End Get
            Set(ByVal value As Integer)
                _IDFornitore = value
                _Bolla.IDFornitore = _IDFornitore
            End Set
        End Property
        ''' <summary>
        ''' Each named table in Dbase.myDataSet is emptied before being refilled, so the shared
        ''' article and ratio tables reflect only the latest query.
        ''' </summary>
        Public Sub CaricaArticoli()
            If Not Dbase.myDataSet.Tables("AllArtEdicola") Is Nothing Then
                Dbase.myDataSet.Tables("AllArtEdicola").Clear()
            End If
            If Not Dbase.myDataSet.Tables("RapportoFornitori") Is Nothing Then
                Dbase.myDataSet.Tables("RapportoFornitori").Clear()
            End If
            Dim query As New QueryGest("Edicola_AllAnagrafe", "AllArtEdicola")
            DTAnagrafeEdicola = query.Dtable
            DTFornitoriRapporto = Dbase.DatasetOpen("select * from Edicola_Rapporto", "RapportoFornitori")
        End Sub
        ''' <summary>
        ''' Loads the articles into DTArticoliNonResi using two query parameters. The first is 0 for
        ''' Quotidiani and 1 for Illustrati and Libreria, and any other type leaves it unset. The
        ''' second is a cut-off six months before today.
        ''' </summary>
        Public Sub CaricaArticoliNonResiDT()
            If Not Dbase.myDataSet.Tables("ArtNoResiEdicola") Is Nothing Then
                Dbase.myDataSet.Tables("ArtNoResiEdicola").Clear()
            End If
            Dim query As New QueryGest("Edicola_ArtNoResi", "ArtNoResiEdicola")
            Select Case _TipoBolla

                Case ClsEdicola.EnuTipoBolla.Quotidiani
                    query(0).Valore = 0
                Case ClsEdicola.EnuTipoBolla.Illustrati
                    query(0).Valore = 1
                Case ClsEdicola.EnuTipoBolla.Libreria
                    query(0).Valore = 1
            End Select
            ' DateAdd by months clamps to the last valid day, so running on the 31st of a month
            ' whose six-months-earlier month has 30 days gives the 30th.
            query(1).Valore = DateAdd(DateInterval.Month, -6, Date.Today)
            DTArticoliNonResi = query.Dtable
        End Sub
        ''' <summary>
        ''' Exposes arrays held outside this class, so callers see whatever was last stored there.
        ''' </summary>
        Public ReadOnly Property BollaCaricoArray() As ClsEdicola.StrArticoloEdicola()
            Get
                Return BollaCaricoTmp
            End Get
        End Property
        Public ReadOnly Property BollaResoArray() As ClsEdicola.StrArticoloEdicola()
            Get
                Return BollaResoTmp
            End Get
        End Property
        ''' <summary>
        ''' Computes a due date from the bolla date, not from today, so NumeroBolla or the Bolla
        ''' setter must have set DataBolla first. Every case overwrites the initial Today value.
        ''' </summary>
        Public Function ReturnCadenza(ByVal cadenza As ClsEdicola.EnuTipoCadenza) As DateTime
            Dim RCadenza As DateTime = Date.Today
            Dim DataBase As DateTime
            DataBase = _Bolla.DataBolla
            Select Case cadenza
                Case ClsEdicola.EnuTipoCadenza.Quotidiano
                    RCadenza = DataBase
                Case ClsEdicola.EnuTipoCadenza.Settimanale
                    RCadenza = DateAdd(DateInterval.Day, 7, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Quindicinale
                    RCadenza = DateAdd(DateInterval.Day, 15, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Mensile
                    ' Month arithmetic clamps to month end, so adding one month to the 31st of a
                    ' month followed by a 30-day month gives the 30th.
                    RCadenza = DateAdd(DateInterval.Month, 1, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Bimestrale
                    RCadenza = DateAdd(DateInterval.Month, 2, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Trimestrale
                    RCadenza = DateAdd(DateInterval.Month, 3, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Quadrimestrale
                    RCadenza = DateAdd(DateInterval.Month, 4, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Semestrale
                    RCadenza = DateAdd(DateInterval.Month, 6, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Annuale
                    RCadenza = DateAdd(DateInterval.Year, 1, DataBase)
                ' Quadrisettimanale advances one calendar month, the same as Mensile, not 28 days.
                Case ClsEdicola.EnuTipoCadenza.Quadrisettimanale
                    RCadenza = DateAdd(DateInterval.Month, 1, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Biennale
                    RCadenza = DateAdd(DateInterval.Year, 2, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Decadale
                    RCadenza = DateAdd(DateInterval.Day, 10, DataBase)
                Case ClsEdicola.EnuTipoCadenza.ConsegSimultanee
                    RCadenza = DateAdd(DateInterval.Day, 35, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Quinquennale
                    RCadenza = DateAdd(DateInterval.Year, 5, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Libreria
                    RCadenza = DateAdd(DateInterval.Day, 14, DataBase)
                Case ClsEdicola.EnuTipoCadenza.Triennale
                    RCadenza = DateAdd(DateInterval.Year, 3, DataBase)
                ' Any cadence not listed, including Conto_Deposito set by ArticoloNew for Libreria
                ' articles, gets one year.
                Case Else
                    RCadenza = DateAdd(DateInterval.Year, 1, DataBase)
            End Select
            Return RCadenza
        End Function
        ''' <summary>
        ''' The next number is the highest stored NumBolla for this type, and for this supplier when
        ''' one is set, plus one. For example, a highest value of 41 gives 42, and no earlier bolla
        ''' gives 1.
        ''' </summary>
        Public Sub NumeroBolla()
            Dim maxDT As DataTable
            Dim num As Integer = 0
            If Not Dbase.myDataSet.Tables("UltBol") Is Nothing Then
                Dbase.myDataSet.Tables("UltBol").Clear()
            End If
            ' A supplier ID of 0 drops the supplier filter, so numbering then runs across all
            ' suppliers of this type.
            If _IDFornitore = 0 Then
                ' The enum is concatenated into the SQL as its numeric value.
                maxDT = Dbase.DatasetOpen("Select top 1 NumBolla from Edicola_Bolle where tipobolla = " & _TipoBolla & " order by NumBolla Desc", "UltBol")
            Else
                maxDT = Dbase.DatasetOpen("Select top 1 NumBolla from Edicola_Bolle where tipobolla = " & _TipoBolla & " and IDFornitore = " & IDFornitore & " order by NumBolla Desc", "UltBol")
            End If
            If maxDT.Rows.Count > 0 Then
                num = CInt(maxDT.Rows(0)("NumBolla")) + 1
            Else
                num = 1
            End If
            _Bolla.Num = num
            ' The date is reset to today on each call, and ReturnCadenza bases every due date on
            ' it.
            _Bolla.DataBolla = Date.Today
            _Bolla.TipoBolla = _TipoBolla
            _Bolla.IDFornitore = _IDFornitore
        End Sub
        Public Property Bolla() As ClsEdicola.StrBolla
            Get
                Return _Bolla
            End Get
            Set(ByVal value As ClsEdicola.StrBolla)
                _Bolla = value
            End Set
        End Property
        ''' <summary>
        ''' Returns the matching article ID, or 0 when nothing matches, the user cancels, or no list
        ''' item is checked.
        ''' </summary>
        Public Function ReturnIDArticolo(ByVal testo As String, ByVal TipoRicerca As EnuTipoRicercaIDArticolo) As Integer
            Dim id As Integer = 0
            If TipoRicerca = EnuTipoRicercaIDArticolo.CodiceArticolo Then
                ' LIKE without wildcards works as an exact match here, apart from any wildcard
                ' characters typed by the user. Doubling the apostrophes keeps the DataTable
                ' filter string valid, and the first matching row wins.
                Dim dr As DataRow() = DTAnagrafeEdicola.Select("CodiceArticolo like '" & Replace(testo, "'", "''") & "'")
                If dr.Length > 0 Then
                    id = dr(0)("ID")
                End If
                Return id
            ElseIf TipoRicerca = EnuTipoRicercaIDArticolo.Testo Then
                ' The setting selects one of two searches: the broad one combining two queries, or
                ' the one limited to EdicolaSearchArt results with a description fallback.
                If SetEdicola.Default.CercaPerTestoInArtBol = False Then
                    If Not Dbase.myDataSet.Tables("LibreriaSearchArt_NoArtBol") Is Nothing Then
                        Dbase.myDataSet.Tables("LibreriaSearchArt_NoArtBol").Clear()
                    End If
                    If Not Dbase.myDataSet.Tables("EdicolaSearchArt") Is Nothing Then
                        Dbase.myDataSet.Tables("EdicolaSearchArt").Clear()
                    End If
                    Dim query As New QueryGest("LibreriaSearchArt_NoArtBol")
                    query(0).Valore = testo
                    Dim dt As DataTable = query.Dtable
                    Dim query1 As New QueryGest("EdicolaSearchArt")
                    query1(0).Valore = testo
                    Dim dt1 As DataTable = query1.Dtable
                    ' Above 500 matches the user is asked to refine. Cancel leaves the function
                    ' returning its default of 0, while OK continues to the list.
                    If dt.Rows.Count > 500 Then
                        Dim msg As Short = MsgBox("Attenzione, numero di articoli restituito molto alto, vuoi specificare meglio il nome dell'articolo?" & vbCr & "Premi Annulla per inserire di nuovo il Nome dell'Articolo", MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
                        If msg = MsgBoxResult.Cancel Then Exit Function
                    End If
                    ' A single match is taken directly without showing the dialog.
                    If dt.Rows.Count = 1 Then
                        id = dt.Rows(0)("ID")
                    ElseIf dt.Rows.Count > 1 Then
                        'se vera esistono più articoli...visualizza lista articoli
                        Dim frm As New FrmSelezionaArtEdicola
                        With frm
                            .Text = "Seleziona un Articolo"
                            Dim strArt(7) As String
                            Dim Cad As ClsEdicola.EnuTipoCadenza
                            .ListView1.Items.Clear()
                            For Each dr As DataRow In dt.Rows
                                strArt(0) = dr("CodiceArticolo").ToString.Trim
                                ' Looks for this article in the EdicolaSearchArt results. When
                                ' found, its description, prices and cadence come from there;
                                ' otherwise they come from the master row.
                                Dim drr() As DataRow = dt1.Select("IDArt = " & dr("ID"))

                                If drr.Length > 0 Then
                                    strArt(1) = drr(0)("Descrizione").ToString.Trim
                                    strArt(2) = drr(0)("PrzVendita")
                                    strArt(3) = drr(0)("PrzAcquisto")
                                    Cad = drr(0)("Cadenza").ToString.Trim
                                Else
                                    strArt(1) = dr("Descrizione").ToString.Trim
                                    strArt(2) = dr("PrzVendita")
                                    Dim r() As DataRow = DTFornitoriRapporto.Select("IDFornitore = " & _IDFornitore)
                                    If r.Length > 0 Then
                                        ' Without a search row, the purchase price is the sale
                                        ' price times the supplier ratio. For example, 10 × 0.8
                                        ' shows as 8.00000, and with no ratio row it is 0.
                                        strArt(3) = Format((dr("PrzVendita") * r(0)("Rapporto")), "###0.00000")
                                    Else
                                        strArt(3) = 0
                                    End If
                                    ' Articles without a search row default to a weekly cadence in
                                    ' the list.
                                    Cad = ClsEdicola.EnuTipoCadenza.Settimanale
                                End If
                                strArt(4) = Cad.ToString
                                strArt(5) = ListCatego.SottoCategoriaByID(dr("IDSottoCatego"))
                                strArt(6) = dr("ID")
                                ' A missing or unreadable CodBar column only blanks the barcode
                                ' column instead of stopping the list.
                                Try
                                    strArt(7) = dr("CodBar").ToString.Trim

                                Catch ex As Exception
                                    strArt(7) = ""
                                End Try
                                Dim lvt As New ListViewItem(strArt)
                                .ListView1.Items.Add(lvt)
                            Next
                            .ShowDialog()
                            ' Column 6 holds the article ID, and the first checked row is used.
                            ' Closing the dialog with OK but nothing checked leaves id at 0.
                            If .DialogResult = Windows.Forms.DialogResult.OK Then
                                For i As Short = 0 To .ListView1.Items.Count - 1
                                    If .ListView1.Items(i).Checked = True Then
                                        id = .ListView1.Items(i).SubItems(6).Text
                                        Exit For
                                    End If
                                Next
                            End If
                            .Close()
                            .Dispose()

                        End With
                    End If
                Else
                    ' This branch searches only EdicolaSearchArt. If that finds nothing, it falls
                    ' back to a contains-search on the master descriptions.
                    Dim Q1 As New QueryGest("EdicolaSearchArt")
                    Q1(0).Valore = testo
                    Dim dt1 As DataTable = Q1.Dtable
                    ' se non trovo risultati controllo l'anagrafica articoli con like %testo%
                    If dt1.Rows.Count = 0 Then
                        ' The first master row whose description contains the text is used, with
                        ' no dialog even when several match.
                        Dim DR As DataRow() = DTAnagrafeEdicola.Select("Descrizione like '%" & Replace(testo, "'", "''") & "%'")
                        If DR.Length > 0 Then
                            id = DR(0)("ID")
                        End If
                    End If

                    ' Multiple matches open the same dialog with seven columns and no barcode.
                    ' Here the ID column comes from IDArt rather than ID.
                    If dt1.Rows.Count > 1 Then
                        Dim frm As New FrmSelezionaArtEdicola
                        With frm
                            .Text = "Seleziona un Articolo"
                            Dim strArt(6) As String
                            Dim Cad As ClsEdicola.EnuTipoCadenza
                            .ListView1.Items.Clear()
                            For Each dr As DataRow In Q1.Dtable.Rows
                                strArt(0) = dr("CodiceArticolo").ToString.Trim
                                strArt(1) = dr("Descrizione").ToString.Trim
                                strArt(2) = dr("PrzVendita")
                                strArt(3) = dr("PrzAcquisto")
                                Cad = dr("Cadenza")
                                strArt(4) = Cad.ToString
                                strArt(5) = ListCatego.SottoCategoriaByID(dr("IDSottoCatego"))
                                strArt(6) = dr("IDArt")
                                Dim lvt As New ListViewItem(strArt)
                                .ListView1.Items.Add(lvt)
                            Next
                            .ShowDialog()
                            If .DialogResult = Windows.Forms.DialogResult.OK Then
                                For i As Short = 0 To .ListView1.Items.Count - 1
                                    If .ListView1.Items(i).Checked = True Then
                                        id = .ListView1.Items(i).SubItems(6).Text
                                        Exit For
                                    End If
                                Next
                            End If
                            .Close()
                            .Dispose()
                        End With
                    End If
                    ' A single search row gives its IDArt directly.
                    If Q1.Dtable.Rows.Count = 1 Then
                        id = Q1.Dtable.Rows(0)("IDArt")
                    End If
                    Q1.Kill()
                End If
            End If
            Return id
        End Function
        ''' <summary>
        ''' Creates a new article line for a bolla. The line ID, IDBolla, IDReso and all quantities
        ''' start at zero, so the line is not tied to any stored bolla.
        ''' </summary>
        Public Function ArticoloNew(ByVal IDArticolo As Integer) As ClsEdicola.StrArticoloEdicola
            ' An empty master table is reloaded first, for example after something else has
            ' cleared it.
            If DTAnagrafeEdicola.Rows.Count = 0 Then
                CaricaArticoli()
            End If
            Dim dr() As DataRow
            ' If the filter throws, the master table is reloaded once and the select retried; a
            ' second failure is not caught.
            Try
                dr = DTAnagrafeEdicola.Select("ID = " & IDArticolo)
            Catch ex As Exception
                DTAnagrafeEdicola.Clear()
                Dim q As New QueryGest("Edicola_AllAnagrafe", "AllArtEdicola")
                DTAnagrafeEdicola = q.Dtable
                dr = DTAnagrafeEdicola.Select("ID = " & IDArticolo)
            End Try
            ' Articles missing from the master view are read straight from the articolo table, so
            ' dr can still hold a row.
            If dr.Length = 0 Then
                If Not Dbase.myDataSet.Tables("DTArtAllTmp") Is Nothing Then
                    Dbase.myDataSet.Tables("DTArtAllTmp").Clear()
                End If
                Dim dt7 As DataTable
                dt7 = Dbase.DatasetOpen("select * from articolo where ID = " & IDArticolo, "DTArtAllTmp")
                dr = dt7.Select()
            End If
            Dim rArt As New ClsEdicola.StrArticoloEdicola
            ' Cadence and the deposit flag come from the most recent Edicola_ArtBol row for the
            ' article. A null CDeposito counts as False.
            Dim stringcado As String = "SELECT TOP 1 IDCadenza AS Cadenza, CDeposito FROM dbo.Edicola_ArtBol WHERE IDArt = " & IDArticolo & " ORDER BY Edicola_ArtBol.ID DESC"
            Dim dtc As DataTable = Dbase.DatasetOpen(stringcado, "IDCado")
            If dtc.Rows.Count > 0 Then
                rArt.Cadenza = dtc.Rows(0)("Cadenza")
                Dim deposito As Boolean = False
                If dtc.Rows(0)("CDeposito") Is DBNull.Value Then
                    deposito = False
                Else
                    deposito = dtc.Rows(0)("CDeposito")
                End If
                rArt.ContoDeposito = deposito
            Else
                ' With no earlier row, Libreria articles get Conto_Deposito and all other types
                ' Quotidiano, and ContoDeposito keeps its default.
                If _TipoBolla = ClsEdicola.EnuTipoBolla.Libreria Then
                    rArt.Cadenza = ClsEdicola.EnuTipoCadenza.Conto_Deposito
                Else
                    rArt.Cadenza = ClsEdicola.EnuTipoCadenza.Quotidiano
                End If
            End If
            ' An ID found nowhere returns only the cadence fields, and the author/editor block
            ' below is skipped.
            If dr.Length = 0 Then
                Return rArt
            Else
                If Not Dbase.myDataSet.Tables("DtTmp") Is Nothing Then
                    Dbase.myDataSet.Tables("DtTmp").Clear()
                End If
                ' Re-reads the latest Edicola_ArtBol row to carry over the subtitle and the issue
                ' number.
                Dim dt As DataTable = Dbase.DatasetOpen("select TOP 1 * from Edicola_Artbol where IDArt = " & IDArticolo & " order by ID Desc", "DtTmp")
                If dt.Rows.Count = 0 Then
                    rArt.ID = 0
                    rArt.IDArt = IDArticolo
                    rArt.IDBolla = 0
                    rArt.IDReso = 0
                    rArt.CodiceArticolo = dr(0)("CodiceArticolo").ToString.Trim
                    rArt.IDSottoCategoria = dr(0)("IDSottoCatego")
                    rArt.Descrizione = dr(0)("Descrizione").ToString.Trim
                    rArt.PrzAcquisto = dr(0)("PrzAcquistoNoDoc")
                    Dim prz As New Prezzi(IDArticolo)
                    ' The sale price is the first entry returned by Prezzi for the article.
                    rArt.PrzVendita = prz.PrezziVendita(0).PrezzoVendita
                    rArt.QBolla = 0
                    rArt.QMagazzino = 0
                    rArt.QResa = 0
                    rArt.Reso = False
                    ' Scadenza follows from the cadence chosen above and the bolla date, as worked
                    ' out by ReturnCadenza.
                    rArt.Scadenza = ReturnCadenza(rArt.Cadenza)
                    rArt.SottoCategoria = Generale.ListCatego.SottoCategoriaByID(rArt.IDSottoCategoria)
                    rArt.SottoTitolo = ""
                    ' With no earlier bolla row, the issue starts at "00000" and no barcode is
                    ' set.
                    rArt.Uscita = "00000"
                Else

                    Dim Dtr As DataRow = dt.Rows(0)
                    rArt.ID = 0
                    rArt.IDArt = IDArticolo
                    rArt.CodiceArticolo = dr(0)("CodiceArticolo").ToString.Trim
                    rArt.IDBolla = 0
                    rArt.IDReso = 0

                    rArt.IDSottoCategoria = dr(0)("IDSottoCatego")
                    rArt.Descrizione = dr(0)("Descrizione").ToString.Trim
                    rArt.PrzAcquisto = dr(0)("PrzAcquistoNoDoc")
                    Dim prz As New Prezzi(IDArticolo)
                    rArt.PrzVendita = prz.PrezziVendita(0).PrezzoVendita
                    rArt.QBolla = 0
                    rArt.QMagazzino = 0
                    rArt.QResa = 0
                    rArt.Reso = False
                    rArt.Scadenza = ReturnCadenza(rArt.Cadenza)
                    rArt.SottoCategoria = Generale.ListCatego.SottoCategoriaByID(rArt.IDSottoCategoria)
                    Try
                        rArt.SottoTitolo = Dtr("SottoTitolo").ToString.Trim
                    Catch ex As Exception
                    End Try
                    Try
                        ' The next issue is the previous one plus one, so a stored 41 gives 42. A
                        ' value that does not convert leaves Uscita at its default.
                        rArt.Uscita = CInt(Dtr("Uscita")) + 1
                    Catch ex As Exception
                    End Try
                    ' Only this branch fills CodiceBarre, taking the first barcode listed for the
                    ' article.
                    Dim CodBarArt As New CodBar(rArt.IDArt)
                    rArt.CodiceBarre = CodBarArt.Item(0).CodiceBarre

                End If

            End If
            ' Every article found is enriched with author and editor from ClsLibreria.Open,
            ' whatever the bolla type.
            Dim lb As New ClsLibreria
            Dim rr As ClsLibreria.StrLibreria = lb.Open(rArt.IDArt)
            Dim rl As New ClsEdicola.StrLibreria
            rl.Autore = rr.Autore
            rl.Editore = rr.Editore
            rl.IDAutore = rr.IDAutore
            rl.IDEditore = rr.IDEditore
            rArt.Libreria = rl
            Return rArt

        End Function
        ''' <summary>
        ''' Returns the stored price ratio for the current supplier, or a fixed constant when that
        ''' supplier has no row.
        ''' </summary>
        Public Function RapportoPrezzi() As Double
            Dim dr() As DataRow = DTFornitoriRapporto.Select("IDFornitore = " & _IDFornitore)
            If dr.Length > 0 Then
                Return dr(0)("rapporto")
            Else
                Return 0.81228
            End If
        End Function
        ''' <summary>
        ''' Whether to insert or update is decided from DTFornitoriRapporto, so it must be current
        ''' when this runs. The two SQLField values are set before either call uses them.
        ''' </summary>
        Public Sub SalvaRapportoPrezziFornitore(ByVal Rapporto As Double)
            Dim dr() As DataRow = DTFornitoriRapporto.Select("IDFornitore = " & _IDFornitore)
            Dbase.SQLField("IDFornitore") = _IDFornitore
            Dbase.SQLField("Rapporto") = Rapporto
            ' The first save for a supplier inserts a row and later saves update it; the in-memory
            ' table is reloaded afterwards, so RapportoPrezzi and later saves see the stored value.
            If dr.Length = 0 Then
                Dbase.SQLAddrecord("Edicola_Rapporto")
            Else
                Dbase.SQLUpdateRecord("Edicola_Rapporto", "IDFornitore = " & _IDFornitore)
            End If
            DTFornitoriRapporto = Dbase.DatasetOpen("select * from Edicola_Rapporto", "RapportoFornitori")
        End Sub

    End Class


End Class
