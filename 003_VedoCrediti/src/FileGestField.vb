' Loads a text file whose lines hold fields wrapped in angle brackets into a row-by-field table,
' and writes an edited row back to its own line in the file. The constructor parses every line
' with CampiReturn and sizes each row from the first line's field count. Item copies a row out and
' keeps that array. Save checks its input length against the array Item last returned, so Item
' must be called before Save, and then rewrites only that line through ConvertiInFile.
Imports System.IO
Public Class FileGestField

    Private _Query As String
    Private NomeCampi(,) As String
    Private _Count As Int16
    Private _MaterCampi As String()

    Private NumField As Short
    Private _PathFile As String = ""


    Public Sub New(ByVal PathFile As String)
        Dim MatrAppoggio() As String
        Dim appoggio(), LeggiAppoggio() As String
        Dim i, a As Short
        MatrAppoggio = IO.File.ReadAllLines(PathFile)
        _Query = ""
        _PathFile = PathFile

        ' NumField is the upper index of a row, one less than the number of fields on the first
        ' line, and every row of the table is sized to it.
        NumField = CampiReturn(MatrAppoggio(0).ToString).Length - 1
        ReDim NomeCampi(0 To (MatrAppoggio.Length - 1), 0 To NumField)

        For i = 0 To MatrAppoggio.Length - 1
            _Query = MatrAppoggio(i).ToString
            ReDim appoggio(0 To NumField)
            appoggio = CampiReturn(_Query)
            For a = 0 To appoggio.Length - 1
                NomeCampi(i, a) = appoggio(a)
            Next
        Next
        _Count = MatrAppoggio.Length

    End Sub

    Public ReadOnly Property Count() As Int16
        Get
            Return _Count
        End Get
    End Property

    Public Function Item(ByVal Index As Int16) As String()
        Dim i As Short

        ReDim _MaterCampi(0 To NumField)

        For i = 0 To NumField
            _MaterCampi(i) = NomeCampi(Index, i)
        Next
        Return _MaterCampi
    End Function

    ''' <summary>
    ''' Extracts, in order, the text between each '&lt;' and the next '&gt;', up to 101 fields, and
    ''' returns only the filled part of the buffer; a line with no '&lt;' yields an empty array.
    ''' </summary>
    Private Function CampiReturn(ByVal Query As String) As String()
        Dim MatrAppoggio(0 To 100) As String
        Dim i As Short
        Dim PosPrecedente As Int16
        Dim PosCorrente As Int16
        Dim SecondoPosCorrente As Int16

        i = 0

        PosPrecedente = 1
        SecondoPosCorrente = 1
        Do Until PosPrecedente = 0
            PosPrecedente = InStr(SecondoPosCorrente, Query, "<")
            If PosPrecedente = 0 Then
                Exit Do
            Else
                SecondoPosCorrente = InStr(PosPrecedente, Query, ">")
                ' InStr is 1-based and Substring is 0-based, so PosPrecedente already points just
                ' past the '<': for "<ab><c>" the positions are 1 and 4, giving Substring(1, 2) =
                ' "ab", then the search resumes at 4 and yields "c".
                MatrAppoggio(i) = Query.Substring(PosPrecedente, SecondoPosCorrente - PosPrecedente - 1)
                i = i + 1
            End If
        Loop
        Dim MatriceExport(0 To i - 1) As String
        Dim a As Int16
        For a = 0 To i - 1
            MatriceExport(a) = MatrAppoggio(a)
        Next

        Return MatriceExport

    End Function


    Public Sub Save(ByVal Index As Short, ByVal MatriceCampi() As String)
        Dim i As Short
        If MatriceCampi.Length <> _MaterCampi.Length Then
            MsgBox("Attenzione, numero errato di argomenti, i valori non verranno salvati.", MsgBoxStyle.Information)
            Exit Sub
        End If
        For i = 0 To NumField
            NomeCampi(Index, i) = MatriceCampi(i)
        Next

        Me.ConvertiInFile(Index)

    End Sub

    ''' <summary>
    ''' Rereads the file so every other line is written back exactly as it is on disk, and rebuilds
    ''' only line Index from the table with each field wrapped in angle brackets.
    ''' </summary>
    Private Sub ConvertiInFile(ByVal Index As Short)
        Dim i, a As Short
        Dim MatrAppoggio() As String
        MatrAppoggio = IO.File.ReadAllLines(_PathFile)
        For i = 0 To MatrAppoggio.Length - 1
            If Index = i Then
                MatrAppoggio(i) = ""
                For a = 0 To NumField
                    MatrAppoggio(i) = MatrAppoggio(i) & "<" & NomeCampi(i, a) & ">"
                Next
                Exit For
            End If
        Next
        IO.File.WriteAllLines(_PathFile, MatrAppoggio)
    End Sub

End Class
