''' <summary>
''' Wraps the embedded layout RptProductDispatchDetail.rpt as a typed ReportClass, which
''' CachedRptProductDispatchDetail.CreateReport creates for the report engine. Three overrides pin
''' where the base class loads the layout from. The rest are read-only shortcuts to nine sections
''' and five parameter fields, each picked by position in the loaded definition. The .rpt file and
''' these indexes must therefore be kept in step.
''' </summary>
Public Class RptProductDispatchDetail
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Fixed file name of the embedded layout. Any assignment is dropped by the empty setter.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "RptProductDispatchDetail.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' True has the base class load the layout through FullResourceName. Writes are ignored.
    ''' </summary>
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
            ' This must stay "POS_VelraTec." followed by ResourceName, or the embedded layout is
            ' not found.
            Return "POS_VelraTec.RptProductDispatchDetail.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each shortcut is hidden from the property grid and from designer serialization, since it
    ''' only reads the loaded layout. Section1 is index 0.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' The two group headers come before Section3, and the matching footers follow it in reverse
    ''' order. The positions are 2 GroupHeaderSection1, 3 GroupHeaderSection2, 4 Section3, 5
    ''' GroupFooterSection2 and 6 GroupFooterSection1, so group 1's header and footer enclose group
    ''' 2's.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' GroupFooterSection2 comes first, at index 5, so group 2 closes before group 1 closes at
    ''' index 6. Numbering by name alone would suggest the reverse order.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 and Section5 follow the groups at indexes 7 and 8, which is the number in
            ' the name plus three. Index 8 is the highest section position used, so the layout
            ' needs nine sections.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' Five parameters sit at indexes 0 to 4, all prefixed Comp. Positions here do not line up with
    ''' the POS bill classes, where index 0 is Parameter_SoldAdd rather than Parameter_CompName.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Parameter_CompName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Parameter_CompAdd() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Parameter_CompTinNo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Parameter_CompCSTNo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4 is the last parameter, so the layout must declare at least five parameter fields for
    ''' this shortcut to resolve.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Parameter_CompPANNo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
End Class
