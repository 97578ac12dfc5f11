''' <summary>
''' Holds one dose: its identity, description, quantity, visibility, display position, image, label
''' and a price for each price list. The constructor sizes the price array from Listini when the
''' object is built and fills it from Listini's items, so the array follows Listini's order and
''' count at that moment. IDAbbinato and Posizione link a dose to its sub-doses. QuDoseIntera and
''' IDDoseS are plain public fields with no logic in this class.
''' </summary>
<Serializable()> Public Class ClsDosi

    <Serializable()> Public Structure StrListini
        Dim ID As Integer
        Dim IDlistino As Integer
        Dim Listino As String
        Dim Prezzo As Double
    End Structure
    Private _ID As Integer
    ''' <summary>
    ''' Sized from Listini.count when the object is built; with a count of 0 the upper bound is -1,
    ''' giving an empty array.
    ''' </summary>
    Private _Listini(Listini.count - 1) As StrListini
    Private _Descrizione As String
    Private _Quantita As Double
    Private _Visibile As Boolean
    Private _IDAbbinato As Integer = 0
    Private _Posizione As Int16 = 0
    Private _img As String = ""
    Private _Etichetta As String = ""
    Public QuDoseIntera As Double
    Public IDDoseS As Integer
    Public Sub New()
        Dim i As Int16
        For i = 0 To Listini.count - 1
            ' Each entry's ID takes the list's IDListino, and every price starts at 0 until a
            ' caller sets it through ArrayListini.
            _Listini(i).ID = Listini.Item(i).IDListino
            _Listini(i).Listino = Listini.Item(i).Listino
            _Listini(i).Prezzo = 0
        Next
    End Sub
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property

    Public Property Descrizione() As String
        Get
            Return _Descrizione
        End Get
        Set(ByVal value As String)
            _Descrizione = value
        End Set
    End Property

    Public Property Quantita() As Double
        Get
            Return _Quantita
        End Get
        Set(ByVal value As Double)
            _Quantita = value
        End Set
    End Property

    Public Property Visibile() As Boolean
        Get
            Return _Visibile
        End Get
        Set(ByVal value As Boolean)
            _Visibile = value
        End Set
    End Property
    'ID Dose principale abbinata da riferimento a alle sottoDosi che sono presenti per lo stesso id
    Public Property IDAbbinato() As Integer
        Get
            Return _IDAbbinato
        End Get
        Set(ByVal value As Integer)
            _IDAbbinato = value
        End Set
    End Property
    'Per gestire la necessità di una posizione sia per le dosi sia per la sua sottodosi abbiamo una variabile comune
    Public Property Posizione() As Int16
        Get
            Return _Posizione
        End Get
        Set(ByVal value As Int16)
            _Posizione = value
        End Set
    End Property


    Public Property Img() As String
        Get
            Return _img
        End Get
        Set(ByVal value As String)
            _img = value
        End Set
    End Property

    Public Property Etichetta() As String
        Get
            Return _Etichetta
        End Get
        Set(ByVal value As String)
            _Etichetta = value
        End Set
    End Property
    Public Property ArrayListini() As StrListini()
        Get
            ' The getter returns the array itself, so changing an element changes this dose's
            ' prices. The setter accepts an array of any length in place of the one built from
            ' Listini.
            Return _Listini
        End Get
        Set(ByVal Arr() As StrListini)
            _Listini = Arr
        End Set
    End Property
End Class
