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
        Me.mnuLokasi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaster = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMesin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOperator = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPengguna = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKodeTransaksi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProduksi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPackingList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPenerimaan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDaftarPengiriman = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnalisaPengiriman = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSistem, Me.mnuMaster, Me.mnuProduksi})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(900, 24)
        '
        'mnuSistem
        '
        Me.mnuSistem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGantiPassword, Me.mnuPrintSetup, Me.mnuLevel, Me.mnuPengguna, Me.mnuKodeTransaksi, Me.mnuLokasi})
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
        'mnuLokasi
        '
        Me.mnuLokasi.Name = "mnuLokasi"
        Me.mnuLokasi.Tag = "CLX0106"
        Me.mnuLokasi.Text = "Lokasi"
        '
        'mnuMaster
        '
        Me.mnuMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustomer, Me.mnuDefect, Me.mnuMesin, Me.mnuOperator})
        Me.mnuMaster.Name = "mnuMaster"
        Me.mnuMaster.Tag = "CLX02"
        Me.mnuMaster.Text = "Master"
        '
        'mnuCustomer
        '
        Me.mnuCustomer.Name = "mnuCustomer"
        Me.mnuCustomer.Tag = "CLX0201"
        Me.mnuCustomer.Text = "Customer"
        '
        'mnuDefect
        '
        Me.mnuDefect.Name = "mnuDefect"
        Me.mnuDefect.Tag = "CLX0202"
        Me.mnuDefect.Text = "Defect"
        '
        'mnuMesin
        '
        Me.mnuMesin.Name = "mnuMesin"
        Me.mnuMesin.Tag = "CLX0203"
        Me.mnuMesin.Text = "Mesin"
        '
        'mnuOperator
        '
        Me.mnuOperator.Name = "mnuOperator"
        Me.mnuOperator.Tag = "CLX0204"
        Me.mnuOperator.Text = "Operator"
        '
        'mnuLevel
        '
        Me.mnuLevel.Name = "mnuLevel"
        Me.mnuLevel.Tag = "CLX0103"
        Me.mnuLevel.Text = "Level"
        '
        'mnuPengguna
        '
        Me.mnuPengguna.Name = "mnuPengguna"
        Me.mnuPengguna.Tag = "CLX0104"
        Me.mnuPengguna.Text = "Pengguna"
        '
        'mnuKodeTransaksi
        '
        Me.mnuKodeTransaksi.Name = "mnuKodeTransaksi"
        Me.mnuKodeTransaksi.Tag = "CLX0105"
        Me.mnuKodeTransaksi.Text = "Kode Transaksi"
        '
        'mnuProduksi
        '
        Me.mnuProduksi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPackingList, Me.mnuPenerimaan, Me.mnuDaftarPengiriman, Me.mnuAnalisaPengiriman})
        Me.mnuProduksi.Name = "mnuProduksi"
        Me.mnuProduksi.Tag = "CLX03"
        Me.mnuProduksi.Text = "Produksi"
        '
        'mnuPackingList
        '
        Me.mnuPackingList.Name = "mnuPackingList"
        Me.mnuPackingList.Tag = "CLX0301"
        Me.mnuPackingList.Text = "Packing List Pengeluaran"
        '
        'mnuPenerimaan
        '
        Me.mnuPenerimaan.Name = "mnuPenerimaan"
        Me.mnuPenerimaan.Tag = "CLX0302"
        Me.mnuPenerimaan.Text = "Penerimaan Verpacking"
        '
        'mnuDaftarPengiriman
        '
        Me.mnuDaftarPengiriman.Name = "mnuDaftarPengiriman"
        Me.mnuDaftarPengiriman.Tag = "CLX0303"
        Me.mnuDaftarPengiriman.Text = "Daftar Pengiriman"
        '
        'mnuAnalisaPengiriman
        '
        Me.mnuAnalisaPengiriman.Name = "mnuAnalisaPengiriman"
        Me.mnuAnalisaPengiriman.Tag = "CLX0304"
        Me.mnuAnalisaPengiriman.Text = "Analisa Pengiriman"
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
        Me.ClientSize = New System.Drawing.Size(1260, 940)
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
    Friend WithEvents mnuLokasi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDefect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMesin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOperator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLevel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPengguna As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKodeTransaksi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProduksi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPackingList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPenerimaan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDaftarPengiriman As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnalisaPengiriman As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssCompany As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssPeriode As System.Windows.Forms.ToolStripStatusLabel
End Class
