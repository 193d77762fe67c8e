' A form for creating and editing records that have a code, a name and an active flag, with a
' printable list of them. The status-strip text tssOperation holds the mode that the handlers
' share. btnRefresh_Click sets it to "Baru" with a new code, btnFind_Click loads a chosen record
' and sets "Ubah", btnSave_Click inserts or updates according to it, and the two authorization
' buttons act only in "Ubah". The list button asks for a status filter, fills a table through
' lib_report and shows it as a Crystal report in an MDI child window.
Imports System.Drawing.Printing

Public Class level_form

    Dim lib_main As New level_class
    Dim lib_report As New level_print_class
    ''' <summary>
    ''' Holds the table taken from lib_main.ret_table after get_data; only btnFind_Click reads it.
    ''' </summary>
    Dim tbl_main As New DataTable

    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call btnRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Returns True when the name is empty and marks that box. Clearing first removes marks left
    ''' from an earlier failed save.
    ''' </summary>
    Private Function is_error() As Boolean
        ErrorProvider1.Clear()
        is_error = False

        'Nama
        If txtNama.Text = "" Then
            Call ErrorProvider1.SetError(txtNama, "Nama belum diisi.")
            is_error = True
        End If

    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim ada_error As Boolean = is_error()

        If ada_error = True Then
            MsgBox("Mohon periksa masukan anda!", MsgBoxStyle.Critical, var_software_nama)
        Else
            Dim hsl_cek As Boolean

            ' The mode is read from display text, so this literal must match what btnRefresh_Click
            ' and btnFind_Click write.
            hsl_cek = (tssOperation.Text = "Baru")
            If hsl_cek = True Then
                ' A code is fetched again at save time, so the one shown after refresh is replaced
                ' by whatever get_kode_baru returns now. The checkbox is stored through lib_reform
                ' as a Y/N value.
                txtKode.Text = lib_main.get_kode_baru()
                Call lib_main.set_simpan(txtKode.Text, txtNama.Text, lib_reform.SetBooleanToYN(chkAktivasi.Checked))
                MsgBox("Data disimpan.", MsgBoxStyle.Information, var_software_nama)
            Else
                ' The update runs only if cek_data returns True for the code; otherwise nothing is
                ' saved and no message appears, but the form is still reset below.
                hsl_cek = lib_main.cek_data(txtKode.Text)
                If hsl_cek = True Then
                    Call lib_main.set_ubah(txtKode.Text, txtNama.Text, lib_reform.SetBooleanToYN(chkAktivasi.Checked))
                    MsgBox("Data diubah.", MsgBoxStyle.Information, var_software_nama)
                End If

            End If

            'Persiapan tampilan
            Call btnRefresh_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Puts the form back into new mode: audit texts become placeholders, a fresh code is shown,
    ''' the name is blank and the active box is checked. Load, save and find all call it.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ErrorProvider1.Clear()
        tssStatus.Visible = False

        'Baru
        tssOperation.Text = "Baru"
        tssInput.Text = "Input : ... (...)"
        tssUpdate.Text = "Update : ... (...)"
        txtKode.Text = lib_main.get_kode_baru()
        txtNama.Text = ""
        chkAktivasi.Checked = True

        'focus
        txtNama.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim nForm As New filter_status_form
        Call nForm.ShowDialog()

        ' Any return value other than "SUKSES" is treated as a cancelled filter dialog.
        If nForm.ret_return <> "SUKSES" Then
            nForm.Dispose()
            Exit Sub
        End If

        'Buat tabel
        Dim nTable As New DataTable

        'Buat cetakan
        Call lib_report.pro_ambil_data(nTable, "", "", nForm.ret_hasil_status)
        nForm.Dispose()

        'Tampilkan cetakan
        If nTable.Rows.Count > 0 Then
            Dim rpt_rpt As New level_print_report
            rpt_rpt.SetDataSource(nTable)
            rpt_rpt.Refresh()

            'Persiapan laporan
            Dim pd_printer As New PrinterSettings
            Dim pg_paper As New PaperSize

            pd_printer.PrinterName = var_printer_laporan
            ' Searches the configured printer's paper sizes by name. If none matches, pg_paper
            ' keeps the default new PaperSize, and its RawKind is what goes into the report.
            For i As Integer = 0 To pd_printer.PaperSizes.Count - 1
                If pd_printer.PaperSizes(i).PaperName = var_paper_laporan Then
                    pg_paper = pd_printer.PaperSizes(i)
                    Exit For
                End If
            Next

            'Tampilkan laporan
            rpt_rpt.SetParameterValue(0, var_company_nama)
            ' The second report parameter joins user name and level name, giving text such as
            ' "user | level".
            rpt_rpt.SetParameterValue(1, var_user_nama & " | " & var_user_level_nama)
            rpt_rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
            rpt_rpt.PrintOptions.PrinterName = var_printer_laporan
            rpt_rpt.PrintOptions.PaperSize = CType(pg_paper.RawKind, CrystalDecisions.Shared.PaperSize)

            'Tampilkan laporan
            Dim windowLaporan As New report_form
            windowLaporan.Text = "Daftar " & Me.Text
            windowLaporan.CrystalReportViewer1.ReportSource = rpt_rpt
            ' Shown modeless under main_form, so this handler returns while the report stays open.
            windowLaporan.MdiParent = My.Forms.main_form
            windowLaporan.Show()
        Else
            MsgBox("Tidak ada data yang ditampilkan.", MsgBoxStyle.Critical, var_software_nama)
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Resetting first means a cancelled browse leaves the form in new mode.
        Call btnRefresh_Click(Nothing, Nothing)

        Dim nForm As New level_browser_form
        Call nForm.ShowDialog()

        ' An empty ret_id means no row was picked.
        If nForm.ret_id <> "" Then
            'Ambil data
            txtKode.Text = nForm.ret_id
            Call lib_main.get_data(txtKode.Text)
            tbl_main = lib_main.ret_table

            ' With no row returned, the code box keeps the chosen id but the mode stays "Baru", so
            ' a save would insert under a freshly fetched code.
            If tbl_main.Rows.Count > 0 Then
                txtNama.Text = Trim(CStr(tbl_main.Rows(0).Item("nama")))
                chkAktivasi.Checked = lib_reform.SetYNToBoolean(CStr(tbl_main.Rows(0).Item("active")))

                'Operasi
                tssStatus.Visible = True
                tssOperation.Text = "Ubah"
                ' Audit timestamps are formatted as day/month/year with 24-hour time.
                tssInput.Text = "Input : " & Trim(CStr(tbl_main.Rows(0).Item("input_by"))) & " (" & Format(tbl_main.Rows(0).Item("input_at"), "dd/MM/yyyy HH:mm:ss") & ")"
                tssUpdate.Text = "Update : " & Trim(CStr(tbl_main.Rows(0).Item("update_by"))) & " (" & Format(tbl_main.Rows(0).Item("update_at"), "dd/MM/yyyy HH:mm:ss") & ")"
            End If
        End If
        nForm.Dispose()
    End Sub

    Private Sub btnOtorisasiCabang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtorisasiCabang.Click
        ' Opens only for a loaded record. The name passed is the current box text, which may
        ' differ from the stored one if it was edited and not saved.
        If tssOperation.Text = "Ubah" Then
            Dim nForm As New otorisasi_cabang_form
            nForm.int_id_level = txtKode.Text
            nForm.int_nama_level = txtNama.Text
            Call nForm.ShowDialog()
            nForm.Dispose()
        End If
    End Sub

    Private Sub btnOtorisasiModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtorisasiModule.Click
        If tssOperation.Text = "Ubah" Then
            Dim nForm As New otorisasi_module_form
            nForm.int_id_level = txtKode.Text
            nForm.int_nama_level = txtNama.Text
            Call nForm.ShowDialog()
            nForm.Dispose()
        End If
    End Sub
End Class
