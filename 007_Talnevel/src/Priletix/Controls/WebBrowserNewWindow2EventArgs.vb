' Carries the object offered for a new browser window, plus the inherited Cancel flag, from the
' NewWindow2 callback to its handlers. Both values are read back after the handlers run.
Namespace Priletix.Controls
Public Class WebBrowserNewWindow2EventArgs
    Inherits System.ComponentModel.CancelEventArgs

#Region "Private Fields"
    Private ppDispValue As Object
#End Region

#Region "Properties"
    Public Property ppDisp() As Object
        Get
            Return ppDispValue
        End Get
        Set(ByVal Value As Object)
            ppDispValue = Value
        End Set
    End Property
#End Region

#Region "Constructors"
    Public Sub New(ByVal ppDisp As Object)
        Me.ppDispValue = ppDisp
    End Sub
#End Region

End Class
End Namespace
