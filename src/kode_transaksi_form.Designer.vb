<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kode_transaksi_form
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(kode_transaksi_form))
        Me.tssStatus = New System.Windows.Forms.StatusStrip()
        Me.tssOperation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssInput = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssUpdate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblGroupTransaksi = New System.Windows.Forms.Label()
        Me.btnGroupTransaksi = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtGroupTransaksi = New System.Windows.Forms.TextBox()
        Me.chkAktivasi = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.txtKode = New System.Windows.Forms.TextBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnList = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.tssStatus.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tssStatus
        '
        Me.tssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssOperation, Me.tssInput, Me.tssUpdate})
        Me.tssStatus.Location = New System.Drawing.Point(0, 537)
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Size = New System.Drawing.Size(784, 24)
        Me.tssStatus.TabIndex = 20
        Me.tssStatus.Text = "StatusStrip1"
        Me.tssStatus.Visible = False
        '
        'tssOperation
        '
        Me.tssOperation.AutoSize = False
        Me.tssOperation.Name = "tssOperation"
        Me.tssOperation.Size = New System.Drawing.Size(80, 19)
        Me.tssOperation.Text = "Baru"
        '
        'tssInput
        '
        Me.tssInput.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tssInput.Name = "tssInput"
        Me.tssInput.Size = New System.Drawing.Size(344, 19)
        Me.tssInput.Spring = True
        Me.tssInput.Text = "Input : ... (...)"
        '
        'tssUpdate
        '
        Me.tssUpdate.Name = "tssUpdate"
        Me.tssUpdate.Size = New System.Drawing.Size(344, 19)
        Me.tssUpdate.Spring = True
        Me.tssUpdate.Text = "Update : ... (...)"
        '
        'lblGroupTransaksi
        '
        Me.lblGroupTransaksi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroupTransaksi.Location = New System.Drawing.Point(208, 81)
        Me.lblGroupTransaksi.Name = "lblGroupTransaksi"
        Me.lblGroupTransaksi.Size = New System.Drawing.Size(225, 20)
        Me.lblGroupTransaksi.TabIndex = 8
        Me.lblGroupTransaksi.Text = "..."
        Me.lblGroupTransaksi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGroupTransaksi
        '
        Me.btnGroupTransaksi.Image = CType(resources.GetObject("btnGroupTransaksi.Image"), System.Drawing.Image)
        Me.btnGroupTransaksi.Location = New System.Drawing.Point(175, 80)
        Me.btnGroupTransaksi.Name = "btnGroupTransaksi"
        Me.btnGroupTransaksi.Size = New System.Drawing.Size(27, 23)
        Me.btnGroupTransaksi.TabIndex = 7
        Me.btnGroupTransaksi.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblGroupTransaksi)
        Me.GroupBox1.Controls.Add(Me.btnGroupTransaksi)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtGroupTransaksi)
        Me.GroupBox1.Controls.Add(Me.chkAktivasi)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtNama)
        Me.GroupBox1.Controls.Add(Me.txtKode)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(463, 140)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Group Transaksi"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGroupTransaksi
        '
        Me.txtGroupTransaksi.Location = New System.Drawing.Point(106, 81)
        Me.txtGroupTransaksi.MaxLength = 100
        Me.txtGroupTransaksi.Name = "txtGroupTransaksi"
        Me.txtGroupTransaksi.Size = New System.Drawing.Size(63, 20)
        Me.txtGroupTransaksi.TabIndex = 6
        '
        'chkAktivasi
        '
        Me.chkAktivasi.AutoSize = True
        Me.chkAktivasi.Checked = True
        Me.chkAktivasi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAktivasi.Location = New System.Drawing.Point(106, 107)
        Me.chkAktivasi.Name = "chkAktivasi"
        Me.chkAktivasi.Size = New System.Drawing.Size(63, 17)
        Me.chkAktivasi.TabIndex = 2
        Me.chkAktivasi.Text = "Aktivasi"
        Me.chkAktivasi.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Nama"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Kode"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNama
        '
        Me.txtNama.Location = New System.Drawing.Point(106, 55)
        Me.txtNama.MaxLength = 100
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(327, 20)
        Me.txtNama.TabIndex = 1
        '
        'txtKode
        '
        Me.txtKode.Location = New System.Drawing.Point(106, 29)
        Me.txtKode.MaxLength = 20
        Me.txtKode.Name = "txtKode"
        Me.txtKode.ReadOnly = True
        Me.txtKode.Size = New System.Drawing.Size(144, 20)
        Me.txtKode.TabIndex = 4
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(436, 158)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 30)
        Me.btnClose.TabIndex = 19
        Me.btnClose.Text = "&Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(118, 158)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 30)
        Me.btnFind.TabIndex = 16
        Me.btnFind.Text = "&Find"
        Me.btnFind.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(224, 158)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(100, 30)
        Me.btnRefresh.TabIndex = 17
        Me.btnRefresh.Text = "&Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnList
        '
        Me.btnList.Image = CType(resources.GetObject("btnList.Image"), System.Drawing.Image)
        Me.btnList.Location = New System.Drawing.Point(330, 158)
        Me.btnList.Name = "btnList"
        Me.btnList.Size = New System.Drawing.Size(100, 30)
        Me.btnList.TabIndex = 18
        Me.btnList.Text = "&List"
        Me.btnList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnList.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnList.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(12, 158)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 30)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'kode_transaksi_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.tssStatus)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnList)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "kode_transaksi_form"
        Me.Text = "Kode Transaksi"
        Me.tssStatus.ResumeLayout(False)
        Me.tssStatus.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tssOperation As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssInput As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssUpdate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblGroupTransaksi As System.Windows.Forms.Label
    Friend WithEvents btnGroupTransaksi As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtGroupTransaksi As System.Windows.Forms.TextBox
    Friend WithEvents chkAktivasi As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents txtKode As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnList As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
