<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class print_setup_form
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(print_setup_form))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboPaperLaporan = New System.Windows.Forms.ComboBox
        Me.cboPrinterLaporan = New System.Windows.Forms.ComboBox
        Me.lblPrinterBukti = New System.Windows.Forms.Label
        Me.lblPaperBukti = New System.Windows.Forms.Label
        Me.btnSimpan = New System.Windows.Forms.Button
        Me.btnTutup = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboPaperBukti = New System.Windows.Forms.ComboBox
        Me.cboPrinterBukti = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboPaperLaporan)
        Me.GroupBox1.Controls.Add(Me.cboPrinterLaporan)
        Me.GroupBox1.Controls.Add(Me.lblPrinterBukti)
        Me.GroupBox1.Controls.Add(Me.lblPaperBukti)
        Me.GroupBox1.Location = New System.Drawing.Point(31, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(321, 87)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Print Laporan :"
        '
        'cboPaperLaporan
        '
        Me.cboPaperLaporan.DropDownHeight = 150
        Me.cboPaperLaporan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaperLaporan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboPaperLaporan.FormattingEnabled = True
        Me.cboPaperLaporan.IntegralHeight = False
        Me.cboPaperLaporan.Location = New System.Drawing.Point(59, 53)
        Me.cboPaperLaporan.MaxDropDownItems = 100
        Me.cboPaperLaporan.Name = "cboPaperLaporan"
        Me.cboPaperLaporan.Size = New System.Drawing.Size(244, 21)
        Me.cboPaperLaporan.TabIndex = 3
        '
        'cboPrinterLaporan
        '
        Me.cboPrinterLaporan.DropDownHeight = 150
        Me.cboPrinterLaporan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinterLaporan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboPrinterLaporan.FormattingEnabled = True
        Me.cboPrinterLaporan.IntegralHeight = False
        Me.cboPrinterLaporan.Location = New System.Drawing.Point(59, 22)
        Me.cboPrinterLaporan.MaxDropDownItems = 100
        Me.cboPrinterLaporan.Name = "cboPrinterLaporan"
        Me.cboPrinterLaporan.Size = New System.Drawing.Size(244, 21)
        Me.cboPrinterLaporan.TabIndex = 1
        '
        'lblPrinterBukti
        '
        Me.lblPrinterBukti.AutoSize = True
        Me.lblPrinterBukti.ForeColor = System.Drawing.Color.Black
        Me.lblPrinterBukti.Location = New System.Drawing.Point(10, 26)
        Me.lblPrinterBukti.Name = "lblPrinterBukti"
        Me.lblPrinterBukti.Size = New System.Drawing.Size(43, 13)
        Me.lblPrinterBukti.TabIndex = 0
        Me.lblPrinterBukti.Text = "Printer :"
        '
        'lblPaperBukti
        '
        Me.lblPaperBukti.AutoSize = True
        Me.lblPaperBukti.ForeColor = System.Drawing.Color.Black
        Me.lblPaperBukti.Location = New System.Drawing.Point(10, 57)
        Me.lblPaperBukti.Name = "lblPaperBukti"
        Me.lblPaperBukti.Size = New System.Drawing.Size(41, 13)
        Me.lblPaperBukti.TabIndex = 2
        Me.lblPaperBukti.Text = "Paper :"
        '
        'btnSimpan
        '
        Me.btnSimpan.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnSimpan.Image = CType(resources.GetObject("btnSimpan.Image"), System.Drawing.Image)
        Me.btnSimpan.Location = New System.Drawing.Point(12, 231)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(100, 30)
        Me.btnSimpan.TabIndex = 2
        Me.btnSimpan.Text = "&Save"
        Me.btnSimpan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSimpan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btnTutup
        '
        Me.btnTutup.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnTutup.Image = CType(resources.GetObject("btnTutup.Image"), System.Drawing.Image)
        Me.btnTutup.Location = New System.Drawing.Point(118, 231)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(100, 30)
        Me.btnTutup.TabIndex = 3
        Me.btnTutup.Text = "&Close"
        Me.btnTutup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTutup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboPaperBukti)
        Me.GroupBox2.Controls.Add(Me.cboPrinterBukti)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(31, 123)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(321, 87)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Print Bukti :"
        '
        'cboPaperBukti
        '
        Me.cboPaperBukti.DropDownHeight = 150
        Me.cboPaperBukti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaperBukti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboPaperBukti.FormattingEnabled = True
        Me.cboPaperBukti.IntegralHeight = False
        Me.cboPaperBukti.Location = New System.Drawing.Point(59, 53)
        Me.cboPaperBukti.MaxDropDownItems = 100
        Me.cboPaperBukti.Name = "cboPaperBukti"
        Me.cboPaperBukti.Size = New System.Drawing.Size(244, 21)
        Me.cboPaperBukti.TabIndex = 3
        '
        'cboPrinterBukti
        '
        Me.cboPrinterBukti.DropDownHeight = 150
        Me.cboPrinterBukti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinterBukti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboPrinterBukti.FormattingEnabled = True
        Me.cboPrinterBukti.IntegralHeight = False
        Me.cboPrinterBukti.Location = New System.Drawing.Point(59, 22)
        Me.cboPrinterBukti.MaxDropDownItems = 100
        Me.cboPrinterBukti.Name = "cboPrinterBukti"
        Me.cboPrinterBukti.Size = New System.Drawing.Size(244, 21)
        Me.cboPrinterBukti.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Printer :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(10, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Paper :"
        '
        'print_setup_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(387, 277)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSimpan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "print_setup_form"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPrinterBukti As System.Windows.Forms.Label
    Friend WithEvents lblPaperBukti As System.Windows.Forms.Label
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents cboPrinterLaporan As System.Windows.Forms.ComboBox
    Friend WithEvents cboPaperLaporan As System.Windows.Forms.ComboBox
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboPaperBukti As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrinterBukti As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
