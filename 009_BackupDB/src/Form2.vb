' Backs up a SQL Server database and copies its data files when Button1 is clicked, then ends the
' application. The click handler finds a per-user folder and an all-users folder by cutting the
' application-data paths just before "BackupDB". It reads the target folder, server and database
' name from a settings file, then copies the archive's .mdf and .ldf into the target folder. Next
' it has the server write a full backup into the all-users Backups folder and copies that file
' into the target folder as well.
Imports System.Data.SqlClient
Imports System.IO

Public Class Form2

    Private PosLanlara As Integer
    Public MyPercorsoProtect As String
    Private MyPercorso As String
    Public DatiPath As String
    Public DBServer As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim FileProtectCopy As String
        Dim ServerFile As String
        Dim SourceFile As String

        Dim MyDBName As String
        Dim MyPath As String

        PosLanlara = InStr(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "BackupDB")
        ' InStr is 1-based, and PosLanlara - 2 also drops the separator before "BackupDB". For
        ' "C:\U\BackupDB", InStr gives 6 and Substring(0, 4) keeps "C:\U". If "BackupDB" is
        ' absent, InStr gives 0 and Substring throws.
        MyPercorsoProtect = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.Substring(0, PosLanlara - 2)
        MyPercorso = MyPercorsoProtect & "\Lanlara\Talnevel"
        DatiPath = MyPercorso & "\Dati\"

        DBServer = ".\SQLEXPRESS"

        Dim DatiArchivio() As String = File.ReadAllLines(DatiPath & "\pathBackup.csb")

        MyPath = ""

        MyDBName = DatiArchivio(2)
        DBServer = DatiArchivio(1)
        ' An empty or nonexistent target folder falls back to DatiPath & "Backups", which is then
        ' created if needed.
        If Not DatiArchivio(0) = "" Then
            MyPath = DatiArchivio(0)
            If Not Directory.Exists(MyPath) Then
                MyPath = DatiPath & "Backups"
            End If
        Else
            MyPath = DatiPath & "Backups"
        End If
        If Not Directory.Exists(MyPath) Then
            Directory.CreateDirectory(MyPath)
        End If

        MsgBox("Accertarsi di aver chiuso eventuali Postazioni di rete prima di continuare...", MsgBoxStyle.Information)

        ' Verifica la presenza del percorso Lanlara 
        Dim PosLanlaraComune As Int16
        PosLanlaraComune = InStr(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, "BackupDB")
        ' Ottiene il Percorso di Lanlara da tutti gli utenti
        FileProtectCopy = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData.Substring(0, PosLanlaraComune - 2) & "\Lanlara\Database\TalnevelArch_dat.mdf"
        ServerFile = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData.Substring(0, PosLanlaraComune - 2) & "\Lanlara\"

        If File.Exists(ServerFile & "Backups\Talnevel.BAK") Then File.Delete(ServerFile & "Backups\Talnevel.BAK")

        'Elimina il File se già esistente nella directory di backup
        Try
            ' Testing the last character avoids doubling the separator when the path already ends
            ' in "\".
            If MyPath.ToString.Substring(MyPath.ToString.Length - 1, 1) = "\" Then
                If File.Exists(MyPath & "TalnevelArch_dat.mdf") Then File.Delete(MyPath & "TalnevelArch_dat.mdf")
            Else
                If File.Exists(MyPath & "\TalnevelArch_dat.mdf") Then File.Delete(MyPath & "\TalnevelArch_dat.mdf")
            End If
        Catch ex As Exception
        End Try

        ' Copia  della Archiviazione Database in percorso backup
        Try
            ' Stripping a trailing separator lets every later path add "\" exactly once. For
            ' example, "D:\Bk\" becomes "D:\Bk".
            If MyPath.ToString.Substring(MyPath.ToString.Length - 1, 1) = "\" Then MyPath = MyPath.Substring(0, MyPath.ToString.Length - 1)
            File.Copy(FileProtectCopy, MyPath & "\TalnevelArch_dat.mdf", True) ' Copia File Archivio
            SourceFile = Path.GetDirectoryName(FileProtectCopy) & "\TalnevelArch_dat_log.LDF"
            ' The log copy does not overwrite, so an existing file is removed first; otherwise
            ' Copy would throw.
            If File.Exists(MyPath & "\TalnevelArch_dat_log.LDF") Then File.Delete(MyPath & "\TalnevelArch_dat_log.LDF")
            File.Copy(SourceFile, MyPath & "\TalnevelArch_dat_log.LDF") ' Copia File Log
        Catch ex As Exception
            ' A failure skips the remaining copies in this block, but the SQL backup below still
            ' runs.
            MsgBox("Impossibile copiare i dati, problema di protezione!" & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        If Not Directory.Exists(ServerFile & "Backups") Then Directory.CreateDirectory(ServerFile & "Backups")

        ' WITH INIT overwrites any backup sets already in the target file. The database name and
        ' path are passed as parameters.
        Dim sqlquery As String = _
                    "BACKUP DATABASE @DBName TO DISK = @BackupFile WITH INIT;"

        'Prepara la Stringa di Connessione
        Dim sqlConnStr As String = (New SqlConnectionStringBuilder With {.DataSource = DBServer, .IntegratedSecurity = True}).ConnectionString

        Dim sqlConn As New SqlConnection(sqlConnStr)
        Dim sqlcmd As New SqlCommand(sqlquery, sqlConn)
        ' The SQL Server instance resolves this path, so it refers to the server's file system.
        ' With a local instance, that is the ServerFile folder created above.
        sqlcmd.Parameters.AddWithValue("@BackupFile", ServerFile & "Backups\Backup.bak")
        sqlcmd.Parameters.AddWithValue("@DBName", MyDBName)

        Try
            sqlConn.Open()
            sqlcmd.ExecuteNonQuery()
            sqlConn.Close()
            MsgBox("Database " & MyDBName & "; Backup Eseguito!", MsgBoxStyle.Information)
            ' Effettuare la copia del Backup nella cartella selezionata.
            If File.Exists(MyPath & "\Backup.bak") Then File.Delete(MyPath & "\Backup.bak")
            ' This copy runs only after the backup succeeds. If it fails, the general handler
            ' reports the error after the success message.
            File.Copy(ServerFile & "Backups\Backup.bak", MyPath & "\Backup.bak") ' Copia File Archivio
        Catch sqlexc As SqlException
            MsgBox(sqlexc.Message, MsgBoxStyle.Critical, "SQL Error")
            sqlConn.Close()
        Catch ex As Exception
            ' Whatever the outcome, the End that follows terminates the whole application.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
        End

    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
