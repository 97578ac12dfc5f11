Imports System.Data.SqlClient
Imports System.IO
Imports Trasfert
Imports Xunit

' BackupDB.exe (009) run as a user runs it: under mono on the display, its button pressed, Enter on each
' message box, until its End. TalnevelArch and /usr/share/Lanlara/Database are what the setup steps
' (scripts/steps/20-sqlserver.sh, 30-database.sh, 35-backupdb.sh) laid out.
Public Class BackupDBTests
    Implements IDisposable

    Private ReadOnly BinTest As String = Path.GetDirectoryName(GetType(BackupDBTests).Assembly.Location)
    Private ReadOnly Home As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Tabella As String = "Bk" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly Copia As String = "Copia" & Guid.NewGuid().ToString("N").Substring(0, 8)
    ' the database that Backup made the table in (another one than TalnevelArch is dropped whole)
    Private DbTabella As String

    Public Sub Dispose() Implements IDisposable.Dispose
        SqlConnection.ClearAllPools()
        TrasfertTests.Master("IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = '" & Copia & "') DROP DATABASE " & Copia)
        If DbTabella = "TalnevelArch" Then
            Dim db As New DBNet("TalnevelArch", "SQLEXPRESS")
            db.TableDelete(Tabella)
        End If
        Directory.Delete(Home, True)
    End Sub

    <Fact>
    Public Sub Backup_SavesTheDatabaseInTheFolderOfPathBackup()
        Dim cartella As String = Backup("TalnevelArch")

        Assert.True(File.Exists(Path.Combine(cartella, "Backup.bak")))
        Assert.True(New FileInfo(Path.Combine(cartella, "Backup.bak")).Length > 0)
        ' the copy of the data file that BackupDB made beside it holds the table as it was
        TrasfertTests.Master("EXECUTE sp_attach_db @dbname = N'" & Copia & "', @filename1 = N'" & Path.Combine(cartella, "TalnevelArch_dat.mdf") & "'")
        Dim copiaDb As New DBNet(Copia, "SQLEXPRESS")
        copiaDb.QueryReturn(Tabella, "ID = 1")
        Assert.Equal("salvata", copiaDb("Nota"))
        copiaDb.closeDB()
    End Sub

    <Fact>
    Public Sub Backup_OfTheDatabaseThatPathBackupNames()
        Dim altro As String = "Altro" & Guid.NewGuid().ToString("N").Substring(0, 8)
        TrasfertTests.Master("CREATE DATABASE " & altro)
        Try
            Dim cartella As String = Backup(altro)
            TrasfertTests.Master("EXECUTE sp_attach_db @dbname = N'" & Copia & "', @filename1 = N'" & Path.Combine(cartella, "Backup.bak") & "'")
            Using c As New SqlConnection("Data Source=.\SQLEXPRESS;Integrated Security=True;Database=" & Copia)
                c.Open()
                Assert.Equal("salvata", New SqlCommand("select Nota from " & Tabella & " where ID = 1", c).ExecuteScalar())
            End Using
        Finally
            SqlConnection.ClearAllPools()
            TrasfertTests.Master("DROP DATABASE " & altro)
        End Try
    End Sub

    ' A table with one row in the database, then BackupDB run on it; gives the folder of pathBackup.csb.
    Private Function Backup(ByVal nomeDb As String) As String
        DbTabella = nomeDb
        Dim db As New DBNet(nomeDb, "SQLEXPRESS")
        db.TableCreate(Tabella, {"Nota", ""}, {"varchar(20)", ""})
        db.SQLAddrecord(Tabella, {"Nota", ""}, {"'salvata'", ""})
        db.closeDB()

        Dim dati As String = Path.Combine(Home, ".config", "Lanlara", "Talnevel", "Dati")
        Dim cartella As String = Path.Combine(Home, "Salvataggi")
        Directory.CreateDirectory(dati)
        Directory.CreateDirectory(cartella)
        File.WriteAllLines(Path.Combine(dati, "pathBackup.csb"), {cartella, ".\SQLEXPRESS", nomeDb})

        Dim bin As String = Path.GetFullPath(Path.Combine(BinTest, "..", "..", "bin"))
        Dim psi As New ProcessStartInfo("mono", "BackupDB.exe") With {.UseShellExecute = False, .WorkingDirectory = bin}
        psi.EnvironmentVariables("HOME") = Home
        Using p As Process = Process.Start(psi)
            Dim premuto As Boolean = False
            Dim limite As Date = Now.AddSeconds(60)
            While Not p.WaitForExit(500) AndAlso Now < limite
                If Not premuto Then
                    For Each w As String In VedoCreditiTests.Finestre("^Avvia Backup Archivi$")
                        VedoCreditiTests.Xdotool("key --window " & w & " Return")
                        premuto = True
                    Next
                End If
                ' its own boxes only (titled BackupDB): an "SQL Error" box stays until the time limit
                For Each w As String In VedoCreditiTests.Finestre("^BackupDB$")
                    VedoCreditiTests.Xdotool("key --window " & w & " Return")
                Next
            End While
            If Not p.HasExited Then p.Kill()
            Assert.True(p.HasExited AndAlso premuto)
        End Using
        Return cartella
    End Function
End Class
