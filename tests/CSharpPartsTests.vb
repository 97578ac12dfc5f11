Imports System.IO
Imports System.Text
Imports Xunit

' The C# parts, run as a user runs them: mono, on the display, each in a folder of its
' own that holds its ECR files (their AppPath is the folder of the program).
Public Class CSharpPartsTests

    Private Shared ReadOnly Bin As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(CSharpPartsTests).Assembly.Location), "..", "..", "bin"))

    ' A folder with a copy of the programs (names or patterns) and an empty ECR folder.
    Private Shared Function Cartella(ByVal ParamArray files As String()) As String
        Dim d As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(d, "ECR"))
        For Each f As String In files
            For Each p As String In Directory.GetFiles(Bin, f)
                File.Copy(p, Path.Combine(d, Path.GetFileName(p)))
            Next
        Next
        Return d
    End Function

    Private Shared Function Avvia(ByVal programma As String, ByVal argomenti As String, ByVal cartella As String,
                                 ByVal ParamArray env As String()) As Process
        Dim si As New ProcessStartInfo(programma, argomenti) With {.WorkingDirectory = cartella, .UseShellExecute = False}
        si.EnvironmentVariables("MONO_IOMAP") = "all"
        For i As Integer = 0 To env.Length - 1 Step 2
            si.EnvironmentVariables(env(i)) = env(i + 1)
        Next
        Return Process.Start(si)
    End Function

    Private Shared Sub Ferma(ByVal p As Process)
        If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill() : p.WaitForExit(5000)
    End Sub

    ' The stop bits that ConfigReg saved: 1, or 0, which the port takes as one.
    <Theory>
    <InlineData("1")>
    <InlineData("0")>
    Public Sub Galdara_SendsScontrinoLineByLineOnTheSerialPort(ByVal bitStop As String)
        Dim d As String = Cartella("Galdara.exe")
        File.WriteAllLines(Path.Combine(d, "ECR", "ImpVel.txt"), {"300", "100"})
        File.WriteAllLines(Path.Combine(d, "ECR", "CommXonSweda.txt"), {"1", "9600", "E", "7", bitStop})
        File.WriteAllLines(Path.Combine(d, "ECR", "Scontrino.txt"), {"1T", "3/1,50/PANE", "4"})
        Dim ricevuto As String = Path.Combine(d, "COM1.txt")
        Dim device As Process = Avvia(Path.Combine(Bin, "..", "stubs", "SerialPort", "device.sh"), "COM1 COM1.txt", d)
        Dim galdara As Process = Nothing
        Try
            For i As Integer = 1 To 50
                If File.Exists(Path.Combine(d, "COM1")) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            galdara = Avvia("mono", "Galdara.exe", d, "LD_PRELOAD", Path.Combine(Bin, "ptyserial.so"))
            Assert.True(galdara.WaitForExit(20000), "Galdara did not end (port not opened?)")
            Threading.Thread.Sleep(300)
        Finally
            Ferma(galdara)
            Ferma(device)
        End Try
        ' Each line goes out as it is, without a line end.
        Assert.Equal("1T3/1,50/PANE4", File.ReadAllText(ricevuto))
    End Sub

    ' Runs ConfigReg in folder d and types the keys on its window (under Xvfb the register list has the
    ' focus), then waits until salvato says that Salva has written.
    Private Shared Sub SalvaConConfigReg(ByVal d As String, ByVal tasti As String, ByVal salvato As Func(Of Boolean))
        Dim p As Process = Avvia("mono", "ConfigReg.exe", d)
        Try
            Dim x As Process = Avvia("sh", "-c ""w=$(timeout 20 xdotool search --sync --onlyvisible --limit 1 --name '^Configurazione Cassa$') && sleep 1 && xdotool key --delay 100 --window $w " & tasti & " 2>/dev/null""", d)
            Assert.True(x.WaitForExit(30000))
            For i As Integer = 1 To 100
                If salvato() Then Exit For
                Threading.Thread.Sleep(100)
            Next
        Finally
            Ferma(p) ' it stays on its "Dati Salvati!" message
        End Try
    End Sub

    <Fact>
    Public Sub ConfigReg_SavesTheChosenRegisterAndItsComNumber()
        Dim d As String = Cartella("ConfigReg.exe", "VedoCrediti.*")
        Dim cassa As String = Path.Combine(d, "ECR", "cassa.txt")
        Dim rch As String = Path.Combine(d, "ECR", "RCHPath.txt")
        File.WriteAllLines(cassa, {"[SWEDA][0]", "[GALDARA][0]", "[DITRON][1]", "[DATAPROCESS][0]", "[RCH][0]", "[FASY][0]"})
        File.WriteAllLines(rch, {"scontrino.txt", "driver.exe", "9600", "1", "0"})
        File.WriteAllText(Path.Combine(d, "COM3"), "") ' the port reachable as COM3 from this folder
        ' RCH is two below DITRON, Salva three tabs on.
        SalvaConConfigReg(d, "Down Down Tab Tab Tab space", Function() File.ReadAllText(cassa).Contains("[RCH][1]"))
        Assert.Equal(New String() {"[SWEDA][0]", "[GALDARA][0]", "[DITRON][0]", "[DATAPROCESS][0]", "[RCH][1]", "[FASY][0]"}, File.ReadAllLines(cassa))
        Assert.Equal(New String() {"scontrino.txt", "driver.exe", "9600", "3", "0"}, File.ReadAllLines(rch))
    End Sub

    <Fact>
    Public Sub ConfigReg_KeepsTheSavedComNumberOfXonSweda()
        Dim d As String = Cartella("ConfigReg.exe", "VedoCrediti.*")
        Dim sweda As String = Path.Combine(d, "ECR", "CommXonSweda.txt")
        File.WriteAllLines(Path.Combine(d, "ECR", "cassa.txt"), {"[SWEDA][1]", "[DITRON][0]"})
        File.WriteAllLines(sweda, {"3", "9600", "N", "8", "1"})
        File.SetLastWriteTimeUtc(sweda, New Date(2000, 1, 1))
        File.WriteAllText(Path.Combine(d, "COM1"), "")
        File.WriteAllText(Path.Combine(d, "COM3"), "")
        ' SWEDA is the active register; Salva is three tabs on from the register list.
        SalvaConConfigReg(d, "Tab Tab Tab space", Function() File.GetLastWriteTimeUtc(sweda).Year > 2000)
        Assert.Equal(New String() {"3", "9600", "N", "8", "1"}, File.ReadAllLines(sweda))
    End Sub

    <Fact>
    Public Sub LinkToDesk_ReplacesTheDesktopShortcutWithOneToTalnevel()
        Dim home As String = Cartella()
        Dim lnk As String = Path.Combine(home, "Desktop", "Talnevel.lnk")
        Directory.CreateDirectory(Path.GetDirectoryName(lnk))
        File.WriteAllText(lnk, "vecchio collegamento")
        Dim p As Process = Avvia("mono", "LinkToDesk.exe", Bin, "HOME", home)
        Try
            Assert.True(p.WaitForExit(30000))
        Finally
            Ferma(p)
        End Try
        Assert.Equal(0, p.ExitCode)
        Dim testo As String = Encoding.Default.GetString(File.ReadAllBytes(lnk))
        Assert.StartsWith("L" & ChrW(0), testo) ' a shell link file
        Assert.Contains(Bin & "\Talnevel.exe" & ChrW(0), testo)
        Assert.DoesNotContain("vecchio", testo)
    End Sub

End Class
