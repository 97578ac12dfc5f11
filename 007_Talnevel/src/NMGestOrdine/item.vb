' Keeps the orders of restaurant tables in memory. Items holds one Item per table. Each Item
' carries the table's room, state, waiter, waiting time and a ClOrdine. ClOrdine holds the order
' lines as ClsRistoOrdine objects, and each line has an array of ClsSupplementi. Both collections
' are plain arrays that start as Nothing and grow by one slot per new entry, and a write-only Add
' property replaces an existing entry whose key matches. Items keys on table and room together,
' while ClOrdine keys on ID, article and format together.
Namespace NMGestOrdine
#Region "CLASSE ITEMS PER LA GESTIONE DEGLI ORDINI NEI TAVOLI"
    Public Class Items

        ''' <summary>
        ''' Nothing until the first Add; Count reports 0 in that state, so callers should check
        ''' Count before indexing.
        ''' </summary>
        Private _Ordini() As Item
        Public ReadOnly Property Count() As Integer
            Get
                If _Ordini Is Nothing Then Return 0
                Return _Ordini.Length
            End Get
        End Property
        ''' <summary>
        ''' No bounds check: an index past the end raises IndexOutOfRangeException, and any index
        ''' used before the first Add fails because the array is Nothing. Setting replaces the slot
        ''' without the table/room key check that Add applies.
        ''' </summary>
        Default Public Property Item(ByVal index As Int16) As Item
            Get
                Return _Ordini(index)
            End Get
            Set(ByVal Value As Item)
                _Ordini(index) = Value
            End Set
        End Property
        ''' <summary>
        ''' Used as "Add = item"; it works as an upsert rather than a plain append.
        ''' </summary>
        Public WriteOnly Property Add() As Item
            Set(ByVal value As Item)
                If _Ordini Is Nothing Then
                    ReDim _Ordini(0)
                    _Ordini(0) = value
                    Exit Property
                End If
                ' Linear scan: an entry with the same Tavolo and Sala is overwritten in place, so
                ' Count stays the same and table 5 in room 1 never appears twice.
                For t As Int16 = 0 To _Ordini.Length - 1
                    If _Ordini(t).Tavolo = value.Tavolo And _Ordini(t).Sala = value.Sala Then
                        _Ordini(t) = value : Exit Property
                    End If
                Next
                ' The new upper bound equals the old length, so the array grows by exactly one.
                ' With 3 entries (indices 0..2) it becomes 0..3 and the value lands at index 3.
                ReDim Preserve _Ordini(_Ordini.Length)
                _Ordini(_Ordini.Length - 1) = value
            End Set
        End Property

    End Class
    Public Class Item
        Private _Tavolo As Integer
        Private _Sala As Integer
        ''' <summary>
        ''' Defaults to Libero, the enum's 0 value, until set.
        ''' </summary>
        Private _Stato As EnuStatoTavolo
        ''' <summary>
        ''' When unset, it holds Date's default value (midnight, 1 January of year 1).
        ''' </summary>
        Private _TempoAttesa As Date
        ''' <summary>
        ''' Structure: getting Cameriere returns a copy, so changing fields of the returned value
        ''' does not change this Item; assign a whole StrCameriere back instead.
        ''' </summary>
        Private _Cameriere As StrCameriere
        ''' <summary>
        ''' Nothing until assigned; Item never creates one itself.
        ''' </summary>
        Private _Ordine As ClOrdine

        Public Property Tavolo() As Integer
            Get
                Return _Tavolo
            End Get
            Set(ByVal Value As Integer)
                _Tavolo = Value
            End Set
        End Property
        Public Property Sala() As Integer
            Get
                Return _Sala
            End Get
            Set(ByVal Value As Integer)
                _Sala = Value
            End Set
        End Property
        Public Property Stato() As EnuStatoTavolo
            Get
                Return _Stato
            End Get
            Set(ByVal Value As EnuStatoTavolo)
                _Stato = Value
            End Set
        End Property
        Public Property Ordine() As ClOrdine
            Get
                Return _Ordine
            End Get
            Set(ByVal Value As ClOrdine)
                _Ordine = Value
            End Set
        End Property
        Public Property Cameriere() As StrCameriere
            Get
                Return _Cameriere
            End Get
            Set(ByVal Value As StrCameriere)
                _Cameriere = Value
            End Set
        End Property
        Public Property TempoAttesa() As Date
            Get
                Return _TempoAttesa
            End Get
            Set(ByVal Value As Date)
                _TempoAttesa = Value
            End Set
        End Property

        ''' <summary>
        ''' Ignores this Item's own data and forwards the index to CBase.Sales, returning that
        ''' result as Object.
        ''' </summary>
        Default Public ReadOnly Property Sales(ByVal index As Int16) As Object
            Get
                Return CBase.Sales(index)
            End Get
        End Property
        Public Class ClOrdine

            ''' <summary>
            ''' Same lifecycle as in Items: Nothing until the first Add, then one slot per distinct
            ''' line.
            ''' </summary>
            Private _Ordini() As ClsRistoOrdine
            Public ReadOnly Property Count() As Integer
                Get
                    If _Ordini Is Nothing Then Return 0
                    Return _Ordini.Length
                End Get
            End Property
            ''' <summary>
            ''' Unlike Items, an index past the last slot yields Nothing on get and is ignored on
            ''' set. It still reads _Ordini.Length, so it needs at least one Add first.
            ''' </summary>
            Default Public Property Item(ByVal index As Int16) As ClsRistoOrdine
                Get
                    If index > _Ordini.Length - 1 Then Return Nothing
                    Return _Ordini(index)
                End Get
                Set(ByVal Value As ClsRistoOrdine)
                    If index > _Ordini.Length - 1 Then Exit Property
                    _Ordini(index) = Value
                End Set
            End Property
            Public WriteOnly Property Add() As ClsRistoOrdine
                Set(ByVal value As ClsRistoOrdine)
                    If _Ordini Is Nothing Then
                        ReDim _Ordini(0)
                        _Ordini(0) = value
                        Exit Property
                    End If
                    For t As Int16 = 0 To _Ordini.Length - 1
                        ' A line matches only when ID, IDArticolo and IDFormato all equal the new
                        ' one's, so the same article in a different format becomes a separate
                        ' line. A match replaces the whole object, including Quantita and
                        ' Supplementi.
                        If _Ordini(t).ID = value.ID And _Ordini(t).IDArticolo = value.IDArticolo And _Ordini(t).IDFormato = value.IDFormato Then
                            _Ordini(t) = value : Exit Property
                        End If
                    Next
                    ' Same one-slot growth as Items.Add: the old length becomes the new upper
                    ' bound.
                    ReDim Preserve _Ordini(_Ordini.Length)
                    _Ordini(_Ordini.Length - 1) = value
                End Set
            End Property
            ''' <summary>
            ''' Writes straight into the slot with no key comparison and no bounds test. An
            ''' out-of-range index therefore raises an exception instead of being ignored as it is
            ''' by the Item setter.
            ''' </summary>
            WriteOnly Property AddModify(ByVal index As Int16) As ClsRistoOrdine
                Set(ByVal Value As ClsRistoOrdine)
                    _Ordini(index) = Value
                End Set
            End Property
        End Class
#Region "ENUMERATI"
        ''' <summary>
        ''' Values count from 0 in declaration order (Libero 0 up to Prenotato 5), so reordering
        ''' them changes the meaning of any stored numeric state.
        ''' </summary>
        Public Enum EnuStatoTavolo
            Libero
            Occupato
            InOrdine
            Consegnato
            Selezionato
            Prenotato
        End Enum
#End Region
#Region "STRUTTURE"
        Public Structure StrCameriere
            Dim ID As Integer
            Dim Nome As String
        End Structure
#End Region
    End Class
    Public Class ClsRistoOrdine
        Private _ID As Integer
        Private _Descrizione As String
        Private _IDArticolo As Integer
        ''' <summary>
        ''' Both default to 0 until set.
        ''' </summary>
        Private _Prezzo, _Quantita As Double
        Private _IDFormato As Integer
        Private _Formato As String
        ''' <summary>
        ''' Passed in and out by reference through Supplementi, so callers editing the array's
        ''' elements change this order line.
        ''' </summary>
        Private _Supplementi() As ClsSupplementi
        Public Property ID() As Integer
            Get
                Return _ID
            End Get
            Set(ByVal Value As Integer)
                _ID = Value
            End Set
        End Property
        Public Property Descrizione() As String
            Get
                Return _Descrizione
            End Get
            Set(ByVal Value As String)
                _Descrizione = Value
            End Set
        End Property
        Public Property IDArticolo() As Integer
            Get
                Return _IDArticolo
            End Get
            Set(ByVal Value As Integer)
                _IDArticolo = Value
            End Set
        End Property
        Public Property Prezzo() As Double
            Get
                Return _Prezzo
            End Get
            Set(ByVal Value As Double)
                _Prezzo = Value
            End Set
        End Property
        Public Property Quantita() As Double
            Get
                Return _Quantita
            End Get
            Set(ByVal Value As Double)
                _Quantita = Value
            End Set
        End Property
        Public Property IDFormato() As Integer
            Get
                Return _IDFormato
            End Get
            Set(ByVal Value As Integer)
                _IDFormato = Value
            End Set
        End Property
        Public Property Formato() As String
            Get
                Return _Formato
            End Get
            Set(ByVal Value As String)
                _Formato = Value
            End Set
        End Property
        Public Property Supplementi() As ClsSupplementi()
            Get
                Return _Supplementi
            End Get
            Set(ByVal Value As ClsSupplementi())
                _Supplementi = Value
            End Set
        End Property

    End Class
    Public Class ClsSupplementi
        Private _IDSupplemento As Integer
        Private _Descrizione As String
        Private _Prezzo As Double
        Private _Aggiunta As Boolean

        Public Property IDSupplemento() As Integer
            Get
                Return _IDSupplemento
            End Get
            Set(ByVal Value As Integer)
                _IDSupplemento = Value
            End Set
        End Property
        Public Property Descrizione() As String
            Get
                Return _Descrizione
            End Get
            Set(ByVal Value As String)
                _Descrizione = Value
            End Set
        End Property
        Public Property Prezzo() As Double
            Get
                Return _Prezzo
            End Get
            Set(ByVal Value As Double)
                _Prezzo = Value
            End Set
        End Property

        Public Property Aggiunta() As Boolean
            Get
                Return _Aggiunta
            End Get
            Set(ByVal Value As Boolean)
                _Aggiunta = Value
            End Set
        End Property
    End Class
#End Region
End Namespace
