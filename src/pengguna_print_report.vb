Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Typed wrapper around a Crystal Reports definition that is loaded from an embedded resource, with
''' its sections and parameters exposed by fixed position.
''' </summary>
Public Class pengguna_print_report
    Inherits ReportClass

    ''' <summary>
    ''' The base report class uses these names to locate the embedded report file; the full name
    ''' adds a namespace prefix to the same file name.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "pengguna_print_report.rpt"
        End Get
        Set(ByVal value As String)
            ' Setters assign only to their own parameter, so writes have no effect and the getters
            ' keep returning the fixed values.
            value = "pengguna_print_report.rpt"
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            value = True
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Callerex.pengguna_print_report.rpt"
        End Get
        Set(ByVal value As String)
            value = "Callerex.pengguna_print_report.rpt"
        End Set
    End Property

    <Browsable(False)> _
            <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
            Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are addressed by position, so indexes 0 through 6 must follow the section
            ' order in the .rpt file; adding or reordering sections in the designer changes which
            ' section each property returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
            <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
            Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
            <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
            Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
            <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
            Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
            <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
            Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False)> _
            <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
            Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False)> _
            <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
            Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_Perusahaan() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are also fetched by position, with Parameter_Perusahaan at index 0 and
            ' Parameter_PrintBy at index 1, so their order in the report file must stay as is.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_PrintBy() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class


''' <summary>
''' Component that lets the Crystal Reports caching layer create and cache instances of the report
''' class above.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedpengguna_print_report
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Always cacheable; this setter ignores its value, as do the other two setters here.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            'do nothing 
        End Set
    End Property

    ''' <summary>
    ''' Returns False, so database logon information is not shared between cached report instances.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            'do nothing 
        End Set
    End Property

    ''' <summary>
    ''' Uses the library's default cache timeout, and the setter discards any value assigned.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            'do nothing 
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a fresh report object and hands it this component's site, so it shares the
    ''' same container context.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As pengguna_print_report = New pengguna_print_report
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request, so no customized key is supplied.
        Dim key As String = Nothing

        Return key
    End Function

End Class
