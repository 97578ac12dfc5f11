' Wraps the Ubicazione query table, loaded once, and maps between row position, ID and
' description.
Partial Module RoutForm
    Public Class Ubicazione
        Structure _Ubico
            Dim ID As Integer
            Dim Descrizione As String
        End Structure
        Dim DSUbicazione As DataTable
        Sub New()
            Dim q As New QueryGest("Ubicazione")
            DSUbicazione = q.Dtable
        End Sub
        Function Items(ByVal Index As Int16) As _Ubico
            ' -1, the usual index for no selection, is read as the first row; other out-of-range
            ' indexes make Rows throw.
            If Index = -1 Then Index = 0
            Dim row As DataRow = DSUbicazione.Rows(Index)
            Dim El As _Ubico
            El.ID = row("ID")
            El.Descrizione = row("Descrizione")
            Return El
        End Function
        Function Count()
            Return DSUbicazione.Rows.Count
        End Function
        Function Descrizione(ByVal ID As Integer) As String
            Dim dcr As String = ""
            For Each rw As DataRow In DSUbicazione.Rows
                If rw("ID") = ID Then
                    ' The first row with the ID wins; an unknown ID returns empty text.
                    Return rw("Descrizione")
                End If
            Next
            Return dcr
        End Function
        Function ID(ByVal Descrizione As String) As Integer
            Dim I As Integer = 0
            For Each rw As DataRow In DSUbicazione.Rows
                ' Descriptions match ignoring case and outer spaces, and an unknown description
                ' returns ID 0.
                If rw("Descrizione").ToString.Trim.ToLower = Descrizione.Trim.ToLower Then
                    Return rw("ID")
                End If
            Next
            Return I
        End Function
    End Class
End Module
