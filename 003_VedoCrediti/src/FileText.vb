' Keeps a table of string fields loaded from a text file in which each record line wraps every
' field in an open and a close character, curly braces by default. OpenReturn parses the file into
' the shared matrix and sets the row and field counts that the indexers and save rely on. Edits
' made through the indexers, Attivo and RemoveAt change only the matrix until save or SaveAll
' writes it back. Append does the reverse: it writes to the file first and then reloads the matrix
' from it. Changing CharOpen or CharClose affects both parsing and writing.
Imports Microsoft.VisualBasic.Information
Imports Microsoft.VisualBasic.Strings
Imports Microsoft.VisualBasic.DateAndTime
Imports System.IO
Public Class FileText

    Private _CharOpen As Char = "{"c
    Private _CharClose As Char = "}"c

    Private Matrice As String(,)
    Private _PathFile As String
    Private ConstNumCampi As Short = 100
    Private _NumCampi As Short = 0
    Private _NumRows As Integer = 0

    Dim objWriter As StreamWriter

    ''' <summary>The fields of a two-field row such as agenzie.csb's: code, then description.</summary>
    Public Enum typeInfo As Short
        codice = 0
        descrizione = 1
    End Enum

    Public Sub New(ByVal PathFile As String)

        _PathFile = PathFile

        ' File.Create returns an open stream, which is closed at once so later reads and writes
        ' can open the file; an existing file is left untouched.
        If IO.File.Exists(_PathFile) = False Then IO.File.Create(_PathFile).Close()
    End Sub

    Public Property CharOpen() As Char
        Get
            Return _CharOpen
        End Get
        Set(ByVal value As Char)
            _CharOpen = value
        End Set
    End Property

    Public Property CharClose() As Char
        Get
            Return _CharClose
        End Get
        Set(ByVal value As Char)
            _CharClose = value
        End Set
    End Property

    '- Torna il numero di campi contenuto nei file, alias del numero di colonne --'
    Public ReadOnly Property NumeroCampi() As Int16
        Get
            Return _NumCampi
        End Get
    End Property

    '- Torna il numero delle righe contenute nella tabella --'
    Public ReadOnly Property numeroRighe() As Integer
        Get
            Return _NumRows
        End Get
    End Property

    ''' <summary>
    ''' The two default properties are told apart by argument count: one index returns a copy of a
    ''' whole row, and two indexes address a single cell.
    ''' </summary>
    Default Public Property riga(ByVal index As Short) As String()
        Get
            Dim x As Short

            ' The index is clamped against the row count.
            If index > _NumRows - 1 Then index = _NumRows - 1
            If index < 0 Then index = 0

            If _NumCampi = 0 Then Return Nothing

            Dim MatriceExport(0 To _NumCampi - 1) As String

            For x = 0 To _NumCampi - 1
                MatriceExport(x) = Matrice(index, x)
            Next

            Return MatriceExport
        End Get
        Set(ByVal value As String())
            Dim x As Short
            ' Unlike the getter, the setter does not clamp index, and value needs at least
            ' NumeroCampi elements; only the matrix changes, not the file.
            For x = 0 To _NumCampi - 1
                Matrice(index, x) = value(x)
            Next
        End Set
    End Property

    Default Public Property Riga(ByVal row As Short, ByVal Field As Short) As String
        Get
            Return Matrice(row, Field)
        End Get
        Set(ByVal value As String)
            Matrice(row, Field) = value
        End Set
    End Property

    '- Apre il file attivo senza ceckare l'attivita messa a FLASE --'
    Public Sub Open()
        Matrice = OpenReturn()
    End Sub

    ''' <summary>
    ''' Builds a matrix one row shorter and copies every other row into it in order, so index must
    ''' be an existing row; the file is unchanged until save is called.
    ''' </summary>
    Public Sub RemoveAt(ByVal index As Short)
        Dim MatriceAppoggio As String(,) = New String(UBound(Matrice, 1) - 1, UBound(Matrice, 2)) {}
        Dim i, a, b As Short
        a = 0
        For i = 0 To UBound(Matrice, 1)
            If i <> index Then
                For b = 0 To UBound(Matrice, 2)
                    MatriceAppoggio(a, b) = Matrice(i, b)
                Next
                a = a + 1
            End If
        Next

        Matrice = MatriceAppoggio
        _NumRows = UBound(MatriceAppoggio, 1) + 1
    End Sub

    '- Imposta il campo Attivo in Base all'indice --'
    Public Sub Attivo(ByVal Index As Short, ByVal valore As Boolean)
        If valore = True Then
            ' Column 0 holds the active flag, and the number is stored in the string matrix as "1"
            ' or "0".
            Matrice(Index, 0) = 1
        Else
            Matrice(Index, 0) = 0
        End If
    End Sub

    '- Funzione che legge il File e restituisce una matrice contenete i campi *celli al loro interno --'
    Public Function OpenReturn() As String(,)

        Dim PrimaStessaCella, RigaAppoggio As Int16
        Dim SecondaStessaCella, PrimaCella, SecondaCella, Count As Int16
        Dim Colona, Riga As Short

        Dim MatriceString As String()
        Dim MatriceAppoggio As String(,)
        Dim contentuoCella As String
        Dim MatriceRigaFile As String() = File.ReadAllLines(_PathFile, System.Text.Encoding.UTF8)

        ' An empty file returns Nothing and leaves the matrix and the counts as they were.
        If MatriceRigaFile.Length = 0 Then Return Nothing

        ' Each parsed line can hold up to 101 fields.
        ReDim MatriceString(0 To ConstNumCampi)

        Count = 0
        RigaAppoggio = 0

        For Riga = 0 To MatriceRigaFile.Length - 1
            contentuoCella = MatriceRigaFile(Riga)
            If contentuoCella <> "" Then

                ' Only lines that begin with the open character are records; empty lines and other
                ' lines are skipped and counted in Count, which lowers the initial row estimate.
                If contentuoCella.Substring(0, 1) = _CharOpen Then

                    PrimaCella = 0
                    SecondaStessaCella = 1
                    PrimaStessaCella = 1

                    Do Until PrimaStessaCella = 0

                        ' The search resumes from the previous close character: for "{1}{ab}" the
                        ' positions are 1 and 3, giving Substring(1, 1) = "1", then 4 and 7,
                        ' giving "ab".
                        PrimaStessaCella = InStr(SecondaStessaCella, contentuoCella, _CharOpen)
                        If PrimaStessaCella = 0 Then Exit Do

                        SecondaStessaCella = InStr(PrimaStessaCella, contentuoCella, _CharClose)
                        MatriceString(PrimaCella) = contentuoCella.Substring(PrimaStessaCella, SecondaStessaCella - PrimaStessaCella - 1)
                        PrimaCella = PrimaCella + 1
                    Loop

                    If Matrice Is Nothing Then
                        ' A fresh matrix gets one row for each line not yet skipped and the width
                        ' of the first record; later wider records or extra rows make Ridimensiona
                        ' grow it, keeping the cells already copied.
                        ReDim Matrice(0 To MatriceRigaFile.Length - 1 - Count, 0 To PrimaCella - 1)
                    ElseIf RigaAppoggio > UBound(Matrice, 1) OrElse PrimaCella > UBound(Matrice, 2) + 1 Then
                        MatriceAppoggio = Ridimensiona(Matrice, System.Math.Max(RigaAppoggio + 1, UBound(Matrice, 1) + 1), System.Math.Max(CInt(PrimaCella), UBound(Matrice, 2) + 1))
                        Matrice = MatriceAppoggio
                    End If

                    For Colona = 0 To PrimaCella - 1
                        Matrice(RigaAppoggio, Colona) = MatriceString(Colona)
                    Next

                    ReDim MatriceString(0 To ConstNumCampi)
                    RigaAppoggio = RigaAppoggio + 1
                Else
                    Count = Count + 1
                End If

            Else
                Count = Count + 1
            End If
        Next

        ' The field count comes from the width of the table.
        If Matrice IsNot Nothing Then PrimaCella = UBound(Matrice, 2) + 1
        _NumCampi = PrimaCella
        _NumRows = RigaAppoggio

        ' Trims the spare rows so the table holds exactly one row per record; with no records this
        ' gives an empty array rather than Nothing.
        Matrice = Ridimensiona(Matrice, RigaAppoggio, PrimaCella)

        Return Matrice

    End Function

    ''' <summary>
    ''' Returns a new Righe by Colonne array holding the overlapping part of Sorgente, so it can
    ''' both grow and trim; a Nothing source gives an array of Nothing cells.
    ''' </summary>
    Private Shared Function Ridimensiona(ByVal Sorgente As String(,), ByVal Righe As Integer, ByVal Colonne As Integer) As String(,)
        Dim Nuova As String(,) = New String(Righe - 1, Colonne - 1) {}
        If Sorgente Is Nothing Then Return Nuova
        For r As Integer = 0 To System.Math.Min(Righe, UBound(Sorgente, 1) + 1) - 1
            For c As Integer = 0 To System.Math.Min(Colonne, UBound(Sorgente, 2) + 1) - 1
                Nuova(r, c) = Sorgente(r, c)
            Next
        Next
        Return Nuova
    End Function

    Public Sub Append(ByVal Campi As String())
        _NumCampi = Campi.Length

        Dim csLine As String = ""
        Dim i As Short

        For i = 0 To _NumCampi - 1
            csLine = csLine & _CharOpen & Campi(i) & _CharClose
        Next


        ' The writer opens in append mode and is closed before the reload reads the file.
        objWriter = New IO.StreamWriter(_PathFile, True)
        objWriter.WriteLine(csLine)
        objWriter.Close()

        '- Aggiornamento della matrice interna --'
        Try
            If Matrice IsNot Nothing Then
                ' Clearing the matrix makes OpenReturn size the table from the file alone instead
                ' of reusing the old array's dimensions; a reload failure is only shown in a
                ' message box.
                Matrice = Nothing
            End If

            Matrice = Me.OpenReturn()
            _NumRows = UBound(Matrice, 1) + 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    '- Cancella la matrice interna temporanea e svuota il file --'
    Public Sub EraseMatrice()
        ' Once the file is recreated empty, Open gets Nothing from OpenReturn, so the matrix stays
        ' Nothing and the counts stay zero.
        Matrice = Nothing
        _NumRows = 0
        _NumCampi = 0
        File.Delete(_PathFile)
        File.Create(_PathFile).Close()


        Me.Open()
    End Sub

    '- Salva tutti campi nella forma giusta nel file --'
    Public Sub save()

        If Matrice Is Nothing Then Exit Sub

        ' Counts are taken from the matrix dimensions, so rows removed by RemoveAt are reflected;
        ' every line is rebuilt and the whole file is replaced.
        _NumCampi = UBound(Matrice, 2) + 1
        _NumRows = UBound(Matrice, 1) + 1

        Dim x, i As Int32

        Dim csLine As String = ""
        Dim MatriceString As String()
        ReDim MatriceString(0 To _NumRows - 1)
        For x = 0 To _NumRows - 1
            csLine = ""
            For i = 0 To _NumCampi - 1
                csLine = csLine & _CharOpen & Matrice(x, i) & _CharClose
            Next
            MatriceString(x) = csLine
        Next

        IO.File.WriteAllLines(_PathFile, MatriceString)

    End Sub

    Public Sub SaveAll(ByVal MatriceString As String(,))
        Dim x, i As Int32

        _NumCampi = UBound(MatriceString, 2) + 1
        _NumRows = UBound(MatriceString, 1) + 1


        ' The caller's array becomes the internal matrix itself, so later changes through the
        ' indexers alter that same array.
        Matrice = MatriceString

        Dim MatriceDaScrivere As String() = New String(0 To _NumRows - 1) {}
        Dim csLine As String = ""
        For x = 0 To _NumRows - 1
            csLine = ""
            For i = 0 To _NumCampi - 1
                csLine = csLine & _CharOpen & MatriceString(x, i) & _CharClose
            Next
            MatriceDaScrivere(x) = csLine
        Next

        IO.File.WriteAllLines(_PathFile, MatriceDaScrivere)

    End Sub

End Class
