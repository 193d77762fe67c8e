<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class analisa_pengiriman_produksi_form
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(analisa_pengiriman_produksi_form))
        Me.btnClose = New System.Windows.Forms.Button
        Me.cboJenisOrder = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtPieceLength = New System.Windows.Forms.TextBox
        Me.txtStamping = New System.Windows.Forms.TextBox
        Me.txtKombinasi = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtNoLot = New System.Windows.Forms.TextBox
        Me.txtDesign = New System.Windows.Forms.TextBox
        Me.txtMotif = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtNoDO = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNoKirim = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.dtpTglKirim2 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpTglKirim1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPreview = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(97, 316)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 30)
        Me.btnClose.TabIndex = 55
        Me.btnClose.Text = "&Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cboJenisOrder
        '
        Me.cboJenisOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJenisOrder.FormattingEnabled = True
        Me.cboJenisOrder.Items.AddRange(New Object() {"Seluruh", "Printing", "Dyeing", "Makloon", "Knitting"})
        Me.cboJenisOrder.Location = New System.Drawing.Point(91, 272)
        Me.cboJenisOrder.Name = "cboJenisOrder"
        Me.cboJenisOrder.Size = New System.Drawing.Size(121, 21)
        Me.cboJenisOrder.TabIndex = 53
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(20, 276)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 13)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "Jenis Order"
        '
        'txtPieceLength
        '
        Me.txtPieceLength.Location = New System.Drawing.Point(91, 246)
        Me.txtPieceLength.MaxLength = 100
        Me.txtPieceLength.Name = "txtPieceLength"
        Me.txtPieceLength.Size = New System.Drawing.Size(200, 20)
        Me.txtPieceLength.TabIndex = 51
        '
        'txtStamping
        '
        Me.txtStamping.Location = New System.Drawing.Point(91, 220)
        Me.txtStamping.MaxLength = 100
        Me.txtStamping.Name = "txtStamping"
        Me.txtStamping.Size = New System.Drawing.Size(200, 20)
        Me.txtStamping.TabIndex = 49
        '
        'txtKombinasi
        '
        Me.txtKombinasi.Location = New System.Drawing.Point(91, 194)
        Me.txtKombinasi.MaxLength = 100
        Me.txtKombinasi.Name = "txtKombinasi"
        Me.txtKombinasi.Size = New System.Drawing.Size(200, 20)
        Me.txtKombinasi.TabIndex = 47
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(25, 198)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Kombinasi"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 250)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Piece Length"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(29, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Stamping"
        '
        'txtNoLot
        '
        Me.txtNoLot.Location = New System.Drawing.Point(91, 116)
        Me.txtNoLot.MaxLength = 100
        Me.txtNoLot.Name = "txtNoLot"
        Me.txtNoLot.Size = New System.Drawing.Size(200, 20)
        Me.txtNoLot.TabIndex = 41
        '
        'txtDesign
        '
        Me.txtDesign.Location = New System.Drawing.Point(91, 168)
        Me.txtDesign.MaxLength = 100
        Me.txtDesign.Name = "txtDesign"
        Me.txtDesign.Size = New System.Drawing.Size(200, 20)
        Me.txtDesign.TabIndex = 45
        '
        'txtMotif
        '
        Me.txtMotif.Location = New System.Drawing.Point(91, 142)
        Me.txtMotif.MaxLength = 100
        Me.txtMotif.Name = "txtMotif"
        Me.txtMotif.Size = New System.Drawing.Size(200, 20)
        Me.txtMotif.TabIndex = 43
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(38, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "No. Lot"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(40, 172)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Design"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(50, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Motif"
        '
        'txtBuyer
        '
        Me.txtBuyer.Location = New System.Drawing.Point(91, 90)
        Me.txtBuyer.MaxLength = 100
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(200, 20)
        Me.txtBuyer.TabIndex = 39
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(46, 94)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Buyer"
        '
        'txtNoDO
        '
        Me.txtNoDO.Location = New System.Drawing.Point(91, 64)
        Me.txtNoDO.MaxLength = 100
        Me.txtNoDO.Name = "txtNoDO"
        Me.txtNoDO.Size = New System.Drawing.Size(200, 20)
        Me.txtNoDO.TabIndex = 37
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(37, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "No. DO"
        '
        'txtNoKirim
        '
        Me.txtNoKirim.BackColor = System.Drawing.Color.White
        Me.txtNoKirim.Location = New System.Drawing.Point(91, 12)
        Me.txtNoKirim.Name = "txtNoKirim"
        Me.txtNoKirim.Size = New System.Drawing.Size(200, 20)
        Me.txtNoKirim.TabIndex = 31
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(31, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "No. Kirim"
        '
        'dtpTglKirim2
        '
        Me.dtpTglKirim2.CustomFormat = "dd/MM/yyyy"
        Me.dtpTglKirim2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTglKirim2.Location = New System.Drawing.Point(247, 38)
        Me.dtpTglKirim2.Name = "dtpTglKirim2"
        Me.dtpTglKirim2.Size = New System.Drawing.Size(120, 20)
        Me.dtpTglKirim2.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(218, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "s/d"
        '
        'dtpTglKirim1
        '
        Me.dtpTglKirim1.CustomFormat = "dd/MM/yyyy"
        Me.dtpTglKirim1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTglKirim1.Location = New System.Drawing.Point(91, 38)
        Me.dtpTglKirim1.Name = "dtpTglKirim1"
        Me.dtpTglKirim1.Size = New System.Drawing.Size(120, 20)
        Me.dtpTglKirim1.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Tgl. Kirim"
        '
        'btnPreview
        '
        Me.btnPreview.Image = CType(resources.GetObject("btnPreview.Image"), System.Drawing.Image)
        Me.btnPreview.Location = New System.Drawing.Point(11, 316)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(80, 30)
        Me.btnPreview.TabIndex = 54
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'analisa_pengiriman_produksi_form
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(393, 365)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cboJenisOrder)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtPieceLength)
        Me.Controls.Add(Me.txtStamping)
        Me.Controls.Add(Me.txtKombinasi)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtNoLot)
        Me.Controls.Add(Me.txtDesign)
        Me.Controls.Add(Me.txtMotif)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBuyer)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtNoDO)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNoKirim)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.dtpTglKirim2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpTglKirim1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "analisa_pengiriman_produksi_form"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analisa Pengiriman Produksi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cboJenisOrder As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPieceLength As System.Windows.Forms.TextBox
    Friend WithEvents txtStamping As System.Windows.Forms.TextBox
    Friend WithEvents txtKombinasi As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNoLot As System.Windows.Forms.TextBox
    Friend WithEvents txtDesign As System.Windows.Forms.TextBox
    Friend WithEvents txtMotif As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtNoDO As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNoKirim As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpTglKirim2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTglKirim1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPreview As System.Windows.Forms.Button

End Class
