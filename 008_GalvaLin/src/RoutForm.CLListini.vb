' Holds the price lists read from the Listini query as name and ID pairs, reached by position.
' AddListino and remove write to the PrzVendita_Listini table through Dbase and then reload the
' whole array, so positions can shift after either call.
Partial Module RoutForm
    Public Class CLListini
        Public Structure Listini
            Dim Listino As String
            Dim IDListino As Integer
        End Structure
        Private _Count As Int16
        Private _Listini() As Listini
        Private Const ConstListini As String = "PrzVendita_Listini"
        Sub New()
            caricaListini()
        End Sub
        Private Sub caricaListini()
            Dim Mrec As Listini
            Dim MQ As New QueryGest("Listini")
            Dim DSListini As DataTable = MQ.Dtable
            _Count = DSListini.Rows.Count
            ReDim _Listini(_Count - 1)
            Dim I As Int16 = 0
            For Each row As DataRow In DSListini.Rows
                Mrec = New Listini
                Mrec.IDListino = row("ID")
                Mrec.Listino = row("Listino").ToString.Trim
                _Listini(I) = Mrec
                I = I + 1
            Next
            _Count = I
        End Sub
        Function count() As Int16
            Return _Count
        End Function
        Sub AddListino(ByVal Listino As String)
            For Each LL As Listini In _Listini
                ' The duplicate check ignores case but trims only the stored name, so an argument
                ' with extra spaces counts as a new list.
                If LL.Listino.Trim.ToUpper = Listino.ToUpper Then
                    Exit Sub
                End If
            Next
            Dbase.SQLField("Listino") = Listino
            Dbase.SQLAddrecord(ConstListini)
            caricaListini()
        End Sub
        Function Item(ByVal Index As Int16) As Listini
            If Index > _Count - 1 Then
                MsgBox("Valore di ingresso superiore al numero di indici!", 48)
                ' After the warning, Exit Function returns a default Listini with a Nothing name
                ' and ID 0.
                Exit Function
            End If
            Return _Listini(Index)
        End Function
        Sub remove(ByVal Index As Int16)
            If Index > _Count - 1 Then
                MsgBox("Valore di ingresso superiore al numero di indici!", 48)
                Exit Sub
            End If
            ' The row to delete is found by its ID, taken from the array before the reload
            ' renumbers positions.
            Dbase.SQLDelRecord(ConstListini, "ID=" & _Listini(Index).IDListino)
            caricaListini()
        End Sub
    End Class
End Module
