' Binds a Crystal Reports definition embedded as a resource to a strongly typed report class and
' to a component that hands out instances of it. The report class names the embedded .rpt file and
' exposes its sections and two parameter fields by fixed position, so callers reach them by name
' rather than by index. The cached wrapper builds a fresh report object on every CreateReport
' call. It answers the ICachedReport questions with fixed values and ignores any value assigned to
' its properties.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System

'''<summary>
'''Represents the strongly typed report class.
'''</summary>
Public Class kode_transaksi_print_report
    Inherits ReportClass

    ''' <summary>
    ''' Short name of the embedded report file; the setter discards any assigned value, so the name
    ''' is fixed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "kode_transaksi_print_report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True; assignments are ignored, as with the other overridden properties.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' Resource name qualified with the root namespace; the engine looks the report up under this
    ''' name, so it has to match the name of the embedded .rpt resource.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Callerex.kode_transaksi_print_report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region "Sections"
    ''' <summary>
    ''' Each section property returns the section at a fixed index of ReportDefinition.Sections, 0
    ''' through 6 across the seven properties; if sections are added, removed or reordered in the
    ''' .rpt, these indexes point at different sections.
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

#End Region

#Region "ParameterFields"
    ''' <summary>
    ''' Parameter fields are likewise fetched by position: index 0 is exposed as Perusahaan and
    ''' index 1 as PrintBy, so their order in the report definition has to stay the same.
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Perusahaan() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PrintBy() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

#End Region



End Class

''' <summary>
''' Summary description for Cachedkode_transaksi_print_report.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedkode_transaksi_print_report
    Inherits Component
    Implements ICachedReport

#Region " Cached Report Creation "

    ''' <summary>
    ''' Each call builds a new report object and copies this component's Site onto it, so no report
    ''' instance is shared between calls.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rptDoc As New kode_transaksi_print_report
        rptDoc.Site = Site
        Return rptDoc
    End Function

#End Region

#Region " ICachedReport Interface "

    ''' <summary>
    ''' Fixed at True; the setter ignores assignments.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing

        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' The following is the code used by the page cache.
        ' The Page Cache uses the ReportSource to generate the 
        ' key to cache the report to disk. 
        ' Returning Nothing here will disable Report Page Caching.
        ' IsCachable should always be set to False when using 
        ' the Page Cache.
        Return key
    End Function

    ''' <summary>
    ''' Fixed at False, so database logon details are not shared between report instances;
    ''' assignments are ignored.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing

        End Set
    End Property

    ''' <summary>
    ''' Returns the library's default timeout constant and ignores assignments.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' Do nothing

        End Set
    End Property

#End Region

End Class
