Imports System.IO
Imports Xunit

' VedoCrediti.exe (003) run as a user runs it: under mono on the display, over the credits file that
' the till's FrmSubtotale writes (movimenti\subtotale\XMLDebiti.xml), the first debtor's credit
' chosen as the window opens, Salda credito clicked and its question answered.
Public Class VedoCreditiTests
    Implements IDisposable

    ''' <summary>
    ''' The test assembly's folder; the programs run from the bin folder two levels up from it.
    ''' </summary>
    Private ReadOnly BinTest As String = Path.GetDirectoryName(GetType(VedoCreditiTests).Assembly.Location)
    ''' <summary>
    ''' A random temp folder that serves as the program's HOME, so the credits file it reads and
    ''' writes belongs to the test; Dispose removes the folder with everything in it.
    ''' </summary>
    Private ReadOnly Home As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Home, True)
    End Sub

    ''' <summary>
    ''' Standard output is read to the end before waiting for exit, so the call returns everything
    ''' xdotool printed.
    ''' </summary>
    Friend Shared Function Xdotool(ByVal args As String) As String
        Dim psi As New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p As Process = Process.Start(psi)
            Dim o As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return o
        End Using
    End Function

    ''' <summary>
    ''' Returns the ids of visible windows whose name matches the regular expression, one per output
    ''' line. The result is empty when no window matches, because blank entries are dropped.
    ''' </summary>
    Friend Shared Function Finestre(ByVal nome As String) As String()
        Return Xdotool("search --onlyvisible --name """ & nome & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' The rows as FrmSubtotale writes them: one per article with amount 0, then the amount.
    ''' </summary>
    Private Shared Function Debiti() As DataTable
        ' The rows below are added by position, so they depend on this column order and these
        ' types.
        Dim dt As New DataTable("Debiti")
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("DataCredito", GetType(Date))
        dt.Columns.Add("Importo", GetType(Double))
        dt.Columns.Add("Causale", GetType(String))
        dt.Columns.Add("Quantita", GetType(Double))
        dt.Columns.Add("Pagato", GetType(Boolean))
        Return dt
    End Function

    <Fact>
    Public Sub Salda_MarksTheChosenCreditPaidAndLeavesTheOthers()
        ' The program finds this folder through the HOME variable set on its process below.
        Dim cartella As String = Path.Combine(Home, ".config", "Lanlara", "Talnevel", "movimenti", "subtotale")
        Directory.CreateDirectory(cartella)
        Dim dt As DataTable = Debiti()
        ' Rossi has an article row with amount 0 and quantity 2, followed by his 2.4 credit;
        ' Bianchi has only a 5 credit.
        dt.Rows.Add(1, "Rossi", Now, 0, "Caffe", 2, False)
        dt.Rows.Add(1, "Rossi", Now, 2.4, "2.4", 0, False)
        dt.Rows.Add(2, "Bianchi", Now, 5, "5", 0, False)
        dt.WriteXml(Path.Combine(cartella, "XMLDebiti.xml"))

        Dim bin As String = Path.GetFullPath(Path.Combine(BinTest, "..", "..", "bin"))
        Dim psi As New ProcessStartInfo("mono", "VedoCrediti.exe") With {.UseShellExecute = False, .WorkingDirectory = bin}
        psi.EnvironmentVariables("HOME") = Home
        ' Mono's path mapping, for file paths the program writes with backslashes or in another
        ' case.
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(psi)
            Try
                Dim cliccato As Boolean = False
                Dim risposto As Boolean = False
                Dim limite As Date = Now.AddSeconds(60)
                ' The loop polls every half second for up to 60 seconds. It clicks once the window
                ' shows, then presses Return on the question, and stops early if the program
                ' exits.
                While Not risposto AndAlso Not p.HasExited AndAlso Now < limite
                    Threading.Thread.Sleep(500)
                    If Not cliccato Then
                        For Each w As String In Finestre("^Gestione dei Crediti$")
                            ' The window gets a moment to finish opening before its geometry is
                            ' read and clicked.
                            Threading.Thread.Sleep(1500)
                            ' Salda credito sits at the same share of the window whatever the scaling.
                            Dim g As String = Xdotool("getwindowgeometry " & w)
                            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(g, "Geometry: (\d+)x(\d+)")
                            ' At 636x452 the click lands at 468,429. At 1272x904 it lands at
                            ' 936,858.
                            Dim x As Integer = CInt(CInt(m.Groups(1).Value) * 468 / 636)
                            Dim y As Integer = CInt(CInt(m.Groups(2).Value) * 429 / 452)
                            Xdotool("mousemove --window " & w & " " & x & " " & y & " click 1")
                            cliccato = True
                        Next
                    Else
                        ' The question comes up in a window titled VedoCrediti, and Return answers
                        ' it with its default button.
                        For Each w As String In Finestre("^VedoCrediti$")
                            Xdotool("key --window " & w & " Return")
                            risposto = True
                        Next
                    End If
                End While
                Assert.True(risposto)
                ' The pause gives the program time to write the file before the Finally block
                ' kills it.
                Threading.Thread.Sleep(1500)
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using

        Dim letto As DataTable = Debiti()
        letto.ReadXml(Path.Combine(cartella, "XMLDebiti.xml"))
        ' All three rows are still there. Pagato is expected True for both of Rossi's rows and
        ' False for Bianchi's.
        Assert.Equal(3, letto.Rows.Count)
        For Each r As DataRow In letto.Rows
            Assert.Equal(r("Nome").ToString = "Rossi", CBool(r("Pagato")))
        Next
    End Sub

    ' Two credits of one debtor, 1,20 and 2,40: the debtors' grid shows their total in cents, not the Double's sum.
    <Fact>
    Public Sub Debitori_IlTotaleDiPiuCreditiInCentesimi()
        ' The variable is process-wide, so its old value is restored in the Finally block for the
        ' tests that run afterwards.
        Dim config As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Home, ".config"))
        Try
            ' The program's path uses backslashes; they are turned into slashes for the file
            ' system here.
            Dim file As String = VedoCrediti.FrmVedoCrediti.FileDebiti.Replace("\"c, "/"c)
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            Dim dt As DataTable = Debiti()
            dt.Rows.Add(1, "Rossi", Now, 1.2, "1.2", 0, False)
            dt.Rows.Add(2, "Rossi", Now, 2.4, "2.4", 0, False)
            dt.WriteXml(file)
            Using f As New VedoCrediti.FrmVedoCrediti
                f.Show()
                Dim debitori As DataGridView = f.Controls.Find("DataGridView1", True)(0)
                ' As Doubles, 1.2 + 2.4 comes to 3.5999999999999996. The grid must show the same
                ' text as Format(3.6), which also keeps the check independent of the decimal
                ' separator.
                Assert.Equal(Format(3.6), debitori.Rows(0).Cells("Importo").FormattedValue)
            End Using
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", config)
        End Try
    End Sub
End Class
