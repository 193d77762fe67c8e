''' <summary>
''' Binds this Crystal Reports class to the embedded layout defect_print_report.rpt; each getter
''' returns a constant, so assigned values never change the resource names.
''' </summary>
Public Class defect_print_report
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "defect_print_report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The full name repeats the short name after the Callerex prefix; keep the two in step
            ' when renaming.
            Return "Callerex.defect_print_report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
