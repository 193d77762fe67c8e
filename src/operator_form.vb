''' <summary>
''' Edits one operator record: a new record takes its code from lib_main and is saved with
''' set_simpan, while a record chosen in the browser form is loaded into the fields and saved with
''' set_ubah. The mode lives in tssOperation.Text as "Baru" or "Ubah". btnSave_Click reads it to
''' choose insert or update, btnRefresh_Click resets it to "Baru", and btnFind_Click sets "Ubah"
''' after a successful load. btnList_Click asks for a status filter, fetches matching rows through
''' operator_print_class and shows them as a Crystal report in a viewer inside main_form.
''' </summary>
Public Class operator_form

    Private lib_main As New operator_class

    Private lib_report As New operator_print_class

    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Reuses the refresh handler so the form opens in "Baru" mode with a fresh code already
        ' shown.
        Call btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Function is_error() As Boolean
        ' Earlier marks are cleared first, so a field fixed since the last attempt no longer shows
        ' an error.
        ErrorProvider1.Clear()

        is_error = False

        ' The name is the only field checked; the code comes from lib_main and the checkbox always
        ' has a value.
        If txtNama.Text = "" Then
            ErrorProvider1.SetError(txtNama, "Nama belum diisi.")
            is_error = True
        End If
    End Function

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If is_error() Then
            MsgBox("Mohon periksa masukan anda!", MsgBoxStyle.Critical, var_software_nama)
        Else
            If tssOperation.Text = "Baru" Then
                ' The code is fetched again at save time, so the saved code is whatever
                ' get_kode_baru returns now, not necessarily the one shown since the last refresh.
                txtKode.Text = lib_main.get_kode_baru

                lib_main.set_simpan(txtKode.Text, _
                           txtNama.Text, _
                           lib_reform.SetBooleanToYN(chkAktivasi.Checked))

                MsgBox("Data disimpan.", MsgBoxStyle.Information, var_software_nama)
            Else
                ' In "Ubah" mode the update runs only when cek_data accepts the code; otherwise
                ' nothing is saved and no message appears, but the form is still reset below.
                If lib_main.cek_data(txtKode.Text) Then
                    lib_main.set_ubah(txtKode.Text, _
                               txtNama.Text, _
                               lib_reform.SetBooleanToYN(chkAktivasi.Checked))

                    MsgBox("Data diubah.", MsgBoxStyle.Information, var_software_nama)
                End If
            End If

            ' Resetting clears the name, so pressing Save again fails is_error until new input is
            ' typed.
            Call btnRefresh_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        'clear error provider
        ErrorProvider1.Clear()

        'record status
        tssStatus.Visible = False
        tssOperation.Text = "Baru"
        tssInput.Text = "Input : ... (...)"
        tssUpdate.Text = "Update : ... (...)"

        'clear text box
        txtKode.Text = lib_main.get_kode_baru
        txtNama.Text = ""
        chkAktivasi.Checked = True

        txtNama.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnList.Click
        Dim filter_status_form As New filter_status_form
        filter_status_form.ShowDialog()

        ' Any result other than "SUKSES" ends without a report.
        If filter_status_form.ret_return <> "SUKSES" Then
            filter_status_form.Dispose()
            Exit Sub
        End If

        Dim tbl As New DataTable
        ' Empty id and name become "%" in pro_ambil_data, so only the chosen status narrows the
        ' list.
        lib_report.pro_ambil_data(tbl, "", "", filter_status_form.ret_hasil_status)
        filter_status_form.Dispose()

        If tbl.Rows.Count > 0 Then
            Dim rpt As New operator_print_report()
            rpt.SetDataSource(tbl)
            rpt.Refresh()

            Dim printer_setting As System.Drawing.Printing.PrinterSettings
            printer_setting = New System.Drawing.Printing.PrinterSettings

            Dim kertas As System.Drawing.Printing.PaperSize
            ' If no paper on the printer is named var_paper_laporan, this default PaperSize stays,
            ' and its RawKind is what the report receives.
            kertas = New System.Drawing.Printing.PaperSize()

            printer_setting.PrinterName = var_printer_laporan

            Dim nomer As Integer

            For nomer = 0 To printer_setting.PaperSizes.Count - 1
                If printer_setting.PaperSizes(nomer).PaperName = var_paper_laporan Then
                    kertas = printer_setting.PaperSizes(nomer)
                    Exit For
                End If
            Next

            ' Report parameters are set by position: index 0 gets the company name, index 1 gets
            ' the user and level joined by " | ".
            rpt.SetParameterValue(0, var_company_nama)
            rpt.SetParameterValue(1, var_user_nama & " | " & var_user_level_nama)
            rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
            rpt.PrintOptions.PrinterName = var_printer_laporan
            rpt.PrintOptions.PaperSize = CType(kertas.RawKind, CrystalDecisions.Shared.PaperSize)

            Dim report_form As New report_form
            report_form.Text = "Daftar " & Me.Text
            report_form.CrystalReportViewer1.ReportSource = rpt
            ' The viewer opens non-modally as a child of main_form, so this handler returns while
            ' the report stays open.
            report_form.MdiParent = main_form
            report_form.Show()
        Else
            MsgBox("Tidak ada data yang ditampilkan.", MsgBoxStyle.Critical, var_software_nama)
        End If
    End Sub

    ''' <summary>
    ''' Holds the rows from the last lookup; only row 0 is read.
    ''' </summary>
    Private tbl_main As New DataTable

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click

        ' Resetting first means a cancelled search leaves a blank "Baru" form.
        Call btnRefresh_Click(Nothing, Nothing)


        Dim find_form As New operator_browser_form
        find_form.ShowDialog()

        If find_form.ret_id = "" Then
            find_form.Dispose()
            Exit Sub
        End If

        txtKode.Text = find_form.ret_id
        find_form.Dispose()

        lib_main.get_data(txtKode.Text)
        tbl_main = lib_main.ret_table

        ' When the code returns no rows, the form stays in "Baru" mode, and a later save replaces
        ' the chosen code with a new one.
        If tbl_main.Rows.Count > 0 Then
            txtNama.Text = Trim(tbl_main.Rows(0).Item("nama"))
            chkAktivasi.Checked = lib_reform.SetYNToBoolean(tbl_main.Rows(0).Item("active"))


            tssStatus.Visible = True
            tssOperation.Text = "Ubah"
            ' Timestamps are shown as day/month/year with 24-hour time, for example "Input : adm
            ' (05/03/2021 14:07:09)".
            tssInput.Text = "Input : " & Trim(tbl_main.Rows(0).Item("input_by")) & _
                          " (" & Format(tbl_main.Rows(0).Item("input_at"), "dd/MM/yyyy HH:mm:ss") & ")"
            tssUpdate.Text = "Update : " & Trim(tbl_main.Rows(0).Item("update_by")) & _
                           " (" & Format(tbl_main.Rows(0).Item("update_at"), "dd/MM/yyyy HH:mm:ss") & ")"
        End If
    End Sub

End Class
