<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class packing_list_panggil_form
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
        Me.dgvBrowser = New System.Windows.Forms.DataGridView()
        Me.btnAmbil = New System.Windows.Forms.Button()
        CType(Me.dgvBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvBrowser
        '
        Me.dgvBrowser.AllowUserToAddRows = False
        Me.dgvBrowser.AllowUserToDeleteRows = False
        Me.dgvBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBrowser.MultiSelect = False
        Me.dgvBrowser.Name = "dgvBrowser"
        Me.dgvBrowser.ReadOnly = True
        Me.dgvBrowser.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'btnAmbil
        '
        Me.btnAmbil.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAmbil.Name = "btnAmbil"
        Me.btnAmbil.Size = New System.Drawing.Size(640, 30)
        Me.btnAmbil.Text = "&Ambil"
        '
        'packing_list_panggil_form
        '
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.dgvBrowser)
        Me.Controls.Add(Me.btnAmbil)
        Me.Name = "packing_list_panggil_form"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Panggil Packing List"
        CType(Me.dgvBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents dgvBrowser As System.Windows.Forms.DataGridView
    Friend WithEvents btnAmbil As System.Windows.Forms.Button
End Class
