''' <summary>
''' Typed wrapper over the embedded RptPOSBill_GST_BOS.rpt, the POS bill of supply
''' (invoice type S) printed by Print_POS_Bill. Its parameters are set by name.
''' </summary>
Public Class RptPOSBill_GST_BOS
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RptPOSBill_GST_BOS.rpt"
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
            Return "POS_VelraTec.RptPOSBill_GST_BOS.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
