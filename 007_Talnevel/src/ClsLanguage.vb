''' <summary>
''' The program's messages, read from DatiPath\Lingua\&lt;section&gt;.csb: one row {number}{text} each.
''' Testo(n) gives text n with each @ replaced by ItemValue (e.g. "Ordine").
''' </summary>
Public Class ClsLanguage

    Public Enum TxtFileSezione
        MsgBox
    End Enum

    Private _Testi As New Dictionary(Of Integer, String)
    Private _ItemValue As String = ""

    Public Sub New(ByVal Sezione As TxtFileSezione)
        Dim Percorso As String = DatiPath & "Lingua\" & Sezione.ToString & ".csb"
        If IO.File.Exists(Percorso) = False Then Exit Sub
        Dim Ft As New FileText(Percorso)
        Ft.Open()
        For i As Integer = 0 To Ft.numeroRighe - 1
            If IsNumeric(Ft.Riga(i, 0)) Then _Testi(CInt(Ft.Riga(i, 0))) = Ft.Riga(i, 1)
        Next
    End Sub

    Public Property ItemValue() As String
        Get
            Return _ItemValue
        End Get
        Set(ByVal value As String)
            _ItemValue = value
        End Set
    End Property

    Public Function Testo(ByVal Numero As Integer) As String
        If _Testi.ContainsKey(Numero) = False Then Return ""
        Return _Testi(Numero).Replace("@", _ItemValue)
    End Function
End Class
