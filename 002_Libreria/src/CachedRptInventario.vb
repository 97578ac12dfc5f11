' Exposes the inventory report to the report engine's caching contract. CreateReport builds a new
' RptInventario and hands it this component's Site. The three properties return fixed answers:
' cacheable, no shared database logon, and the shared default timeout. Any value assigned to them
' is ignored.
Option Strict On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedRptInventario
    Inherits Component
    Implements ICachedReport
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Browsable(false),  _
     EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Overloads Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Always true; the empty setter means assigning False changes nothing, and the same
            ' holds for the two properties below.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    <Browsable(false),  _
     EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Overloads Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    <Browsable(false),  _
     EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Overloads Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overloads Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As RptInventario = New RptInventario
        ' Passing the Site lets the new report run inside the same container as this component.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overloads Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing supplies no request-specific cache key.
        Dim key As String = Nothing
        Return key
    End Function
End Class
