Imports System.IO
Imports VedoCrediti
Imports Xunit

''' <summary>
''' Checks VedoCrediti's FileText against temporary files from NuovoFile: Open keeps only lines of
''' bracketed fields, Append writes a row with the chosen delimiters and reloads, RemoveAt and
''' Attivo change rows that save writes back, and EraseMatrice empties the file.
''' </summary>
Public Class FileTextTests

    ''' <summary>
    ''' GetTempFileName creates the file, so with no lines it still exists, empty.
    ''' </summary>
    Private Function NuovoFile(ByVal ParamArray righe As String()) As String
        Dim p As String = Path.GetTempFileName()
        File.WriteAllLines(p, righe)
        Return p
    End Function

    <Fact>
    Public Sub Open_ReadsBracketFieldsAndSkipsOtherLines()
        Dim ft As New FileText(NuovoFile("intestazione", "", "{Ditron}{1}", "{RCH}{0}"))
        ft.Open()
        Assert.Equal(2, ft.numeroRighe)
        Assert.Equal(2, ft.NumeroCampi)
        Assert.Equal("Ditron", ft(0, 0))
        ' The header and blank line are skipped, so row 1 is "{RCH}{0}" and its field 1 is "0".
        Assert.Equal("0", ft(1, 1))

        ' a blank line after the first row, and a later row with more fields
        ft = New FileText(NuovoFile("{a}{b}", "", "{c}{d}{e}"))
        ft.Open()
        Assert.Equal(2, ft.numeroRighe)
        Assert.Equal("e", ft(1, 2))
    End Sub

    <Fact>
    Public Sub Append_WritesLineAndReloads()
        Dim p As String = NuovoFile()
        Dim ft As New FileText(p) With {.CharOpen = "["c, .CharClose = "]"c}
        ft.Append(New String() {"1", "Pane", "1,50"})
        ft.Append(New String() {"2", "Latte", "0,90"})
        Assert.Equal(New String() {"[1][Pane][1,50]", "[2][Latte][0,90]"}, File.ReadAllLines(p))
        Assert.Equal(2, ft.numeroRighe)
        Assert.Equal("Latte", ft(1, 1))
    End Sub

    <Fact>
    Public Sub RemoveAtAttivoAndSave_RewriteTheFile()
        Dim p As String = NuovoFile("{0}{A}", "{0}{B}", "{0}{C}")
        Dim ft As New FileText(p)
        ft.Open()
        ft.RemoveAt(1)
        ' After RemoveAt(1), row C moves to index 1; Attivo turns its first field from 0 to 1.
        ft.Attivo(1, True)
        ft.save()
        Assert.Equal(New String() {"{0}{A}", "{1}{C}"}, File.ReadAllLines(p))
    End Sub

    <Fact>
    Public Sub EmptyFileAndEraseMatrice_LeaveNoRows()
        Dim p As String = NuovoFile("{A}{0}")
        Dim ft As New FileText(p)
        ft.Open()
        ft.EraseMatrice()
        Assert.Equal(0, New FileInfo(p).Length)
        ' Once the file holds no rows, OpenReturn gives Nothing.
        Assert.Null(ft.OpenReturn())
    End Sub

End Class
