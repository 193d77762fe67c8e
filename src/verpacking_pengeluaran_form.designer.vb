Partial Class verpacking_pengeluaran_form
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(verpacking_pengeluaran_form))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtpTglInspeksi = New System.Windows.Forms.DateTimePicker
        Me.txtNoDO = New System.Windows.Forms.TextBox
        Me.txtMotif = New System.Windows.Forms.TextBox
        Me.txtDesign = New System.Windows.Forms.TextBox
        Me.txtKombinasi = New System.Windows.Forms.TextBox
        Me.txtNoLot = New System.Windows.Forms.TextBox
        Me.txtPieceLength = New System.Windows.Forms.TextBox
        Me.txtStamping = New System.Windows.Forms.TextBox
        Me.dtpTglKirim = New System.Windows.Forms.DateTimePicker
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsJoinPieceA = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceB = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceC = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceD = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceE = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceF = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceG = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceH = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceI = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceJ = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceK = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceL = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceM = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceN = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceO = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceP = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceQ = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceR = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceS = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceT = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceU = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceV = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceW = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceX = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsJoinPieceY = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsNonJoinPiece = New System.Windows.Forms.ToolStripMenuItem
        Me.txtTotalGradeA = New System.Windows.Forms.TextBox
        Me.txtTotalGradeB = New System.Windows.Forms.TextBox
        Me.txtTotalGradeC = New System.Windows.Forms.TextBox
        Me.txtTotalContoh = New System.Windows.Forms.TextBox
        Me.txtTotalPieceKecil = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnCetakPackingList = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnPanggil = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTotalPcs = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tssStatus = New System.Windows.Forms.StatusStrip
        Me.tssOperation = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssInput = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssUpdate = New System.Windows.Forms.ToolStripStatusLabel
        Me.txtNoKirim = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblPackingList = New System.Windows.Forms.Label
        Me.btnCetakBarcode = New System.Windows.Forms.Button
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboJenisOrder = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtTotalRoll = New System.Windows.Forms.TextBox
        Me.chkSaveAndPrint = New System.Windows.Forms.CheckBox
        Me.cboOrientasiOrder = New System.Windows.Forms.ComboBox
        Me.txtNoKartu = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboSatuan = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(282, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "* Tgl. Inspeksi"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "* No. DO"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(319, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "* Motif"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "* Tgl. Kirim"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(599, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "* Stamping"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(580, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "* Piece Length"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(309, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "* Design"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(595, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "* Kombinasi"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(314, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "No. Lot"
        '
        'dtpTglInspeksi
        '
        Me.dtpTglInspeksi.CustomFormat = "dd/MM/yyyy"
        Me.dtpTglInspeksi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTglInspeksi.Location = New System.Drawing.Point(363, 12)
        Me.dtpTglInspeksi.Name = "dtpTglInspeksi"
        Me.dtpTglInspeksi.Size = New System.Drawing.Size(109, 20)
        Me.dtpTglInspeksi.TabIndex = 11
        '
        'txtNoDO
        '
        Me.txtNoDO.Location = New System.Drawing.Point(70, 64)
        Me.txtNoDO.MaxLength = 100
        Me.txtNoDO.Name = "txtNoDO"
        Me.txtNoDO.Size = New System.Drawing.Size(200, 20)
        Me.txtNoDO.TabIndex = 5
        '
        'txtMotif
        '
        Me.txtMotif.Location = New System.Drawing.Point(363, 64)
        Me.txtMotif.MaxLength = 100
        Me.txtMotif.Name = "txtMotif"
        Me.txtMotif.Size = New System.Drawing.Size(200, 20)
        Me.txtMotif.TabIndex = 15
        '
        'txtDesign
        '
        Me.txtDesign.Location = New System.Drawing.Point(363, 90)
        Me.txtDesign.MaxLength = 100
        Me.txtDesign.Name = "txtDesign"
        Me.txtDesign.Size = New System.Drawing.Size(200, 20)
        Me.txtDesign.TabIndex = 17
        '
        'txtKombinasi
        '
        Me.txtKombinasi.Location = New System.Drawing.Point(661, 12)
        Me.txtKombinasi.MaxLength = 100
        Me.txtKombinasi.Name = "txtKombinasi"
        Me.txtKombinasi.Size = New System.Drawing.Size(200, 20)
        Me.txtKombinasi.TabIndex = 19
        '
        'txtNoLot
        '
        Me.txtNoLot.Location = New System.Drawing.Point(363, 38)
        Me.txtNoLot.MaxLength = 100
        Me.txtNoLot.Name = "txtNoLot"
        Me.txtNoLot.Size = New System.Drawing.Size(200, 20)
        Me.txtNoLot.TabIndex = 13
        '
        'txtPieceLength
        '
        Me.txtPieceLength.Location = New System.Drawing.Point(661, 64)
        Me.txtPieceLength.MaxLength = 100
        Me.txtPieceLength.Name = "txtPieceLength"
        Me.txtPieceLength.Size = New System.Drawing.Size(200, 20)
        Me.txtPieceLength.TabIndex = 23
        '
        'txtStamping
        '
        Me.txtStamping.Location = New System.Drawing.Point(661, 38)
        Me.txtStamping.MaxLength = 100
        Me.txtStamping.Name = "txtStamping"
        Me.txtStamping.Size = New System.Drawing.Size(200, 20)
        Me.txtStamping.TabIndex = 21
        '
        'dtpTglKirim
        '
        Me.dtpTglKirim.CustomFormat = "dd/MM/yyyy"
        Me.dtpTglKirim.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTglKirim.Location = New System.Drawing.Point(70, 38)
        Me.dtpTglKirim.Name = "dtpTglKirim"
        Me.dtpTglKirim.Size = New System.Drawing.Size(109, 20)
        Me.dtpTglKirim.TabIndex = 3
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.ColumnHeadersHeight = 35
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column6, Me.Column7, Me.Column5, Me.Column8})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.Location = New System.Drawing.Point(19, 172)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(842, 319)
        Me.DataGridView1.TabIndex = 27
        '
        'Column1
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Gainsboro
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column1.HeaderText = "No. Packing"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 80
        '
        'Column2
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = "0.00"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column2.HeaderText = "Grade A"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 80
        '
        'Column3
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = "0.00"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column3.HeaderText = "Grade B"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 80
        '
        'Column4
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0.00"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column4.HeaderText = "Grade C"
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 80
        '
        'Column6
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0.00"
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column6.HeaderText = "Piece Kecil"
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 80
        '
        'Column7
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0.00"
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column7.HeaderText = "Contoh"
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 80
        '
        'Column5
        '
        Me.Column5.HeaderText = "Join Piece"
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 80
        '
        'Column8
        '
        Me.Column8.HeaderText = "Keterangan"
        Me.Column8.Name = "Column8"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 150
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsJoinPieceA, Me.cmsJoinPieceB, Me.cmsJoinPieceC, Me.cmsJoinPieceD, Me.cmsJoinPieceE, Me.cmsJoinPieceF, Me.cmsJoinPieceG, Me.cmsJoinPieceH, Me.cmsJoinPieceI, Me.cmsJoinPieceJ, Me.cmsJoinPieceK, Me.cmsJoinPieceL, Me.cmsJoinPieceM, Me.cmsJoinPieceN, Me.cmsJoinPieceO, Me.cmsJoinPieceP, Me.cmsJoinPieceQ, Me.cmsJoinPieceR, Me.cmsJoinPieceS, Me.cmsJoinPieceT, Me.cmsJoinPieceU, Me.cmsJoinPieceV, Me.cmsJoinPieceW, Me.cmsJoinPieceX, Me.cmsJoinPieceY, Me.cmsNonJoinPiece})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(194, 576)
        '
        'cmsJoinPieceA
        '
        Me.cmsJoinPieceA.Name = "cmsJoinPieceA"
        Me.cmsJoinPieceA.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.cmsJoinPieceA.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceA.Text = "Join Piece A"
        '
        'cmsJoinPieceB
        '
        Me.cmsJoinPieceB.Name = "cmsJoinPieceB"
        Me.cmsJoinPieceB.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmsJoinPieceB.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceB.Text = "Join Piece B"
        '
        'cmsJoinPieceC
        '
        Me.cmsJoinPieceC.Name = "cmsJoinPieceC"
        Me.cmsJoinPieceC.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.cmsJoinPieceC.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceC.Text = "Join Piece C"
        '
        'cmsJoinPieceD
        '
        Me.cmsJoinPieceD.Name = "cmsJoinPieceD"
        Me.cmsJoinPieceD.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.cmsJoinPieceD.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceD.Text = "Join Piece D"
        '
        'cmsJoinPieceE
        '
        Me.cmsJoinPieceE.Name = "cmsJoinPieceE"
        Me.cmsJoinPieceE.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.cmsJoinPieceE.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceE.Text = "Join Piece E"
        '
        'cmsJoinPieceF
        '
        Me.cmsJoinPieceF.Name = "cmsJoinPieceF"
        Me.cmsJoinPieceF.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.cmsJoinPieceF.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceF.Text = "Join Piece F"
        '
        'cmsJoinPieceG
        '
        Me.cmsJoinPieceG.Name = "cmsJoinPieceG"
        Me.cmsJoinPieceG.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.cmsJoinPieceG.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceG.Text = "Join Piece G"
        '
        'cmsJoinPieceH
        '
        Me.cmsJoinPieceH.Name = "cmsJoinPieceH"
        Me.cmsJoinPieceH.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.cmsJoinPieceH.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceH.Text = "Join Piece H"
        '
        'cmsJoinPieceI
        '
        Me.cmsJoinPieceI.Name = "cmsJoinPieceI"
        Me.cmsJoinPieceI.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.cmsJoinPieceI.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceI.Text = "Join Piece I"
        '
        'cmsJoinPieceJ
        '
        Me.cmsJoinPieceJ.Name = "cmsJoinPieceJ"
        Me.cmsJoinPieceJ.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.cmsJoinPieceJ.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceJ.Text = "Join Piece J"
        '
        'cmsJoinPieceK
        '
        Me.cmsJoinPieceK.Name = "cmsJoinPieceK"
        Me.cmsJoinPieceK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmsJoinPieceK.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceK.Text = "Join Piece K"
        '
        'cmsJoinPieceL
        '
        Me.cmsJoinPieceL.Name = "cmsJoinPieceL"
        Me.cmsJoinPieceL.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmsJoinPieceL.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceL.Text = "Join Piece L"
        '
        'cmsJoinPieceM
        '
        Me.cmsJoinPieceM.Name = "cmsJoinPieceM"
        Me.cmsJoinPieceM.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.cmsJoinPieceM.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceM.Text = "Join Piece M"
        '
        'cmsJoinPieceN
        '
        Me.cmsJoinPieceN.Name = "cmsJoinPieceN"
        Me.cmsJoinPieceN.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmsJoinPieceN.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceN.Text = "Join Piece N"
        '
        'cmsJoinPieceO
        '
        Me.cmsJoinPieceO.Name = "cmsJoinPieceO"
        Me.cmsJoinPieceO.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.cmsJoinPieceO.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceO.Text = "Join Piece O"
        '
        'cmsJoinPieceP
        '
        Me.cmsJoinPieceP.Name = "cmsJoinPieceP"
        Me.cmsJoinPieceP.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.cmsJoinPieceP.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceP.Text = "Join Piece P"
        '
        'cmsJoinPieceQ
        '
        Me.cmsJoinPieceQ.Name = "cmsJoinPieceQ"
        Me.cmsJoinPieceQ.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.cmsJoinPieceQ.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceQ.Text = "Join Piece Q"
        '
        'cmsJoinPieceR
        '
        Me.cmsJoinPieceR.Name = "cmsJoinPieceR"
        Me.cmsJoinPieceR.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.cmsJoinPieceR.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceR.Text = "Join Piece R"
        '
        'cmsJoinPieceS
        '
        Me.cmsJoinPieceS.Name = "cmsJoinPieceS"
        Me.cmsJoinPieceS.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.cmsJoinPieceS.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceS.Text = "Join Piece S"
        '
        'cmsJoinPieceT
        '
        Me.cmsJoinPieceT.Name = "cmsJoinPieceT"
        Me.cmsJoinPieceT.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.cmsJoinPieceT.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceT.Text = "Join Piece T"
        '
        'cmsJoinPieceU
        '
        Me.cmsJoinPieceU.Name = "cmsJoinPieceU"
        Me.cmsJoinPieceU.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.cmsJoinPieceU.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceU.Text = "Join Piece U"
        '
        'cmsJoinPieceV
        '
        Me.cmsJoinPieceV.Name = "cmsJoinPieceV"
        Me.cmsJoinPieceV.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.cmsJoinPieceV.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceV.Text = "Join Piece V"
        '
        'cmsJoinPieceW
        '
        Me.cmsJoinPieceW.Name = "cmsJoinPieceW"
        Me.cmsJoinPieceW.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.cmsJoinPieceW.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceW.Text = "Join Piece W"
        '
        'cmsJoinPieceX
        '
        Me.cmsJoinPieceX.Name = "cmsJoinPieceX"
        Me.cmsJoinPieceX.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.cmsJoinPieceX.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceX.Text = "Join Piece X"
        '
        'cmsJoinPieceY
        '
        Me.cmsJoinPieceY.Name = "cmsJoinPieceY"
        Me.cmsJoinPieceY.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.cmsJoinPieceY.Size = New System.Drawing.Size(193, 22)
        Me.cmsJoinPieceY.Text = "Join Piece Y"
        '
        'cmsNonJoinPiece
        '
        Me.cmsNonJoinPiece.Name = "cmsNonJoinPiece"
        Me.cmsNonJoinPiece.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.cmsNonJoinPiece.Size = New System.Drawing.Size(193, 22)
        Me.cmsNonJoinPiece.Text = "Non Join Piece"
        '
        'txtTotalGradeA
        '
        Me.txtTotalGradeA.BackColor = System.Drawing.Color.Black
        Me.txtTotalGradeA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalGradeA.ForeColor = System.Drawing.Color.White
        Me.txtTotalGradeA.Location = New System.Drawing.Point(98, 497)
        Me.txtTotalGradeA.Name = "txtTotalGradeA"
        Me.txtTotalGradeA.ReadOnly = True
        Me.txtTotalGradeA.Size = New System.Drawing.Size(81, 26)
        Me.txtTotalGradeA.TabIndex = 29
        Me.txtTotalGradeA.Text = "0.00"
        Me.txtTotalGradeA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalGradeB
        '
        Me.txtTotalGradeB.BackColor = System.Drawing.Color.Black
        Me.txtTotalGradeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalGradeB.ForeColor = System.Drawing.Color.White
        Me.txtTotalGradeB.Location = New System.Drawing.Point(178, 497)
        Me.txtTotalGradeB.Name = "txtTotalGradeB"
        Me.txtTotalGradeB.ReadOnly = True
        Me.txtTotalGradeB.Size = New System.Drawing.Size(81, 26)
        Me.txtTotalGradeB.TabIndex = 30
        Me.txtTotalGradeB.Text = "0.00"
        Me.txtTotalGradeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalGradeC
        '
        Me.txtTotalGradeC.BackColor = System.Drawing.Color.Black
        Me.txtTotalGradeC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalGradeC.ForeColor = System.Drawing.Color.White
        Me.txtTotalGradeC.Location = New System.Drawing.Point(258, 497)
        Me.txtTotalGradeC.Name = "txtTotalGradeC"
        Me.txtTotalGradeC.ReadOnly = True
        Me.txtTotalGradeC.Size = New System.Drawing.Size(81, 26)
        Me.txtTotalGradeC.TabIndex = 31
        Me.txtTotalGradeC.Text = "0.00"
        Me.txtTotalGradeC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalContoh
        '
        Me.txtTotalContoh.BackColor = System.Drawing.Color.Black
        Me.txtTotalContoh.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalContoh.ForeColor = System.Drawing.Color.White
        Me.txtTotalContoh.Location = New System.Drawing.Point(418, 497)
        Me.txtTotalContoh.Name = "txtTotalContoh"
        Me.txtTotalContoh.ReadOnly = True
        Me.txtTotalContoh.Size = New System.Drawing.Size(81, 26)
        Me.txtTotalContoh.TabIndex = 33
        Me.txtTotalContoh.Text = "0.00"
        Me.txtTotalContoh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalPieceKecil
        '
        Me.txtTotalPieceKecil.BackColor = System.Drawing.Color.Black
        Me.txtTotalPieceKecil.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPieceKecil.ForeColor = System.Drawing.Color.White
        Me.txtTotalPieceKecil.Location = New System.Drawing.Point(338, 497)
        Me.txtTotalPieceKecil.Name = "txtTotalPieceKecil"
        Me.txtTotalPieceKecil.ReadOnly = True
        Me.txtTotalPieceKecil.Size = New System.Drawing.Size(81, 26)
        Me.txtTotalPieceKecil.TabIndex = 32
        Me.txtTotalPieceKecil.Text = "0.00"
        Me.txtTotalPieceKecil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(15, 500)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 20)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Total =>"
        '
        'btnCetakPackingList
        '
        Me.btnCetakPackingList.Image = CType(resources.GetObject("btnCetakPackingList.Image"), System.Drawing.Image)
        Me.btnCetakPackingList.Location = New System.Drawing.Point(277, 540)
        Me.btnCetakPackingList.Name = "btnCetakPackingList"
        Me.btnCetakPackingList.Size = New System.Drawing.Size(80, 30)
        Me.btnCetakPackingList.TabIndex = 41
        Me.btnCetakPackingList.Text = "P/&L"
        Me.btnCetakPackingList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCetakPackingList.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCetakPackingList.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(191, 540)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(80, 30)
        Me.btnRefresh.TabIndex = 40
        Me.btnRefresh.Text = "&Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnPanggil
        '
        Me.btnPanggil.Image = CType(resources.GetObject("btnPanggil.Image"), System.Drawing.Image)
        Me.btnPanggil.Location = New System.Drawing.Point(105, 540)
        Me.btnPanggil.Name = "btnPanggil"
        Me.btnPanggil.Size = New System.Drawing.Size(80, 30)
        Me.btnPanggil.TabIndex = 39
        Me.btnPanggil.Text = "&Panggil"
        Me.btnPanggil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPanggil.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPanggil.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(449, 540)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 30)
        Me.btnClose.TabIndex = 43
        Me.btnClose.Text = "&Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(19, 540)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.TabIndex = 38
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtBuyer
        '
        Me.txtBuyer.Location = New System.Drawing.Point(70, 116)
        Me.txtBuyer.MaxLength = 100
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(200, 20)
        Me.txtBuyer.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(33, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Buyer"
        '
        'txtTotalPcs
        '
        Me.txtTotalPcs.BackColor = System.Drawing.Color.Black
        Me.txtTotalPcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPcs.ForeColor = System.Drawing.Color.White
        Me.txtTotalPcs.Location = New System.Drawing.Point(537, 497)
        Me.txtTotalPcs.Name = "txtTotalPcs"
        Me.txtTotalPcs.ReadOnly = True
        Me.txtTotalPcs.Size = New System.Drawing.Size(45, 26)
        Me.txtTotalPcs.TabIndex = 34
        Me.txtTotalPcs.Text = "0"
        Me.txtTotalPcs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(588, 500)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 20)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Pcs"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'tssStatus
        '
        Me.tssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssOperation, Me.tssInput, Me.tssUpdate})
        Me.tssStatus.Location = New System.Drawing.Point(0, 706)
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Size = New System.Drawing.Size(1008, 24)
        Me.tssStatus.TabIndex = 37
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
        Me.tssInput.Size = New System.Drawing.Size(456, 19)
        Me.tssInput.Spring = True
        Me.tssInput.Text = "Input : ... (...)"
        '
        'tssUpdate
        '
        Me.tssUpdate.Name = "tssUpdate"
        Me.tssUpdate.Size = New System.Drawing.Size(456, 19)
        Me.tssUpdate.Spring = True
        Me.tssUpdate.Text = "Update : ... (...)"
        '
        'txtNoKirim
        '
        Me.txtNoKirim.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtNoKirim.Location = New System.Drawing.Point(70, 12)
        Me.txtNoKirim.Name = "txtNoKirim"
        Me.txtNoKirim.ReadOnly = True
        Me.txtNoKirim.Size = New System.Drawing.Size(200, 20)
        Me.txtNoKirim.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "No. Kirim"
        '
        'lblPackingList
        '
        Me.lblPackingList.AutoSize = True
        Me.lblPackingList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackingList.Location = New System.Drawing.Point(16, 149)
        Me.lblPackingList.Name = "lblPackingList"
        Me.lblPackingList.Size = New System.Drawing.Size(102, 20)
        Me.lblPackingList.TabIndex = 26
        Me.lblPackingList.Text = "Packing List :"
        '
        'btnCetakBarcode
        '
        Me.btnCetakBarcode.Image = CType(resources.GetObject("btnCetakBarcode.Image"), System.Drawing.Image)
        Me.btnCetakBarcode.Location = New System.Drawing.Point(363, 540)
        Me.btnCetakBarcode.Name = "btnCetakBarcode"
        Me.btnCetakBarcode.Size = New System.Drawing.Size(80, 30)
        Me.btnCetakBarcode.TabIndex = 42
        Me.btnCetakBarcode.Text = "&Barcode"
        Me.btnCetakBarcode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCetakBarcode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCetakBarcode.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Gainsboro
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn1.HeaderText = "No. Packing"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0.00"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn2.HeaderText = "Grade A"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0.00"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn3.HeaderText = "Grade B"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0.00"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn4.HeaderText = "Grade C"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0.00"
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn5.HeaderText = "Grade D"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0.00"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn6.HeaderText = "Piece Kecil"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 80
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0.00"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn7.HeaderText = "Contoh"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(590, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 13)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "* Jenis Order"
        '
        'cboJenisOrder
        '
        Me.cboJenisOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJenisOrder.FormattingEnabled = True
        Me.cboJenisOrder.Items.AddRange(New Object() {"Printing", "Dyeing", "Makloon", "Knitting"})
        Me.cboJenisOrder.Location = New System.Drawing.Point(661, 90)
        Me.cboJenisOrder.Name = "cboJenisOrder"
        Me.cboJenisOrder.Size = New System.Drawing.Size(121, 21)
        Me.cboJenisOrder.TabIndex = 25
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(702, 500)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 20)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Roll"
        '
        'txtTotalRoll
        '
        Me.txtTotalRoll.BackColor = System.Drawing.Color.Black
        Me.txtTotalRoll.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRoll.ForeColor = System.Drawing.Color.White
        Me.txtTotalRoll.Location = New System.Drawing.Point(651, 497)
        Me.txtTotalRoll.Name = "txtTotalRoll"
        Me.txtTotalRoll.ReadOnly = True
        Me.txtTotalRoll.Size = New System.Drawing.Size(45, 26)
        Me.txtTotalRoll.TabIndex = 36
        Me.txtTotalRoll.Text = "0"
        Me.txtTotalRoll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSaveAndPrint
        '
        Me.chkSaveAndPrint.AutoSize = True
        Me.chkSaveAndPrint.Location = New System.Drawing.Point(19, 576)
        Me.chkSaveAndPrint.Name = "chkSaveAndPrint"
        Me.chkSaveAndPrint.Size = New System.Drawing.Size(96, 17)
        Me.chkSaveAndPrint.TabIndex = 44
        Me.chkSaveAndPrint.Text = "Save and Print"
        Me.chkSaveAndPrint.UseVisualStyleBackColor = True
        '
        'cboOrientasiOrder
        '
        Me.cboOrientasiOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrientasiOrder.FormattingEnabled = True
        Me.cboOrientasiOrder.Items.AddRange(New Object() {"Lokal", "Ekspor"})
        Me.cboOrientasiOrder.Location = New System.Drawing.Point(784, 90)
        Me.cboOrientasiOrder.Name = "cboOrientasiOrder"
        Me.cboOrientasiOrder.Size = New System.Drawing.Size(77, 21)
        Me.cboOrientasiOrder.TabIndex = 45
        '
        'txtNoKartu
        '
        Me.txtNoKartu.Location = New System.Drawing.Point(70, 90)
        Me.txtNoKartu.MaxLength = 100
        Me.txtNoKartu.Name = "txtNoKartu"
        Me.txtNoKartu.Size = New System.Drawing.Size(200, 20)
        Me.txtNoKartu.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "* No. Kartu"
        '
        'cboSatuan
        '
        Me.cboSatuan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSatuan.FormattingEnabled = True
        Me.cboSatuan.Items.AddRange(New Object() {"Yrd", "Mtr", "Kgr"})
        Me.cboSatuan.Location = New System.Drawing.Point(363, 117)
        Me.cboSatuan.Name = "cboSatuan"
        Me.cboSatuan.Size = New System.Drawing.Size(80, 21)
        Me.cboSatuan.TabIndex = 47
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(308, 121)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "* Satuan"
        '
        'verpacking_pengeluaran_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(877, 600)
        Me.Controls.Add(Me.cboSatuan)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtNoKartu)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cboOrientasiOrder)
        Me.Controls.Add(Me.cboJenisOrder)
        Me.Controls.Add(Me.txtTotalGradeA)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtTotalContoh)
        Me.Controls.Add(Me.txtTotalPieceKecil)
        Me.Controls.Add(Me.txtTotalGradeC)
        Me.Controls.Add(Me.txtTotalGradeB)
        Me.Controls.Add(Me.txtNoKirim)
        Me.Controls.Add(Me.chkSaveAndPrint)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtTotalRoll)
        Me.Controls.Add(Me.lblPackingList)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnCetakBarcode)
        Me.Controls.Add(Me.tssStatus)
        Me.Controls.Add(Me.txtBuyer)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtTotalPcs)
        Me.Controls.Add(Me.dtpTglKirim)
        Me.Controls.Add(Me.btnCetakPackingList)
        Me.Controls.Add(Me.txtPieceLength)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnPanggil)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtStamping)
        Me.Controls.Add(Me.txtNoLot)
        Me.Controls.Add(Me.txtKombinasi)
        Me.Controls.Add(Me.txtDesign)
        Me.Controls.Add(Me.txtMotif)
        Me.Controls.Add(Me.txtNoDO)
        Me.Controls.Add(Me.dtpTglInspeksi)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "verpacking_pengeluaran_form"
        Me.Text = "Verpacking Pengeluaran"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tssStatus.ResumeLayout(False)
        Me.tssStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
