' A Windows Forms window class that declares its designer controls (sixteen context-menu items,
' two combo boxes, eight grid text columns, a text box and two labels), three helper-class
' instances, a DataTable, and running totals of rolls, pieces and lengths per category with a
' grand total for each. The constructor builds the controls through InitializeComponent. The
' totals are plain fields that other code must keep updated. Dispose releases the component
' container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class verpacking_pengeluaran_form
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to each menu item's events, and Friend
    ''' keeps the items reachable from the rest of the assembly.
    ''' </summary>
    Friend WithEvents cmsJoinPieceJ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceQ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsJoinPieceY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboOrientasiOrder As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The fields are declared in the order 1, 2, 3, 4, 6, 7, 5, 8, but field order does not affect
    ''' display order; a grid shows columns in the order they are added or by their DisplayIndex.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtNoKartu As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboSatuan As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label

    ''' <summary>
    ''' Field initializers run before the constructor body, so these helpers and the table already
    ''' exist when InitializeComponent runs.
    ''' </summary>
    Private lib_main As New verpacking_pengeluaran_class
    Private lib_bukti As New packing_list_bukti_class
    Private lib_barcode As New packing_list_barcode_class
    ''' <summary>
    ''' The table starts with no columns or rows until code fills it.
    ''' </summary>
    Private tbl_main As New DataTable
    'total record yang tampil di tabel
    Private total_record As Integer = 149
    '###########################################################
    'variabel untuk menampung akumulasi pada datagrid
    '1. total roll
    ''' <summary>
    ''' Every count and length total starts at zero for each new form instance.
    ''' </summary>
    Private total_roll_grade_a As Integer = 0
    Private total_roll_grade_b As Integer = 0
    Private total_roll_grade_c As Integer = 0
    Private total_roll_piece_kecil As Integer = 0
    Private total_roll_contoh As Integer = 0
    ''' <summary>
    ''' This is its own field, not computed from the five roll counts above, so it matches their sum
    ''' only if every update changes it too.
    ''' </summary>
    Private grand_total_roll As Integer = 0

    '2. total pcs
    Private total_pcs_grade_a As Integer = 0
    Private total_pcs_grade_b As Integer = 0
    Private total_pcs_grade_c As Integer = 0
    Private total_pcs_piece_kecil As Integer = 0
    Private total_pcs_contoh As Integer = 0
    ''' <summary>
    ''' The grand total of pieces is kept separately, so it needs the same care as the grand total
    ''' of rolls.
    ''' </summary>
    Private grand_total_pcs As Integer = 0

    '3. total meter
    ''' <summary>
    ''' Lengths are Double so they can carry fractions, for example 45.5 and 30.25 summing to 75.75,
    ''' while roll and piece counts above stay whole Integers.
    ''' </summary>
    Private total_grade_a As Double = 0
    Private total_grade_b As Double = 0
    Private total_grade_c As Double = 0
    Private total_piece_kecil As Double = 0
    Private total_contoh As Double = 0
    ''' <summary>
    ''' This is an independent Double, so a length added to a category total must also be added
    ''' here, or the grand total drifts from the category sum.
    ''' </summary>
    Private grand_total As Double = 0
    '#############################################################

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container stays Nothing if nothing was registered in it. When
            ' disposing is False the call comes from finalization, and managed objects must not be
            ' touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes sure the base form frees its window resources even if
            ' disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
