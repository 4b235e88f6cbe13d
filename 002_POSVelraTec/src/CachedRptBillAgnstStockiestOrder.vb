' Wraps the RptBillAgnstStockiestOrder report as a component that implements the Crystal Reports
' ICachedReport contract, so a report cache can decide whether and how long to keep it. Each
' property getter returns a fixed value and each setter is empty, so any value assigned is
' ignored. CreateReport builds a new document on every call instead of reusing one.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedRptBillAgnstStockiestOrder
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
        Dim tempReport As RptBillAgnstStockiestOrder = New RptBillAgnstStockiestOrder()
        ' Handing over this component's Site puts the report in the same container.
        tempReport.Site = Me.Site
        Return tempReport
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The request argument is never read, so every request gets the same Nothing key.
        Dim key As String = Nothing
        Return key
    End Function
End Class
