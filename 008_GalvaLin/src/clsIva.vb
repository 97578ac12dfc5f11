' Loads the Iva table once, ordered by ID, and converts between VAT IDs and rates; it also fills a
' combo box with the rates in ID order.
Partial Module RoutForm
    Public Class ClsIva
        Dim _DtIva As DataTable
        Public Sub New()
            caricaAliquote()
        End Sub
        Private Sub caricaAliquote()
            _DtIva = Dbase.DataSetOpen("select * from Iva order by ID", "DtClsIva")
        End Sub
        Public Sub ComboCtrl(ByRef ComboControl As ComboBox)
            ComboControl.Items.Clear()
            Dim Row As DataRow
            For Each Row In _DtIva.Rows
                ComboControl.Items.Add(Row("Iva"))
            Next
            ' The first rate, the one with the lowest ID, is preselected.
            ComboControl.SelectedIndex = 0
        End Sub
        'ritorna il valore dell'iva conoscendo l'ID
        Public Function ReturnIva(ByVal IDIva As Integer) As Double
            Dim row As DataRow
            For Each row In _DtIva.Rows
                If row("ID") = IDIva Then
                    Return row("Iva")
                End If
            Next
            Return 0
        End Function
        'ritorna il valore dell'ID conoscendo l'iva
        Public Function ReturnIDIva(ByVal Iva As Double) As Integer
            Dim row As DataRow
            For Each row In _DtIva.Rows
                ' Rates are compared exactly, and the first row with an equal rate gives its ID;
                ' no match gives 0.
                If row("Iva") = Iva Then
                    Return row("ID")
                End If
            Next
            Return 0
        End Function
     End Class
End Module
