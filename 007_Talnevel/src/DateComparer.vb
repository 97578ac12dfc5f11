' Orders file paths by last write time, oldest first, for any IComparer-based sort; only the sign
' of the tick difference matters, giving -1, 0 or 1.
Imports System.IO

Public Class DateComparer
    Implements System.Collections.IComparer


    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Select Case File.GetLastWriteTime(x).Ticks - File.GetLastWriteTime(y).Ticks
            Case Is > 0
                Return 1
            Case Is < 0
                Return -1
            Case Else
                Return 0
        End Select

    End Function
End Class
