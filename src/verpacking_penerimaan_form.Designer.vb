<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class verpacking_penerimaan_form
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(verpacking_penerimaan_form))
        Me.dgvPenerimaan = New System.Windows.Forms.DataGridView()
        Me.colTanggal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDyeing = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrinting = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKnitting = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMakloon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpBulan = New System.Windows.Forms.DateTimePicker()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblGrandTotal = New System.Windows.Forms.Label()
        Me.lblTotalMakloon = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTotalKnitting = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTotalPrinting = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTotalDyeing = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.dgvPenerimaan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvPenerimaan
        '
        Me.dgvPenerimaan.AllowUserToAddRows = False
        Me.dgvPenerimaan.AllowUserToDeleteRows = False
        Me.dgvPenerimaan.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPenerimaan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPenerimaan.ColumnHeadersHeight = 35
        Me.dgvPenerimaan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPenerimaan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTanggal, Me.colDyeing, Me.colPrinting, Me.colKnitting, Me.colMakloon, Me.colTotal})
        Me.dgvPenerimaan.Location = New System.Drawing.Point(12, 51)
        Me.dgvPenerimaan.MultiSelect = False
        Me.dgvPenerimaan.Name = "dgvPenerimaan"
        Me.dgvPenerimaan.RowHeadersVisible = False
        Me.dgvPenerimaan.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvPenerimaan.Size = New System.Drawing.Size(853, 428)
        Me.dgvPenerimaan.TabIndex = 0
        '
        'colTanggal
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        Me.colTanggal.DefaultCellStyle = DataGridViewCellStyle2
        Me.colTanggal.HeaderText = "Tanggal"
        Me.colTanggal.Name = "colTanggal"
        Me.colTanggal.ReadOnly = True
        Me.colTanggal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTanggal.Width = 70
        '
        'colDyeing
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0.00"
        Me.colDyeing.DefaultCellStyle = DataGridViewCellStyle3
        Me.colDyeing.HeaderText = "Dyeing"
        Me.colDyeing.Name = "colDyeing"
        Me.colDyeing.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDyeing.Width = 130
        '
        'colPrinting
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0.00"
        Me.colPrinting.DefaultCellStyle = DataGridViewCellStyle4
        Me.colPrinting.HeaderText = "Printing"
        Me.colPrinting.Name = "colPrinting"
        Me.colPrinting.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colPrinting.Width = 130
        '
        'colKnitting
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0.00"
        Me.colKnitting.DefaultCellStyle = DataGridViewCellStyle5
        Me.colKnitting.HeaderText = "Knitting"
        Me.colKnitting.Name = "colKnitting"
        Me.colKnitting.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colKnitting.Width = 130
        '
        'colMakloon
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0.00"
        Me.colMakloon.DefaultCellStyle = DataGridViewCellStyle6
        Me.colMakloon.HeaderText = "Makloon"
        Me.colMakloon.Name = "colMakloon"
        Me.colMakloon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMakloon.Width = 130
        '
        'colTotal
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0.00"
        Me.colTotal.DefaultCellStyle = DataGridViewCellStyle7
        Me.colTotal.HeaderText = "Total"
        Me.colTotal.Name = "colTotal"
        Me.colTotal.ReadOnly = True
        Me.colTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTotal.Width = 130
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tanggal"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Dyeing"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Printing"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Knitting"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Makloon"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Bulan"
        '
        'dtpBulan
        '
        Me.dtpBulan.CustomFormat = "MMMM, yyyy"
        Me.dtpBulan.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpBulan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBulan.Location = New System.Drawing.Point(47, 19)
        Me.dtpBulan.Name = "dtpBulan"
        Me.dtpBulan.ShowUpDown = True
        Me.dtpBulan.Size = New System.Drawing.Size(154, 20)
        Me.dtpBulan.TabIndex = 2
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(98, 558)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(80, 30)
        Me.btnRefresh.TabIndex = 45
        Me.btnRefresh.Text = "&Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(184, 558)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 30)
        Me.btnClose.TabIndex = 46
        Me.btnClose.Text = "&Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(12, 558)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.TabIndex = 44
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(734, 482)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 26)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Grand Total :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.BackColor = System.Drawing.Color.Black
        Me.lblGrandTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrandTotal.ForeColor = System.Drawing.Color.White
        Me.lblGrandTotal.Location = New System.Drawing.Point(734, 509)
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Size = New System.Drawing.Size(131, 26)
        Me.lblGrandTotal.TabIndex = 48
        Me.lblGrandTotal.Text = "0.00"
        Me.lblGrandTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalMakloon
        '
        Me.lblTotalMakloon.BackColor = System.Drawing.Color.Black
        Me.lblTotalMakloon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalMakloon.ForeColor = System.Drawing.Color.White
        Me.lblTotalMakloon.Location = New System.Drawing.Point(602, 509)
        Me.lblTotalMakloon.Name = "lblTotalMakloon"
        Me.lblTotalMakloon.Size = New System.Drawing.Size(131, 26)
        Me.lblTotalMakloon.TabIndex = 50
        Me.lblTotalMakloon.Text = "0.00"
        Me.lblTotalMakloon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(602, 482)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 26)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Makloon :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalKnitting
        '
        Me.lblTotalKnitting.BackColor = System.Drawing.Color.Black
        Me.lblTotalKnitting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalKnitting.ForeColor = System.Drawing.Color.White
        Me.lblTotalKnitting.Location = New System.Drawing.Point(470, 509)
        Me.lblTotalKnitting.Name = "lblTotalKnitting"
        Me.lblTotalKnitting.Size = New System.Drawing.Size(131, 26)
        Me.lblTotalKnitting.TabIndex = 52
        Me.lblTotalKnitting.Text = "0.00"
        Me.lblTotalKnitting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(470, 482)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 26)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Knitting :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalPrinting
        '
        Me.lblTotalPrinting.BackColor = System.Drawing.Color.Black
        Me.lblTotalPrinting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPrinting.ForeColor = System.Drawing.Color.White
        Me.lblTotalPrinting.Location = New System.Drawing.Point(338, 509)
        Me.lblTotalPrinting.Name = "lblTotalPrinting"
        Me.lblTotalPrinting.Size = New System.Drawing.Size(131, 26)
        Me.lblTotalPrinting.TabIndex = 54
        Me.lblTotalPrinting.Text = "0.00"
        Me.lblTotalPrinting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(338, 482)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(131, 26)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Printing :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalDyeing
        '
        Me.lblTotalDyeing.BackColor = System.Drawing.Color.Black
        Me.lblTotalDyeing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDyeing.ForeColor = System.Drawing.Color.White
        Me.lblTotalDyeing.Location = New System.Drawing.Point(206, 509)
        Me.lblTotalDyeing.Name = "lblTotalDyeing"
        Me.lblTotalDyeing.Size = New System.Drawing.Size(131, 26)
        Me.lblTotalDyeing.TabIndex = 56
        Me.lblTotalDyeing.Text = "0.00"
        Me.lblTotalDyeing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(206, 482)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 26)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "Dyeing :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'verpacking_penerimaan_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(877, 600)
        Me.Controls.Add(Me.lblTotalDyeing)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblTotalPrinting)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblTotalKnitting)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblTotalMakloon)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblGrandTotal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.dtpBulan)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgvPenerimaan)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "verpacking_penerimaan_form"
        Me.Text = "Verpacking Penerimaan"
        CType(Me.dgvPenerimaan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvPenerimaan As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpBulan As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblGrandTotal As System.Windows.Forms.Label
    Friend WithEvents colTanggal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDyeing As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrinting As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKnitting As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMakloon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalMakloon As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTotalKnitting As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTotalPrinting As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTotalDyeing As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
