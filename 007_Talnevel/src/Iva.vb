''' <summary>
''' Loads the VAT rate table once, in the constructor, into an array of ID and rate pairs, and
''' answers every lookup from that array without querying again. ID and ReturnFieldID find an ID
''' from a rate, and Iva finds a rate from an ID. Each does a linear scan and returns the first
''' match or 0. CaricaCombo, Item and ReturnField read the array by position.
''' </summary>
Public Class Iva

    Private MIva() As _Iva

    Public Structure _Iva
        Dim Iva As Double
        Dim ID As Integer
    End Structure
    Public Enum Campo
        ID
        Iva
    End Enum


    Public Sub New()

        Dim QYIva As New QueryGest("Iva")
        Dim myRow As DataRow
        Dim i As Int16
        Dim R As Int16 = QYIva.Dtable.Rows.Count - 1

        ReDim MIva(R)
        i = 0
        For Each myRow In QYIva.Dtable.Rows
            MIva(i).ID = myRow.Item("ID")
            MIva(i).Iva = myRow.Item("Iva")
            i += 1
        Next
        ' The rows have already been copied into MIva, so the query's table is emptied.
        QYIva.Dtable.Clear()
    End Sub
    Public Function ID(ByVal Iva As Double) As Integer
        Dim i As Int16
        For i = 0 To MIva.Length - 1
            If MIva(i).Iva = Iva Then Return MIva(i).ID
        Next
        Return 0
    End Function
    Public Function Iva(ByVal IDIva As Integer) As Double
        Dim i As Int16
        For i = 0 To MIva.Length - 1
            If MIva(i).ID = IDIva Then Return MIva(i).Iva
        Next
        Return 0
    End Function
    Public Sub CaricaCombo(ByVal Combo As ComboBox)
        Combo.Items.Clear()
        Dim i As Int16
        For i = 0 To MIva.Length - 1
            ' Only the rates are added, in table order, so a combo's selected index matches the
            ' index that Item and ReturnField take.
            Combo.Items.Add(MIva(i).Iva)
        Next
    End Sub
    Public ReadOnly Property count() As Integer
        Get
            Return MIva.Length
        End Get
    End Property
    Public Function Item(ByVal index As Int16) As _Iva
        Return MIva(index)
    End Function
    Public Function ReturnField(ByVal Index As Int16, ByVal Field As Campo) As Object
        Select Case Field
            Case Campo.ID
                Return MIva(Index).ID
            Case Campo.Iva
                Return MIva(Index).Iva

        End Select
        ' A Campo value other than ID and Iva falls through to the rate.
        Return MIva(Index).Iva
    End Function
    ''' <summary>
    ''' CDbl reads the text, decimals included, before comparing.
    ''' With no match, 0 is returned, as ID does.
    ''' </summary>
    Function ReturnFieldID(ByVal iva As String) As Integer
        Dim i As Int16
        For i = 0 To MIva.Length - 1
            ' Text that is not a number makes CDbl throw instead of returning 0.
            If MIva(i).Iva = CDbl(iva) Then
                Return MIva(i).ID
            End If
        Next
        Return 0
    End Function

End Class
