''' <summary>
''' Holds the reorder settings of one article and, separately, a list of settings for a category,
''' reading and writing them through QueryGest and Generale.Dbase. The constructor that takes an
''' article ID loads its row from the "Scorte" query into _Scorta. During that load, flag columns
''' (one per option) become the TipoRiordine and TipoCadenza enums. The properties then read and
''' change that single record, and save turns the enums back into flags and inserts or updates a
''' "riordino" row. AllScorteOpen fills _AllScorte from the "ScorteCatego" query for a category, and
''' AllScorteItem and AllScorteCount read it back.
''' </summary>
Public Class ClsScorte
    ''' <summary>
    ''' Each value maps to its own flag column (RiordMax, RiordConsumo, RiordConsSM, RiordNone);
    ''' save sets only the matching one to 1.
    ''' </summary>
    Public Enum TipoRiordine
        ScortaMinMax = 0
        Consumo = 1
        ConsumoAndScortaMinima = 2
        None = 3
    End Enum
    ''' <summary>
    ''' Stored as one flag column per value, from CSettimanale to Giorni; the flags, not these
    ''' numbers, are what reach the database.
    ''' </summary>
    Public Enum TipoCadenza
        Settimanale = 0
        Bisettimanale = 1
        Mensile = 2
        Bimestrale = 3
        Trimestrale = 4
        Quadrimestrale = 5
        Annuale = 6
        NumGiorni = 7
    End Enum
    ''' <summary>
    ''' In-memory copy of one riordino row; ID 0 means the row has not been inserted yet, which save
    ''' uses to choose insert over update.
    ''' </summary>
    Public Structure Scorta
        Public ID As Integer
        Public IDArt As Integer
        Public TipoRiordino As TipoRiordine
        Public ScortaMinima As Double
        Public RiordinoMinimo As Double
        Public RiordinoMax As Double
        Public Cadenza As TipoCadenza
    End Structure
    ''' <summary>
    ''' One entry of the category list: the reorder settings plus article description, code,
    ''' quantity, rapporto and consumo taken from the same query row.
    ''' </summary>
    Public Structure StrScorteCatego
        Public Scorta As Scorta
        Public Descrizione As String
        Public CodiceArticolo As String
        Public Quantita As Double
        Public Rapporto As Double
        Public consumo As Double

    End Structure
    ''' <summary>
    ''' _Scorta is the single record the properties and save work on; _IDArt mirrors its IDArt
    ''' through the IDArt setter; _AllScorte is only filled by AllScorteOpen.
    ''' </summary>
    Dim _Scorta As Scorta
    Dim _IDArt As Integer = 0
    Dim _AllScorte() As StrScorteCatego
    Sub New()
        ImpostaScortaInizio()
    End Sub
    ''' <summary>
    ''' Defaults are weekly cadence, Consumo reorder type, zero quantities and ID 0, so an object
    ''' that was never loaded saves as a new row.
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
    ''' An IDArt of 0 keeps the defaults without querying. If the query returns no rows, ID stays 0
    ''' and save inserts; if it returns several, the last row's values win.
    ''' </summary>
    Sub New(ByVal IDArt As Integer)
        Dim Qs As QueryGest
        Dim RowS As DataRow

        ImpostaScortaInizio()
        _IDArt = IDArt
        _Scorta.IDArt = _IDArt

        If _IDArt = 0 Then Exit Sub
        Qs = New QueryGest("Scorte")
        Qs(0).Valore = IDArt

        For Each RowS In Qs.Dtable.Rows
            _Scorta.ID = RowS("ID")
            _Scorta.IDArt = RowS("IDArt")
            ' The flags are checked in order and later matches overwrite earlier ones, e.g. with
            ' RiordMax and RiordConsSM both set the type ends as ConsumoAndScortaMinima.
            If RowS("RiordMax") = True Then
                _Scorta.TipoRiordino = TipoRiordine.ScortaMinMax
            End If
            If RowS("RiordConsumo") = True Then
                _Scorta.TipoRiordino = TipoRiordine.Consumo
            End If
            If RowS("RiordConsSM") = True Then
                _Scorta.TipoRiordino = TipoRiordine.ConsumoAndScortaMinima
            End If

            ' All three flags at 0 gives None; the RiordNone column is not read here.
            If RowS("RiordMax") = 0 And RowS("RiordConsumo") = 0 And RowS("RiordConsSM") = 0 Then
                _Scorta.TipoRiordino = TipoRiordine.None
            End If

            ' If no cadence flag is set, the default Settimanale from ImpostaScortaInizio is kept;
            ' if several are set, the last one checked (Giorni) wins.
            If RowS("CSettimanale") = True Then
                _Scorta.Cadenza = TipoCadenza.Settimanale
            End If

            If RowS("Bisettimanale") = True Then
                _Scorta.Cadenza = TipoCadenza.Bisettimanale
            End If
            If RowS("Mensile") = True Then
                _Scorta.Cadenza = TipoCadenza.Mensile
            End If
            If RowS("Bimestrale") = True Then
                _Scorta.Cadenza = TipoCadenza.Bimestrale
            End If
            If RowS("Trimestrale") = True Then
                _Scorta.Cadenza = TipoCadenza.Trimestrale
            End If
            If RowS("Quadrimestrale") = True Then
                _Scorta.Cadenza = TipoCadenza.Quadrimestrale
            End If
            If RowS("Annuale") = True Then
                _Scorta.Cadenza = TipoCadenza.Annuale
            End If
            If RowS("Giorni") = True Then
                _Scorta.Cadenza = TipoCadenza.NumGiorni
            End If

            _Scorta.ScortaMinima = RowS("ScortaMinima")
            _Scorta.RiordinoMinimo = RowS("RiordScortaMinima")
            _Scorta.RiordinoMax = RowS("RiordScortaMax")
        Next
    End Sub
    Public Property CadenzaConsumo() As TipoCadenza
        Get
            Return _Scorta.Cadenza
        End Get
        Set(ByVal Valore As TipoCadenza)
            _Scorta.Cadenza = Valore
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
    ''' The setter keeps _IDArt and _Scorta.IDArt equal; save reads only _Scorta.IDArt.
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
        Set(ByVal Valore As Double)
            _Scorta.ScortaMinima = Valore
        End Set
    End Property
    Public Property RiordinoMinimo() As Double
        Get
            Return _Scorta.RiordinoMinimo
        End Get
        Set(ByVal Valore As Double)
            _Scorta.RiordinoMinimo = Valore
        End Set
    End Property
    Public Property RiordinoMax() As Double
        Get
            Return _Scorta.RiordinoMax
        End Get
        Set(ByVal Valore As Double)
            _Scorta.RiordinoMax = Valore
        End Set
    End Property
    ''' <summary>
    ''' Read-only: it changes only when a row is loaded or when save inserts a new row.
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return _Scorta.ID
        End Get
    End Property
    ''' <summary>
    ''' Saving is refused without an article, since IDArt 0 is the unset value.
    ''' </summary>
    Public Sub save()
        If _Scorta.IDArt = 0 Then
            MsgBox("Attenzione!!! nessun valore per IDArticolo", MsgBoxStyle.Information)
            Exit Sub
        End If

        Generale.Dbase.SQLField("IDArt") = _Scorta.IDArt
        Generale.Dbase.SQLField("RiordScortaMax") = _Scorta.RiordinoMax
        Generale.Dbase.SQLField("RiordScortaMinima") = _Scorta.RiordinoMinimo
        Generale.Dbase.SQLField("ScortaMinima") = _Scorta.ScortaMinima
        ' Every cadence flag is first cleared, then the one matching Cadenza is set to 1, so a
        ' flag left over from the previously stored cadence is overwritten with 0.
        Generale.Dbase.SQLField("CSettimanale") = 0
        Generale.Dbase.SQLField("Bisettimanale") = 0
        Generale.Dbase.SQLField("Mensile") = 0
        Generale.Dbase.SQLField("Bimestrale") = 0
        Generale.Dbase.SQLField("Trimestrale") = 0
        Generale.Dbase.SQLField("Quadrimestrale") = 0
        Generale.Dbase.SQLField("Annuale") = 0
        Generale.Dbase.SQLField("Giorni") = 0

        Select Case _Scorta.Cadenza
            Case TipoCadenza.Settimanale
                Generale.Dbase.SQLField("CSettimanale") = 1
            Case TipoCadenza.Bisettimanale
                Generale.Dbase.SQLField("Bisettimanale") = 1
            Case TipoCadenza.Mensile
                Generale.Dbase.SQLField("Mensile") = 1
            Case TipoCadenza.Bimestrale
                Generale.Dbase.SQLField("Bimestrale") = 1
            Case TipoCadenza.Trimestrale
                Generale.Dbase.SQLField("Trimestrale") = 1
            Case TipoCadenza.Quadrimestrale
                Generale.Dbase.SQLField("Quadrimestrale") = 1
            Case TipoCadenza.Annuale
                Generale.Dbase.SQLField("Annuale") = 1
            Case TipoCadenza.NumGiorni
                Generale.Dbase.SQLField("Giorni") = 1
        End Select
        ' Same clear-then-set pattern for the reorder type; unlike loading, RiordNone is written
        ' here.
        Generale.Dbase.SQLField("RiordMax") = 0
        Generale.Dbase.SQLField("RiordConsumo") = 0
        Generale.Dbase.SQLField("RiordConsSM") = 0
        Generale.Dbase.SQLField("RiordNone") = 0
        Select Case _Scorta.TipoRiordino
            Case TipoRiordine.ScortaMinMax
                Generale.Dbase.SQLField("RiordMax") = 1
            Case TipoRiordine.Consumo
                Generale.Dbase.SQLField("RiordConsumo") = 1
            Case TipoRiordine.ConsumoAndScortaMinima
                Generale.Dbase.SQLField("RiordConsSM") = 1
            Case TipoRiordine.None
                Generale.Dbase.SQLField("RiordNone") = 1
        End Select

        ' ID 0 means not yet stored: insert and take the new ID from LastID, so a second save on
        ' the same object updates that row instead of adding another.
        If _Scorta.ID = 0 Then
            Call Generale.Dbase.SQLAddrecord("riordino")
            _Scorta.ID = Generale.Dbase.LastID("riordino")
        Else
            Call Generale.Dbase.SQLUpdateRecord("riordino", "ID = " & _Scorta.ID)
        End If
    End Sub
    ''' <summary>
    ''' Loads every setting of category IDCatego into _AllScorte, replacing any earlier list.
    ''' </summary>
    Public Sub AllScorteOpen(ByVal IDCatego As Integer)
        Dim Qs As QueryGest
        Dim RowS As DataRow
        Dim cnt As Integer
        Dim StrScorte As StrScorteCatego
        Dim tc As DataTableCollection
        Dim DateInizio As Date

        ' Also resets the single record in _Scorta to its defaults, so single-article values not
        ' yet saved are lost.
        ImpostaScortaInizio()
        tc = Generale.Dbase.myDataSet.Tables
        ' The ScorteCatego table in the shared dataset is emptied, if it exists, before the query
        ' object of the same name is built.
        If tc.Contains("ScorteCatego") Then
            Generale.Dbase.myDataSet.Tables("ScorteCatego").Clear()

        End If

        Qs = New QueryGest("ScorteCatego")
        ' Second parameter is midnight seven days before now, e.g. a call at 15:30 gives 00:00 of
        ' the same weekday one week earlier.
        DateInizio = Date.Now.AddDays(-7).Date
        Qs(0).Valore = IDCatego
        Qs(1).Valore = DateInizio
        ' The array is sized to the row count; zero rows gives an empty array, so AllScorteCount
        ' returns 0.
        ReDim _AllScorte(Qs.Dtable.Rows.Count - 1)
        cnt = 0
        For Each RowS In Qs.Dtable.Rows
            ' Resetting to Nothing clears every field, so the enums start from value 0
            ' (ScortaMinMax, Settimanale) rather than from the previous row's values.
            StrScorte = Nothing
            StrScorte.Scorta.ID = RowS("ID")
            StrScorte.Scorta.IDArt = RowS("IDArt")
            If RowS("RiordMax") = True Then
                StrScorte.Scorta.TipoRiordino = TipoRiordine.ScortaMinMax
            End If
            If RowS("RiordConsumo") = True Then
                StrScorte.Scorta.TipoRiordino = TipoRiordine.Consumo
            End If
            If RowS("RiordConsSM") = True Then
                StrScorte.Scorta.TipoRiordino = TipoRiordine.ConsumoAndScortaMinima
            End If

            If RowS("RiordMax") = 0 And RowS("RiordConsumo") = 0 And RowS("RiordConsSM") = 0 Then
                StrScorte.Scorta.TipoRiordino = TipoRiordine.None
            End If
            If RowS("CSettimanale") = True Then
                StrScorte.Scorta.Cadenza = TipoCadenza.Settimanale
            End If

            If RowS("Bisettimanale") = True Then
                StrScorte.Scorta.Cadenza = TipoCadenza.Bisettimanale
            End If
            If RowS("Mensile") = True Then
                StrScorte.Scorta.Cadenza = TipoCadenza.Mensile
            End If
            If RowS("Bimestrale") = True Then
                StrScorte.Scorta.Cadenza = TipoCadenza.Bimestrale
            End If
            If RowS("Trimestrale") = True Then
                StrScorte.Scorta.Cadenza = TipoCadenza.Trimestrale
            End If
            If RowS("Quadrimestrale") = True Then
                StrScorte.Scorta.Cadenza = TipoCadenza.Quadrimestrale
            End If
            If RowS("Annuale") = True Then
                StrScorte.Scorta.Cadenza = TipoCadenza.Annuale
            End If
            If RowS("Giorni") = True Then
                StrScorte.Scorta.Cadenza = TipoCadenza.NumGiorni
            End If
            StrScorte.Scorta.ScortaMinima = RowS("ScortaMinima")
            StrScorte.Scorta.RiordinoMinimo = RowS("RiordScortaMinima")
            StrScorte.Scorta.RiordinoMax = RowS("RiordScortaMax")
            StrScorte.Descrizione = RowS("Descrizione")
            StrScorte.CodiceArticolo = RowS("CodiceArticolo")
            StrScorte.Rapporto = RowS("rapporto")
            StrScorte.Quantita = RowS("Quantita")
            StrScorte.consumo = RowS("Consumo")

            _AllScorte(cnt) = StrScorte
            cnt += 1
        Next
    End Sub
    ''' <summary>
    ''' An index past the end returns the last entry, e.g. with 5 entries index 9 gives entry 4.
    ''' Before AllScorteOpen, Nothing yields a default StrScorteCatego with zeroed numbers and
    ''' Nothing strings.
    ''' </summary>
    Public Function AllScorteItem(ByVal index As Int16) As StrScorteCatego
        If _AllScorte Is Nothing Then Return Nothing
        If index > _AllScorte.Length - 1 Then Return _AllScorte(_AllScorte.Length - 1)
        Return _AllScorte(index)
    End Function
    ''' <summary>
    ''' Returns 0 until AllScorteOpen has run.
    ''' </summary>
    Public Function AllScorteCount() As Integer
        If _AllScorte Is Nothing Then Return 0
        Return _AllScorte.Length
    End Function
End Class
