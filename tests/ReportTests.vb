''' <summary>Receipts per month, the shipment list and the shipment analysis.</summary>
Public Class ReportTests

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test starts from the reloaded database and
    ''' settings, with no recorded messages or dialog answers.
    ''' </summary>
    Public Sub New()
        ResetData()
    End Sub

    <Fact>
    Public Sub Receipts_are_entered_totalled_saved_and_reloaded_by_month()
        Dim main As main_form = OpenMain()
        Dim form As verpacking_penerimaan_form = OpenEntry(Of verpacking_penerimaan_form)(main, main.mnuPenerimaan)
        Dim grid As DataGridView = form.dgvPenerimaan
        ' These are set on the UI thread and checked only after OnUi returns.
        Dim other_month As Integer, reloaded As String() = Nothing

        OnUi(Sub()
                 Assert.Equal(Date.DaysInMonth(Today.Year, Today.Month), grid.Rows.Count)
                 ' EditCell takes the column before the row, and row 4 gets a non-numeric text in
                 ' column 3.
                 EditCell(grid, 1, 0, "10")
                 EditCell(grid, 2, 0, "2.5")
                 EditCell(grid, 3, 4, "abc")
                 EditCell(grid, 4, 4, "1234")
                 ' A row total sums its row, 10 + 2.5 = 12.50, and the rejected text is put back
                 ' as 0.00.
                 Assert.Equal({"12.50", "1,234.00", "0.00"}, {grid.Rows(0).Cells(5).Value, grid.Rows(4).Cells(5).Value, grid.Rows(4).Cells(3).Value})
                 ' Column 1 holds only 10, and the grand total is 10 + 2.5 + 1234 = 1,246.50.
                 Assert.Equal({"10.00", "1,246.50"}, {form.lblTotalDyeing.Text, form.lblGrandTotal.Text})
                 Click(form, "btnSave")
                 ' The previous month was never saved, so reloading it gives a grand total of 0.
                 form.dtpBulan.Value = Today.AddMonths(-1)
                 other_month = CInt(FormatNumber(form.lblGrandTotal.Text))
                 form.dtpBulan.Value = Today
                 ' Reloaded cells show their stored text, 2.5 rather than 2.50, while the totals
                 ' are reformatted.
                 reloaded = {CStr(grid.Rows(0).Cells(2).Value), form.lblTotalMakloon.Text, form.lblGrandTotal.Text}
             End Sub)

        ' The warning comes from the rejected edit and the confirmation from the save.
        Assert.Equal({"Mohon ketik numerik!", "Simpan berhasil."}, Messages)
        Assert.Equal(0, other_month)
        Assert.Equal({"2.5", "1,234.00", "1,246.50"}, reloaded)
        ' Every day of the month is saved, empty days included.
        Assert.Equal(Date.DaysInMonth(Today.Year, Today.Month), Query("SELECT * FROM tb_trs_vpk_trm").Rows.Count)
    End Sub

    <Fact>
    Public Sub Receipts_show_one_row_for_each_day_of_the_month()
        Dim main As main_form = OpenMain()
        Dim form As verpacking_penerimaan_form = OpenEntry(Of verpacking_penerimaan_form)(main, main.mnuPenerimaan)
        Dim days As New List(Of Integer)

        OnUi(Sub()
                 ' These are a non-leap February, a leap February and a 30-day month, and only the
                 ' month counts, not the day.
                 For Each first_of In {New Date(2027, 2, 10), New Date(2028, 2, 10), New Date(2026, 4, 30)}
                     form.dtpBulan.Value = first_of
                     days.Add(form.dgvPenerimaan.Rows.Count)
                 Next
             End Sub)

        Assert.Equal({28, 29, 30}, days)
    End Sub

    ''' <summary>
    ''' Four December 2026 shipments fall on the 1st, 10th, 11th and 12th: two Sandang Printing rows
    ''' in metres that share DO, design and motif, one Sandang Dyeing row in kilograms and one Batik
    ''' Printing row in yards.
    ''' </summary>
    Private Shared Sub seed_shipments()
        Sql("INSERT INTO tb_trs_pkl (id_cabang, no_transaksi, tgl_transaksi, no_do, buyer, no_lot, motif, design, kombinasi, stamping, piece_length, jenis_order, satuan, total_grade_a, total_grade_b, total_grade_c, total_piece_kecil, total_contoh, grand_total) VALUES " &
            "('01', '00001/L/26', '2026-12-01', 'DO1', 'Sandang', 'L1', 'M1', 'D1', 'K1', 'S1', '50', 'Printing', 'Mtr', 100, 0, 0, 0, 0, 100), " &
            "('01', '00002/L/26', '2026-12-10', 'DO1', 'Sandang', 'L2', 'M1', 'D1', 'K1', 'S1', '50', 'Dyeing', 'Kgr', 10, 0, 0, 0, 0, 10), " &
            "('01', '00003/L/26', '2026-12-11', 'DO2', 'Batik', 'L3', 'M2', 'D2', 'K2', 'S2', '60', 'Printing', 'Yrd', 50, 0, 0, 0, 0, 50), " &
            "('01', '00004/L/26', '2026-12-12', 'DO1', 'Sandang', 'L4', 'M1', 'D1', 'K1', 'S1', '50', 'Printing', 'Mtr', 0, 20, 0, 0, 0, 20)")
    End Sub

    ''' <summary>Runs a report form with the dates, buyer and order type given; returns its report's lines.</summary>
    Private Shared Function run_report(Of TForm As Form)(ByVal entry As Func(Of main_form, ToolStripMenuItem), ByVal first_day As Integer,
                                                          ByVal last_day As Integer, ByVal buyer As String, ByVal jenis_order As String) As List(Of String)
        Dim main As main_form = OpenMain()
        ' The menu item comes through a function because it belongs to the main window that
        ' OpenMain has just created.
        Dim form As TForm = OpenEntry(Of TForm)(main, entry(main))
        OnUi(Sub()
                 ' Only the day is a parameter, and the month and year match the seeded shipments.
                 Find(Of DateTimePicker)(form, "dtpTglKirim1").Value = New Date(2026, 12, first_day)
                 Find(Of DateTimePicker)(form, "dtpTglKirim2").Value = New Date(2026, 12, last_day)
                 Find(Of TextBox)(form, "txtBuyer").Text = buyer
                 Find(Of ComboBox)(form, "cboJenisOrder").Text = jenis_order
                 Click(form, "btnPreview")
             End Sub)
        ' Preview closes the filter form and leaves the report as an MDI child of main.
        Assert.True(form.IsDisposed)
        Return ReportLines(main)
    End Function

    <Fact>
    Public Sub ShipmentList_shows_the_lists_of_an_inclusive_date_range_with_its_caption()
        seed_shipments()

        Dim lines As List(Of String) = run_report(Of daftar_pengiriman_produksi_form)(Function(m) m.mnuDaftarPengiriman, 1, 10, "", "Seluruh")

        Assert.Equal({"PT Tekstil Nusantara", "Tanggal dari : 01/12/2026 s/d 10/12/2026"}, lines.Take(2))
        ' The second cell is the transaction number, and shipments on the 1st and 10th both
        ' appear, so both ends of the range count.
        Assert.Equal({"00001/L/26", "00002/L/26"}, lines.Skip(3).Select(Function(line) line.Split("|"c)(1).Trim()))
    End Sub

    <Fact>
    Public Sub ShipmentList_filters_by_buyer_prefix_and_exact_order_type()
        seed_shipments()

        ' The order type matches exactly, which drops the Dyeing shipment.
        Dim by_type As List(Of String) = run_report(Of daftar_pengiriman_produksi_form)(Function(m) m.mnuDaftarPengiriman, 1, 31, "", "Printing")
        ' The buyer text Bat selects only the Batik shipment.
        Dim by_buyer As List(Of String) = run_report(Of daftar_pengiriman_produksi_form)(Function(m) m.mnuDaftarPengiriman, 1, 31, "Bat", "Seluruh")

        Assert.Equal({"00001/L/26", "00003/L/26", "00004/L/26"}, by_type.Skip(3).Select(Function(line) line.Split("|"c)(1).Trim()))
        Assert.Equal({"00003/L/26"}, by_buyer.Skip(3).Select(Function(line) line.Split("|"c)(1).Trim()))
    End Sub

    <Fact>
    Public Sub ShipmentAnalysis_sums_in_yards_per_buyer_DO_design_motif_and_order_type()
        seed_shipments()

        Dim lines As List(Of String) = run_report(Of analisa_pengiriman_produksi_form)(Function(m) m.mnuAnalisaPengiriman, 1, 31, "", "Seluruh")

        Assert.Equal("Tanggal dari : 01/12/2026 s/d 31/12/2026", lines(1))
        ' Rows are keyed by buyer (first cell) and order type (fifth), and the values are the
        ' sixth, seventh and eleventh cells rounded to three places.
        Dim sums = lines.Skip(3).Select(Function(line) line.Split("|"c).Select(Function(cell) cell.Trim()).ToArray()) _
                        .ToDictionary(Function(cells) cells(0) & " " & cells(4), Function(cells) {Math.Round(CDbl(cells(5)), 3), Math.Round(CDbl(cells(6)), 3), Math.Round(CDbl(cells(10)), 3)})
        ' The two Sandang Printing shipments fall into one group.
        Assert.Equal(3, sums.Count)
        ' Metres become yards: 100 gives 109.361, 20 gives 21.872, and the last value is their
        ' sum.
        Assert.Equal({109.361, 21.872, 131.233}, sums("Sandang Printing"))
        ' The 10 kilograms show as 30.0.
        Assert.Equal({30.0, 0.0, 30.0}, sums("Sandang Dyeing"))
        ' Yards stay as entered.
        Assert.Equal({50.0, 0.0, 50.0}, sums("Batik Printing"))
    End Sub

End Class
