' Serves rptChallanPrint through the ICachedReport interface so that a Crystal Reports cache can
' hold it. The getters return constants: cacheable, no shared database logon and the default
' timeout. The setters do nothing. Each call to CreateReport yields a new rptChallanPrint that
' shares this component's Site.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedrptChallanPrint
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
            ' The timeout comes from a shared constant, so changing that constant changes the
            ' timeout of each of these cached report classes.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim tempReport As rptChallanPrint = New rptChallanPrint()
        tempReport.Site = Me.Site
        Return tempReport
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' No key is built from the request, and Nothing is returned whatever the request contains.
        Dim key As String = Nothing
        Return key
    End Function
End Class
