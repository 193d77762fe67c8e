<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class filter_status_form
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optSeluruh = New System.Windows.Forms.RadioButton()
        Me.optAktif = New System.Windows.Forms.RadioButton()
        Me.optNonAktif = New System.Windows.Forms.RadioButton()
        Me.btnOke = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optSeluruh)
        Me.GroupBox1.Controls.Add(Me.optAktif)
        Me.GroupBox1.Controls.Add(Me.optNonAktif)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(220, 100)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Status"
        '
        'optSeluruh
        '
        Me.optSeluruh.Checked = True
        Me.optSeluruh.Location = New System.Drawing.Point(20, 20)
        Me.optSeluruh.Name = "optSeluruh"
        Me.optSeluruh.Size = New System.Drawing.Size(180, 22)
        Me.optSeluruh.Text = "Seluruh"
        '
        'optAktif
        '
        Me.optAktif.Location = New System.Drawing.Point(20, 44)
        Me.optAktif.Name = "optAktif"
        Me.optAktif.Size = New System.Drawing.Size(180, 22)
        Me.optAktif.Text = "Aktif"
        '
        'optNonAktif
        '
        Me.optNonAktif.Location = New System.Drawing.Point(20, 68)
        Me.optNonAktif.Name = "optNonAktif"
        Me.optNonAktif.Size = New System.Drawing.Size(180, 22)
        Me.optNonAktif.Text = "Non Aktif"
        '
        'btnOke
        '
        Me.btnOke.Location = New System.Drawing.Point(12, 120)
        Me.btnOke.Name = "btnOke"
        Me.btnOke.Size = New System.Drawing.Size(105, 28)
        Me.btnOke.Text = "Oke"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(127, 120)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(105, 28)
        Me.btnClose.Text = "Close"
        '
        'filter_status_form
        '
        Me.AcceptButton = Me.btnOke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(244, 160)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOke)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "filter_status_form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filter Status"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optSeluruh As System.Windows.Forms.RadioButton
    Friend WithEvents optAktif As System.Windows.Forms.RadioButton
    Friend WithEvents optNonAktif As System.Windows.Forms.RadioButton
    Friend WithEvents btnOke As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
