''' <summary>
''' A form edits one record at a time (code, name and active flag), and a second class reads rows of
''' tb_mst_msn for a printed list. The text of tssOperation is the mode flag shared by the handlers.
''' Refresh sets it to "Baru" with a fresh code, Find loads a chosen record and sets it to "Ubah",
''' and Save reads it to choose between insert and update before refreshing again. List takes a
''' status from a filter dialog, fetches matching rows through mesin_print_class and shows them as a
''' Crystal report inside main_form.
''' </summary>
Public Class mesin_form
    Dim lib_main As New mesin_class
    Dim lib_report As New mesin_print_class
    Dim tbl_main As New DataTable

    '---------------------------------------------------------------> Proses Awal
    Private Sub MyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting through the refresh handler puts the form in "Baru" mode with a new code
        ' already shown.
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    '---------------------------------------------------------------> Proses Error
    Private Function is_error() As Boolean
        ErrorProvider1.Clear()

        ' Each failed check sets the flag, so True means the input must not be saved; only an
        ' empty name fails at present.
        Dim sts As Boolean = False

        If txtNama.Text = "" Then
            ErrorProvider1.SetError(txtNama, "Nama belum diisi.")
            sts = True
        End If

        Return sts
    End Function

    '---------------------------------------------------------------> Proses Simpan
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sts As Boolean = is_error()
        If sts = True Then
            MsgBox("Mohon periksa masukan anda!", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        End If

        ' "Baru" comes from a refresh and "Ubah" from a loaded record, so the status text decides
        ' insert versus update.
        sts = (tssOperation.Text = "Baru")
        If sts = True Then
            ' The code is fetched again at save time, so the saved code can differ from the one
            ' shown after the last refresh.
            txtKode.Text = lib_main.get_kode_baru()

            lib_main.set_simpan(txtKode.Text, txtNama.Text, _
                lib_reform.SetBooleanToYN(chkAktivasi.Checked))

            MsgBox("Data disimpan.", MsgBoxStyle.Information, var_software_nama)
        Else
            ' When cek_data is not True, nothing is updated and no message appears, yet the form
            ' is still reset below.
            sts = (lib_main.cek_data(txtKode.Text) = True)
            If sts = True Then
                lib_main.set_ubah(txtKode.Text, txtNama.Text, _
                    lib_reform.SetBooleanToYN(chkAktivasi.Checked))

                MsgBox("Data diubah.", MsgBoxStyle.Information, var_software_nama)
            End If
        End If

        ' Resetting after either branch returns the form to "Baru" mode, so a second save inserts
        ' a new record.
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    '---------------------------------------------------------------> Proses Refresh
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ErrorProvider1.Clear()
        tssStatus.Visible = False

        tssOperation.Text = "Baru"
        tssInput.Text = "Input : ... (...)"
        tssUpdate.Text = "Update : ... (...)"

        txtKode.Text = lib_main.get_kode_baru()
        txtNama.Text = ""
        chkAktivasi.Checked = True

        txtNama.Focus()
    End Sub

    '---------------------------------------------------------------> Proses Tutup
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    '---------------------------------------------------------------> Proses List
    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim frm_filter_status As New filter_status_form
        frm_filter_status.ShowDialog()
        ' Closing or cancelling the dialog gives a result other than "SUKSES", which stops the
        ' listing before any query runs.
        If frm_filter_status.ret_return <> "SUKSES" Then
            frm_filter_status.Dispose()
            Exit Sub
        End If

        Dim tb1 As New DataTable

        ' Empty code and name become the pattern "%" in pro_ambil_data, so only the chosen status
        ' filters the rows.
        lib_report.pro_ambil_data(tb1, "", "", frm_filter_status.ret_hasil_status)
        frm_filter_status.Dispose()

        If tb1.Rows.Count <= 0 Then
            MsgBox("Tidak ada data yang ditampilkan.", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        End If

        Dim rpt As New mesin_print_report

        rpt.SetDataSource(tb1)
        rpt.Refresh()

        Dim PrinterSettings As New Printing.PrinterSettings
        Dim PS As New Printing.PaperSize

        PrinterSettings.PrinterName = var_printer_laporan
        ' The configured paper is matched by name; if none matches, PS stays a new PaperSize and
        ' its RawKind is what gets passed on.
        For counter As Integer = 0 To PrinterSettings.PaperSizes.Count - 1
            If PrinterSettings.PaperSizes(counter).PaperName = var_paper_laporan Then
                PS = PrinterSettings.PaperSizes(counter)
                Exit For
            End If
        Next

        ' Parameters are set by position, so indexes 0 and 1 must match the parameter order in
        ' mesin_print_report.
        rpt.SetParameterValue(0, var_company_nama)
        rpt.SetParameterValue(1, var_user_nama & " | " & var_user_level_nama)

        rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
        rpt.PrintOptions.PrinterName = var_printer_laporan
        rpt.PrintOptions.PaperSize = CType(PS.RawKind, CrystalDecisions.Shared.PaperSize)

        Dim frm_report As New report_form
        frm_report.Text = "Daftar " & Me.Text
        frm_report.CrystalReportViewer1.ReportSource = rpt
        frm_report.MdiParent = main_form
        frm_report.Show()
    End Sub

    '---------------------------------------------------------------> Proses Browse
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Resetting first means a cancelled browse leaves a clean "Baru" form rather than stale
        ' edits.
        btnRefresh_Click(Nothing, Nothing)

        Dim frm_find As New mesin_browser_form
        frm_find.ShowDialog()
        ' An empty id means no row was picked, so the form stays in new mode.
        If Not frm_find.ret_id = "" Then
            txtKode.Text = frm_find.ret_id

            lib_main.get_data(txtKode.Text)

            tbl_main = lib_main.ret_table
            ' Only the first row is read, and the status strip switches to "Ubah" only when the
            ' code was found.
            If tbl_main.Rows.Count > 0 Then
                txtNama.Text = Trim(tbl_main.Rows(0)("nama"))

                chkAktivasi.Checked = lib_reform.SetYNToBoolean( _
                    tbl_main.Rows(0)("active"))

                tssStatus.Visible = True

                tssOperation.Text = "Ubah"
                tssInput.Text = _
                    "Input : " & _
                    Trim(tbl_main.Rows(0)("input_by")) & " (" & _
                    Format(tbl_main.Rows(0)("input_at"), "dd/MM/yyyy HH:mm:ss") & ")"
                tssUpdate.Text = _
                    "Update : " & _
                    Trim(tbl_main.Rows(0)("update_by")) & " (" & _
                    Format(tbl_main.Rows(0)("update_at"), "dd/MM/yyyy HH:mm:ss") & ")"
            End If
        End If
        frm_find.Dispose()
    End Sub
End Class

'---------------------------------------------------------------> Class

Public Class mesin_print_class
    Dim _hasil As String = ""
    Dim _table As New DataTable

    '---------------------------------------------------------------> Retrieve
    Public ReadOnly Property ret_hasil() As String
        Get
            Return _hasil
        End Get
    End Property
    Public ReadOnly Property ret_table() As DataTable
        Get
            Return _table
        End Get
    End Property

    Private Function sql_escape(ByVal value As String) As String
        ' Backslashes and single quotes are doubled so the value stays inside its quoted literal;
        ' O'Neil becomes O''Neil.
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    '---------------------------------------------------------------> proses
    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String, ByVal aktif As String)
        ' Wrapping in % gives a contains-match, and collapsing "%%" turns an empty value into a
        ' single "%"; "A1" becomes "%A1%".
        id = Replace("%" & id & "%", "%%", "%")
        nama = Replace("%" & nama & "%", "%%", "%")
        ' The labels "Aktif" and "Pasif" map to the stored Y/N with a trailing %, so "Aktif" gives
        ' "Y%" and an empty status gives "%".
        aktif = Replace(Replace(aktif, "Aktif", "Y"), "Pasif", "N") & "%"

        ' The rows, sorted by id, are filled into the caller's table, and _hasil is handed to
        ' GetExecute with them.
        lib_data_remote.GetExecute( _
            "SELECT " & _
            "   A.id, " & _
            "   A.nama, " & _
            "   A.active, " & _
            "   A.input_by, " & _
            "   A.input_at, " & _
            "   A.update_by, " & _
            "   A.update_at " & _
            "FROM " & _
            "   tb_mst_msn A " & _
            "WHERE " & _
            "   A.id LIKE '" & sql_escape(id) & "' AND " & _
            "   A.nama LIKE '" & sql_escape(nama) & "' AND " & _
            "   A.active LIKE '" & sql_escape(aktif) & "' " & _
            "ORDER BY " & _
            "   A.id", _
            _hasil, _
            ref_table)
    End Sub
End Class
