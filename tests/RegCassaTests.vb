Imports System.IO
Imports System.Linq
Imports VedoCrediti
Imports Xunit

' reg_nofiscale.exe (001) and regfattura.exe (006) run as Talnevel runs them: from <AppLocal>\Cassa,
' under mono, with a scratch HOME holding ScontrinoCassa.txt and the ECR files that ship in
' 007_Talnevel/src/Cassa/ECR (laid out as scripts/steps/40-cassa.sh does).
Public Class RegCassaTests
    Implements IDisposable

    ''' <summary>
    ''' Folder of the test assembly: the three helpers and RCHDriver.exe are copied from here, and
    ''' the ECR sources are found two folders above it.
    ''' </summary>
    Private ReadOnly BinTest As String = Path.GetDirectoryName(GetType(RegCassaTests).Assembly.Location)
    ''' <summary>
    ''' A random folder under the temp path, so each test instance gets its own HOME; Dispose
    ''' deletes it with everything the helpers wrote.
    ''' </summary>
    Private ReadOnly Home As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly AppLocal As String = Path.Combine(Home, ".config", "Lanlara", "Talnevel")
    Private ReadOnly Cassa As String = Path.Combine(AppLocal, "Cassa")

    ''' <summary>
    ''' Builds Cassa with its ECR, Ditron and RCH folders before any file is copied in. File.Copy
    ''' does not overwrite, which works only because Home is new for every instance.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Cassa, "ECR"))
        Directory.CreateDirectory(Path.Combine(Cassa, "Ditron"))
        Directory.CreateDirectory(Path.Combine(Cassa, "RCH"))
        For Each f As String In {"reg_nofiscale.exe", "regfattura.exe", "VedoCrediti.exe"}
            File.Copy(Path.Combine(BinTest, f), Path.Combine(Cassa, f))
        Next
        File.Copy(Path.Combine(BinTest, "RCHDriver.exe"), Path.Combine(Cassa, "RCH", "RCHDriver.exe"))
        ' Each ECR *.txt is copied with %CASSA% replaced by this instance's Cassa path, so the
        ' register settings point into the scratch tree rather than at a fixed install.
        Dim ecr As String = Path.Combine(BinTest, "..", "..", "007_Talnevel", "src", "Cassa", "ECR")
        For Each f As String In Directory.GetFiles(ecr, "*.txt")
            File.WriteAllText(Path.Combine(Cassa, "ECR", Path.GetFileName(f)), File.ReadAllText(f).Replace("%CASSA%", Cassa))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Home, True)
    End Sub

    ' Sets the active register in ECR\cassa.txt, as ConfigReg does.
    Private Sub Attiva(ByVal nome As String)
        ' cassa.txt rows hold a register name in column 0 and a flag in column 1. The loop sets
        ' "1" only where the name equals nome and "0" everywhere else, so a name that matches no
        ' row leaves every register off.
        Dim ft As New FileText(Path.Combine(Cassa, "ECR", "cassa.txt")) With {.CharOpen = "["c, .CharClose = "]"c}
        ft.Open()
        For i As Short = 0 To ft.numeroRighe - 1
            ft.Riga(i, 1) = If(ft.Riga(i, 0) = nome, "1", "0")
        Next
        ft.save()
    End Sub

    ' ScontrinoCassa.txt as CLSRegCassa writes it: a sale of 2, a sale, a 10% discount, an allowance
    ' whose description is empty, with maggiorazione a surcharge, a subtotal: 4,20 less 10%, less 0,50, plus 0,30
    ' is 3,58.
    Private Sub ScriviScontrino(Optional ByVal maggiorazione As Boolean = False)
        ' Each row is quantity, description, price, the number sent as REP, and the line type.
        ' CStr writes the numbers with the current culture's separator. Worked total: 2×1,50 +
        ' 1,20 = 4,20; less 10% gives 3,78; less 0,50 gives 3,28; plus 0,30 gives 3,58.
        Dim ft As New FileText(Path.Combine(AppLocal, "ScontrinoCassa.txt")) With {.CharOpen = "["c, .CharClose = "]"c}
        ft.Append({CStr(2.0), "Pane", CStr(1.5), "1", "VENDITA"})
        ft.Append({CStr(1.0), "Giornale", CStr(1.2), "2", "VENDITA"})
        ft.Append({CStr(10.0), "SCONTO", CStr(0.0), "1", "SCONTOPERCENTUALE"})
        ft.Append({CStr(1.0), "", CStr(0.5), "1", "ABBUONO"})
        If maggiorazione Then ft.Append({CStr(1.0), "Maggiorazione", CStr(0.3), "1", "MAGGIORAZIONEVALORE"})
        ft.Append({CStr(1.0), "SUBTOTALE", CStr(3.7), "1", "SUBTOTALE"})
    End Sub

    Private Sub Esegui(ByVal exe As String)
        ' The exe path is quoted so that a temp path with spaces stays one argument. HOME and the
        ' working directory both point at the scratch folder, so the helper finds the AppLocal
        ' tree built here.
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(Cassa, exe) & """")
        psi.UseShellExecute = False
        psi.WorkingDirectory = Home
        psi.EnvironmentVariables("HOME") = Home
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(psi)
            ' On these paths the helpers show no message box; one would block here.
            If Not p.WaitForExit(30000) Then
                p.Kill()
                ' The process is killed before failing, so a hung helper does not outlive the
                ' test. Only when it ends in time is exit code 0 required.
                Assert.True(False, exe & " did not end (a message box?)")
            End If
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    Private Function ComandiDitron() As String()
        Return File.ReadAllLines(Path.Combine(Cassa, "Ditron", "SCONTRINO.TXT"))
    End Function

    ' The RCH command file (port, speed, record count, records) and what the driver stand-in printed.
    Private Function ComandiRCH() As String()
        Dim righe() As String = File.ReadAllLines(Path.Combine(Cassa, "RCH", "SCONTRINO.TXT"))
        Assert.Equal({"1", "9600"}, righe.Take(2).ToArray())
        Assert.Equal(righe.Length - 3, CInt(righe(2)))
        Dim giornale As String = Path.Combine(Cassa, "RCH", "Giornale.txt")
        Dim fine As Date = Now.AddSeconds(30)
        ' AndAlso binds tighter than OrElse. The loop ends once Giornale.txt has a header plus one
        ' line per record, or after 30 s. After a timeout the next assert fails on the mismatch.
        Do Until File.Exists(giornale) AndAlso File.ReadAllLines(giornale).Length = righe.Length - 2 OrElse Now > fine
            Threading.Thread.Sleep(200)
        Loop
        Assert.Equal(righe.Skip(3).ToArray(), File.ReadAllLines(giornale).Skip(1).ToArray())
        Return righe.Skip(3).ToArray()
    End Function

    <Fact>
    Public Sub RegNoFiscale_SendsReceiptToDitronThenRch()
        ScriviScontrino(True)
        Attiva("DITRON")
        Esegui("reg_nofiscale.exe")
        ' Format uses the current culture's decimal separator, the same one the helper writes in
        ' the total.
        Assert.Equal({"nofis apri",
                      "nofis riga='2 X E.1.50  Pane'",
                      "nofis riga='1 X E.1.20  Giornale'",
                      "nofis riga='€.0.00  Giornale'",
                      "nofis riga='1 X E.0.50  '",
                      "nofis riga='E.0.30  '",
                      "nofis riga='TOT." & Format(3.58, "###0.00") & "'",
                      "nofis riga=''", "nofis riga=''", "nofis chiudi"}, ComandiDitron())

        ' Switching the active register is the only change before the second run of the same
        ' helper.
        Attiva("RCH")
        Esegui("reg_nofiscale.exe")
        Assert.Equal({"=C1", "=o/*1",
                      "=""/(€.3.00 2 x Pane)", "=""/(€.1.20 Giornale)",
                      "=s", "=%/*10",
                      "=""/(€.-0.50 ABBUONO)", "=""/(€.0.30 MAGGIORAZ.)",
                      "=""/(---------------)", "=""/(€. " & Format(3.58, "###0.00") & " T0TALE)", "=c"}, ComandiRCH())
    End Sub

    <Fact>
    Public Sub RegFattura_SendsInvoiceToDitronThenRch()
        ScriviScontrino()
        Attiva("DITRON")
        Esegui("regfattura.exe")
        Assert.Equal({"Fattura tipo=2, nome1='', nome2='', nome3='', nome4=''",
                      "VEND REP=1,PRE= 1.50,DES='Pane',QTY=2",
                      "VEND REP=2,PRE= 1.20,DES='Giornale',QTY=1",
                      "PERCA ALI=10,SUBTOT",
                      "VEND REP=1,PRE= 0.50,DES='',STORNO",
                      "chius"}, ComandiDitron())

        ' The driver's folder still holds the previous receipt.
        File.WriteAllText(Path.Combine(Cassa, "RCH", "SCONTRINO.TXT"), "1" & vbCrLf & "9600" & vbCrLf & "0" & vbCrLf)
        ' The placeholder lists zero records, so the expected list can match only once regfattura
        ' rewrites the file.
        Attiva("RCH")
        Esegui("regfattura.exe")
        Assert.Equal({"=k", "=C1", "=""/(Descrizione opz. in Testa)",
                      "=F/*4/(................................)/(................................)/(................................)/(................................)/(................................)",
                      "R1/$150/(Pane)/*2", "R2/$120/(Giornale)",
                      "=s", "=%/*10",
                      "=s", "R1/$050/()",
                      "=""/(Descrizione opz. in Coda)", "=S", "=T1"}, ComandiRCH())
    End Sub

    ''' <summary>
    ''' Runs without writing ScontrinoCassa.txt. Each helper must still exit 0 and leave neither a
    ''' Ditron command file nor a receipt file behind.
    ''' </summary>
    <Theory>
    <InlineData("reg_nofiscale.exe")>
    <InlineData("regfattura.exe")>
    Public Sub NoReceiptFile_EndsWithoutSending(ByVal exe As String)
        Attiva("DITRON")
        Esegui(exe)
        Assert.False(File.Exists(Path.Combine(Cassa, "Ditron", "SCONTRINO.TXT")))
        Assert.False(File.Exists(Path.Combine(AppLocal, "ScontrinoCassa.txt")))
    End Sub

End Class
