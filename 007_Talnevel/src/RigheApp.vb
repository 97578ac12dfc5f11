''' <summary>
''' Holds one entry's label, name, path, Posizione, IDArt, IndexArt and IDDose, with every field
''' starting at an empty string or zero. The string setters trim what they store. Sorting a
''' collection of these through IComparable orders the entries by Posizione alone.
''' </summary>
Public Class FotoList
    Implements System.IComparable(Of FotoList)

    Private _etichetta As String
    Private _Nome As String
    Private _path As String
    Private _Posizione As Int16
    Private _IDArt As Integer
    Private _IndexArt As Integer
    Private _IDDose As Integer

    Public Sub New()
        _etichetta = ""
        _Nome = ""
        _path = ""
        _Posizione = 0
        _IDArt = 0
        _IndexArt = 0
        _IDDose = 0
    End Sub


    ''' <summary>
    ''' Only Posizione is compared, so positions 3 and 1 sort as 1, 3. Entries with equal positions
    ''' compare as 0 whatever their other fields hold.
    ''' </summary>
    Public Function CompareTo(ByVal other As FotoList) As Integer Implements System.IComparable(Of FotoList).CompareTo
        Return Me.Posizione.CompareTo(other.Posizione)
    End Function

    Public Property Etichetta() As String
        Get
            Return _etichetta
        End Get
        Set(ByVal value As String)
            ' Trimming Nothing throws, and the catch then stores the literal text "Null" rather
            ' than keeping the old value; for example, "  A " is stored as "A".
            Try
                _etichetta = value.Trim
            Catch ex As Exception
                _etichetta = "Null"
            End Try
        End Set
    End Property

    Public Property IndexArt() As Integer
        Get
            Return _IndexArt
        End Get
        Set(ByVal value As Integer)
            _IndexArt = value
        End Set
    End Property

    Public Property IDArt() As Integer
        Get
            Return _IDArt
        End Get
        Set(ByVal value As Integer)
            _IDArt = value
        End Set
    End Property

    Public Property Posizione() As Int16
        Get
            Return _Posizione
        End Get
        Set(ByVal value As Int16)
            _Posizione = value
        End Set
    End Property

    Public Property Nome() As String
        Get
            Return _Nome
        End Get
        Set(ByVal value As String)
            ' Uses the same fallback as Etichetta, so a Nothing value becomes "Null".
            Try
                _Nome = value.Trim
            Catch ex As Exception
                _Nome = "Null"
            End Try

        End Set
    End Property

    Public Property Path() As String
        Get
            Return _path
        End Get
        Set(ByVal value As String)
            _path = value.Trim
        End Set
    End Property

    Public Property IDDose() As Integer
        Get
            Return _IDDose
        End Get
        Set(ByVal value As Integer)
            _IDDose = value
        End Set
    End Property


End Class

''' <summary>
''' Exposes the single shared constant Large, 120, which is read without creating an instance.
''' </summary>
Public Class ThumbnailSize
    Public Const Large As Integer = 120
End Class
