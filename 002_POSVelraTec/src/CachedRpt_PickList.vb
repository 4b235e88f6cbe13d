' Wraps Rpt_PickList as a cacheable report component, in the same way as
' CachedRpt_OrderBillingFormat. CreateReport is the only member with behaviour: it creates a fresh
' Rpt_PickList on each call and copies this component's Site to it. The properties report caching
' as enabled, logon info as not shared and the default timeout, and their setters ignore any
' value.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRpt_PickList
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

    ''' <summary>
    ''' A new report object is returned on every call, so no two callers receive the same instance
    ''' from this method.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As Rpt_PickList = New Rpt_PickList
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Returns Nothing for every request, so there is never a customized key from this class.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
