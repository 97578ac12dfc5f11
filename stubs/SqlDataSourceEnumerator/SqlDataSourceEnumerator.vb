' Stand-in for System.Data.Sql.SqlDataSourceEnumerator, whose GetDataSources Mono's System.Data leaves unimplemented
' (NotImplementedException). Compiled into the program that calls it (Talnevel's FrmImpostaRete), it takes the place of
' the framework's class, and the call stays as written. GetDataSources asks the SQL Server Browser of this machine only
' (loopback, UDP 1434, SQL Server Resolution Protocol: CLNT_BCAST_EX; the suite's runs send nothing out of the machine)
' and lists each instance that answers within a second (SVR_RESP), the default instance with an empty instance name.
Namespace Global.System.Data.Sql
    Public NotInheritable Class SqlDataSourceEnumerator

        Public Shared ReadOnly Property Instance As New SqlDataSourceEnumerator

        Public Function GetDataSources() As DataTable
            Dim dt As New DataTable("SqlDataSources")
            For Each c As String In {"ServerName", "InstanceName", "IsClustered", "Version"}
                dt.Columns.Add(c)
            Next
            Using u As New Net.Sockets.UdpClient
                u.Client.ReceiveTimeout = 1000
                Try
                    u.Send({2}, 1, New Net.IPEndPoint(Net.IPAddress.Loopback, 1434))
                Catch ex As Net.Sockets.SocketException
                End Try
                Dim trovate As New HashSet(Of String)
                Try
                    Do
                        Dim da As New Net.IPEndPoint(Net.IPAddress.Any, 0)
                        Dim r() As Byte = u.Receive(da)
                        If r.Length < 3 OrElse r(0) <> 5 Then Continue Do
                        ' one "ServerName;..;InstanceName;..;IsClustered;..;Version;..;...;" record per instance, ";;" after each
                        For Each istanza As String In Text.Encoding.ASCII.GetString(r, 3, r.Length - 3).Split({";;"}, StringSplitOptions.RemoveEmptyEntries)
                            Dim campi() As String = istanza.Split(";"c)
                            Dim v As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                            For i As Integer = 0 To campi.Length - 2 Step 2
                                v(campi(i)) = campi(i + 1)
                            Next
                            If Not v.ContainsKey("ServerName") Then Continue For
                            Dim nome As String = If(v.ContainsKey("InstanceName"), v("InstanceName"), "")
                            If nome.ToUpper = "MSSQLSERVER" Then nome = ""
                            If trovate.Add((v("ServerName") & "\" & nome).ToUpper) Then
                                dt.Rows.Add(v("ServerName"), nome, If(v.ContainsKey("IsClustered"), v("IsClustered"), ""), If(v.ContainsKey("Version"), v("Version"), ""))
                            End If
                        Next
                    Loop
                Catch ex As Net.Sockets.SocketException
                    ' a second without answers
                End Try
            End Using
            Return dt
        End Function
    End Class
End Namespace
