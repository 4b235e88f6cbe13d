''' <summary>
''' Typed wrapper over the embedded Rpt_SaleReturnFormat.rpt, the sale-return layout
''' printed by Print_SaleReturn. Its parameters are set by name.
''' </summary>
Public Class Rpt_SaleReturnFormat
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Rpt_SaleReturnFormat.rpt"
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
            Return "POS_VelraTec.Rpt_SaleReturnFormat.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
