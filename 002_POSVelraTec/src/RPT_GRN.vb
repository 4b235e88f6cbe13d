''' <summary>
''' Typed wrapper over the embedded RPT_GRN.rpt, the goods-return note printed by Print_GR.
''' Print_GR sets parameter 0 by position and the others by name.
''' </summary>
Public Class RPT_GRN
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "RPT_GRN.rpt"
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
            Return "POS_VelraTec.RPT_GRN.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompTinNo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
End Class
