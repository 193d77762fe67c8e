''' <summary>
''' Edits one record with a name, a level id and an active flag. It checks the input, then either
''' inserts the record under a freshly generated code or updates an existing code, depending on the
''' mode text in tssOperation. btnRefresh_Click resets the form to "Baru" mode and runs on load,
''' after every save and before each search. btnFind_Click loads a chosen record and switches the
''' mode to "Ubah". txtLevel_Validated keeps lblLevel in step with txtLevel. btnList_Click gathers
''' filtered rows through lib_report and opens them as a Crystal report in an MDI child window.
''' </summary>
Public Class pengguna_form

    ''' <summary>
    ''' After each get_ call, lib_main exposes the rows it found through ret_table, and the callers
    ''' here read that right away.
    ''' </summary>
    Private lib_main As New pengguna_class
    Private lib_report As New pengguna_print_class
    ''' <summary>
    ''' The find and level lookups both overwrite tbl_main, so its rows must be read before the next
    ''' lookup runs.
    ''' </summary>
    Private tbl_main As New DataTable

    Private Sub MyForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call btnRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Returns True when either required box is empty. Each check sets the flag on its own, so both
    ''' empty boxes are marked in one pass. Clearing first removes markers left by an earlier
    ''' attempt.
    ''' </summary>
    Private Function is_error() As Boolean
        Me.ErrorProvider1.Clear()

        is_error = False

        ' valid data kosong
        If txtNama.Text = "" Then
            ErrorProvider1.SetError(txtNama, "Nama belum diisi.")
            is_error = True
        End If

        If txtLevel.Text = "" Then
            ErrorProvider1.SetError(txtLevel, "Level belum diisi.")
            is_error = True
        End If

    End Function

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' cek data
        If is_error() = True Then
            MsgBox("Mohon periksa masukan anda!", vbCritical, var_software_nama)
            Exit Sub
        End If

        ' The mode comes from the status text: "Baru" inserts, and any other text updates.
        If tssOperation.Text = "Baru" Then
            ' ------------------------------------------------------------------------------------------------ baru
            txtKode.Text = lib_main.get_kode_baru()
            lib_main.set_simpan(txtKode.Text, txtNama.Text, txtLevel.Text, lib_reform.SetBooleanToYN(chkAktivasi.Checked))
            MsgBox("Data disimpan.", vbInformation, var_software_nama)
        Else
            ' ------------------------------------------------------------------------------------------------ ubah
            If lib_main.cek_data(txtKode.Text) = True Then
                ' The update runs only when cek_data returns True. Otherwise no message appears,
                ' yet the form still refreshes below.
                lib_main.set_ubah(txtKode.Text, txtNama.Text, txtLevel.Text, lib_reform.SetBooleanToYN(chkAktivasi.Checked))
                MsgBox("Data diubah.", vbInformation, var_software_nama)
            End If
        End If

        ' Whichever branch ran, the form goes back to "Baru" mode with a new code.
        Call btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        Me.ErrorProvider1.Clear()

        tssStatus.Visible = False
        ' btnSave_Click checks for this exact text to choose an insert.
        tssOperation.Text = "Baru"
        tssInput.Text = "Input : ... (...)"
        tssUpdate.Text = "Update : ... (...)"

        txtKode.Text = lib_main.get_kode_baru()
        txtNama.Text = ""

        txtLevel.Text = ""
        ' Reruns the level lookup so lblLevel follows the cleared level box instead of keeping the
        ' old name.
        Call txtLevel_Validated(Nothing, Nothing)
        chkAktivasi.Checked = True

        txtNama.Focus()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnList_Click(sender As System.Object, e As System.EventArgs) Handles btnList.Click
        Dim form_print_show As New pengguna_print_form
        form_print_show.ShowDialog()

        ' cek apakah ada yang akan ditampilkan
        If form_print_show.ret_return <> "SUKSES" Then
            form_print_show.Dispose()
            Exit Sub
        End If

        ' kumpulkan data
        Dim tbl_report As New DataTable
        ' The dialog's status and level are read before it is disposed on the next line.
        Call lib_report.pro_ambil_data(tbl_report, "", "", form_print_show.ret_hasil_status, form_print_show.ret_hasil_level)
        form_print_show.Dispose()

        If tbl_report.Rows.Count > 0 Then
            Dim report_rpt As New pengguna_print_report
            report_rpt.SetDataSource(tbl_report)
            report_rpt.Refresh()

            ' printer setting
            Dim PrinterSettings As New System.Drawing.Printing.PrinterSettings
            Dim PaperSize As New System.Drawing.Printing.PaperSize
            PrinterSettings.PrinterName = var_printer_laporan

            Dim p As Integer
            ' If no paper name matches var_paper_laporan, PaperSize keeps its default-constructed
            ' value, and that RawKind is passed to the report.
            For p = 0 To PrinterSettings.PaperSizes.Count - 1
                If PrinterSettings.PaperSizes(p).PaperName = var_paper_laporan Then
                    PaperSize = PrinterSettings.PaperSizes(p)
                    Exit For
                End If
            Next

            ' parameter
            report_rpt.SetParameterValue(0, var_company_nama)
            ' Parameter 1 joins the user name and level name as "name | level".
            report_rpt.SetParameterValue(1, var_user_nama & " | " & var_user_level_nama)

            ' setting print
            report_rpt.PrintOptions.PaperOrientation = CrystalDecisions.[Shared].PaperOrientation.Portrait
            report_rpt.PrintOptions.PrinterName = var_printer_laporan
            report_rpt.PrintOptions.PaperSize = PaperSize.RawKind

            ' show report
            Dim report_form_show As New report_form
            report_form_show.Text = "Daftar " + Me.Text
            report_form_show.CrystalReportViewer1.ReportSource = report_rpt
            ' Shown without blocking, as a child of main_form.
            report_form_show.MdiParent = main_form
            report_form_show.Show()
        Else
            MsgBox("Tidak ada data yang ditampilkan.", vbCritical, var_software_nama)
        End If
    End Sub

    Private Sub btnFind_Click(sender As System.Object, e As System.EventArgs) Handles btnFind.Click
        ' Resetting first means a search that selects nothing leaves a clean "Baru" form.
        Call btnRefresh_Click(Nothing, Nothing)

        Dim form_find_show As New pengguna_browser_form
        form_find_show.ShowDialog()

        ' An empty ret_id means nothing was chosen.
        If form_find_show.ret_id <> "" Then
            txtKode.Text = form_find_show.ret_id
            lib_main.get_data(txtKode.Text)
            tbl_main = lib_main.ret_table
            If tbl_main.Rows.Count > 0 Then
                txtNama.Text = Trim(tbl_main.Rows(0).Item("nama"))
                txtLevel.Text = Trim(tbl_main.Rows(0).Item("id_level"))
                chkAktivasi.Checked = lib_reform.SetYNToBoolean(tbl_main.Rows(0).Item("active"))

                tssStatus.Visible = True
                tssOperation.Text = "Ubah"
                ' Timestamps appear as day/month/year with 24-hour time.
                tssInput.Text = "Input : " + Trim(tbl_main.Rows(0).Item("input_by")) + " (" + Format(tbl_main.Rows(0).Item("input_at"), "dd/MM/yyyy HH:mm:ss") + ")"
                tssUpdate.Text = "Update : " + Trim(tbl_main.Rows(0).Item("update_by")) + " (" + Format(tbl_main.Rows(0).Item("update_at"), "dd/MM/yyyy HH:mm:ss") + ")"

                ' Updates lblLevel for the level id just loaded.
                Call txtLevel_Validated(Nothing, Nothing)
            End If
        End If
        form_find_show.Dispose()
    End Sub

    Private Sub btnLevel_Click(sender As System.Object, e As System.EventArgs) Handles btnLevel.Click
        Dim form_find_show As New level_browser_form
        form_find_show.ShowDialog()

        If form_find_show.ret_id <> "" Then
            txtLevel.Text = form_find_show.ret_id
            Call txtLevel_Validated(Nothing, Nothing)
        End If
        form_find_show.Dispose()
    End Sub

    ''' <summary>
    ''' Besides running on validation, this handler is called directly with Nothing arguments by
    ''' refresh, find and the level button.
    ''' </summary>
    Private Sub txtLevel_Validated(sender As Object, e As System.EventArgs) Handles txtLevel.Validated
        lib_main.get_nama_level(txtLevel.Text)
        tbl_main = lib_main.ret_table
        If tbl_main.Rows.Count > 0 Then
            lblLevel.Text = Trim(tbl_main.Rows(0).Item("nama"))
        Else
            lblLevel.Text = "..."
        End If
    End Sub
End Class
