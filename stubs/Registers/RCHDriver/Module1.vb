' Stand-in for the RCH cash register's driver program, the one that ECR\RCHPath.txt names on its
' second line and that reg_nofiscale.exe and regfattura.exe start. The real driver sends the command
' file to the register over a serial port; this one reads SCONTRINO.TXT in its own folder (the file
' that RCHPath.txt names on its first line) and prints its records, as the register would, to
' Giornale.txt beside it. Command file: port, speed, number of records N, then the N records.
Module Module1

    Function Main() As Integer
        Dim Cartella As String = My.Application.Info.DirectoryPath & "\"
        Dim Righe() As String = IO.File.ReadAllLines(Cartella & "SCONTRINO.TXT")
        Dim Record As Integer = CInt(Righe(2))
        Dim Giornale As New List(Of String)
        Giornale.Add("--- " & Now.ToString("yyyy-MM-dd HH:mm:ss") & " COM" & Righe(0) & " " & Righe(1))
        If Righe.Length - 3 <> Record Then
            ' The register takes exactly the records announced; a wrong count is refused.
            Giornale.Add("ERRORE: " & Record & " record annunciati, " & (Righe.Length - 3) & " ricevuti")
            IO.File.AppendAllLines(Cartella & "Giornale.txt", Giornale)
            Return 1
        End If
        For i As Integer = 3 To Righe.Length - 1
            Giornale.Add(Righe(i))
        Next
        IO.File.AppendAllLines(Cartella & "Giornale.txt", Giornale)
        Return 0
    End Function

End Module
