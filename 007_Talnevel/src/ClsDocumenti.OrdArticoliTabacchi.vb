' Builds and edits a list of article order lines for one category: the articles and their reorder
' settings come from the ORDINI_TabacchiNoMov query, consumption comes from
' ORDINI_TabacchiConsumi, and CaricaOrdineAuto turns both into suggested order quantities. Manual
' edits go through Add, Del and SommaQuantita, which identify a line by ID plus Integrativo; Add
' and Del by index keep a brace-delimited OrdTemp.tmp file under Generale.DatiLocal aligned with
' the array by position. Set IDCategoria before CaricaArticoli and DataRiferimento before
' CaricaConsumi, and run CaricaConsumi before CaricaOrdineAuto, because consumption-based orders
' read Consumi. The enclosing class also holds a Garanzia list loaded once, a sales-zone table
' whose edits write to the database and then reload, and two Agenti constructors.
Partial Public Class ClsDocumenti

    Partial Public Class clsOrdArticoliTabacchi
        ''' <summary>
        ''' Reorder settings of one article. CaricaOrdineAuto picks its mode from RiordConsumo,
        ''' RiordConsSM, Riordmax and RiordNone, and reads ScortaMinima, RMaxScortaMin and
        ''' RMaxScortaMax as quantities; the period flags are filled by CaricaArticoli.
        ''' </summary>
        Public Structure StrScorta
            Dim ScortaMinima As Double
            Dim RiordConsSM As Boolean
            Dim Riordmax As Boolean
            Dim RiordConsumo As Boolean
            Dim RiordNone As Boolean
            Dim RMaxScortaMin As Double
            Dim RMaxScortaMax As Double
            Dim CSettimanale As Boolean
            Dim BSettimanale As Boolean
            Dim Mensile As Boolean
            Dim Bimestrale As Boolean
            Dim Trimestrale As Boolean
            Dim Quadrimestrale As Boolean
            Dim Annuale As Boolean
            Dim Giorni As Boolean
        End Structure
        ''' <summary>
        ''' One order line. ID together with Integrativo identifies a line for Add and
        ''' SommaQuantita, so the same article can appear twice, once for each Integrativo value.
        ''' Quantita is compared with the stock thresholds, and Confezione is the pack size that
        ''' consumption orders are rounded to.
        ''' </summary>
        Public Structure StrOrdArticolo
            Dim ID As Integer
            Dim Descrizione As String
            Dim IDSottoCatego As Integer
            Dim SottoCatego As String
            Dim Codice As String
            Dim Quantita As Double
            Dim Prezzo As Double
            Dim Consumi As Double
            Dim Ordine As Double
            Dim Integrativo As Boolean
            Dim Rapporto As Double
            Dim Confezione As Double
            Dim Scorta As ClsDocumenti.clsOrdArticoliTabacchi.StrScorta
        End Structure
        ''' <summary>
        ''' Selects the field SortArrayDescrizioneTabacchi compares on. Integrativo has no member,
        ''' and Scorta has no case in Compare, so sorting by Scorta leaves every pair equal.
        ''' </summary>
        Public Enum Type_OrdArt As Integer
            ID = 0
            Descrizione = 1
            IDSottoCatego = 2
            SottoCatego = 3
            Codice = 4
            Quantita = 5
            Prezzo = 6
            Consumi = 7
            Ordine = 8
            Rapporto = 9
            Confezione = 10
            Scorta = 11
        End Enum

        ''' <summary>
        ''' Replaces the whole array with the articles of category _IDCatego, one entry per query
        ''' row, in row order. Consumi and Ordine start at 0, so CaricaConsumi and CaricaOrdineAuto
        ''' must follow to get suggestions.
        ''' </summary>
        Public Sub CaricaArticoli()
            Dim StrArt As StrOrdArticolo
            Dim StrScort As StrScorta
            Dim qryO As New QueryGest("ORDINI_TabacchiNoMov")
            qryO.Item(0).Valore = _IDCatego
            DTArticoli = qryO.Dtable
            ReDim _OrdArticoli(DTArticoli.Rows.Count - 1)
            Dim i As Short = 0
            For Each dw As DataRow In DTArticoli.Rows
                StrArt.ID = dw("ID")
                StrArt.Descrizione = dw("Descrizione").ToString.Trim
                StrArt.Codice = dw("CodiceArticolo").ToString.Trim
                StrArt.IDSottoCatego = dw("IDSottocatego")
                StrArt.SottoCatego = dw("Sottocategoria").ToString.Trim
                ' A missing stock value counts as 0.
                If dw("Quantita") Is DBNull.Value Then
                    StrArt.Quantita = 0
                Else
                    StrArt.Quantita = dw("Quantita")
                End If
                StrArt.Prezzo = dw("PrzVendita")
                ' A missing pack size becomes 1, so the divisions by Confezione in
                ' CaricaOrdineAuto never divide by zero for null rows, and rounding happens per
                ' single unit.
                If dw("Confezione") Is DBNull.Value Then
                    StrArt.Confezione = 1
                Else
                    StrArt.Confezione = dw("Confezione")
                End If
                StrArt.Rapporto = dw("Rapporto")
                StrArt.Consumi = 0
                StrArt.Ordine = 0
                ' Each setting goes through Funzioni.NullNum with 0 as its second argument.
                ' Assigning the number to a Boolean field turns any nonzero value into True.
                StrScort.CSettimanale = Funzioni.NullNum(dw("CSettimanale"), 0)
                StrScort.BSettimanale = Funzioni.NullNum(dw("BiSettimanale"), 0)
                StrScort.Mensile = Funzioni.NullNum(dw("Mensile"), 0)
                StrScort.Bimestrale = Funzioni.NullNum(dw("Bimestrale"), 0)
                StrScort.Trimestrale = Funzioni.NullNum(dw("Trimestrale"), 0)
                StrScort.Quadrimestrale = Funzioni.NullNum(dw("Quadrimestrale"), 0)
                StrScort.Annuale = Funzioni.NullNum(dw("Annuale"), 0)
                StrScort.Giorni = Funzioni.NullNum(dw("Giorni"), 0)
                StrScort.RiordConsumo = Funzioni.NullNum(dw("RiordConsumo"), 0)
                StrScort.RiordConsSM = Funzioni.NullNum(dw("RiordConsSM"), 0)
                StrScort.Riordmax = Funzioni.NullNum(dw("Riordmax"), 0)
                StrScort.RiordNone = Funzioni.NullNum(dw("RiordNone"), 0)
                StrScort.RMaxScortaMin = Funzioni.NullNum(dw("RiordScortaMinima"), 0)
                StrScort.RMaxScortaMax = Funzioni.NullNum(dw("RiordScortaMax"), 0)
                StrScort.ScortaMinima = Funzioni.NullNum(dw("ScortaMinima"), 0)

                ' StrScort and StrArt are structures reused across rows, so each assignment stores
                ' a copy. Fields never set in the loop, such as Integrativo, stay False for every
                ' row.
                StrArt.Scorta = StrScort
                _OrdArticoli(i) = StrArt
                i += 1
            Next
            _Count = i
        End Sub

        ''' <summary>
        ''' Computes Ordine for every line from its reorder mode. It reads Consumi, so without a
        ''' prior CaricaConsumi the consumption orders come out 0.
        ''' </summary>
        Public Sub CaricaOrdineAuto()
            Dim nScorta As Short = 0
            Dim Ordine As Double
            Dim Descrizione As String
            Dim Differenza, Frazione As Integer
            For i As Short = 0 To _OrdArticoli.Length - 1
                nScorta = 0
                ' The flags are tested in order, and a later true flag overrides an earlier one:
                ' RiordNone beats Riordmax, which beats RiordConsSM, which beats RiordConsumo.
                ' With no flag set, the mode falls back to consumption.
                If _OrdArticoli(i).Scorta.RiordConsumo = True Then
                    nScorta = 1
                End If
                If _OrdArticoli(i).Scorta.RiordConsSM = True Then
                    nScorta = 2
                End If
                If _OrdArticoli(i).Scorta.Riordmax = True Then
                    nScorta = 3
                End If
                If _OrdArticoli(i).Scorta.RiordNone = True Then
                    nScorta = 4
                End If
                If nScorta = 0 Then
                    nScorta = 1
                End If
                Descrizione = _OrdArticoli(i).Descrizione
                Ordine = 0
                Select Case nScorta
                    Case 1
                        'Ordine a consumo
                        Ordine = CInt(_OrdArticoli(i).Consumi / _OrdArticoli(i).Confezione)
                        _OrdArticoli(i).Ordine = Ordine * _OrdArticoli(i).Confezione
                    Case 2
                        'Riordino Consumo e scorta minima
                        Differenza = _OrdArticoli(i).Scorta.ScortaMinima - _OrdArticoli(i).Quantita
                        Frazione = Differenza / _OrdArticoli(i).Confezione
                        _OrdArticoli(i).Ordine = Frazione * _OrdArticoli(i).Confezione
                        ' Stock at or above the minimum gives a zero or negative difference, which
                        ' is clamped to 0.
                        If _OrdArticoli(i).Ordine < 0 Then _OrdArticoli(i).Ordine = 0
                    Case 3
                        'Riordino Max
                        If _OrdArticoli(i).Quantita < _OrdArticoli(i).Scorta.RMaxScortaMin Then
                            _OrdArticoli(i).Ordine = _OrdArticoli(i).Scorta.RMaxScortaMax
                        End If
                    Case 4
                        'Riordino None
                        _OrdArticoli(i).Ordine = 0
                    Case 0
                        _OrdArticoli(i).Ordine = 0
                End Select
            Next
        End Sub

        ''' <summary>
        ''' Sets Consumi on each line from the ORDINI_TabacchiConsumi query for DataRiferimento and
        ''' IDCategoria, matching rows by article ID.
        ''' </summary>
        Public Sub CaricaConsumi()
            Dim qryC As QueryGest
            Dim dtConsumi As DataTable
            If Not Generale.Dbase.myDataSet.Tables("ORDINI_TabacchiConsumi") Is Nothing Then
                Generale.Dbase.myDataSet.Tables("ORDINI_TabacchiConsumi").Clear()
            End If
            qryC = New QueryGest("ORDINI_TabacchiConsumi")
            qryC.Item(0).Valore = _dataConsumo
            qryC.Item(1).Valore = _IDCatego
            dtConsumi = qryC.Dtable
            Dim i As Short = 0
            For x As Short = 0 To _OrdArticoli.Length - 1
                Dim ic As Integer = x
                _OrdArticoli(ic).Consumi = 0
                ' Only the first row with the same ID is used, and an article with no consumption
                ' row gets 0. The filter is built from an Integer, so it needs no quoting.
                Dim dw() As DataRow = dtConsumi.Select("ID = " & _OrdArticoli(x).ID)
                If dw.Length > 0 Then
                    _OrdArticoli(ic).Consumi = dw(0)("Consumi")
                Else
                    _OrdArticoli(ic).Consumi = 0
                End If
            Next
        End Sub

        Public Property IDCategoria() As Integer
            Get
                Return _IDCatego
            End Get
            Set(ByVal value As Integer)
                _IDCatego = value
            End Set
        End Property

        Public Property DataRiferimento() As Date
            Get
                Return _dataConsumo
            End Get
            Set(ByVal value As Date)
                _dataConsumo = value
            End Set
        End Property

        ''' <summary>
        ''' After Clear, or before any load, _OrdArticoli is Nothing and reading Length throws; the
        ''' Catch turns that into 0.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Try
                    Return _OrdArticoli.Length
                Catch ex As Exception
                    Return 0
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Index is not checked against the array. StrOrdArticolo is a structure, so Get returns a
        ''' copy: changing a field of the result changes nothing in the list until it is written
        ''' back through Set.
        ''' </summary>
        Default Public Property Item(ByVal Index As Integer) As StrOrdArticolo
            Get
                Return _OrdArticoli(Index)
            End Get
            Set(ByVal value As StrOrdArticolo)
                _OrdArticoli(Index) = value
            End Set
        End Property

        ''' <summary>
        ''' Orders lines ascending by the one field chosen at construction, or by Descrizione when
        ''' none is given. It implements IComparer(Of StrOrdArticolo), so it can be passed to
        ''' Array.Sort over the lines.
        ''' </summary>
        Public Class SortArrayDescrizioneTabacchi
            Implements IComparer(Of StrOrdArticolo)

            Private _Campo As ClsDocumenti.clsOrdArticoliTabacchi.Type_OrdArt = Type_OrdArt.Descrizione
            Public Function Compare(ByVal x As StrOrdArticolo, ByVal y As StrOrdArticolo) As Integer Implements IComparer(Of StrOrdArticolo).Compare
                Select Case _Campo
                    Case Type_OrdArt.Codice
                        If x.Codice > y.Codice Then Return 1
                        If x.Codice < y.Codice Then Return -1
                    Case Type_OrdArt.Confezione
                        If x.Confezione > y.Confezione Then Return 1
                        If x.Confezione < y.Confezione Then Return -1
                    Case Type_OrdArt.Consumi
                        If x.Consumi > y.Consumi Then Return 1
                        If x.Consumi < y.Consumi Then Return -1
                    Case Type_OrdArt.Descrizione
                        ' String fields are compared with the VB relational operators, so their
                        ' order follows the project's Option Compare setting.
                        If x.Descrizione > y.Descrizione Then Return 1
                        If x.Descrizione < y.Descrizione Then Return -1
                    Case Type_OrdArt.ID
                        If x.ID > y.ID Then Return 1
                        If x.ID < y.ID Then Return -1
                    Case Type_OrdArt.IDSottoCatego
                        If x.IDSottoCatego > y.IDSottoCatego Then Return 1
                        If x.IDSottoCatego < y.IDSottoCatego Then Return -1
                    Case Type_OrdArt.Ordine
                        If x.Ordine > y.Ordine Then Return 1
                        If x.Ordine < y.Ordine Then Return -1
                    Case Type_OrdArt.Prezzo
                        If x.Prezzo > y.Prezzo Then Return 1
                        If x.Prezzo < y.Prezzo Then Return -1
                    Case Type_OrdArt.Quantita
                        If x.Quantita > y.Quantita Then Return 1
                        If x.Quantita < y.Quantita Then Return -1
                    Case Type_OrdArt.Rapporto
                        If x.Rapporto > y.Rapporto Then Return 1
                        If x.Rapporto < y.Rapporto Then Return -1
                    Case Type_OrdArt.SottoCatego
                        If x.SottoCatego > y.SottoCatego Then Return 1
                        If x.SottoCatego < y.SottoCatego Then Return -1
                End Select
                ' Equal values, and fields with no case, give 0.
                Return 0
            End Function

            Sub New()

            End Sub

            Sub New(ByVal campo As clsOrdArticoliTabacchi.Type_OrdArt)
                _Campo = campo
            End Sub

        End Class

        ''' <summary>
        ''' Merges a line into the list without touching OrdTemp.tmp. If a line has the same ID and
        ''' Integrativo, the incoming Ordine is added to its own (20 plus 10 gives 30) and its other
        ''' fields are kept. Otherwise the incoming line is appended at the end.
        ''' </summary>
        Public Sub SommaQuantita(ByVal Ordart As clsOrdArticoliTabacchi.StrOrdArticolo)
            Dim x As Short
            If _OrdArticoli Is Nothing Then
                ' A null list starts as one empty slot, which the final assignment fills.
                ReDim _OrdArticoli(0)
            Else
                For x = 0 To _OrdArticoli.Length - 1
                    If _OrdArticoli(x).ID = Ordart.ID And Ordart.Integrativo = _OrdArticoli(x).Integrativo Then
                        _OrdArticoli(x).Ordine = Ordart.Ordine + _OrdArticoli(x).Ordine
                        Exit Sub
                    End If
                Next
                ' Grows the array by one slot and keeps the existing entries; the new last slot
                ' receives Ordart.
                ReDim Preserve _OrdArticoli(_OrdArticoli.Length)
            End If
            _OrdArticoli(_OrdArticoli.Length - 1) = Ordart
        End Sub

        ''' <summary>
        ''' Inserts or replaces a line and mirrors it in OrdTemp.tmp. Unlike SommaQuantita, a match
        ''' on ID and Integrativo replaces the whole line, and file record y is overwritten, so the
        ''' file and the array stay at the same positions.
        ''' </summary>
        Public Sub Add(ByVal OrdArt As clsOrdArticoliTabacchi.StrOrdArticolo)
            Dim FT As New FileText(Generale.DatiLocal & "OrdTemp.tmp")
            FT.CharOpen = "{"c
            FT.CharClose = "}"c
            FT.Open()
            ' The record's fields in a fixed order, each converted to text. Scorta is not written.
            Dim s() As String = {OrdArt.ID, OrdArt.Codice, OrdArt.Descrizione, OrdArt.Confezione, _
                OrdArt.Quantita, OrdArt.Prezzo, OrdArt.Integrativo, OrdArt.Consumi, OrdArt.IDSottoCatego, OrdArt.Ordine, OrdArt.Rapporto, OrdArt.SottoCatego}
            Dim y As Short
            If _OrdArticoli Is Nothing Then
                ReDim _OrdArticoli(0)
            Else
                For y = 0 To _OrdArticoli.Length - 1
                    If _OrdArticoli(y).ID = OrdArt.ID And OrdArt.Integrativo = _OrdArticoli(y).Integrativo Then
                        FT(y) = s
                        FT.save()
                        _OrdArticoli(y) = OrdArt
                        Exit Sub
                    End If
                Next
                ReDim Preserve _OrdArticoli(_OrdArticoli.Length)
            End If
            ' A new line goes to the end of both the file and the array, so their positions stay
            ' equal.
            FT.Append(s)
            FT.save()
            _OrdArticoli(_OrdArticoli.Length - 1) = OrdArt
        End Sub

        Public Sub Del(ByVal Index As Short)
            ' An index past the end is ignored. Otherwise the array shrinks by one, and the temporary
            ' file loses the same record, so that its records stay in the array's order for Add.
            If Index > _OrdArticoli.Length - 1 Then Exit Sub
            ' ds has one slot fewer than the array, and the loop copies every other entry in
            ' order.
            Dim ds(_OrdArticoli.Length - 2) As StrOrdArticolo
            Dim z As Short = 0
            Dim dw As StrOrdArticolo
            For y As Short = 0 To _OrdArticoli.Length - 1
                If y <> Index Then
                    dw = _OrdArticoli(y)
                    ds(z) = dw
                    z += 1
                End If
            Next
            _OrdArticoli = ds
            Dim FT As New FileText(Generale.DatiLocal & "OrdTemp.tmp")
            FT.CharOpen = "{"c
            FT.CharClose = "}"c
            FT.Open()
            ' The file can hold fewer records than the array, for example after SommaQuantita has
            ' appended lines; in that case only the array changes.
            If Index < FT.numeroRighe Then
                FT.RemoveAt(Index)
                FT.save()
            End If
        End Sub

        Public Sub Del(ByVal OrdArt As clsOrdArticoliTabacchi.StrOrdArticolo)
            ' Removes every line with this ID, ignoring Integrativo; the copy is trimmed to the
            ' lines kept, so the ID must be present.
            Dim ds(_OrdArticoli.Length - 2) As StrOrdArticolo
            Dim z As Short = 0
            Dim dw As StrOrdArticolo
            ' Unlike Del by index, this overload does not touch OrdTemp.tmp.
            For y As Short = 0 To _OrdArticoli.Length - 1
                If _OrdArticoli(y).ID <> OrdArt.ID Then
                    dw = _OrdArticoli(y)
                    ds(z) = dw
                    z += 1
                End If
            Next
            ReDim Preserve ds(z - 1)
            _OrdArticoli = ds
        End Sub

        ''' <summary>
        ''' Drops the whole list, so Count returns 0 and the next Add or SommaQuantita starts a new
        ''' one-element array. OrdTemp.tmp is left as it is.
        ''' </summary>
        Public Sub Clear()
            _OrdArticoli = Nothing
        End Sub

    End Class

    ''' <summary>
    ''' Entries of the Garanzia query, read once at construction, so an existing instance does not
    ''' see later database changes.
    ''' </summary>
    Public Class Garanzia
        Private _Garanzie() As StrGaranzia

        Public Structure StrGaranzia
            Dim ID As Integer
            Dim anno As Boolean
            Dim giorni As Boolean
            Dim num As Integer
        End Structure

        Public Sub New()
            Dim Q As New QueryGest("Garanzia")
            ReDim _Garanzie(Q.Dtable.Rows.Count - 1)
            Dim x As Short = 0
            For Each dw As DataRow In Q.Dtable.Rows
                Dim eG As New StrGaranzia
                eG.ID = dw("ID")
                eG.num = dw("Garanzia")
                ' The giorno and anno columns are converted to the Boolean flags giorni and anno,
                ' and num comes from the Garanzia column.
                eG.giorni = dw("giorno")
                eG.anno = dw("anno")
                _Garanzie(x) = eG
                x += 1
            Next
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _Garanzie.Length
            End Get
        End Property

        ''' <summary>
        ''' The two default overloads differ only by parameter type: a Short is a position in load
        ''' order, and an Integer is an ID searched for linearly. An Integer variable or an
        ''' unsuffixed literal selects the ID search; to get a position, pass a Short such as 3S.
        ''' </summary>
        Default Public ReadOnly Property item(ByVal index As Short) As StrGaranzia
            Get
                Return _Garanzie(index)
            End Get
        End Property

        Default Public ReadOnly Property item(ByVal IDGaranzia As Integer) As StrGaranzia
            Get
                Dim s As StrGaranzia
                For i As Short = 0 To _Garanzie.Length - 1
                    If _Garanzie(i).ID = IDGaranzia Then
                        Return _Garanzie(i)
                    End If
                Next
                ' When no ID matches, the result is the default structure: ID 0, num 0 and both
                ' flags False.
                Return s
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Sales zones from table Zone_Vendita with their expense amounts. Every add, del and Update
    ''' writes to the database through Generale.Dbase and then reloads all rows, so _Rows reflects
    ''' the table after each change.
    ''' </summary>
    Public Class Zone

        Private _DTable As DataTable
        Private _Rows() As Zona
        Private Tabella As String = "Zone_Vendita"

        Public Structure Zona
            Dim ID As Integer
            Dim Descrizione As String
            Dim Spese_Incasso As Double
            Dim Spese_Trasporto As Double
            Dim Spese_Bolli As Double
            Dim Spese_Varie As Double
        End Structure

        Public Sub New()
            CaricaRows()
        End Sub

        Private Sub CaricaRows()
            _DTable = Generale.Dbase.DatasetOpen("select * from Zone_Vendita", "Zone")
            ReDim _Rows(_DTable.Rows.Count)
            Dim i As Integer = 0
            For Each dw As DataRow In _DTable.Rows
                Dim ZZ As New Zona
                ZZ.ID = dw("ID")
                ZZ.Descrizione = dw("Descrizione").ToString.Trim
                ZZ.Spese_Incasso = dw("Spese_Incasso")
                ZZ.Spese_Trasporto = dw("Spese_Trasporto")
                ZZ.Spese_Bolli = dw("Spese_Bolli")
                ZZ.Spese_Varie = dw("Spese_Varie")
                _Rows(i) = ZZ
                i += 1
            Next
        End Sub

        ''' <summary>
        ''' Counts the rows of _DTable, not the entries of _Rows.
        ''' </summary>
        Public ReadOnly Property count() As Integer
            Get
                Return _DTable.Rows.Count
            End Get
        End Property

        Public Function Items(ByVal Index As Integer) As Zona
            Return _Rows(Index)
        End Function

        ''' <summary>
        ''' The fields are staged with SQLField and written by SQLAddrecord. item.ID is not staged.
        ''' </summary>
        Public Sub add(ByVal item As Zona)
            Generale.Dbase.SQLField("Descrizione") = item.Descrizione
            Generale.Dbase.SQLField("Spese_Bolli") = item.Spese_Bolli
            Generale.Dbase.SQLField("Spese_Incasso") = item.Spese_Incasso
            Generale.Dbase.SQLField("Spese_Trasporto") = item.Spese_Trasporto
            Generale.Dbase.SQLField("Spese_Varie") = item.Spese_Varie
            Generale.Dbase.SQLAddrecord(Tabella)
            CaricaRows()
        End Sub

        ''' <summary>
        ''' index is a position in the current _Rows and is turned into the zone's ID for the
        ''' delete, so it refers to the most recent load.
        ''' </summary>
        Public Sub del(ByVal index As Integer)
            Generale.Dbase.SQLDelRecord(Tabella, "ID = " & _Rows(index).ID)
            CaricaRows()
        End Sub

        ''' <summary>
        ''' Rewrites every staged column of the row whose ID equals item.ID; the ID itself does not
        ''' change.
        ''' </summary>
        Public Sub Update(ByVal item As Zona)
            Generale.Dbase.SQLField("Descrizione") = item.Descrizione
            Generale.Dbase.SQLField("Spese_Bolli") = item.Spese_Bolli
            Generale.Dbase.SQLField("Spese_Incasso") = item.Spese_Incasso
            Generale.Dbase.SQLField("Spese_Trasporto") = item.Spese_Trasporto
            Generale.Dbase.SQLField("Spese_Varie") = item.Spese_Varie
            Generale.Dbase.SQLUpdateRecord(Tabella, "ID = " & item.ID)
            CaricaRows()
        End Sub

        ''' <summary>
        ''' Empties only _DTable, so count returns 0 afterwards while Items still returns the last
        ''' loaded zones until the next reload.
        ''' </summary>
        Public Sub killDataTable()
            _DTable.Clear()
        End Sub

    End Class

    Partial Public Class Agenti

        Private _Dtable As DataTable
        Private _EnTipoProv As EnTipoProvvigioni

        ''' <summary>
        ''' Runs carica_TipoProvvigioni first, then stores IDAgente in _Agente.ID, so the ID is in
        ''' place when CaricaAgente is called.
        ''' </summary>
        Sub New(ByVal IDAgente As Integer)
            carica_TipoProvvigioni()
            _Agente.ID = IDAgente
            CaricaAgente()
        End Sub

        ''' <summary>
        ''' Calls Open before carica_TipoProvvigioni; no agent ID is set on this path.
        ''' </summary>
        Public Sub New()
            Open()
            carica_TipoProvvigioni()
        End Sub

    End Class


End Class
