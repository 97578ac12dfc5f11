''' <summary>
''' Caches the ID and rate pairs from the Iva query when constructed, then answers lookups in both
''' directions, fills combo boxes and gives indexed access from that in-memory copy.
''' </summary>
Public Class Iva
    Public Structure _Iva
        Dim Iva As Double
        Dim ID As Integer
    End Structure
    Private MIva() As _Iva

    Enum Campo
        ID
        Iva
    End Enum

    Sub New()
        Dim A As Short
        Dim I As Short
        Dim Q As New QueryGest("Iva")
        ' Zero rows gives ReDim(-1), an empty array.
        I = Q.Dtable.Rows.Count - 1
        ReDim MIva(I)
        A = 0
        For Each r As DataRow In Q.Dtable.Rows
            MIva(A).ID = r("ID")
            MIva(A).Iva = r("Iva")
            A += 1
        Next
        Q.Dtable.Clear()
    End Sub

    ''' <summary>
    ''' Returns the ID of the first entry with exactly this rate, or 0 when none matches.
    ''' </summary>
    Public Function ID(ByVal Iva As Double) As Integer
        For I As Short = 0 To MIva.Length - 1
            If MIva(I).Iva = Iva Then Return MIva(I).ID
        Next
    End Function

    ''' <summary>
    ''' Reverse lookup: returns the rate for an ID, or 0 when the ID is absent.
    ''' </summary>
    Public Function a(ByVal IDIva As Integer) As Double
        For I As Short = 0 To MIva.Length - 1
            If MIva(I).ID = IDIva Then Return MIva(I).Iva
        Next
    End Function

    Public Sub CaricaCombo(ByVal Combo As ComboBox)
        Combo.Items.Clear()
        For I As Short = 0 To MIva.Length - 1
            Combo.Items.Add(MIva(I).Iva)
        Next
    End Sub

    Public ReadOnly Property count() As Integer
        Get
            Return MIva.Length
        End Get
    End Property
    Public ReadOnly Property Item(ByVal index As Short) As _Iva
        Get
            Return MIva(index)
        End Get
    End Property
    Public Function ReturnField(ByVal Index As Short, ByVal Field As Campo) As Object
        Select Case Field
            Case Campo.ID : Return MIva(Index).ID
            Case Campo.Iva : Return MIva(Index).Iva
            ' Any other Campo value falls back to the rate.
            Case Else : Return MIva(Index).Iva
        End Select
    End Function
End Class
