''' <summary>
''' Serves as the MDI main window. On load it copies the company name, the four printer and paper
''' settings and the period from main_class into module variables and the status strip, then hides
''' every menu the user's level is not granted. All queries go through one main_class instance whose
''' ret_table each read uses right after its own get_ call. Each menu entry opens a new child form
''' inside this window.
''' </summary>
Public Class main_form
    ''' <summary>
    ''' Load reads ret_table directly after each get_ call, so each block depends only on the call
    ''' just before it; moving a read past a later call would read the wrong rows.
    ''' </summary>
    Private lib_main As New main_class

    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lib_main.get_company()
        ' Without a company row var_company_nama keeps its earlier value, which is empty unless
        ' something set it before.
        If lib_main.ret_table.Rows.Count > 0 Then var_company_nama = Trim(CStr(lib_main.ret_table.Rows(0).Item("nama")))

        lib_main.get_printer()
        If lib_main.ret_table.Rows.Count > 0 Then
            With lib_main.ret_table.Rows(0)
                ' These module variables feed printing: the packing list screen sends slips to the
                ' bukti pair and labels to the laporan pair.
                var_printer_laporan = CStr(.Item("printer_laporan"))
                var_paper_laporan = CStr(.Item("paper_laporan"))
                var_printer_bukti = CStr(.Item("printer_bukti"))
                var_paper_bukti = CStr(.Item("paper_bukti"))
            End With
        End If

        ' The strip is filled after both reads, so with no rows it shows whatever the variables
        ' already held.
        tssCompany.Text = var_company_nama
        ' Name and level come from the login dialog, which sets them before Main creates this
        ' form.
        tssUser.Text = var_user_nama & " | " & var_user_level_nama

        lib_main.get_periode()
        If lib_main.ret_table.Rows.Count > 0 Then
            ' Both period ends are formatted day/month/year; with no period row the label keeps
            ' its designer text.
            tssPeriode.Text = "Periode : " & Format(lib_main.ret_table.Rows(0).Item("tgl_awal"), "dd/MM/yyyy") & _
                " - " & Format(lib_main.ret_table.Rows(0).Item("tgl_akhir"), "dd/MM/yyyy")
        End If

        ' Authorization runs last, once the user level from login is available.
        set_otorisasi()
    End Sub

    ''' <summary>
    ''' Shows a menu only where the signed-in level holds its right: a top menu's Tag is its tab
    ''' id, an entry's Tag its module id.
    ''' </summary>
    Private Sub set_otorisasi()
        ' Tab ids and module ids share one list, so a tab whose Tag equals a granted module id is
        ' shown as well.
        Dim list_id As New List(Of String)

        lib_main.get_otorisasi_tab(var_user_level_id, var_software_id)
        For Each row As DataRow In lib_main.ret_table.Rows
            ' Ids are trimmed but Tags are compared as they stand, so a Tag must equal the trimmed
            ' id exactly.
            list_id.Add(Trim(CStr(row("id_tab"))))
        Next
        lib_main.get_otorisasi_module(var_user_level_id, var_software_id)
        For Each row As DataRow In lib_main.ret_table.Rows
            list_id.Add(Trim(CStr(row("id_module"))))
        Next

        ' Every top item is cast to ToolStripMenuItem, so MenuStrip1 must hold only menu items. An
        ' entry's visibility depends only on its own id, not on its tab's; a missing Tag becomes
        ' "" under CStr and matches only an empty granted id.
        For Each tab_menu As ToolStripMenuItem In MenuStrip1.Items
            tab_menu.Visible = list_id.Contains(CStr(tab_menu.Tag))
            For Each module_menu As ToolStripItem In tab_menu.DropDownItems
                module_menu.Visible = list_id.Contains(CStr(module_menu.Tag))
            Next
        Next
    End Sub

    Private Sub show_child(ByVal child As Form)
        ' Children are shown modeless inside this window; each click creates a new instance, so
        ' repeated clicks open several copies.
        child.MdiParent = Me
        child.Show()
    End Sub

    Private Sub mnuGantiPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGantiPassword.Click
        show_child(New ganti_password_form)
    End Sub

    Private Sub mnuPrintSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintSetup.Click
        show_child(New print_setup_form)
    End Sub

    Private Sub mnuLokasi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLokasi.Click
        show_child(New lokasi_form)
    End Sub

    Private Sub mnuCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCustomer.Click
        show_child(New customer_form)
    End Sub

    Private Sub mnuDefect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDefect.Click
        show_child(New defect_form)
    End Sub

    Private Sub mnuMesin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMesin.Click
        show_child(New mesin_form)
    End Sub

    Private Sub mnuOperator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOperator.Click
        show_child(New operator_form)
    End Sub

    Private Sub mnuLevel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLevel.Click
        show_child(New level_form)
    End Sub

    Private Sub mnuPengguna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPengguna.Click
        show_child(New pengguna_form)
    End Sub

    Private Sub mnuKodeTransaksi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKodeTransaksi.Click
        show_child(New kode_transaksi_form)
    End Sub

    Private Sub mnuPackingList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPackingList.Click
        show_child(New verpacking_pengeluaran_form)
    End Sub

    Private Sub mnuPenerimaan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPenerimaan.Click
        show_child(New verpacking_penerimaan_form)
    End Sub

    Private Sub mnuDaftarPengiriman_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDaftarPengiriman.Click
        show_child(New daftar_pengiriman_produksi_form)
    End Sub

    Private Sub mnuAnalisaPengiriman_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAnalisaPengiriman.Click
        show_child(New analisa_pengiriman_produksi_form)
    End Sub

End Class
