''' <summary>
''' Edits transaction-code records. Name and group are validated, then a record is either inserted
''' or updated through lib_main, and records can be listed as a Crystal report through lib_report.
''' The text of tssOperation acts as the mode flag: btnRefresh_Click sets it to "Baru" with a fresh
''' code, btnFind_Click switches it to "Ubah" after loading a record, and btnSave_Click branches on
''' it. tbl_main holds whichever lib_main.ret_table was fetched last, so the record lookup and the
''' group-name lookup overwrite each other.
''' </summary>
Public Class kode_transaksi_form
    Dim lib_main As New kode_transaksi_class
    Dim lib_report As New kode_transaksi_print_class
    Dim tbl_main As New DataTable
    Private Sub MyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loading runs the same reset as the Refresh button, so the form opens in new-entry mode
        ' with a fresh code.
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Returns True when either required field is empty. Old marks are cleared first, and both
    ''' fields are checked so each empty one gets its own mark.
    ''' </summary>
    Private Function is_error() As Boolean
        ErrorProvider1.Clear()
        is_error = False

        If txtNama.Text = "" Then
            ErrorProvider1.SetError(txtNama, "Nama belum diisi.")
            is_error = True
        End If

        If txtGroupTransaksi.Text = "" Then
            ErrorProvider1.SetError(txtGroupTransaksi, "Group transaksi belum diisi.")
            is_error = True
        End If
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'periksa error
        If is_error() = True Then
            MsgBox("Mohon periksa masukan anda!", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        End If

        If tssOperation.Text = "Baru" Then
            ' A new code is fetched again at save time, replacing the one shown since the last
            ' refresh, and written back to txtKode before inserting.
            txtKode.Text = lib_main.get_kode_baru()
            lib_main.set_simpan(txtKode.Text, txtNama.Text, txtGroupTransaksi.Text, lib_reform.SetBooleanToYN(chkAktivasi.Checked))
            MsgBox("Data disimpan.", MsgBoxStyle.Information, var_software_nama)
        Else
            'update
            If lib_main.cek_data(txtKode.Text) = True Then
                lib_main.set_ubah(txtKode.Text, txtNama.Text, txtGroupTransaksi.Text, lib_reform.SetBooleanToYN(chkAktivasi.Checked))
                MsgBox("Data diubah.", MsgBoxStyle.Information, var_software_nama)
            End If
        End If

        ' After either branch the form resets, so the record just saved is no longer shown.
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ErrorProvider1.Clear()
        tssStatus.Visible = False
        tssOperation.Text = "Baru"
        tssInput.Text = "Input : ... (...)"
        tssUpdate.Text = "Update : ... (...)"
        txtKode.Text = lib_main.get_kode_baru()
        txtNama.Text = ""
        txtGroupTransaksi.Text = ""
        ' Called directly because setting the text does not raise Validated, so the group label is
        ' recomputed for the empty group.
        txtGroupTransaksi_Validated(Nothing, Nothing)
        chkAktivasi.Checked = True
        txtNama.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        'menampilkan pilihan
        Dim lib_form As New kode_transaksi_print_form
        lib_form.ShowDialog()
        ' Any result other than "SUKSES" counts as a cancel. On success the dialog is disposed
        ' only after its group and status selections are read.
        If lib_form.ret_return <> "SUKSES" Then
            lib_form.Dispose()
            Exit Sub
        End If

        'ambil data
        Dim source_table As New DataTable
        ' pro_ambil_data fills source_table in place from two empty strings plus the chosen group
        ' and status.
        lib_report.pro_ambil_data(source_table, "", "", lib_form.ret_hasil_group, lib_form.ret_hasil_status)
        lib_form.Dispose()
        If source_table.Rows.Count <= 0 Then
            MsgBox("Tidak ada data yang ditampilkan.", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        End If

        'proses ke dokumen cr
        Dim cr_document As New kode_transaksi_print_report
        cr_document.SetDataSource(source_table)
        cr_document.Refresh()

        'ambil paper laporan
        Dim laporan_printersetting As New System.Drawing.Printing.PrinterSettings
        Dim laporan_papersize As New System.Drawing.Printing.PaperSize
        laporan_printersetting.PrinterName = var_printer_laporan
        ' The configured paper is matched by name on the configured printer. If none matches,
        ' laporan_papersize stays the newly constructed PaperSize and its RawKind is used as it
        ' is.
        For i As Integer = 0 To laporan_printersetting.PaperSizes.Count - 1
            If laporan_printersetting.PaperSizes(i).PaperName = var_paper_laporan Then
                laporan_papersize = laporan_printersetting.PaperSizes(i)
                Exit For
            End If
        Next

        'isi parameter dokumen cr
        cr_document.SetParameterValue(0, var_company_nama)
        ' Report parameters are set by position: index 0 gets the company name and index 1 gets
        ' the user name and level joined by " | ".
        cr_document.SetParameterValue(1, var_user_nama & " | " & var_user_level_nama)

        'setting dokumen cr
        cr_document.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
        cr_document.PrintOptions.PrinterName = var_printer_laporan
        cr_document.PrintOptions.PaperSize = CType(laporan_papersize.RawKind, CrystalDecisions.Shared.PaperSize)

        'tampilkan laporan
        Dim form_report_viewer As New report_form
        form_report_viewer.Text = "Daftar " & Me.Text
        form_report_viewer.CrystalReportViewer1.ReportSource = cr_document
        ' The viewer opens modeless inside main_form, so the report document stays in use after
        ' this method returns.
        form_report_viewer.MdiParent = My.Forms.main_form
        form_report_viewer.Show()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        'refresh
        btnRefresh_Click(Nothing, Nothing)

        Dim find_form As New kode_transaksi_browser_form
        find_form.ShowDialog()
        ' An empty ret_id means nothing was picked. Because of the refresh above, the form then
        ' stays in new-entry mode.
        If find_form.ret_id = "" Then
            find_form.Dispose()
            Exit Sub
        End If
        txtKode.Text = find_form.ret_id
        find_form.Dispose()

        ' If get_data returns no row, the chosen code stays in txtKode but the mode remains
        ' "Baru".
        lib_main.get_data(txtKode.Text)
        tbl_main = lib_main.ret_table
        If tbl_main.Rows.Count > 0 Then
            txtNama.Text = Trim(CStr(tbl_main.Rows(0).Item("nama")))
            txtGroupTransaksi.Text = Trim(CStr(tbl_main.Rows(0).Item("id_group")))
            chkAktivasi.Checked = lib_reform.SetYNToBoolean(CStr(tbl_main.Rows(0).Item("active")))
            tssStatus.Visible = True
            tssOperation.Text = "Ubah"
            tssInput.Text = "Input : " & Trim(CStr(tbl_main.Rows(0).Item("input_by"))) & " (" & Format(tbl_main.Rows(0).Item("input_at"), "dd/MM/yyyy HH:mm:ss") & ")"
            ' The group-label refresh that follows must come after these reads, since it replaces
            ' tbl_main with the group lookup result.
            tssUpdate.Text = "Update : " & Trim(CStr(tbl_main.Rows(0).Item("update_by"))) & " (" & Format(tbl_main.Rows(0).Item("update_at"), "dd/MM/yyyy HH:mm:ss") & ")"

            'ganti nama kode
            txtGroupTransaksi_Validated(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnGroupTransaksi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroupTransaksi.Click
        Dim find_form As New group_transaksi_browser_form
        find_form.ShowDialog()
        ' An empty ret_id leaves the current group and its label untouched.
        If find_form.ret_id <> "" Then
            txtGroupTransaksi.Text = find_form.ret_id
            txtGroupTransaksi_Validated(Nothing, Nothing)
        End If
        find_form.Dispose()
    End Sub

    Private Sub txtGroupTransaksi_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroupTransaksi.Validated
        ' The first row's nama fills the label, and "..." is shown when no row comes back. This
        ' lookup also overwrites the form-level tbl_main.
        lib_main.get_nama_group(txtGroupTransaksi.Text)
        tbl_main = lib_main.ret_table
        If tbl_main.Rows.Count > 0 Then
            lblGroupTransaksi.Text = Trim(CStr(tbl_main.Rows(0).Item("nama")))
        Else
            lblGroupTransaksi.Text = "..."
        End If
    End Sub
End Class
