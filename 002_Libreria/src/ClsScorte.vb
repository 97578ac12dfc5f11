''' <summary>
''' Holds the reorder settings of one article and also loads a list of such settings for a category.
''' The constructor that takes an article ID fills the single record from the Scorte query, and the
''' properties edit that record. save turns the two enums back into one-hot flag columns, inserting
''' when ID is zero and updating otherwise. AllScorteOpen fills a separate array that AllScorteItem
''' and AllScorteCount read, and it resets the single record first.
''' </summary>
Public Class ClsScorte
    ''' <summary>
    ''' Settings for one article; ID stays zero until the record is loaded or saved.
    ''' </summary>
    Structure Scorta
        Dim ID As Integer
        Dim IDArt As Integer
        Dim TipoRiordino As TipoRiordine
        Dim ScortaMinima As Double
        Dim RiordinoMinimo As Double
        Dim RiordinoMax As Double
        Dim Cadenza As TipoCadenza
    End Structure

    ''' <summary>
    ''' One row of the category listing: the article's settings plus description, code, quantity,
    ''' ratio and consumption read from the same row.
    ''' </summary>
    Public Structure StrScorteCatego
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
    ''' Filled only by AllScorteOpen and stays Nothing until then, which AllScorteItem and
    ''' AllScorteCount treat as empty.
    ''' </summary>
    Private _AllScorte() As StrScorteCatego

    Public Enum TipoCadenza
        Settimanale
        Bisettimanale
        Mensile
        Bimestrale
        Trimestrale
        Quadrimestrale
        Annuale
        NumGiorni
    End Enum

    Public Enum TipoRiordine
        ScortaMinMax
        Consumo
        ConsumoAndScortaMinima
        None
    End Enum

    ''' <summary>
    ''' Defaults are a weekly period, the Consumo rule, zero thresholds and ID zero, so a later save
    ''' inserts.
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

    Public Sub New()
        ImpostaScortaInizio()
    End Sub

    ''' <summary>
    ''' When nothing matches, the defaults stay but IDArt already holds the given ID, so save
    ''' creates a record for it.
    ''' </summary>
    Public Sub New(ByVal IDArt As Integer)
        ImpostaScortaInizio()
        _IDArt = IDArt
        _Scorta.IDArt = _IDArt
        ' An Integer compared with Nothing is compared with zero, so an ID of 0 skips the query
        ' and keeps the defaults.
        If _IDArt = Nothing Then Exit Sub
        Dim q As New QueryGest("Scorte")
        q.Item(0).Valore = IDArt
        ' If the query returns several rows, each one overwrites the record and the last one wins.
        For Each R As DataRow In q.Dtable.Rows
            _Scorta.ID = R("ID")
            _Scorta.IDArt = R("IDArt")
            ' Later checks override earlier ones, so RiordMax and RiordConsSM both true gives
            ' ConsumoAndScortaMinima; None comes only from all three flags being zero, since
            ' RiordNone is not read.
            If R("RiordMax") = True Then _Scorta.TipoRiordino = TipoRiordine.ScortaMinMax
            If R("RiordConsumo") = True Then _Scorta.TipoRiordino = TipoRiordine.Consumo
            If R("RiordConsSM") = True Then _Scorta.TipoRiordino = TipoRiordine.ConsumoAndScortaMinima
            If R("RiordMax") = 0 And R("RiordConsumo") = 0 And R("RiordConsSM") = 0 Then _Scorta.TipoRiordino = TipoRiordine.None
            ' With no period flag set, the weekly default remains; with several set, the last in
            ' this order wins.
            If R("CSettimanale") = True Then _Scorta.Cadenza = TipoCadenza.Settimanale
            If R("Bisettimanale") = True Then _Scorta.Cadenza = TipoCadenza.Bisettimanale
            If R("Mensile") = True Then _Scorta.Cadenza = TipoCadenza.Mensile
            If R("Bimestrale") = True Then _Scorta.Cadenza = TipoCadenza.Bimestrale
            If R("Trimestrale") = True Then _Scorta.Cadenza = TipoCadenza.Trimestrale
            If R("Quadrimestrale") = True Then _Scorta.Cadenza = TipoCadenza.Quadrimestrale
            If R("Annuale") = True Then _Scorta.Cadenza = TipoCadenza.Annuale
            If R("Giorni") = True Then _Scorta.Cadenza = TipoCadenza.NumGiorni
            _Scorta.ScortaMinima = R("ScortaMinima")
            _Scorta.RiordinoMinimo = R("RiordScortaMinima")
            _Scorta.RiordinoMax = R("RiordScortaMax")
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

    Public Sub save()
        ' Zero counts as Nothing here, so a record without an article is refused with a message
        ' and nothing is written.
        If _Scorta.IDArt = Nothing Then
            MsgBox("Attenzione!!! nessun valore per IDArticolo", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dbase.SQLField("IDArt") = _Scorta.IDArt
        Dbase.SQLField("RiordScortaMax") = _Scorta.RiordinoMax
        Dbase.SQLField("RiordScortaMinima") = _Scorta.RiordinoMinimo
        Dbase.SQLField("ScortaMinima") = _Scorta.ScortaMinima
        ' Every flag is cleared before the matching one is set, so exactly one period column is 1.
        Dbase.SQLField("CSettimanale") = 0
        Dbase.SQLField("Bisettimanale") = 0
        Dbase.SQLField("Mensile") = 0
        Dbase.SQLField("Bimestrale") = 0
        Dbase.SQLField("Trimestrale") = 0
        Dbase.SQLField("Quadrimestrale") = 0
        Dbase.SQLField("Annuale") = 0
        Dbase.SQLField("Giorni") = 0
        Select Case _Scorta.Cadenza
            Case TipoCadenza.Settimanale : Dbase.SQLField("CSettimanale") = 1
            Case TipoCadenza.Bisettimanale : Dbase.SQLField("Bisettimanale") = 1
            Case TipoCadenza.Mensile : Dbase.SQLField("Mensile") = 1
            Case TipoCadenza.Bimestrale : Dbase.SQLField("Bimestrale") = 1
            Case TipoCadenza.Trimestrale : Dbase.SQLField("Trimestrale") = 1
            Case TipoCadenza.Quadrimestrale : Dbase.SQLField("Quadrimestrale") = 1
            Case TipoCadenza.Annuale : Dbase.SQLField("Annuale") = 1
            Case TipoCadenza.NumGiorni : Dbase.SQLField("Giorni") = 1
        End Select
        ' Same scheme for the rule; unlike loading, save does write RiordNone.
        Dbase.SQLField("RiordMax") = 0
        Dbase.SQLField("RiordConsumo") = 0
        Dbase.SQLField("RiordConsSM") = 0
        Dbase.SQLField("RiordNone") = 0
        Select Case _Scorta.TipoRiordino
            Case TipoRiordine.ScortaMinMax : Dbase.SQLField("RiordMax") = 1
            Case TipoRiordine.Consumo : Dbase.SQLField("RiordConsumo") = 1
            Case TipoRiordine.ConsumoAndScortaMinima : Dbase.SQLField("RiordConsSM") = 1
            Case TipoRiordine.None : Dbase.SQLField("RiordNone") = 1
        End Select
        ' ID zero means the record was never stored, so it is inserted and the new ID is kept; a
        ' second save then updates.
        If _Scorta.ID = Nothing Then
            Dbase.SQLAddrecord("riordino")
            _Scorta.ID = Dbase.LastID("riordino")
        Else
            Dbase.SQLUpdateRecord("riordino", "ID = " & _Scorta.ID)
        End If
    End Sub

    ''' <summary>
    ''' Loads the settings and figures for the articles of one category into _AllScorte, discarding
    ''' any single record loaded earlier.
    ''' </summary>
    Public Sub AllScorteOpen(ByVal IDCatego As Integer)
        Dim Str As StrScorteCatego
        ImpostaScortaInizio()
        ' Empties any ScorteCatego table already in the shared dataset before the query runs.
        If Dbase.myDataSet.Tables.Contains("ScorteCatego") Then Dbase.myDataSet.Tables("ScorteCatego").Clear()
        Dim Q As New QueryGest("ScorteCatego")
        ' Midnight seven days ago: a run at 15:30 on the 10th gives 00:00 on the 3rd, set after
        ' the category ID.
        Dim DateReq As Date = Date.Now.AddDays(-7).Date
        Q.Item(0).Valore = IDCatego
        Q.Item(1).Valore = DateReq
        ' Zero rows gives ReDim(-1), an empty array with Length 0.
        ReDim _AllScorte(Q.Dtable.Rows.Count - 1)
        Dim I As Integer = 0
        For Each R As DataRow In Q.Dtable.Rows
            ' Reset for each row so that no values carry over from the previous one; an unset
            ' period then reads as Settimanale.
            Str = Nothing
            Str.Scorta.ID = R("ID")
            Str.Scorta.IDArt = R("IDArt")
            If R("RiordMax") = True Then Str.Scorta.TipoRiordino = TipoRiordine.ScortaMinMax
            If R("RiordConsumo") = True Then Str.Scorta.TipoRiordino = TipoRiordine.Consumo
            If R("RiordConsSM") = True Then Str.Scorta.TipoRiordino = TipoRiordine.ConsumoAndScortaMinima
            If R("RiordMax") = 0 And R("RiordConsumo") = 0 And R("RiordConsSM") = 0 Then Str.Scorta.TipoRiordino = TipoRiordine.None
            If R("CSettimanale") = True Then Str.Scorta.Cadenza = TipoCadenza.Settimanale
            If R("Bisettimanale") = True Then Str.Scorta.Cadenza = TipoCadenza.Bisettimanale
            If R("Mensile") = True Then Str.Scorta.Cadenza = TipoCadenza.Mensile
            If R("Bimestrale") = True Then Str.Scorta.Cadenza = TipoCadenza.Bimestrale
            If R("Trimestrale") = True Then Str.Scorta.Cadenza = TipoCadenza.Trimestrale
            If R("Quadrimestrale") = True Then Str.Scorta.Cadenza = TipoCadenza.Quadrimestrale
            If R("Annuale") = True Then Str.Scorta.Cadenza = TipoCadenza.Annuale
            If R("Giorni") = True Then Str.Scorta.Cadenza = TipoCadenza.NumGiorni
            Str.Scorta.ScortaMinima = R("ScortaMinima")
            Str.Scorta.RiordinoMinimo = R("RiordScortaMinima")
            Str.Scorta.RiordinoMax = R("RiordScortaMax")
            Str.Descrizione = R("Descrizione")
            Str.CodiceArticolo = R("CodiceArticolo")
            Str.Rapporto = R("rapporto")
            Str.Quantita = R("Quantita")
            Str.consumo = R("Consumo")
            _AllScorte(I) = Str : I += 1
        Next
    End Sub

    ''' <summary>
    ''' Returns a default structure when nothing is loaded; an index past the end gives the last
    ''' element, so index 9 on 4 items gives item 3.
    ''' </summary>
    Public ReadOnly Property AllScorteItem(ByVal index As Short) As StrScorteCatego
        Get
            Dim R As StrScorteCatego
            If _AllScorte Is Nothing Then Return R
            If index > _AllScorte.Length - 1 Then
                Return _AllScorte(_AllScorte.Length - 1)
            Else
                Return _AllScorte(index)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Zero both before any load and after a load with no rows.
    ''' </summary>
    Public Function AllScorteCount() As Integer
        If _AllScorte Is Nothing Then
            Return 0
        Else
            Return _AllScorte.Length
        End If
    End Function

End Class
