''' <summary>
''' Typed wrapper over the embedded Rpt_GSTTaxInvoice.rpt, the GST tax invoice (invoice type
''' V) printed by Print_GST_Invoice. Sections(1) holds the text object RptTxtTotalBV; the parameters
''' are set by name.
''' </summary>
Public Class Rpt_GSTTaxInvoice
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Rpt_GSTTaxInvoice.rpt"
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
            Return "POS_VelraTec.Rpt_GSTTaxInvoice.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
End Class
