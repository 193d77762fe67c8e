''' <summary>
''' Maintains location records, each holding a city, province and country under a generated code.
''' The status-strip text in tssOperation decides what Save does: "Baru" inserts a new record and
''' "Ubah" updates an existing one. Refresh resets the form to "Baru". Find loads a record chosen in
''' a browser dialog and switches the form to "Ubah". List prints every location through a report
''' viewer.
''' </summary>
Public Class lokasi_form
    Private lib_main As New lokasi_class
    Private lib_report As New lokasi_print_class
    ''' <summary>
    ''' Holds the row that Find loads for the chosen code.
    ''' </summary>
    Private tbl_main As New DataTable
    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reuses Refresh so the form opens in new-record mode with a fresh code and empty fields.
        btnRefresh_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Checks all three fields rather than stopping at the first empty one, so each empty field
    ''' gets its own marker. Returns True if any field is empty. Old markers are cleared first so
    ''' fields that have been filled in lose them.
    ''' </summary>
    Private Function is_error() As Boolean
        Dim ketemu As Boolean = False

        ErrorProvider1.Clear()

        If txtKota.Text = "" Then
            ErrorProvider1.SetError(txtKota, "Kota belum diisi.")
            ketemu = True
        End If

        If txtProvinsi.Text = "" Then
            ErrorProvider1.SetError(txtProvinsi, "Provinsi belum diisi.")
            ketemu = True
        End If

        If txtNegara.Text = "" Then
            ErrorProvider1.SetError(txtNegara, "Negara belum diisi.")
            ketemu = True
        End If


        Return ketemu
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If is_error() Then
            MsgBox("Mohon periksa masukan anda!", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        End If

        Dim ketemu As Boolean

        ' The code is fetched again just before inserting, so the value shown since Refresh is
        ' replaced by a newly generated one.
        If tssOperation.Text = "Baru" Then
            txtKode.Text = lib_main.get_kode_baru()
            lib_main.set_simpan(txtKode.Text, txtKota.Text, txtProvinsi.Text, txtNegara.Text)

            MsgBox("Data disimpan.", MsgBoxStyle.Information, var_software_nama)
        Else
            ' In edit mode a record is written only when cek_data reports that the code exists.
            ' Otherwise nothing is saved and no message appears.
            ketemu = lib_main.cek_data(txtKode.Text)

            If ketemu Then
                lib_main.set_ubah(txtKode.Text, txtKota.Text, txtProvinsi.Text, txtNegara.Text)
                MsgBox("Data diubah.", MsgBoxStyle.Information, var_software_nama)
            End If
        End If

        ' Either way, the form returns to new-record mode with cleared fields.
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ErrorProvider1.Clear()

        tssStatus.Visible = False
        tssOperation.Text = "Baru"
        txtKode.Text = lib_main.get_kode_baru()

        txtKota.Text = ""
        txtProvinsi.Text = ""
        txtNegara.Text = ""

        txtKota.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Dim table As New DataTable

        ' Empty filters match every row, as traced in pro_ambil_data.
        lib_report.pro_ambil_data(table, "", "", "", "")

        If table.Rows.Count > 0 Then
            Dim rpt As New lokasi_print_report

            rpt.SetDataSource(table)
            rpt.Refresh()

            Dim ps As New Printing.PrinterSettings
            Dim paper_size As New Printing.PaperSize
            ps.PrinterName = var_printer_laporan
            ' Looks up the configured paper name among the report printer's sizes. If none
            ' matches, paper_size stays the newly constructed object.
            For i As Int32 = 0 To ps.PaperSizes.Count - 1
                If ps.PaperSizes(i).PaperName = var_paper_laporan Then
                    paper_size = ps.PaperSizes(i)
                    Exit For
                End If
            Next

            ' Parameters are set by position: 0 takes the company name and 1 takes the user and
            ' level text.
            rpt.SetParameterValue(0, var_company_nama)
            rpt.SetParameterValue(1, var_user_nama & " | " & var_user_level_nama)

            rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
            rpt.PrintOptions.PrinterName = var_printer_laporan
            rpt.PrintOptions.PaperSize = CType(paper_size.RawKind, CrystalDecisions.Shared.PaperSize)

            Dim report_view As New report_form
            report_view.Text = "Daftar " & Me.Text
            report_view.CrystalReportViewer1.ReportSource = rpt
            report_view.MdiParent = main_form
            report_view.Show()
        Else
            MsgBox("Tidak ada data yang ditampilkan.", MsgBoxStyle.Critical, var_software_nama)
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Resets the form first, so a cancelled search leaves a clean new-record form.
        btnRefresh_Click(Nothing, Nothing)

        Dim dialog As New lokasi_browser_form
        dialog.ShowDialog()

        If dialog.ret_id <> "" Then
            txtKode.Text = dialog.ret_id

            lib_main.get_data(txtKode.Text)
            tbl_main = lib_main.ret_table

            ' The fields are filled and "Ubah" mode is set only when a row is found. Otherwise the
            ' form stays in "Baru" mode and Save would replace the chosen code.
            If tbl_main.Rows.Count > 0 Then
                txtKota.Text = Trim(CType(tbl_main.Rows(0)("kota"), String))
                txtProvinsi.Text = Trim(CType(tbl_main.Rows(0)("provinsi"), String))
                txtNegara.Text = Trim(CType(tbl_main.Rows(0)("negara"), String))

                tssStatus.Visible = True
                tssOperation.Text = "Ubah"
            End If
        End If
        dialog.Dispose()
    End Sub

End Class
Public Class lokasi_print_class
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
    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal.
    ''' </summary>
    Private Function sql_escape(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function
    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal kota As String, ByVal provinsi As String, ByVal negara As String)
        ' Wraps each filter in wildcards and collapses "%%". An empty id becomes "%%" and then
        ' "%", which matches everything. "ab" becomes "%ab%", a substring match.
        id = Replace("%" & sql_escape(id) & "%", "%%", "%")
        kota = Replace("%" & sql_escape(kota) & "%", "%%", "%")
        provinsi = Replace("%" & sql_escape(provinsi) & "%", "%%", "%")
        negara = Replace("%" & sql_escape(negara) & "%", "%%", "%")

        ' Rows come back sorted by country, province, then id. _hasil and the caller's table are
        ' passed to GetExecute for its outcome and rows.
        lib_data_remote.GetExecute("" & _
        "SELECT " & _
        "    A.negara, " & _
        "    A.provinsi, " & _
        "    A.id, " & _
        "    A.kota " & _
        "FROM " & _
        "    tb_sys_loc A " & _
        "WHERE " & _
        "    A.id LIKE '" & id & "' AND " & _
        "    A.kota LIKE '" & kota & "' AND " & _
        "    A.provinsi LIKE '" & provinsi & "' AND " & _
        "    A.negara LIKE '" & negara & "' " & _
        "ORDER BY " & _
        "    A.negara, " & _
        "    A.provinsi, " & _
        "    A.id", _
        _hasil, ref_table)

    End Sub
End Class
