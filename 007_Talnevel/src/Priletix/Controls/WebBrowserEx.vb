' Extends the WinForms WebBrowser so the NewWindow2 and NavigateError notifications of the
' underlying ActiveX browser reach .NET code as ordinary events, and exposes two late-bound
' ActiveX properties. When the control builds its sink, a private helper is connected to the
' ActiveX instance as a DWebBrowserEvents2 sink. Each callback wraps its arguments in an
' event-args object, passes it to the outer control's On method, and writes the handler's choices
' back into the ByRef parameters. DetachSink drops that connection before the base sink is
' removed.
Imports System.Runtime.InteropServices

Namespace Priletix.Controls
Friend Class WebBrowserEx
    Inherits WebBrowser

    Public Delegate Sub WebBrowserNewWindow2EventHandler(ByVal sender As System.Object, ByVal e As WebBrowserNewWindow2EventArgs)

    Public Delegate Sub WebBrowserNavigateErrorEventHandler(ByVal sender As System.Object, ByVal e As WebBrowserNavigateErrorEventArgs)
    ''' <summary>
    ''' Inheriting StandardOleMarshalObject makes COM use standard OLE marshaling for this object
    ''' instead of the free-threaded marshaler.
    ''' </summary>
    Private Class WebBrowser2EventHelper
        Inherits StandardOleMarshalObject
        Implements DWebBrowserEvents2
        Private parent As WebBrowserEx

#Region "Constructors"
        Public Sub New(ByVal parent As WebBrowserEx)
            Me.parent = parent
        End Sub
#End Region

#Region "NewWindow2 Event"
        ''' <summary>
        ''' Because ppDisp and cancel are ByRef, whatever handlers leave in e.ppDisp and e.Cancel is
        ''' returned to the browser.
        ''' </summary>
        Public Sub NewWindow2(ByRef ppDisp As Object, ByRef cancel As Boolean) Implements DWebBrowserEvents2.NewWindow2

            Dim e As New WebBrowserNewWindow2EventArgs(ppDisp)
            parent.OnNewWindow2(e)
            ppDisp = e.ppDisp
            cancel = e.Cancel

        End Sub
#End Region

#Region "NavigateError Event"
        ''' <summary>
        ''' The COM arguments arrive as Object, so URL and frame become strings and statusCode an
        ''' Int32. Only Cancel is copied back.
        ''' </summary>
        Public Sub NavigateError(ByVal pDisp As Object, ByRef URL As Object, ByRef frame As Object, ByRef statusCode As Object, ByRef cancel As Boolean) Implements DWebBrowserEvents2.NavigateError

            ' Pass this to an event handler for the control
            Dim e As New WebBrowserNavigateErrorEventArgs(Convert.ToString(URL), Convert.ToString(frame), Convert.ToInt32(statusCode), cancel)
            parent.OnNavigateError(e)
            cancel = e.Cancel

        End Sub
#End Region

    End Class
#Region "Public Events"

    Public Event NewWindow2 As WebBrowserNewWindow2EventHandler

    Public Event NavigateError As WebBrowserNavigateErrorEventHandler

#End Region

#Region "Protected Methods"

    ''' <summary>
    ''' Overridable so a derived control can act before or instead of raising the event. Raising
    ''' with no subscribers does nothing.
    ''' </summary>
    Protected Overridable Sub OnNewWindow2(ByVal e As WebBrowserNewWindow2EventArgs)
        RaiseEvent NewWindow2(Me, e)
    End Sub

    Protected Overridable Sub OnNavigateError(ByVal e As WebBrowserNavigateErrorEventArgs)
        RaiseEvent NavigateError(Me, e)
    End Sub
#End Region

    ''' <summary>
    ''' Holds the connection between the helper and the ActiveX control. It is Nothing before
    ''' CreateSink and after DetachSink.
    ''' </summary>
    Private cookie As AxHost.ConnectionPointCookie

    Private helper As WebBrowser2EventHelper

#Region "AttachInterfaces / DetachInterfaces"

    <System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.LinkDemand, Name:="FullTrust")> _
    Protected Overrides Sub CreateSink()

        'Create an instance of the Helper class linking this to the WebBrowser Control
        MyBase.CreateSink()

        helper = New WebBrowser2EventHelper(Me)

        ' Use the ActiveXInstance property to get a reference to the underlying 
        ' ActiveX control. Then hook up the event handlers.
        cookie = New AxHost.ConnectionPointCookie(Me.ActiveXInstance, helper, GetType(DWebBrowserEvents2))

    End Sub

    <System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.LinkDemand, Name:="FullTrust")> _
    Protected Overrides Sub DetachSink()

        'Release the Reference Holding the Helper Class 
        If (Not (cookie) Is Nothing) Then
            ' Disconnect stops callbacks to the helper. Clearing the field makes a repeated
            ' DetachSink skip this block.
            cookie.Disconnect()
            cookie = Nothing
        End If

        MyBase.DetachSink()
    End Sub
#End Region

#Region "Exposed DWebBrowserEvents2 Interface Properties To The User"
    ''' <summary>
    ''' Hidden from designer serialization because reading it throws while no ActiveX instance
    ''' exists.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(200)> _
    Public ReadOnly Property Application() As Object
        Get
            If IsNothing(Me.ActiveXInstance) Then
                Throw New AxHost.InvalidActiveXStateException("Application", AxHost.ActiveXInvokeKind.PropertyGet)
            Else
                Return CallByName(Me.ActiveXInstance, "Application", CallType.Get)

            End If
        End Get
    End Property

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(552)> _
    Public Property RegisterAsBrowser() As Boolean
        Get
            If IsNothing(Me.ActiveXInstance) Then
                Throw New AxHost.InvalidActiveXStateException("RegisterAsBrowser", AxHost.ActiveXInvokeKind.PropertyGet)
            Else
                Dim isRegistered As Boolean = False
                ' The result is parsed from its text, so a returned True becomes "True" and parses
                ' to True. Text that does not parse gives False instead of an exception.
                If Not Boolean.TryParse(CallByName(Me.ActiveXInstance, "RegisterAsBrowser", CallType.Get).ToString(), isRegistered) Then
                    isRegistered = False
                End If

                Return isRegistered

            End If
        End Get
        Set(ByVal value As Boolean)
            If IsNothing(Me.ActiveXInstance) Then
                Throw New AxHost.InvalidActiveXStateException("RegisterAsBrowser", AxHost.ActiveXInvokeKind.PropertySet)
            Else
                ' CallType.Let assigns the value by name on the ActiveX object.
                CallByName(Me.ActiveXInstance, "RegisterAsBrowser", CallType.Let, value)

            End If
        End Set
    End Property
#End Region

End Class
End Namespace
