' Drives an unattended setup from a form that only shows activity. A one-shot timer checks the
' registry for an existing SQL Server key. If the key exists, install is skipped and the database
' is attached straight away; otherwise SQL Server Express is installed on a background worker.
' Either way, AddDB.exe runs hidden and is waited for before the main application starts, and the
' process then ends with End.
Imports System.IO
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        MsgBox(String.Join(" ", My.Application.CommandLineArgs.ToArray()))
        ' With a maximum of 1000 and Timer1 adding 1 per tick, the bar wraps back to zero, so it
        ' shows activity rather than real progress.
        ProgressBar1.Maximum = 1000
        ProgressBar1.Value = 0
        ' Setup starts from Timer2's first tick instead of here, which lets the form appear before
        ' the registry check and message boxes.
        Timer1.Enabled = True
        Timer2.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Resetting at the maximum before adding 1 keeps Value in range: at 1000 it becomes 0,
        ' then 1.
        If ProgressBar1.Value = ProgressBar1.Maximum Then
            ProgressBar1.Value = 0
        End If
        ProgressBar1.Value += 1
    End Sub

    Private Sub avviaSetup()
        Dim blnControllato As Boolean = False
        Dim resMsgBoxControllo As Short
        Dim chiaveSql As Microsoft.Win32.RegistryKey = Nothing
        Try
            ' Only the presence of the key is tested, so the user is asked to verify the edition
            ' and service pack.
            chiaveSql = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Microsoft Sql Server\90")
            If (chiaveSql IsNot Nothing) Then
                blnControllato = True
            End If
        Finally
            If chiaveSql IsNot Nothing Then chiaveSql.Close()
        End Try
        If blnControllato Then
            resMsgBoxControllo = MsgBox("Attenzione! SQL Server risulta installato, " & vbCr _
                                        & "Verificare se la versione è SQL 2005 Server Express SP2." & vbCr _
                                        & "Vuoi continuare comunque?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If resMsgBoxControllo = vbYes Then
                Try
                    'installazione saltata perché già installato
                    'chiama direttamente TalnevelAddDB
                    Shell(IO.Path.Combine(My.Application.Info.DirectoryPath, "AddDB.exe"), vbHide, True, 1000000)
                    Shell(IO.Path.Combine(My.Application.Info.DirectoryPath, "Talnevel.exe"), vbMinimizedFocus)
                    End
                Catch exAddDB As Exception
                    ' errore del db
                    MsgBox(exAddDB.Message, MsgBoxStyle.Critical)
                End Try
                End
            Else
                End
            End If
        End If
        MsgBox("Attenzione: Avvio Installazione SQL", MsgBoxStyle.Information)
        ' The installer runs off the UI thread so Timer1 keeps animating while it waits.
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Stopping first makes this a one-shot; otherwise avviaSetup would run on every interval.
        Timer2.Stop()
        Timer2.Enabled = False
        avviaSetup()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' This is a silent, no-reboot install of instance SQLEXPRESS, set to autostart. The
        ' executable is resolved against the working directory, not the application folder.
        Dim comando As String = "sqlexpr32.exe -q /norebootchk /qn reboot=ReallySuppress addlocal=all instancename=SQLEXPRESS SQLAUTOSTART=1 ADDUSERASADMIN=1"
        Shell(comando, AppWinStyle.NormalFocus, True, 1000000)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Exceptions thrown in DoWork arrive here, and the program ends without attaching the
        ' database.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical)
            End
        End If
        Try
            MsgBox("fine del BackgroundWorker, adesso dovrei agganciare il Database", MsgBoxStyle.Information)
            Shell(IO.Path.Combine(My.Application.Info.DirectoryPath, "AddDB.exe"), vbHide, True, 1000000)
            MsgBox("Adesso avvio Talnevel", MsgBoxStyle.Information)
            Shell(IO.Path.Combine(My.Application.Info.DirectoryPath, "Talnevel.exe"), vbMinimizedFocus)
            End
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        ' This is reached only if AddDB.exe or the application launch threw, because the success
        ' path ends above. The delete uses a relative path.
        MsgBox("Proviamo ad eliminare sqlexpre32", MsgBoxStyle.Information)
        File.Delete("sqlexpr32.exe")
        End

    End Sub
End Class
