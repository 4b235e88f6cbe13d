''' <summary>
''' Gives the embedded RptFranchiseeBizSummaryNew.rpt layout a typed report class, and adds an
''' ICachedReport component that builds new instances of it on demand. The report class pins its
''' resource names so ReportClass can load the layout. It then maps nine sections and three
''' parameter fields (Parameter_CompName, Parameter_CompAdd, Parameter_RptHeading) to positions in
''' the loaded definition. The cached component copies its Site onto each report it creates and
''' returns constant answers for cache key, cacheability, logon sharing and timeout.
''' </summary>
Public Class RptFranchiseeBizSummaryNew
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Has no initialisation of its own; the base ReportClass does the loading, driven by the
    ''' resource-name properties that follow.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Only the getter matters; any assigned name is thrown away, so this short file name is
    ''' effectively constant.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "RptFranchiseeBizSummaryNew.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' The getter always returns True, and setting the property changes nothing.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' This must equal the layout's manifest resource name, which is the POS_VelraTec prefix plus
    ''' the .rpt file name. If the file is renamed or the root namespace changes without an update
    ''' here, the embedded layout can no longer be found.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "POS_VelraTec.RptFranchiseeBizSummaryNew.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Sections are fetched by zero-based position in ReportDefinition.Sections. The attributes
    ''' hide these properties from the property grid and from designer serialization. Any change to
    ''' the section list in the .rpt moves what each property returns.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' Positions here do not follow the names. Index 2 is Section6, 3 is Section8, 4 is Section3, 5
    ''' is Section9, 6 is Section7, 7 is Section4 and 8 is Section5, so match on the index in each
    ''' getter, not the name's number.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' ParameterFields is read by position, 0 to 2 in this class, and that order must match the
    ''' parameter list stored in the .rpt.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompAdd() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RptHeading() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

End Class

''' <summary>
''' The toolbox image is report.bmp, taken from the assembly containing ExportOptions. The Crystal
''' report source uses this ICachedReport implementation to obtain and cache
''' RptFranchiseeBizSummaryNew reports.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedRptFranchiseeBizSummaryNew
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Ignores the request argument, so requests are told apart only by the key the system
    ''' generates.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String _
    Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing

        '
        ' The default is to return a null which means the system will automatically
        ' generate a key.  The key is important because it is used to decide if a cached
        ' report can be used.  If the automatically generated key is not specific enough
        ' your can use the 'request' variable to generate a more specific key.
        '

        Return key

    End Function

    ''' <summary>
    ''' A new report is built on every call, so cached copies are separate objects. Passing Site
    ''' along keeps the report in this component's container, or leaves it without one when Site is
    ''' Nothing.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument _
       Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As RptFranchiseeBizSummaryNew
        rpt = New RptFranchiseeBizSummaryNew
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Fixed at True regardless of assignment, so created reports always qualify for caching.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean _
           Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False regardless of assignment, so each cached report keeps its own database logon
    ''' information.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean _
           Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Returns the library's default timeout constant, and the setter discards any other value.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan _
           Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class
