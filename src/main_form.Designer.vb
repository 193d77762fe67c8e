<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main_form
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuSistem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGantiPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssCompany = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssPeriode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSistem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(900, 24)
        '
        'mnuSistem
        '
        Me.mnuSistem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGantiPassword, Me.mnuPrintSetup})
        Me.mnuSistem.Name = "mnuSistem"
        Me.mnuSistem.Tag = "CLX01"
        Me.mnuSistem.Text = "Sistem"
        '
        'mnuGantiPassword
        '
        Me.mnuGantiPassword.Name = "mnuGantiPassword"
        Me.mnuGantiPassword.Tag = "CLX0101"
        Me.mnuGantiPassword.Text = "Ganti Password"
        '
        'mnuPrintSetup
        '
        Me.mnuPrintSetup.Name = "mnuPrintSetup"
        Me.mnuPrintSetup.Tag = "CLX0102"
        Me.mnuPrintSetup.Text = "Print Setup"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssCompany, Me.tssUser, Me.tssPeriode})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 578)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(900, 22)
        '
        'tssCompany
        '
        Me.tssCompany.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tssCompany.Name = "tssCompany"
        Me.tssCompany.Text = "..."
        '
        'tssUser
        '
        Me.tssUser.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tssUser.Name = "tssUser"
        Me.tssUser.Text = "..."
        '
        'tssPeriode
        '
        Me.tssPeriode.Name = "tssPeriode"
        Me.tssPeriode.Text = "..."
        '
        'main_form
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "main_form"
        Me.Text = "Callerex"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSistem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGantiPassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssCompany As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssPeriode As System.Windows.Forms.ToolStripStatusLabel
End Class
