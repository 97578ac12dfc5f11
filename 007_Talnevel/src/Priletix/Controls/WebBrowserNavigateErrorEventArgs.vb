Namespace Priletix.Controls
''' <summary>
''' Url, Frame and StatusCode of a failed navigation; Cancel comes from CancelEventArgs.
''' </summary>
Public Class WebBrowserNavigateErrorEventArgs
    Inherits System.ComponentModel.CancelEventArgs

    ''' <summary>
    ''' These values are fixed in the constructor and have no setters, so after the event is raised
    ''' a handler can change only Cancel.
    ''' </summary>
    Private _Url As String
    Private _Frame As String
    Private _StatusCode As Int32

    Public Sub New(ByVal url As String, ByVal frame As String, ByVal statusCode As Int32, ByVal cancel As Boolean)
        ' The cancel argument becomes the initial Cancel value of the CancelEventArgs.
        MyBase.New(cancel)
        _Url = url
        _Frame = frame
        _StatusCode = statusCode
    End Sub

    Public ReadOnly Property Url() As String
        Get
            Return _Url
        End Get
    End Property

    Public ReadOnly Property Frame() As String
        Get
            Return _Frame
        End Get
    End Property

    Public ReadOnly Property StatusCode() As Int32
        Get
            Return _StatusCode
        End Get
    End Property
End Class
End Namespace
