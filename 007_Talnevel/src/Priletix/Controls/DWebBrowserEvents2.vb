Imports System.Runtime.InteropServices

Namespace Priletix.Controls
''' <summary>
''' The two events of the browser's DWebBrowserEvents2 dispatch interface that WebBrowserEx sinks.
''' </summary>
<ComImport(), Guid("34A715A0-6587-11D0-924A-0020AFC7AC4D"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden)> _
Public Interface DWebBrowserEvents2
    ''' <summary>
    ''' DispId 251 binds this method to the browser's NewWindow2 event. Setting cancel to True
    ''' blocks the new window, and ppDisp can return a browser object to host it.
    ''' </summary>
    <DispId(251)> _
    Sub NewWindow2(<InAttribute(), OutAttribute(), MarshalAs(UnmanagedType.IDispatch)> ByRef ppDisp As Object, <InAttribute(), OutAttribute()> ByRef cancel As Boolean)
    ''' <summary>
    ''' DispId 271 binds this method to NavigateError. URL, frame and statusCode arrive as Object,
    ''' so the sink has to convert them.
    ''' </summary>
    <DispId(271)> _
    Sub NavigateError(<InAttribute(), MarshalAs(UnmanagedType.IDispatch)> ByVal pDisp As Object, <InAttribute()> ByRef URL As Object, <InAttribute()> ByRef frame As Object, <InAttribute()> ByRef statusCode As Object, <InAttribute(), OutAttribute()> ByRef cancel As Boolean)
End Interface
End Namespace
