' Loads the departments once from the Reparti query into an array of ID, department number, VAT
' rate and description. It offers three ways to reach them: the Prop properties take an array
' position, Iva and descrizione take a department number, and ReturnReparto takes an ID. Nothing
' in the class reloads the data after construction.
Partial Module RoutForm
    Public Class Clreparti
        Public Structure reparto
            Dim ID As Integer
            Dim Reparto As Short
            Dim Iva As Double
            Dim Descrizione As String
        End Structure
        Dim _Reparti() As reparto
        Dim _Count As Short = 0
        Sub New()
            CaricaReparti()
        End Sub
        ReadOnly Property Count() As Short
            Get
                Return _Count
            End Get
        End Property
        ''' <summary>
        ''' As the default property, instance(i) gives the ID at position i; positions above the
        ''' last return 0.
        ''' </summary>
        Default ReadOnly Property PropID(ByVal Index As Short) As Integer
            Get
                If Index > _Count - 1 Then Return 0
                Return _Reparti(Index).ID
            End Get
        End Property
        ReadOnly Property PropReparto(ByVal Index As Short) As Short
            Get
                If Index > _Count - 1 Then Return 0
                Return _Reparti(Index).Reparto
            End Get
        End Property
        ReadOnly Property PropIva(ByVal Index As Short) As Double
            Get
                If Index > _Count - 1 Then Return 0
                Return _Reparti(Index).Iva
            End Get
        End Property
        ReadOnly Property PropDescrizione(ByVal Index As Short) As String
            Get
                If Index > _Count - 1 Then Return ""
                Return _Reparti(Index).Descrizione
            End Get
        End Property
        Private Sub CaricaReparti()
            Dim ElRep As reparto
            Dim S As Short
            Dim q As New QueryGest("Reparti")
            ReDim _Reparti(q.Dtable.Rows.Count - 1)
            S = 0
            For Each row As DataRow In q.Dtable.Rows
                ' ElRep is a structure, so storing it into _Reparti copies its fields, and reusing
                ' the variable for the next row leaves earlier elements untouched.
                ElRep.ID = row("ID")
                ElRep.Reparto = row("Reparto")
                ElRep.Iva = row("IvaVendita")
                ElRep.Descrizione = row("Desc_Reparto")
                _Reparti(S) = ElRep
                S = S + 1
            Next
            ' The table is disposed once copied; every later lookup reads only _Reparti.
            q.Dtable.Dispose()
            _Count = _Reparti.Length
        End Sub
        Function Iva(ByVal reparto As Short) As Double
            For Each sing As reparto In _Reparti
                ' The first department with that number wins, and an unknown number gives a rate
                ' of 0.
                If sing.Reparto = reparto Then
                    Return sing.Iva
                End If
            Next
            Return 0
        End Function
        Function descrizione(ByVal reparto As Short) As String
            For Each sing As reparto In _Reparti
                If sing.Reparto = reparto Then
                    Return sing.Descrizione
                End If
            Next
            Return ""
        End Function
        'Ritorna il numero del reparto conoscendo l'ID
        Function ReturnReparto(ByVal IDReparto As Integer) As Integer
            ' Every miss returns 0: an empty array is caught here, and a loop with no match falls
            ' off the end, which returns Integer's default 0.
            If _Reparti.Length = 0 Then Return 0
            For S As Short = 0 To _Reparti.Length - 1
                If _Reparti(S).ID = IDReparto Then
                    Return _Reparti(S).Reparto
                End If
            Next
        End Function
    End Class
End Module
