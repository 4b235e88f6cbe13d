''' <summary>
''' Typed wrapper over the embedded RptNewChallanFormat.rpt, the challan layout filled by
''' Print_Challan through Print_DSReport. Its parameters are set by name.
''' </summary>
Public Class RptNewChallanFormat
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RptNewChallanFormat.rpt"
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
            Return "POS_VelraTec.RptNewChallanFormat.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
