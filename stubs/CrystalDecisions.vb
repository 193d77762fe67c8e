' Stand-in for the Crystal Reports engine and viewer, a renderer that is not rebuilt here: there
' are no .rpt layouts. A report keeps its data-source rows and parameter values; the viewer shows
' them, and PrintToPrinter prints them as text lines to PrintOptions.PrinterName.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace CrystalDecisions.Shared
    Public Enum PaperOrientation
        DefaultPaperOrientation = 0
        Portrait = 1
        Landscape = 2
    End Enum

    ''' <summary>Paper kinds by their raw printer number (PaperSize.RawKind).</summary>
    Public Enum PaperSize
        DefaultPaperSize = 0
    End Enum

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

    Public Interface IParameterField
        ReadOnly Property Name As String
    End Interface
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class Section
        Public Property Name As String = ""
    End Class

    Public Class ParameterField
        Implements CrystalDecisions.Shared.IParameterField
        Public Sub New(ByVal index As Integer)
            Name = "Parameter" & index
        End Sub
        Public ReadOnly Property Name As String Implements CrystalDecisions.Shared.IParameterField.Name
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New AutoList(Of Section)(Function(i) New Section With {.Name = "Section" & i})
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New AutoList(Of CrystalDecisions.Shared.IParameterField)(Function(i) New ParameterField(i))
    End Class

    ''' <summary>A list whose items are made when an index is first read.</summary>
    Public Class AutoList(Of T)
        Private ReadOnly items As New Dictionary(Of Integer, T)
        Private ReadOnly make As Func(Of Integer, T)
        Public Sub New(ByVal make As Func(Of Integer, T))
            Me.make = make
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                If Not items.ContainsKey(index) Then items(index) = make(index)
                Return items(index)
            End Get
        End Property
    End Class

    Public Class PrintOptions
        Public Property PaperOrientation As CrystalDecisions.Shared.PaperOrientation
        Public Property PaperSize As CrystalDecisions.Shared.PaperSize
        Public Property PrinterName As String = ""
    End Class

    Public Class ReportDocument
        Inherits Component

        Public Overridable Property ResourceName As String = ""
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String = ""
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property PrintOptions As New PrintOptions

        ''' <summary>The rows the report shows.</summary>
        Public ReadOnly Property DataSource As New DataTable
        ''' <summary>The parameter values by their index.</summary>
        Public ReadOnly Property ParameterValues As New SortedDictionary(Of Integer, Object)

        Public Sub SetDataSource(ByVal table As DataTable)
            DataSource.Reset()
            DataSource.Merge(table)
        End Sub

        ''' <summary>
        ''' Refresh has an empty body in this stub, so it rereads no data and asks for no
        ''' parameters, unlike Crystal Reports, where it refreshes the report's data.
        ''' </summary>
        Public Sub Refresh()
        End Sub

        Public Sub SetParameterValue(ByVal index As Integer, ByVal value As Object)
            ParameterValues(index) = value
        End Sub

        ''' <summary>The report as text lines: the parameters, the column names, then each row.</summary>
        Public Function GetLines() As List(Of String)
            Dim lines As New List(Of String)
            For Each value In ParameterValues.Values
                lines.Add(CStr(value))
            Next
            lines.Add(String.Join(" | ", DataSource.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
            For Each row As DataRow In DataSource.Rows
                lines.Add(String.Join(" | ", row.ItemArray.Select(Function(v) Convert.ToString(v))))
            Next
            Return lines
        End Function

        ''' <summary>
        ''' This stub ignores collated, startPageN and endPageN and prints every line of GetLines as
        ''' plain text, unlike Crystal Reports, which renders the report layout and honours the page
        ''' range and collation.
        ''' </summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim lines As List(Of String) = GetLines()
            Dim next_line As Integer = 0
            Using document As New PrintDocument
                document.PrinterSettings.PrinterName = PrintOptions.PrinterName
                document.PrinterSettings.Copies = CShort(Math.Max(nCopies, 1))
                ' DefaultPaperSize keeps the printer's default paper; otherwise the first paper of that kind.
                If PrintOptions.PaperSize <> CrystalDecisions.Shared.PaperSize.DefaultPaperSize Then
                    For Each paper As System.Drawing.Printing.PaperSize In document.PrinterSettings.PaperSizes
                        If paper.RawKind = PrintOptions.PaperSize Then
                            document.DefaultPageSettings.PaperSize = paper
                            Exit For
                        End If
                    Next
                End If
                document.DefaultPageSettings.Landscape = PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                AddHandler document.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        e.Graphics.PageUnit = GraphicsUnit.Point
                        Using font As New Font(FontFamily.GenericMonospace, 8)
                            Dim y As Single = 36
                            Dim width As Single = e.PageSettings.PaperSize.Width * 0.72F - 72
                            ' A line wider than the page is carried on to the next lines.
                            Do While next_line < lines.Count
                                Dim height As Single = Math.Max(11, e.Graphics.MeasureString(lines(next_line), font, CInt(width)).Height)
                                If y > 36 AndAlso y + height > e.PageSettings.PaperSize.Height * 0.72 - 48 Then Exit Do
                                e.Graphics.DrawString(lines(next_line), font, Brushes.Black, New RectangleF(36, y, width, height))
                                y += height
                                next_line += 1
                            Loop
                        End Using
                        e.HasMorePages = next_line < lines.Count
                    End Sub
                document.Print()
            End Using
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    ''' <summary>Shows a report's parameter values above a grid of its data-source rows.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Public ReadOnly lblParameter As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Name = "lblParameter"}
        Public ReadOnly dgvData As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .Name = "dgvData",
                                                          .AllowUserToAddRows = False}
        Private report_source As Object

        Public Sub New()
            Controls.Add(dgvData)
            Controls.Add(lblParameter)
        End Sub

        Public Property ReportSource As Object
            Get
                Return report_source
            End Get
            Set(ByVal value As Object)
                report_source = value
                Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If report Is Nothing Then Exit Property
                lblParameter.Text = String.Join(vbCrLf, report.ParameterValues.Values.Select(Function(v) Convert.ToString(v)))
                dgvData.DataSource = report.DataSource
            End Set
        End Property
    End Class
End Namespace
