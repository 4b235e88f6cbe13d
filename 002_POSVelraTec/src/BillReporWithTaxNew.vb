''' <summary>
''' Typed wrapper over the embedded BillReporWithTaxNew.rpt, the bill layout for member (M)
''' and GC bills, filled by Print_Bill and Print_DeletedBill. Its parameters are set by name.
''' </summary>
Public Class BillReporWithTaxNew
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "BillReporWithTaxNew.rpt"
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
            Return "POS_VelraTec.BillReporWithTaxNew.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
