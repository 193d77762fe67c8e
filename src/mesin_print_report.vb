Imports System.ComponentModel

''' <summary>
''' Typed wrapper over the report embedded as mesin_print_report.rpt.
''' </summary>
Public Class mesin_print_report
  Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

  ''' <summary>
  ''' The setters ignore their values, so the resource name cannot be changed at run time.
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get
      Return "mesin_print_report.rpt"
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

  ''' <summary>
  ''' This must equal the namespace plus the embedded file name. Renaming either one stops the
  ''' report from loading.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get
      Return "Callerex.mesin_print_report.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' Each section property reads ReportDefinition.Sections by position. Adding, removing or
  ''' reordering sections in the .rpt shifts which section each property returns.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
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

  ''' <summary>
  ''' Parameters are also read by position. The report must keep company as the first parameter and
  ''' printed-by as the second.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Perusahaan() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields.Item(0)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_PrintBy() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields.Item(1)
    End Get
  End Property

End Class

''' <summary>
''' Component that lets a report source cache instances of mesin_print_report.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedmesin_print_report
  Inherits Component
  Implements CrystalDecisions.ReportSource.ICachedReport

#Region " Auto-Generated members "

  ''' <summary>
  ''' The setters here are empty, so these three settings always return the values shown.
  ''' </summary>
  Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
      Return False
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
      Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal Value As TimeSpan)
    End Set
  End Property

  ''' <summary>
  ''' Builds a new report on each call and gives it this component's Site.
  ''' </summary>
  Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
    Dim rpt As New mesin_print_report
    rpt.Site = Site
    Return rpt
  End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
    ' key is never assigned, so this always returns Nothing.
    Dim key As String = Nothing

    'The following is the recommended way of constructing a key
    'Note that different reports should not return the same key and 
    'that the same report should not return different keys based 
    'on some random behavior. The key should be associated with
    'a particular report so that it can be used to customize the 
    'generation of each report. 

    ' If the key can't be constructed due to some reason, 
    ' simply return null; the report will then not be cached.
    'Note: If you want to make your report not be cached by some custom logic, simply 
    ' return the datetime.now.ticks.tostring (or something from which you know 
    ' you will get a cache miss) as the key.

    Return key
  End Function

#End Region

End Class
