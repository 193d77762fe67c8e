' Maintains customer master records: the form opens in new-record mode with a generated code,
' checks that a name is given before saving, and then inserts or updates depending on the
' status-strip operation text. It can also load an existing record picked in a browser form, or
' build a customer list report filtered by status. customer_print_class runs the report query,
' turning the filter arguments into escaped LIKE patterns and filling a caller-supplied DataTable.
' Saving ends with a call to btnRefresh_Click and searching begins with one, so tssOperation.Text
' is the shared mode flag between loading and saving.
Imports ActSystem
Imports ActDatabase
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared

Public Class customer_form
    Private lib_main As New customer_class
    Private lib_report As New customer_print_class
    Private tbl_main As New DataTable

    ''' <summary>
    ''' Reuses the refresh handler so the form opens in the same "Baru" state that follows each
    ''' save.
    ''' </summary>
    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Returns True when required input is missing; only the name is checked, and its error marker
    ''' stays until the next Clear.
    ''' </summary>
    Private Function is_error() As Boolean
        ErrorProvider1.Clear()
        is_error = False

        If txtNama.Text = "" Then
            ErrorProvider1.SetError(txtNama, "Nama belum diisi.")
            is_error = True
        End If
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If is_error() = True Then
            MsgBox("Mohon periksa masukan anda!", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        End If

        ' btnRefresh_Click sets the mode to "Baru", and btnFind_Click sets it to "Ubah" after it
        ' loads a record.
        If tssOperation.Text = "Baru" Then
            ' The code shown since the last refresh is replaced by a freshly generated one just
            ' before the insert.
            txtKode.Text = lib_main.get_kode_baru()
            lib_main.set_simpan(txtKode.Text, txtNama.Text, _
                                lib_reform.SetBooleanToYN(chkAktivasi.Checked))
            MsgBox("Data disimpan.", MsgBoxStyle.Information, var_software_nama)
        Else
            ' In edit mode the update runs only when cek_data returns True; otherwise no message
            ' appears, but the form is still reset below.
            If lib_main.cek_data(txtKode.Text) = True Then
                lib_main.set_ubah(txtKode.Text, txtNama.Text, _
                                    lib_reform.SetBooleanToYN(chkAktivasi.Checked))
                MsgBox("Data diubah.", MsgBoxStyle.Information, var_software_nama)
            End If
        End If

        ' Returns the form to new-record mode, discarding any loaded record.
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Clears errors, hides the audit status, blanks the audit labels, shows a generated code and
    ''' defaults the record to active.
    ''' </summary>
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

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim tbl_data As DataTable
        Dim form_report As report_form
        Dim printer_setup As PrinterSettings
        Dim paper_setup As System.Drawing.Printing.PaperSize
        Dim report_setup As customer_print_report

        Dim i_paper As Integer

        Dim frm_filter_status As New filter_status_form


        ' konfirmasi tampilan
        frm_filter_status.ShowDialog()

        ' Any result other than "SUKSES" is treated as a cancel, and no query runs.
        If frm_filter_status.ret_return <> "SUKSES" Then
            frm_filter_status.Dispose()
            Exit Sub
        End If

        tbl_data = New DataTable
        ' Empty id and name filters become a bare "%" pattern in pro_ambil_data, so only the
        ' chosen status narrows the list.
        lib_report.pro_ambil_data(tbl_data, "", "", frm_filter_status.ret_hasil_status)
        frm_filter_status.Dispose()

        If tbl_data.Rows.Count <= 0 Then
            MsgBox("Tidak ada data yang ditampilkan.", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        End If

        report_setup = New customer_print_report
        report_setup.SetDataSource(tbl_data)
        report_setup.Refresh()

        printer_setup = New PrinterSettings
        paper_setup = New System.Drawing.Printing.PaperSize()

        printer_setup.PrinterName = var_printer_laporan
        ' Looks up the configured paper by name; if none matches, paper_setup keeps its
        ' default-constructed value.
        For i_paper = 0 To printer_setup.PaperSizes.Count - 1
            If printer_setup.PaperSizes(i_paper).PaperName = var_paper_laporan Then
                paper_setup = printer_setup.PaperSizes(i_paper)
                Exit For
            End If
        Next i_paper

        ' Parameter 0 receives the company name, and parameter 1 receives the user name and level
        ' joined by " | ".
        report_setup.SetParameterValue(0, var_company_nama)
        report_setup.SetParameterValue(1, var_user_nama & " | " & var_user_level_nama)
        report_setup.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        report_setup.PrintOptions.PrinterName = var_printer_laporan
        report_setup.PrintOptions.PaperSize = CType(paper_setup.RawKind, CrystalDecisions.Shared.PaperSize)

        form_report = New report_form()
        form_report.Text = "Daftar " & Me.Text
        form_report.CrystalReportViewer1.ReportSource = report_setup
        ' Shown modeless as a child of the main MDI form.
        form_report.MdiParent = My.Forms.main_form
        form_report.Show()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Resetting first means that an empty ret_id (nothing chosen) leaves a clean new-record
        ' form.
        btnRefresh_Click(Nothing, Nothing)

        Dim form_cari As New customer_browser_form

        form_cari.ShowDialog()
        If form_cari.ret_id <> "" Then
            txtKode.Text = form_cari.ret_id

            lib_main.get_data(txtKode.Text)
            ' get_data fills lib_main's own table, which is read back here through ret_table.
            tbl_main = lib_main.ret_table

            ' With no row, the code box shows the chosen id while the mode stays "Baru".
            If tbl_main.Rows.Count > 0 Then
                txtNama.Text = Trim(CStr(tbl_main.Rows(0).Item("nama")))
                chkAktivasi.Checked = lib_reform.SetYNToBoolean(CStr(tbl_main.Rows(0).Item("active")))

                tssStatus.Visible = True
                tssOperation.Text = "Ubah"
                tssInput.Text = "Input : " & Trim(CStr(tbl_main.Rows(0).Item("input_by"))) & " (" & Format(tbl_main.Rows(0).Item("input_at"), "dd/MM/yyyy HH:mm:ss") & ")"
                tssUpdate.Text = "Update : " & Trim(CStr(tbl_main.Rows(0).Item("update_by"))) & " (" & Format(tbl_main.Rows(0).Item("update_at"), "dd/MM/yyyy HH:mm:ss") & ")"
            End If
        End If
        form_cari.Dispose()
    End Sub

End Class

''' <summary>
''' pro_ambil_data writes its result text to _hasil, but fills the caller's table rather than
''' _table.
''' </summary>
Public Class customer_print_class
    Private _hasil As String = ""
    Private _table As New DataTable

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

    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String,
                              ByVal aktif As String)
        ' Wraps the value in wildcards and collapses a doubled one, so "" becomes "%" and "A1"
        ' becomes "%A1%".
        id = Replace("%" & id & "%", "%%", "%")
        nama = Replace("%" & nama & "%", "%%", "%")
        ' Status words map to stored flags with a trailing wildcard: "Aktif" becomes "Y%", "Pasif"
        ' becomes "N%", and "" becomes "%", which matches every row.
        aktif = (Replace(Replace(aktif, "Aktif", "Y"), "Pasif", "N")) & "%"

        ' Backslashes and single quotes are doubled after the wildcards are added, so the values
        ' fit inside the quoted literals below while % still acts as a wildcard.
        id = Replace(Replace(id, "\", "\\"), "'", "''")
        nama = Replace(Replace(nama, "\", "\\"), "'", "''")
        aktif = Replace(Replace(aktif, "\", "\\"), "'", "''")

        ' Rows are ordered by id; the execution result text goes to _hasil and the rows go to
        ' ref_table.
        lib_data_remote.GetExecute("SELECT " &
                                   "   A.id, " &
                                   "   A.nama, " &
                                   "   A.active, " &
                                   "   A.input_by, " &
                                   "   A.input_at, " &
                                   "   A.update_by, " &
                                   "   A.update_at " &
                                   "FROM " &
                                   "   tb_mst_cst A " &
                                   "WHERE " &
                                   "   A.id LIKE '" & id & "' AND " &
                                   "   A.nama LIKE '" & nama & "' AND " &
                                   "   A.active LIKE '" & aktif & "' " &
                                   "ORDER BY " &
                                   "   A.id",
                                   _hasil, ref_table)
    End Sub
End Class
