''' <summary>
''' Holds the current sale settings as plain properties: price list, quantity, operator, free-price
''' flag, operation type and warehouse, plus running transaction totals and count. Nothing here
''' computes the totals; other code sets and reads these values. The two amount getters return the
''' stored values passed through Format with Generale.CifreDec.
''' </summary>
Public Class VarVendita
    ''' <summary>
    ''' Starting state: price list "DETTAGLIO" with ID 1, quantity 1, and operator "Non Attivo" with
    ''' ID 0, the same name ClsOperatore uses for an unset operator.
    ''' </summary>
    Dim _Listino As String = "DETTAGLIO", _IDListino As Integer = 1, _QuantiV As Decimal = 1, _Operatore As String = "Non Attivo", _IDOperatore As Integer = 0
    Private _ImpTransTot As Double = 0, _ImpTransOperator As Double = 0, _NumTransazioni As Integer = 0
    Private _PrzLibero As Boolean, _TipoOperazione As CLSRegCassa.EnuOperazione = CLSRegCassa.EnuOperazione.Vendita
    Private _magazzino As ClsDocumenti.Magazzini.Magazzino
    Property ImportoTransazioni() As Double
        Get
            ' The stored Double is formatted with Generale.CifreDec and converted back by CDbl, so
            ' the getter can differ from what was set, while the setter keeps the raw value.
            Return CDbl(Format(_ImpTransTot, Generale.CifreDec))
        End Get
        Set(ByVal value As Double)
            _ImpTransTot = value
        End Set
    End Property
    Property ImportoTransazioniOperatore() As Double
        Get
            Return CDbl(Format(_ImpTransOperator, Generale.CifreDec))
        End Get
        Set(ByVal value As Double)
            _ImpTransOperator = value
        End Set
    End Property
    Property NumeroTransazioni() As Integer
        Get
            Return _NumTransazioni
        End Get
        Set(ByVal value As Integer)
            _NumTransazioni = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as Decimal but exposed as Double, so each get and each set converts between the two
    ''' types.
    ''' </summary>
    Property Quantita() As Double
        Get
            Return _QuantiV
        End Get
        Set(ByVal Value As Double)
            _QuantiV = Value
        End Set
    End Property
    Property Operatore() As String
        Get
            Return _Operatore
        End Get
        Set(ByVal Value As String)
            _Operatore = Value
        End Set
    End Property
    Property IDOperatore() As Integer
        Get
            Return _IDOperatore
        End Get
        Set(ByVal Value As Integer)
            _IDOperatore = Value
        End Set
    End Property
    Property Listino() As String
        Get
            Return _Listino
        End Get
        Set(ByVal Value As String)
            _Listino = Value
        End Set
    End Property
    Property IDListino() As Integer
        Get
            Return _IDListino
        End Get
        Set(ByVal Value As Integer)
            _IDListino = Value
        End Set
    End Property
    Property PrezzoLibero() As Boolean
        Get
            Return _PrzLibero
        End Get
        Set(ByVal Value As Boolean)
            _PrzLibero = Value
        End Set
    End Property
    Property TipoOperazione() As CLSRegCassa.EnuOperazione
        Get
            Return _TipoOperazione
        End Get
        Set(ByVal Value As CLSRegCassa.EnuOperazione)
            _TipoOperazione = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds Nothing until assigned; no default warehouse is chosen here.
    ''' </summary>
    Property Magazzino() As ClsDocumenti.Magazzini.Magazzino
        Get
            Return _magazzino
        End Get
        Set(ByVal value As ClsDocumenti.Magazzini.Magazzino)
            _magazzino = value
        End Set
    End Property
End Class
