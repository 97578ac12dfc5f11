' Loads the VAT rates once from the Iva query into an array of ID and rate pairs. It then answers
' lookups in both directions, fills combo boxes and exposes entries by position. With no rows the
' array is empty and count is 0.
Option Strict Off
Option Explicit On

Public Class Iva
	Public Structure _Iva
		Dim Iva As Double
		Dim ID As Integer
	End Structure

	Public Enum Campo
		ID
		Iva
	End Enum

	Private MIva() As _Iva

	Sub New()
		Dim q As New QueryGest("Iva")
		Dim i As Short, y As Short
		y = q.Dtable.Rows.Count - 1
		ReDim MIva(y)
		i = 0
		For Each r As DataRow In q.Dtable.Rows
			MIva(i).ID = r("ID")
			MIva(i).Iva = r("Iva")
			i = i + 1
		Next
        q.Dtable.Clear()
	End Sub

	''' <summary>
	''' Uses an exact Double comparison and returns the first matching ID, or 0 when the rate is not
	''' listed.
	''' </summary>
	Public Function ID(ByVal Iva As Double) As Integer
		Dim y As Integer = 0
		Dim i As Short

		For i = 0 To MIva.Length - 1


			If MIva(i).Iva = Iva Then
				Return (MIva(i).ID)
			End If
		Next

		Return (y)

	End Function

	Public Function a(ByVal IDIva As Integer) As Double
		Dim y As Double = 0
		Dim i As Short
		For i = 0 To MIva.Length - 1
			If MIva(i).ID = IDIva Then
				Return (MIva(i).Iva)
			End If
		Next

		Return (y)
	End Function

	Public Sub CaricaCombo(ByVal Combo As System.Windows.Forms.ComboBox)
		Combo.Items.Clear()
		Dim i As Short
		For i = 0 To MIva.Length - 1
			Combo.Items.Add(MIva(i).Iva)
		Next

	End Sub

    Public ReadOnly Property count() As Integer
        Get
            Return (MIva.Length)
        End Get
    End Property


    ''' <summary>
    ''' _Iva is a structure, so the caller gets a copy, not the stored element.
    ''' </summary>
    Public Function Item(ByVal index As Short) As _Iva
        Return (MIva(index))
    End Function


    Public Function ReturnField(ByVal Index As Short, ByVal Field As Campo) As Object
        Select Case Field
            Case Campo.ID
                Return (MIva(Index).ID)
            Case Campo.Iva
                Return (MIva(Index).Iva)
            Case Else
                Return (MIva(Index).Iva)
        End Select
    End Function


End Class
