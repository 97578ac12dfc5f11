' Keeps a list of Double values read from a text file, one per line, and lets callers read them by
' position, add them, remove them and write them back. The constructor loads the file once. Add
' and remove change only the in-memory array, so the file changes only when save runs.
Partial Module RoutForm
    Public Class Ricarico
        Private Mric() As Double
        Dim _Count As Short = 0
        Private ConstPath As String = DatiPath & "ricarico.csb"
        Sub New()
            Mric = MatRicarico()
        End Sub
        Private Function MatRicarico()
            Dim Matrix() As String = IO.File.ReadAllLines(ConstPath)
            ReDim Mric(Matrix.Length - 1)
            For i As Int16 = 0 To Matrix.Length - 1
                ' Each dot becomes a comma before the implicit conversion to Double, which uses
                ' the current culture; for example "1.5" turns into "1,5".
                Mric(i) = Replace(Matrix(i), ".", ",")
            Next
            ' Add and remove set _Count again, and Item checks against it.
            _Count = Mric.Length
            Return Mric
        End Function
        Function Count()
            Return _Count
        End Function
        Sub Add(ByVal valore As Double)
            ' The bound given to ReDim is the last index, so passing the old length adds exactly
            ' one slot: a 3-element array gains index 3 for the new value.
            ReDim Preserve Mric(Mric.Length)
            Mric(Mric.Length - 1) = valore
            _Count = Mric.Length
        End Sub
        Sub remove(ByVal valore As Double)
            Dim MiCount As Int16 = 0
            ' Every element exactly equal to valore is dropped, and the new array keeps the rest.
            ' When valore is absent, nothing changes.
            Dim MySt(Mric.Length - 1) As Double
            For i As Int16 = 0 To Mric.Length - 1
                If Not Mric(i) = valore Then
                    MySt(MiCount) = Mric(i)
                    MiCount = MiCount + 1
                End If
            Next
            ' If every element matched, the bound becomes -1 and the array ends up empty.
            ReDim Preserve MySt(MiCount - 1)
            Mric = MySt
            _Count = Mric.Length
        End Sub
        Function Item(ByVal index As Int16)
            ' An index above the last position yields DBNull.Value instead of a number.
            If index > _Count - 1 Then Return DBNull.Value
            Return Mric(index)
        End Function
        Sub save()
            Dim valori(Mric.Length - 1) As String
            For i As Int16 = 0 To Mric.Length - 1
                ' Each Double is turned into text through the current culture, the reverse of the
                ' conversion done when loading.
                valori(i) = Mric(i)
            Next
            IO.File.WriteAllLines(ConstPath, valori)
        End Sub
    End Class
End Module
