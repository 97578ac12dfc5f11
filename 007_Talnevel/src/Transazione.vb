''' <summary>
''' Holds the data of one transaction line: quantity, article, price, discount, department,
''' operator, portion and size flags, plus an StrArtEdicola record and an array of
''' StrRistoraTransazione entries. Each property only stores and returns its backing field without
''' validation, except Descrizione, which falls back to the article's own description when none has
''' been set. No property computes a total from the others.
''' </summary>
Public Class Transazione
    Private _Quantita As Double
    Private _Articolo As ClsArticolo
    Private _Descrizione As String
    Private _Prezzo As Decimal
    Private _reparto As Short
    Private _Sconto As Decimal
    Private _Operatore As String
    Private _MezzaPorzione As Boolean
    Private _PizzaMoltiplicaPanetta As Short
    ''' <summary>
    ''' A value type, so every read of IFEdicola returns a copy of it.
    ''' </summary>
    Public Structure StrArtEdicola
        Public ID As Integer
        Public Uscita As Integer
        Public PrzVendita As Double
        Public PrzAcquisto As Double
        Public Descrizione As String
    End Structure
    Private _IFEdicola As StrArtEdicola
    ''' <summary>
    ''' Used as the element type of the IfRistora array, one entry per line.
    ''' </summary>
    Public Structure StrRistoraTransazione
        Public IDSupple As Integer
        Public Descrizione As String
        Public Aggiunta As Boolean
        Public prezzo As Double
    End Structure
    ''' <summary>
    ''' Stays Nothing until IfRistora is assigned, so callers must check for Nothing before reading
    ''' its length or elements.
    ''' </summary>
    Private _IFRistora() As StrRistoraTransazione
    Private _Big As Boolean
    Public Property Ristora_Big() As Boolean
        Get
            Return _Big
        End Get
        Set(ByVal value As Boolean)
            _Big = value
        End Set
    End Property
    Private _Mini As Boolean
    Public Property Ristora_Mini() As Boolean
        Get
            Return _Mini
        End Get
        Set(ByVal value As Boolean)
            _Mini = value
        End Set
    End Property
    Public Property PizzaMoltiplicaPanetta() As Short
        Get
            Return _PizzaMoltiplicaPanetta
        End Get
        Set(ByVal value As Short)
            _PizzaMoltiplicaPanetta = value
        End Set
    End Property
    Public Property MezzaPorzione() As Boolean
        Get
            Return _MezzaPorzione
        End Get
        Set(ByVal value As Boolean)
            _MezzaPorzione = value
        End Set
    End Property
    ''' <summary>
    ''' Arrays are reference types, so the getter hands back the stored array itself and changes to
    ''' its elements are seen by this object.
    ''' </summary>
    Public Property IfRistora() As StrRistoraTransazione()
        Get
            Return _IFRistora
        End Get
        Set(ByVal value As StrRistoraTransazione())
            _IFRistora = value
        End Set
    End Property
    ''' <summary>
    ''' Because StrArtEdicola is a structure, code like t.IFEdicola.ID = 5 does not compile; callers
    ''' must fill a whole StrArtEdicola and then assign it here.
    ''' </summary>
    Public Property IFEdicola() As StrArtEdicola
        Get
            Return _IFEdicola
        End Get
        Set(ByVal value As StrArtEdicola)
            _IFEdicola = value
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
    Public Property Articolo() As ClsArticolo
        Get
            Return _Articolo
        End Get
        Set(ByVal value As ClsArticolo)
            _Articolo = value
        End Set
    End Property
    Public Property Descrizione() As String
        Get
            ' VB string equality treats Nothing as equal to "", so an unset description also takes
            ' the fallback; reading it then needs Articolo to be set.
            If _Descrizione = "" Then
                'funzion che ritorna la descrizione
                Return _Articolo.descrizione
            Else
                Return _Descrizione
            End If
        End Get
        Set(ByVal value As String)
            _Descrizione = value
        End Set
    End Property


    Public Property Reparto() As Short
        Get
            Return _reparto
        End Get
        Set(ByVal value As Short)
            _reparto = value
        End Set
    End Property

    Public Property prezzo() As Decimal
        Get
            Return _Prezzo
        End Get
        Set(ByVal value As Decimal)
            _Prezzo = value
        End Set
    End Property
    Public Property sconto() As Decimal
        Get
            Return _Sconto
        End Get
        Set(ByVal value As Decimal)
            _Sconto = value
        End Set
    End Property
    Public Property Operatore() As String
        Get
            Return _Operatore
        End Get
        Set(value As String)
            _Operatore = value
        End Set
    End Property



End Class
