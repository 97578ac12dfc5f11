' Stand-in for one member of Microsoft.VisualBasic.Devices.Network (My.Computer.Network): UploadFile with showUI True,
' which Mono's Visual Basic runtime fails in its progress dialog (NullReferenceException) before anything is sent.
' Compiled into Talnevel, My.Computer.Network gives this class, so Generale.InviaPrimaAttivazione's call stays as
' written; the upload is the runtime's own, without the progress dialog. The other members are the runtime's.
Namespace My
    Partial Friend Class MyComputer
        Private ReadOnly _Network As New NetworkMono

        Public Shadows ReadOnly Property Network As NetworkMono
            Get
                Return _Network
            End Get
        End Property
    End Class

    Friend Class NetworkMono
        Inherits Global.Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub UploadFile(ByVal sourceFileName As String, ByVal address As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer)
            MyBase.UploadFile(sourceFileName, address, userName, password, False, connectionTimeout)
        End Sub
    End Class
End Namespace
