' Wraps Rpt_OrderBillingFormat as a cacheable report component. CreateReport builds a new report
' on each call and gives it this component's Site, while the other interface members return fixed
' answers. Every property setter is empty, so assigning IsCacheable, ShareDBLogonInfo or
' CacheTimeOut changes nothing.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRpt_OrderBillingFormat
Inherits Component
Implements ICachedReport


    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As Rpt_OrderBillingFormat = New Rpt_OrderBillingFormat
        ' Site is copied as is, so it is Nothing on the report when this component has not been
        ' sited.
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Always returns Nothing, whatever the RequestContext holds, so this component supplies no
    ''' customized key for any request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
