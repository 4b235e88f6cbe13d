''' <summary>
''' Typed wrapper over the embedded RptWRReportForPUCNew.rpt, the invoice layout for
''' party bills, filled by Print_Bill and Print_DeletedBill. The callers tell it apart by its full
''' type name (ToString), so the class keeps this name in the root namespace.
''' </summary>
Public Class RptWRReportForPUCNew
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RptWRReportForPUCNew.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "POS_VelraTec.RptWRReportForPUCNew.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
