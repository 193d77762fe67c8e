Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedlevel_print_report
    Inherits Component
    Implements ICachedReport

#Region " ICachedReport Implementation "

    ''' <summary>
    ''' Always reports True, and the setter discards any assigned value, so caching cannot be
    ''' switched off through this property.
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
            ' Always False; as with the other properties here, the setter ignores its input.
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property


	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			' The timeout always comes from the shared CachedReportConstants default rather than
			' from any stored value.
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set(ByVal Value As TimeSpan)
		End Set
	End Property


    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rptDoc As ReportDocument
        ' Each call builds a fresh level_print_report, and it receives this component's Site.
        rptDoc = New level_print_report
        rptDoc.Site = Site
        Return rptDoc
    End Function

	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		' The request is never read, and no customized key is built, so Nothing is always
		' returned.
		Dim key As String = Nothing
		Return key
	End Function

#End Region

End Class
