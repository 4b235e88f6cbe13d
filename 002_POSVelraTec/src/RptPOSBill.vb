''' <summary>
''' Typed wrapper over the embedded RptPOSBill.rpt, the POS bill layout that Print_POS_Bill
''' uses when the invoice type is neither V nor S. Its parameters are set by name.
''' </summary>
Public Class RptPOSBill
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RptPOSBill.rpt"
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
            Return "POS_VelraTec.RptPOSBill.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
