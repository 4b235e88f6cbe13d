''' <summary>
''' Typed wrapper over the embedded RptWRBillrptforDepoNew.rpt, the stock-transfer bill
''' layout (bill type prefix S), filled by Print_Bill and Print_DeletedBill. Its parameters are set by
''' name; InvoiceHeader is set only for this layout and RptWRReportForPUCNew.
''' </summary>
Public Class RptWRBillrptforDepoNew
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RptWRBillrptforDepoNew.rpt"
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
            Return "POS_VelraTec.RptWRBillrptforDepoNew.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
