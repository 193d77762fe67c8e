''' <summary>Customer, defect, machine, operator, location.</summary>
Public Class MasterTests

    ''' <summary>
    ''' xUnit makes a new instance of this class for each Fact, so each test starts from the data
    ''' left by ResetData.
    ''' </summary>
    Public Sub New()
        ResetData()
    End Sub

    ''' <summary>
    ''' New code, a refused empty name, two saves, Find and pick, an update that deactivates,
    ''' and a list of the active rows.
    ''' </summary>
    Private Sub name_master_job(Of TForm As Form, TBrowser As Form)(ByVal entry As Func(Of main_form, ToolStripMenuItem), ByVal table As String)
        ' entry picks the menu item from the opened main form, so each master type runs the same
        ' steps through its own menu.
        Dim main As main_form = OpenMain()
        Dim form As TForm = OpenEntry(Of TForm)(main, entry(main))
        Dim kode As TextBox = Find(Of TextBox)(form, "txtKode"), nama As TextBox = Find(Of TextBox)(form, "txtNama")

        ' All control work happens inside OnUi, and the checks on Messages, the report and the
        ' database come after it returns.
        OnUi(Sub()
                 ' An empty table is expected to give code "001", and each save is expected to
                 ' move the form on to the next code, here "002".
                 Assert.Equal("001", kode.Text)
                 ' Saving with an empty name is refused: the name box gets the error text, and
                 ' Messages gets the first entry checked below.
                 Click(form, "btnSave")
                 Assert.Equal("Nama belum diisi.", Member(Of ErrorProvider)(form, "ErrorProvider1").GetError(nama))
                 nama.Text = "Alpha"
                 Click(form, "btnSave")
                 Assert.Equal("002", kode.Text)
                 nama.Text = "Beta"
                 Click(form, "btnSave")

                 ' The action is registered under the browser's type before btnFind, so it runs
                 ' when that browser opens. Row index 1 is expected to hold code "001".
                 DialogActions(GetType(TBrowser)) = Sub(browser) PickRow(browser, 1, "001")
                 Click(form, "btnFind")
                 Assert.Equal("Alpha", nama.Text)
                 ' A picked record puts the form in "Ubah" state, and the input label is expected
                 ' to name the user "admin".
                 Assert.Equal("Ubah", FindItem(Of ToolStripStatusLabel)(form, "tssOperation").Text)
                 Assert.StartsWith("Input : admin (", FindItem(Of ToolStripStatusLabel)(form, "tssInput").Text)
                 nama.Text = "Alpha Baru"
                 ' Unchecking chkAktivasi is expected to store active as "N", and the query at the
                 ' end checks this.
                 Find(Of CheckBox)(form, "chkAktivasi").Checked = False
                 Click(form, "btnSave")

                 ' The optAktif answer limits the list to active rows, so the deactivated "001"
                 ' drops out and only "002" is left.
                 AnswerStatusFilter("optAktif")
                 Click(form, "btnList")
             End Sub)

        ' One refusal, two saves of new records, then one update.
        Assert.Equal({"Mohon periksa masukan anda!", "Data disimpan.", "Data disimpan.", "Data diubah."}, Messages)
        Dim lines As List(Of String) = ReportLines(main)
        Assert.Equal({"PT Tekstil Nusantara", "admin | Administrator"}, lines.Take(2))
        Assert.Equal(1, lines.Skip(3).Count)
        Assert.StartsWith("002 | Beta | Y", lines(3))
        ' table comes from the caller, so the same check reads each master's own table.
        Dim saved As DataRow = Query("SELECT nama, active FROM " & table & " WHERE id = '001'").Rows(0)
        Assert.Equal({"Alpha Baru", "N"}, {saved("nama"), saved("active")})
    End Sub

    <Fact>
    Public Sub Customer_is_created_found_changed_and_listed()
        name_master_job(Of customer_form, customer_browser_form)(Function(m) m.mnuCustomer, "tb_mst_cst")
    End Sub

    <Fact>
    Public Sub Defect_is_created_found_changed_and_listed()
        name_master_job(Of defect_form, defect_browser_form)(Function(m) m.mnuDefect, "tb_mst_dfc")
    End Sub

    <Fact>
    Public Sub Machine_is_created_found_changed_and_listed()
        name_master_job(Of mesin_form, mesin_browser_form)(Function(m) m.mnuMesin, "tb_mst_msn")
    End Sub

    <Fact>
    Public Sub Operator_is_created_found_changed_and_listed()
        name_master_job(Of operator_form, operator_browser_form)(Function(m) m.mnuOperator, "tb_mst_opr")
    End Sub

    <Fact>
    Public Sub Location_is_created_found_by_city_changed_and_listed()
        Dim main As main_form = OpenMain()
        Dim form As lokasi_form = OpenEntry(Of lokasi_form)(main, main.mnuLokasi)
        Dim rows_found As Integer

        OnUi(Sub()
                 Assert.Equal("001", form.txtKode.Text)
                 ' Only the city is filled, and both the province and the country errors are
                 ' expected from the same refused save.
                 form.txtKota.Text = "Bandung"
                 Click(form, "btnSave")
                 Assert.Equal("Provinsi belum diisi.", form.ErrorProvider1.GetError(form.txtProvinsi))
                 Assert.Equal("Negara belum diisi.", form.ErrorProvider1.GetError(form.txtNegara))
                 form.txtProvinsi.Text = "Jawa Barat"
                 form.txtNegara.Text = "Indonesia"
                 Click(form, "btnSave")
                 form.txtKota.Text = "Solo"
                 form.txtProvinsi.Text = "Jawa Tengah"
                 form.txtNegara.Text = "Indonesia"
                 Click(form, "btnSave")

                 ' Clicking the "Kota" header makes the search run on that column. "olo" matches
                 ' only "Solo", so one row is expected, and row 0 holds "002".
                 DialogActions(GetType(lokasi_browser_form)) =
                     Sub(browser As lokasi_browser_form)
                         ClickHeader(browser.dgvBrowser, "Kota")
                         browser.txtCari.Text = "olo"
                         rows_found = browser.dgvBrowser.Rows.Count
                         PickRow(browser, 0, "002")
                     End Sub
                 Click(form, "btnFind")
                 Assert.Equal("Ubah", form.tssOperation.Text)
                 form.txtKota.Text = "Surakarta"
                 Click(form, "btnSave")
                 Click(form, "btnList")
             End Sub)

        Assert.Equal(1, rows_found)
        Assert.Equal({"Mohon periksa masukan anda!", "Data disimpan.", "Data disimpan.", "Data diubah."}, Messages)
        ' Each report row is expected in the order country, province, code, city.
        Assert.Equal({"Indonesia | Jawa Barat | 001 | Bandung", "Indonesia | Jawa Tengah | 002 | Surakarta"}, ReportLines(main).Skip(3))

        ' With the connection lost, the browser still opens, empty.
        rows_found = -1
        OnUi(Sub()
                 ' Nothing is expected to listen on port 1, so the remote queries fail. The
                 ' browser must still open, with zero rows, and not throw.
                 lib_data_remote.Location = "Server=localhost;Port=1"
                 DialogActions(GetType(lokasi_browser_form)) =
                     Sub(browser As lokasi_browser_form)
                         rows_found = browser.dgvBrowser.Rows.Count
                         browser.Close()
                     End Sub
                 Click(form, "btnFind")
             End Sub)
        Assert.Equal(0, rows_found)
    End Sub

    <Fact>
    Public Sub NewCode_follows_the_highest_numeric_code()
        ' "ABC" and "S01" are not numeric and must not count. The highest numeric code is 009, so
        ' the next is 9 + 1 = 10, padded to "010".
        Sql("INSERT INTO tb_mst_cst (id, nama) VALUES ('009', 'A'), ('ABC', 'B'), ('S01', 'C')")
        Dim main As main_form = OpenMain()

        Dim form As customer_form = OpenEntry(Of customer_form)(main, main.mnuCustomer)

        Assert.Equal("010", form.txtKode.Text)
    End Sub

    <Fact>
    Public Sub Browser_lists_active_rows_by_pages_of_100_and_searches_the_clicked_column()
        ' seq_1_to_150 is MariaDB's sequence table with the values 1 to 150, and LPAD gives "001"
        ' to "150". With "150" deactivated, 149 rows are active, so page 1 has 100 rows and page 2
        ' has 49.
        Sql("INSERT INTO tb_mst_cst (id, nama) SELECT LPAD(seq, 3, '0'), CONCAT('Nama ', seq) FROM seq_1_to_150; " &
            "UPDATE tb_mst_cst SET active = 'N' WHERE id = '150'")
        Dim main As main_form = OpenMain()
        Dim form As customer_form = OpenEntry(Of customer_form)(main, main.mnuCustomer)
        Dim pages As New List(Of String)

        OnUi(Sub()
                 DialogActions(GetType(customer_browser_form)) =
                     Sub(browser As customer_browser_form)
                         pages.Add(browser.tssHalaman.Text & " " & browser.dgvBrowser.Rows.Count)
                         browser.btnSetelah.PerformClick()
                         pages.Add(browser.tssHalaman.Text & " " & browser.dgvBrowser.Rows.Count)
                         ' Searching the Id column for "14" among the active codes 001 to 149
                         ' matches 014, 114 and 140 to 149, which makes 12 rows on one page.
                         ClickHeader(browser.dgvBrowser, "Id")
                         browser.txtCari.Text = "14"
                         pages.Add(browser.tssHalaman.Text & " " & browser.dgvBrowser.Rows.Count)
                         browser.Close()
                     End Sub
                 Click(form, "btnFind")
             End Sub)

        Assert.Equal({"Halaman : 1 / 2 100", "Halaman : 2 / 2 49", "Halaman : 1 / 1 12"}, pages)
        ' Closing the browser without a pick leaves the form in "Baru" state.
        Assert.Equal("Baru", form.tssOperation.Text)
    End Sub

    <Fact>
    Public Sub List_follows_the_status_filter_and_says_when_nothing_matches()
        Sql("INSERT INTO tb_mst_opr (id, nama, active) VALUES ('001', 'Aktif', 'Y'), ('002', 'Pasif', 'N')")
        Dim main As main_form = OpenMain()
        Dim form As operator_form = OpenEntry(Of operator_form)(main, main.mnuOperator)
        Dim lists As New List(Of Integer)

        OnUi(Sub()
                 ' "optSeluruh" opens a report (count 1), "optNonAktif" opens a second one (count
                 ' 2), and an empty answer is expected to open none (count stays 2).
                 For Each answer In {"optSeluruh", "optNonAktif", ""}
                     AnswerStatusFilter(answer)
                     Click(form, "btnList")
                     lists.Add(main.MdiChildren.OfType(Of report_form).Count)
                 Next
             End Sub)
        ' With every row active, optNonAktif finds nothing: the only message is expected to be
        ' "Tidak ada data yang ditampilkan.", and no new report opens.
        Sql("UPDATE tb_mst_opr SET active = 'Y'")
        OnUi(Sub()
                 AnswerStatusFilter("optNonAktif")
                 Click(form, "btnList")
             End Sub)

        Assert.Equal({1, 2, 2}, lists)
        ' The last report opened is the inactive list. Substring(0, 15) keeps exactly "002 | Pasif
        ' | N", which drops the columns after it.
        Assert.Equal({"002 | Pasif | N"}, ReportLines(main).Skip(3).Select(Function(l) l.Substring(0, 15)))
        Assert.Equal({"Tidak ada data yang ditampilkan."}, Messages)
    End Sub

End Class
