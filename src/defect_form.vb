''' <summary>
''' Drives entry and editing of records that have a code, a name and an active flag, plus a
''' printable list of them. The refresh handler puts the form in new-record mode with a generated
''' code and runs on load, after saving and before each search. Picking a record in the browser
''' dialog loads it and sets the operation label to "Ubah", which makes save update that record
''' instead of inserting one. The list button takes a status from a filter dialog, queries through
''' defect_print_class and shows a Crystal report inside main_form.
''' </summary>
Public Class defect_form
    Private lib_main As New defect_class
    Private lib_report As New defect_print_class
    Private tbl_main As New DataTable
    Private Sub MyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reusing the refresh handler means the form opens in new-record mode with a fresh code.
        btnRefresh_Click(Nothing, Nothing)
    End Sub
#Region "FUNCTION"
    ''' <summary>
    ''' Returns True when the name is blank and marks that box; clearing first removes marks left by
    ''' an earlier attempt.
    ''' </summary>
    Private Function is_error() As Boolean
        ErrorProvider1.Clear()

        is_error = False

        If txtNama.Text = "" Then
            ErrorProvider1.SetError(txtNama, "Nama belum diisi.")
            is_error = True
        End If
    End Function
#End Region

#Region "TOOLSTRIP CONTEXT MENU ITEM"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim hsl_cek As Boolean = is_error()

        If hsl_cek = True Then
            MsgBox("Mohon periksa masukan anda!", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        End If

        ' The operation label picks insert or update: refresh sets "Baru", and loading a record
        ' sets "Ubah".
        hsl_cek = (tssOperation.Text = "Baru")
        If hsl_cek = True Then
            ' The code is fetched again at save time, so the saved code is the one get_kode_baru
            ' returns now, not the one shown since refresh.
            txtKode.Text = lib_main.get_kode_baru
            lib_main.set_simpan(txtKode.Text, txtNama.Text, lib_reform.SetBooleanToYN(chkAktivasi.Checked))
            MsgBox("Data disimpan.", MsgBoxStyle.Information, var_software_nama)
        Else
            ' An update runs only when cek_data confirms the code. Otherwise nothing is saved and
            ' no message is shown, but the form still resets below.
            hsl_cek = lib_main.cek_data(txtKode.Text)
            If hsl_cek = True Then
                lib_main.set_ubah(txtKode.Text, txtNama.Text, lib_reform.SetBooleanToYN(chkAktivasi.Checked))
                MsgBox("Data diubah.", MsgBoxStyle.Information, var_software_nama)
            End If
        End If

        ' Both branches end back in new-record mode with a fresh code.
        btnRefresh_Click(Nothing, Nothing)
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ErrorProvider1.Clear()
        tssStatus.Visible = False
        tssOperation.Text = "Baru"
        tssInput.Text = "Input : ... (...)"
        tssUpdate.Text = "Update : ... (...)"
        txtKode.Text = lib_main.get_kode_baru
        txtNama.Text = ""
        chkAktivasi.Checked = True
        txtNama.Focus()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim fm As New filter_status_form
        fm.ShowDialog()

        ' Any result other than "SUKSES" ends the action without a report.
        If fm.ret_return <> "SUKSES" Then
            fm.Dispose()
            Exit Sub
        End If

        Dim tbl_temp As New DataTable
        ' Empty id and name become "%" in pro_ambil_data, so only the chosen status narrows the
        ' rows.
        lib_report.pro_ambil_data(tbl_temp, "", "", fm.ret_hasil_status)
        fm.Dispose()

        If tbl_temp.Rows.Count > 0 Then
            Dim rpt As New defect_print_report
            rpt.SetDataSource(tbl_temp)
            rpt.Refresh()

            Dim printerSettings As New Drawing.Printing.PrinterSettings
            ' If no paper name matches var_paper_laporan, this default PaperSize stays, and its
            ' RawKind is what gets applied.
            Dim pagePaper As New Drawing.Printing.PaperSize

            printerSettings.PrinterName = var_printer_laporan

            For i As Integer = 0 To printerSettings.PaperSizes.Count - 1
                If printerSettings.PaperSizes(i).PaperName = var_paper_laporan Then
                    pagePaper = printerSettings.PaperSizes(i)
                    Exit For
                End If
            Next

            ' Parameter 0 takes the company name; parameter 1 takes the user and level joined as
            ' "user | level".
            rpt.SetParameterValue(0, var_company_nama)
            rpt.SetParameterValue(1, var_user_nama & " | " & var_user_level_nama)
            rpt.PrintOptions.PaperOrientation = Global.CrystalDecisions.Shared.PaperOrientation.Portrait
            rpt.PrintOptions.PrinterName = var_printer_laporan
            rpt.PrintOptions.PaperSize = pagePaper.RawKind

            Dim fm_report As New report_form
            fm_report.Text = "Daftar " & Me.Text
            fm_report.CrystalReportViewer1.ReportSource = rpt
            ' The viewer opens without blocking inside main_form and keeps rpt as its source after
            ' this handler returns.
            fm_report.MdiParent = main_form
            fm_report.Show()
        Else
            MsgBox("Tidak ada data yang ditampilkan.", MsgBoxStyle.Critical, var_software_nama)
        End If
    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Resetting first means that when nothing is picked, the form is left as a clean new
        ' record.
        btnRefresh_Click(Nothing, Nothing)

        Dim fm As New defect_browser_form
        fm.ShowDialog()

        ' An empty ret_id means nothing was picked.
        If fm.ret_id <> "" Then
            txtKode.Text = fm.ret_id

            lib_main.get_data(txtKode.Text)
            tbl_main = lib_main.ret_table
            ' If no row comes back, the fields stay reset and the mode stays "Baru", though
            ' txtKode shows the picked id.
            If tbl_main.Rows.Count > 0 Then
                txtNama.Text = Trim(tbl_main.Rows(0).Item("nama"))
                chkAktivasi.Checked = lib_reform.SetYNToBoolean(tbl_main.Rows(0).Item("active"))

                tssStatus.Visible = True
                tssOperation.Text = "Ubah"
                tssInput.Text = "Input : " & Trim(tbl_main.Rows(0).Item("input_by")) & " (" & Format(tbl_main.Rows(0).Item("input_at"), "dd/MM/yyyy HH:mm:ss") & ")"
                tssUpdate.Text = "Update : " & Trim(tbl_main.Rows(0).Item("update_by")) & " (" & Format(tbl_main.Rows(0).Item("update_at"), "dd/MM/yyyy HH:mm:ss") & ")"
            End If
        End If
        fm.Dispose()
    End Sub
#End Region

End Class

#Region "Library"
''' <summary>
''' Builds the filtered list query for the report. Rows go into the caller's table, while _hasil is
''' handed to the same data call.
''' </summary>
Public Class defect_print_class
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
    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String, ByVal aktif As String)
        ' Wrapping in % gives a substring match, and collapsing "%%" turns an empty value into
        ' "%", which matches everything. Example: "A1" becomes "%A1%", and "" becomes "%".
        id = Replace("%" & id & "%", "%%", "%")
        nama = Replace("%" & nama & "%", "%%", "%")
        ' Status words map to stored flags: "Aktif" gives "Y%", "Pasif" gives "N%", and an empty
        ' value gives "%", which keeps every row.
        aktif = Replace(Replace(aktif, "Aktif", "Y"), "Pasif", "N") & "%"

        ' Doubling backslashes and single quotes happens after the % are added, so the wildcards
        ' still work and a quote in a value does not end the SQL string literal.
        id = Replace(Replace(id, "\", "\\"), "'", "''")
        nama = Replace(Replace(nama, "\", "\\"), "'", "''")
        aktif = Replace(Replace(aktif, "\", "\\"), "'", "''")

        ' The results come back ordered by id through lib_data_remote.GetExecute, and the caller
        ' reads its rows from ref_table.
        lib_data_remote.GetExecute("" _
        & "SELECT " _
        & "   A.id, " _
        & "   A.nama, " _
        & "   A.active, " _
        & "   A.input_by, " _
        & "   A.input_at, " _
        & "   A.update_by, " _
        & "   A.update_at " _
        & "FROM " _
        & "   tb_mst_dfc A " _
        & "WHERE " _
        & "   A.id LIKE '" & id & "' AND " _
        & "   A.nama LIKE '" & nama & "' AND " _
        & "   A.active LIKE '" & aktif & "' " _
        & "ORDER BY " _
        & "   A.id" _
        & "", _hasil, ref_table)
    End Sub
End Class
#End Region
