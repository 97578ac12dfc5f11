''' <summary>
''' Holds the reorder settings of one article and loads, saves and lists them. A stored row keeps
''' its reorder type as the flags RiordMax, RiordConsumo and RiordConsSM, and its cadence as one
''' flag column per period. Loading turns those flags into the TipoRiordine and TipoCadenza enums,
''' and save turns the enums back into flags, clearing them all before setting any. The
''' single-article record lives in _Scorta, filled by the IDArt constructor and written by save,
''' while AllScorteOpen fills _AllScorte for a whole category, read through AllScorteCount and
''' AllScorteItem. AllScorteOpen also resets _Scorta, so calling it discards the single-article
''' values held there.
''' </summary>
Public Class ClsScorte
    Enum TipoRiordine
        ScortaMinMax
        Consumo
        ConsumoAndScortaMinima
        ScortaMinimaNoConsumo
        None
    End Enum
    Enum TipoCadenza
        Settimanale = 0
        Bisettimanale = 1
        Mensile = 2
        Bimestrale = 3
        Trimestrale = 4
        Quadrimestrale = 5
        Annuale = 6
        NumGiorni = 7
    End Enum
    Structure Scorta
        Public ID As Integer
        Public IDArt As Integer
        Public TipoRiordino As TipoRiordine
        Public ScortaMinima As Double
        Public RiordinoMinimo As Double
        Public RiordinoMax As Double
        Public Cadenza As TipoCadenza
    End Structure
    Structure StrScorteCatego
        Dim Scorta As Scorta
        Dim Descrizione As String
        Dim CodiceArticolo As String
        Dim Quantita As Double
        Dim Rapporto As Double
        Dim consumo As Double
    End Structure
    Private _Scorta As Scorta
    Private _IDArt As Integer = 0
    ''' <summary>
    ''' Stays Nothing until AllScorteOpen runs; AllScorteItem and AllScorteCount both check for
    ''' that.
    ''' </summary>
    Private _AllScorte() As StrScorteCatego
    Public Sub New()
        ImpostaScortaInizio()
    End Sub
    ''' <summary>
    ''' ID 0 marks a record not yet stored, with cadence Settimanale and reorder type Consumo. Both
    ''' constructors and AllScorteOpen start from these values.
    ''' </summary>
    Private Sub ImpostaScortaInizio()
        _Scorta.ID = 0
        _Scorta.IDArt = 0
        _Scorta.Cadenza = TipoCadenza.Settimanale
        _Scorta.RiordinoMax = 0
        _Scorta.RiordinoMinimo = 0
        _Scorta.ScortaMinima = 0
        _Scorta.TipoRiordino = TipoRiordine.Consumo
    End Sub
    ''' <summary>
    ''' Loads the settings of article IDArt; with IDArt 0 the defaults are kept and no query runs.
    ''' If the query returns several rows, each one overwrites _Scorta, so the last row wins. With
    ''' no rows the defaults remain but IDArt is still set, so a later save inserts a new record.
    ''' </summary>
    Public Sub New(ByVal IDArt As Integer)
        ImpostaScortaInizio()
        _IDArt = IDArt
        _Scorta.IDArt = _IDArt
        If _IDArt = 0 Then Exit Sub
        Dim QYScorta As New QueryGest("Scorte")
        QYScorta.Item(0).Valore = IDArt
        Dim row As DataRow
        For Each row In QYScorta.Dtable.rows
            _Scorta.ID = row.Item("ID")
            _Scorta.IDArt = row.Item("IDArt")
            ' The checks run in order and a later match overrides an earlier one. With RiordMax
            ' and RiordConsumo true and RiordConsSM false, the type ends as Consumo, not
            ' ScortaMinMax.
            If row.Item("RiordMax") = True Then _Scorta.TipoRiordino = TipoRiordine.ScortaMinMax
            If row.Item("RiordConsumo") = True And row.Item("RiordConsSM") = False Then _Scorta.TipoRiordino = TipoRiordine.Consumo
            If row.Item("RiordConsSM") = True And row.Item("RiordConsumo") = True Then _Scorta.TipoRiordino = TipoRiordine.ConsumoAndScortaMinima
            If row.Item("RiordConsSM") = True And row.Item("RiordConsumo") = False Then _Scorta.TipoRiordino = TipoRiordine.ScortaMinimaNoConsumo
            ' All three flags off gives None. Save writes None as RiordNone, a column this load
            ' does not read.
            If row.Item("RiordMax") = 0 And row.Item("RiordConsumo") = 0 And row.Item("RiordConsSM") = 0 Then _Scorta.TipoRiordino = TipoRiordine.None
            ' If several cadence flags are set, the last true one in this list wins. If none is
            ' set, the cadence stays at the Settimanale default.
            If row.Item("CSettimanale") = True Then _Scorta.Cadenza = TipoCadenza.Settimanale
            If row.Item("Bisettimanale") = True Then _Scorta.Cadenza = TipoCadenza.Bisettimanale
            If row.Item("Mensile") = True Then _Scorta.Cadenza = TipoCadenza.Mensile
            If row.Item("Bimestrale") = True Then _Scorta.Cadenza = TipoCadenza.Bimestrale
            If row.Item("Trimestrale") = True Then _Scorta.Cadenza = TipoCadenza.Trimestrale
            If row.Item("Quadrimestrale") = True Then _Scorta.Cadenza = TipoCadenza.Quadrimestrale
            If row.Item("Annuale") = True Then _Scorta.Cadenza = TipoCadenza.Annuale
            If row.Item("Giorni") = True Then _Scorta.Cadenza = TipoCadenza.NumGiorni
            _Scorta.ScortaMinima = row.Item("ScortaMinima")
            _Scorta.RiordinoMinimo = row.Item("RiordScortaMinima")
            _Scorta.RiordinoMax = row.Item("RiordScortaMax")
        Next

    End Sub
    Public Property CadenzaConsumo() As TipoCadenza
        Get
            Return _Scorta.Cadenza
        End Get
        Set(ByVal value As TipoCadenza)
            _Scorta.Cadenza = value
        End Set
    End Property
    Public Property TipoRiordino() As TipoRiordine
        Get
            Return _Scorta.TipoRiordino
        End Get
        Set(ByVal value As TipoRiordine)
            _Scorta.TipoRiordino = value
        End Set
    End Property
    ''' <summary>
    ''' Keeps _IDArt and _Scorta.IDArt in step; save checks only _Scorta.IDArt.
    ''' </summary>
    Public Property IDArt() As Integer
        Get
            Return _Scorta.IDArt
        End Get
        Set(ByVal value As Integer)
            _Scorta.IDArt = value
            _IDArt = value
        End Set
    End Property
    Public Property ScortaMinima() As Double
        Get
            Return _Scorta.ScortaMinima
        End Get
        Set(ByVal value As Double)
            _Scorta.ScortaMinima = value
        End Set
    End Property
    Public Property RiordinoMinimo() As Double
        Get
            Return _Scorta.RiordinoMinimo
        End Get
        Set(ByVal value As Double)
            _Scorta.RiordinoMinimo = value
        End Set
    End Property
    Public Property RiordinoMax() As Double
        Get
            Return _Scorta.RiordinoMax
        End Get
        Set(ByVal value As Double)
            _Scorta.RiordinoMax = value
        End Set
    End Property
    Public ReadOnly Property ID() As Integer
        Get
            Return _Scorta.ID
        End Get
    End Property

    ''' <summary>
    ''' Writes _Scorta to the riordino table through Dbase's SQLField buffer. With IDArt 0 it only
    ''' shows a message and writes nothing, so ID stays 0.
    ''' </summary>
    Public Sub save()
        If _Scorta.IDArt = 0 Then
            MsgBox("Attenzione!!! nessun valore per IDArticolo", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dbase.SQLField("IDArt") = _Scorta.IDArt
        Dbase.SQLField("RiordScortaMax") = _Scorta.RiordinoMax
        Dbase.SQLField("RiordScortaMinima") = _Scorta.RiordinoMinimo
        Dbase.SQLField("ScortaMinima") = _Scorta.ScortaMinima
        ' Every cadence flag is cleared before the matching one is set, so the stored row has at
        ' most one cadence flag on. Reloading then maps it back to the same TipoCadenza.
        Dbase.SQLField("CSettimanale") = 0
        Dbase.SQLField("Bisettimanale") = 0
        Dbase.SQLField("Mensile") = 0
        Dbase.SQLField("Bimestrale") = 0
        Dbase.SQLField("Trimestrale") = 0
        Dbase.SQLField("Quadrimestrale") = 0
        Dbase.SQLField("Annuale") = 0
        Dbase.SQLField("Giorni") = 0
        Select Case _Scorta.Cadenza
            Case TipoCadenza.Settimanale
                Dbase.SQLField("CSettimanale") = 1
            Case TipoCadenza.Bisettimanale
                Dbase.SQLField("Bisettimanale") = 1
            Case TipoCadenza.Mensile
                Dbase.SQLField("Mensile") = 1
            Case TipoCadenza.Bimestrale
                Dbase.SQLField("Bimestrale") = 1
            Case TipoCadenza.Trimestrale
                Dbase.SQLField("Trimestrale") = 1
            Case TipoCadenza.Quadrimestrale
                Dbase.SQLField("Quadrimestrale") = 1
            Case TipoCadenza.Annuale
                Dbase.SQLField("Annuale") = 1
            Case TipoCadenza.NumGiorni
                Dbase.SQLField("Giorni") = 1
        End Select
        ' The reorder flags follow the same pattern. ConsumoAndScortaMinima sets RiordConsumo and
        ' RiordConsSM, which reload reads back as ConsumoAndScortaMinima, while
        ' ScortaMinimaNoConsumo sets only RiordConsSM.
        Dbase.SQLField("RiordMax") = 0
        Dbase.SQLField("RiordConsumo") = 0
        Dbase.SQLField("RiordConsSM") = 0
        Dbase.SQLField("RiordNone") = 0
        Select Case _Scorta.TipoRiordino
            Case TipoRiordine.ScortaMinMax
                Dbase.SQLField("RiordMax") = 1
            Case TipoRiordine.Consumo
                Dbase.SQLField("RiordConsumo") = 1
            Case TipoRiordine.ConsumoAndScortaMinima
                Dbase.SQLField("RiordConsumo") = 1
                Dbase.SQLField("RiordConsSM") = 1
            Case TipoRiordine.ScortaMinimaNoConsumo
                Dbase.SQLField("RiordConsumo") = 0
                Dbase.SQLField("RiordConsSM") = 1
            Case TipoRiordine.None
                Dbase.SQLField("RiordNone") = 1
        End Select
        ' ID 0 means there is no stored record yet; the new ID is read back after the insert.
        If _Scorta.ID = 0 Then
            Dbase.SQLAddrecord("riordino")
            _Scorta.ID = Dbase.LastID("riordino")
        Else
            Dbase.SQLUpdateRecord("riordino", "ID = " & _Scorta.ID)
        End If

    End Sub
    ''' <summary>
    ''' Fills _AllScorte with the reorder settings, description, code, ratio, quantity and
    ''' consumption of each row the ScorteCatego query returns. The query is given the category
    ''' IDCatego and a date seven days back.
    ''' </summary>
    Public Sub AllScorteOpen(ByVal IDCatego As Integer)
        Dim DataOld As Date

        ImpostaScortaInizio()
        ' Clearing the cached ScorteCatego table in Dbase.myDataSet keeps rows from a previous
        ' call out of this result.
        If Dbase.myDataSet.Tables.Contains("ScorteCatego") = True Then
            Dbase.myDataSet.Tables("ScorteCatego").Clear()
        End If
        Dim QYScorta As New QueryGest("ScorteCatego")
        ' ToShortDateString drops the time, and assigning the text back to the Date gives midnight
        ' of that day. For example, at 15:30 on the 10th, DataOld becomes 00:00 on the 3rd.
        DataOld = Date.Now.AddDays(-7).ToShortDateString
        QYScorta.Item(0).Valore = IDCatego
        QYScorta.Item(1).Valore = DataOld
        ' One slot per returned row; with no rows the bound is -1 and the array is empty, so
        ' AllScorteCount returns 0.
        ReDim _AllScorte(QYScorta.Dtable.Rows.Count - 1)
        Dim row As DataRow
        Dim Scorta As StrScorteCatego
        Dim i As Integer = 0
        For Each row In QYScorta.Dtable.rows
            ' A new structure starts with every field zero, so its cadence is Settimanale when no
            ' cadence flag below is set.
            Scorta = New StrScorteCatego
            Scorta.Scorta.ID = row.Item("ID")
            Scorta.Scorta.IDArt = row.Item("IDArt")
            If row.Item("RiordMax") = True Then Scorta.Scorta.TipoRiordino = TipoRiordine.ScortaMinMax
            If row.Item("RiordConsumo") = True Then Scorta.Scorta.TipoRiordino = TipoRiordine.Consumo
            ' RiordConsSM with RiordConsumo gives ConsumoAndScortaMinima, RiordConsSM alone gives
            ' ScortaMinimaNoConsumo, as in the constructor.
            If row.Item("RiordConsSM") = True And row.Item("RiordConsumo") = True Then Scorta.Scorta.TipoRiordino = TipoRiordine.ConsumoAndScortaMinima
            If row.Item("RiordConsSM") = True And row.Item("RiordConsumo") = False Then Scorta.Scorta.TipoRiordino = TipoRiordine.ScortaMinimaNoConsumo
            If row.Item("RiordMax") = 0 And row.Item("RiordConsumo") = 0 And row.Item("RiordConsSM") = 0 Then Scorta.Scorta.TipoRiordino = TipoRiordine.None
            If row.Item("CSettimanale") = True Then Scorta.Scorta.Cadenza = TipoCadenza.Settimanale
            If row.Item("Bisettimanale") = True Then Scorta.Scorta.Cadenza = TipoCadenza.Bisettimanale
            If row.Item("Mensile") = True Then Scorta.Scorta.Cadenza = TipoCadenza.Mensile
            If row.Item("Bimestrale") = True Then Scorta.Scorta.Cadenza = TipoCadenza.Bimestrale
            If row.Item("Trimestrale") = True Then Scorta.Scorta.Cadenza = TipoCadenza.Trimestrale
            If row.Item("Quadrimestrale") = True Then Scorta.Scorta.Cadenza = TipoCadenza.Quadrimestrale
            If row.Item("Annuale") = True Then Scorta.Scorta.Cadenza = TipoCadenza.Annuale
            If row.Item("Giorni") = True Then Scorta.Scorta.Cadenza = TipoCadenza.NumGiorni
            Scorta.Scorta.ScortaMinima = row.Item("ScortaMinima")
            Scorta.Scorta.RiordinoMinimo = row.Item("RiordScortaMinima")
            Scorta.Scorta.RiordinoMax = row.Item("RiordScortaMax")
            Scorta.Descrizione = row.Item("Descrizione")
            Scorta.CodiceArticolo = row.Item("CodiceArticolo")
            Scorta.Rapporto = row.Item("rapporto")
            Scorta.Quantita = row.Item("Quantita")
            Scorta.consumo = row.Item("Consumo")
            _AllScorte(i) = Scorta
            i += 1
        Next
    End Sub
    ''' <summary>
    ''' With nothing loaded, returns a structure with every field zero or Nothing. An index past the
    ''' end returns the last entry: with three entries, index 5 gives entry 2.
    ''' </summary>
    Public Function AllScorteItem(ByVal index As Int16) As StrScorteCatego
        Dim Scorta As StrScorteCatego
        If _AllScorte Is Nothing Then Return Scorta
        If index > _AllScorte.Length - 1 Then
            Return _AllScorte(_AllScorte.Length - 1)
        Else
            Return _AllScorte(index)
        End If
    End Function
    ''' <summary>
    ''' Returns 0 both before any AllScorteOpen call and after one that found no rows.
    ''' </summary>
    Public Function AllScorteCount() As Integer
        If _AllScorte Is Nothing Then Return 0
        Return _AllScorte.Length
    End Function
End Class
