' Exposes RptDailyStockReport to a Crystal Reports cache through ICachedReport. The class reports
' that caching is always allowed, that database logon sharing is off, and that the timeout is
' CachedReportConstants.DEFAULT_TIMEOUT. The empty setters ignore any value assigned. CreateReport
' makes a fresh document, and the class offers no custom cache key.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedRptDailyStockReport
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim tempReport As RptDailyStockReport = New RptDailyStockReport()
        ' The fresh document takes this component's Site, which links it to the same container and
        ' its services.
        tempReport.Site = Me.Site
        Return tempReport
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The request is not inspected, so Nothing is returned for every request.
        Dim key As String = Nothing
        Return key
    End Function
End Class
