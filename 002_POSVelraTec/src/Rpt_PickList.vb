''' <summary>
''' Gives typed access to the embedded Crystal report Rpt_PickList.rpt in the same pattern as
''' Rpt_OrderBillingFormat: the resource-name overrides return fixed strings and ignore assignment,
''' and each read-only property returns a section or parameter field by its position. Lookups happen
''' on every property access through ReportDefinition.Sections and DataDefinition.ParameterFields.
''' CachedRpt_PickList constructs this class when a report is requested.
''' </summary>
Public Class Rpt_PickList
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' The literal here and the namespace-qualified name below have to name the same .rpt
            ' file; changing one without the other points the two properties at different
            ' resources.
            Return "Rpt_PickList.rpt"
        End Get
        Set(ByVal value As String)
            '// Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            '// Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Prefixed with the POS_VelraTec namespace; if the namespace or the file name changes
            ' and this string does not, the name matches no embedded resource.
            Return "POS_VelraTec.Rpt_PickList.rpt"
        End Get
        Set(ByVal value As String)
            '// Do nothing
        End Set
    End Property

    Public Sub New()
        ' Only the base constructor runs; sections and parameters are read later, when their
        ' properties are accessed.
        MyBase.New()
    End Sub

#Region "Report"

    ''' <summary>
    ''' Hidden from the designer and from serialization like the other properties. The sections are
    ''' read by position 0 to 8, so the report must define at least nine, and reordering them in the
    ''' .rpt shifts every property that follows.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' GroupHeaderSection2 is at index 3, immediately after GroupHeaderSection1 at 2.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The footers come in the order 2 then 1, at indexes 5 and 6, mirroring the headers at
            ' 2 and 3 so that footer 2 closes first.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 and Section5 at 7 and 8 are the last two positions; an index past the
            ' collection's end fails on read.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
#End Region

#Region "Parameter Fields"

    ''' <summary>
    ''' Parameters are read by position 0 to 4, so this report defines its own shorter list. Index 0
    ''' and 1 hold CompName and CompAdd in both reports, but from index 2 onward the fields differ
    ''' from Rpt_OrderBillingFormat.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompAdd() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_InvoiceType() As CrystalDecisions.Shared.IParameterField
        Get
            ' InvoiceType is at index 2 here, while Rpt_OrderBillingFormat keeps it at 5, so
            ' positions are specific to each report file.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_SoldByName() As CrystalDecisions.Shared.IParameterField
        Get
            ' SoldByName and SoldByAdd at 3 and 4 are the last two parameters, and at least five
            ' parameter fields must exist for them to resolve.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_SoldByAdd() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

#End Region

End Class
