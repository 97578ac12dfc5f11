''' <summary>
''' Loads restaurant rooms into memory when constructed. The constructor runs the room loader, which
''' reads Ristora_Tav_Sale through Dbase.EseguiQuery. It takes column 0 as the ID and column 1,
''' trimmed, as the name, and appends each row to the Sale array, growing it by one slot per row.
''' With no rows the reader is closed and Sale stays Nothing. Sales returns the entry at an index,
''' or a default StrSale (ID 0, Nome Nothing) when Sale is Nothing or the index is past the end. A
''' similar loader fills Camerieri from the ID and Nome columns of Ristora_Tav_Camerieri.
''' </summary>
Public Class clsDbaseRistora
    Public Structure StrCamerieri
        Dim ID As Integer
        Dim Nome As String
    End Structure
    Private Camerieri() As StrCamerieri
    Friend Structure StrSale
        Dim ID As Integer
        Dim Nome As String
    End Structure
    Friend Sale() As StrSale
    Public Sub New()
        inizializza()
    End Sub
    Private Sub inizializza()
        CaricaSale()
    End Sub
    Private Sub CaricaCamerieri()
        Dim DtCamerieri As DataTable = Dbase.DatasetOpen("select * from Ristora_Tav_Camerieri", "DtCamerieri")
        For Each dr As DataRow In DtCamerieri.Rows
            Dim strCamerieri As New StrCamerieri
            strCamerieri.ID = dr("ID")
            strCamerieri.Nome = dr("Nome").ToString.Trim
            If Camerieri Is Nothing Then
                ReDim Camerieri(0)
                Camerieri(0) = strCamerieri
            Else
                ReDim Preserve Camerieri(Camerieri.Length)
                Camerieri(Camerieri.Length - 1) = strCamerieri
            End If
        Next
    End Sub
    Private Sub CaricaSale()
        Dim MyReader As SqlClient.SqlDataReader = Dbase.EseguiQuery("select * from Ristora_Tav_Sale")
        If MyReader.HasRows = False Then MyReader.Close() : Exit Sub
        While MyReader.Read
            Dim StrSale As New StrSale
            StrSale.ID = MyReader.GetValue(0)
            StrSale.Nome = MyReader.GetValue(1).ToString.Trim
            If Sale Is Nothing Then
                ReDim Sale(0)
                Sale(0) = StrSale
            Else
                ReDim Preserve Sale(Sale.Length)
                Sale(Sale.Length - 1) = StrSale
            End If
        End While
        MyReader.Close()
    End Sub
    Friend Function Sales(ByVal index As Int16) As StrSale
        If Sale Is Nothing OrElse index > Sale.Length - 1 Then Return Nothing
        Return Sale(index)
    End Function
End Class
