<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kode_transaksi_print_form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(kode_transaksi_print_form))
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkSeluruh = New System.Windows.Forms.CheckBox
        Me.optNonAktif = New System.Windows.Forms.RadioButton
        Me.optAktif = New System.Windows.Forms.RadioButton
        Me.optSeluruh = New System.Windows.Forms.RadioButton
        Me.btnOke = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblGroupTransaksi = New System.Windows.Forms.Label
        Me.btnGroupTransaksi = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtGroupTransaksi = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(64, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Status"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblGroupTransaksi)
        Me.GroupBox1.Controls.Add(Me.btnGroupTransaksi)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtGroupTransaksi)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkSeluruh)
        Me.GroupBox1.Controls.Add(Me.optNonAktif)
        Me.GroupBox1.Controls.Add(Me.optAktif)
        Me.GroupBox1.Controls.Add(Me.optSeluruh)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(377, 172)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'chkSeluruh
        '
        Me.chkSeluruh.AutoSize = True
        Me.chkSeluruh.Location = New System.Drawing.Point(108, 56)
        Me.chkSeluruh.Name = "chkSeluruh"
        Me.chkSeluruh.Size = New System.Drawing.Size(62, 17)
        Me.chkSeluruh.TabIndex = 13
        Me.chkSeluruh.Text = "Seluruh"
        Me.chkSeluruh.UseVisualStyleBackColor = True
        '
        'optNonAktif
        '
        Me.optNonAktif.AutoSize = True
        Me.optNonAktif.Location = New System.Drawing.Point(108, 132)
        Me.optNonAktif.Name = "optNonAktif"
        Me.optNonAktif.Size = New System.Drawing.Size(69, 17)
        Me.optNonAktif.TabIndex = 2
        Me.optNonAktif.Text = "Non Aktif"
        Me.optNonAktif.UseVisualStyleBackColor = True
        '
        'optAktif
        '
        Me.optAktif.AutoSize = True
        Me.optAktif.Location = New System.Drawing.Point(108, 109)
        Me.optAktif.Name = "optAktif"
        Me.optAktif.Size = New System.Drawing.Size(46, 17)
        Me.optAktif.TabIndex = 1
        Me.optAktif.Text = "Aktif"
        Me.optAktif.UseVisualStyleBackColor = True
        '
        'optSeluruh
        '
        Me.optSeluruh.AutoSize = True
        Me.optSeluruh.Checked = True
        Me.optSeluruh.Location = New System.Drawing.Point(108, 86)
        Me.optSeluruh.Name = "optSeluruh"
        Me.optSeluruh.Size = New System.Drawing.Size(61, 17)
        Me.optSeluruh.TabIndex = 0
        Me.optSeluruh.TabStop = True
        Me.optSeluruh.Text = "Seluruh"
        Me.optSeluruh.UseVisualStyleBackColor = True
        '
        'btnOke
        '
        Me.btnOke.Image = CType(resources.GetObject("btnOke.Image"), System.Drawing.Image)
        Me.btnOke.Location = New System.Drawing.Point(12, 190)
        Me.btnOke.Name = "btnOke"
        Me.btnOke.Size = New System.Drawing.Size(100, 31)
        Me.btnOke.TabIndex = 16
        Me.btnOke.Text = "&Oke"
        Me.btnOke.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOke.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOke.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(118, 190)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 31)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "&Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblGroupTransaksi
        '
        Me.lblGroupTransaksi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroupTransaksi.Location = New System.Drawing.Point(208, 30)
        Me.lblGroupTransaksi.Name = "lblGroupTransaksi"
        Me.lblGroupTransaksi.Size = New System.Drawing.Size(153, 20)
        Me.lblGroupTransaksi.TabIndex = 18
        Me.lblGroupTransaksi.Text = "..."
        Me.lblGroupTransaksi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGroupTransaksi
        '
        Me.btnGroupTransaksi.Image = CType(resources.GetObject("btnGroupTransaksi.Image"), System.Drawing.Image)
        Me.btnGroupTransaksi.Location = New System.Drawing.Point(175, 29)
        Me.btnGroupTransaksi.Name = "btnGroupTransaksi"
        Me.btnGroupTransaksi.Size = New System.Drawing.Size(27, 23)
        Me.btnGroupTransaksi.TabIndex = 17
        Me.btnGroupTransaksi.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 20)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Group Transaksi"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGroupTransaksi
        '
        Me.txtGroupTransaksi.Location = New System.Drawing.Point(106, 30)
        Me.txtGroupTransaksi.MaxLength = 100
        Me.txtGroupTransaksi.Name = "txtGroupTransaksi"
        Me.txtGroupTransaksi.Size = New System.Drawing.Size(63, 20)
        Me.txtGroupTransaksi.TabIndex = 16
        '
        'kode_transaksi_print_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOke)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kode_transaksi_print_form"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filter"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSeluruh As System.Windows.Forms.CheckBox
    Friend WithEvents optNonAktif As System.Windows.Forms.RadioButton
    Friend WithEvents optAktif As System.Windows.Forms.RadioButton
    Friend WithEvents optSeluruh As System.Windows.Forms.RadioButton
    Friend WithEvents btnOke As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblGroupTransaksi As System.Windows.Forms.Label
    Friend WithEvents btnGroupTransaksi As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtGroupTransaksi As System.Windows.Forms.TextBox
End Class
