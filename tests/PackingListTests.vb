''' <summary>Packing lists out.</summary>
Public Class PackingListTests

    Public Sub New()
        ResetData()
    End Sub

    ''' <summary>
    ''' Each call opens a new main form and a new entry form, so the second call in a test starts
    ''' from an unsaved form.
    ''' </summary>
    Private Function open_form() As verpacking_pengeluaran_form
        Dim main As main_form = OpenMain()
        Return OpenEntry(Of verpacking_pengeluaran_form)(main, main.mnuPackingList)
    End Function

    ''' <summary>Fills the header's required fields and two grade A rows.</summary>
    Private Shared Sub fill(ByVal form As verpacking_pengeluaran_form)
        ' A fixed date makes the number predictable: December 2026 gives "00001/L/26" on an empty
        ' table.
        form.dtpTglKirim.Value = New Date(2026, 12, 1)
        ' Each box gets its own name without the three-letter prefix, so txtBuyer becomes "Buyer"
        ' and txtNoLot becomes "NoLot". Later checks look for these values.
        For Each box In {form.txtNoDO, form.txtNoKartu, form.txtBuyer, form.txtNoLot, form.txtMotif, form.txtDesign,
                         form.txtKombinasi, form.txtStamping, form.txtPieceLength}
            box.Text = box.Name.Substring(3)
        Next
        ' EditCell takes the column, then the row. Column 1 (grade A) gets 50 and 45.5 in rows 0
        ' and 1, so the grade A total is 95.5.
        EditCell(form.DataGridView1, 1, 0, "50")
        EditCell(form.DataGridView1, 1, 1, "45.5")
    End Sub

    <Fact>
    Public Sub PackingList_is_refused_empty_saved_loaded_and_updated()
        Dim form As verpacking_pengeluaran_form = open_form()
        Dim picked As Boolean

        OnUi(Sub()
                 ' Closing the recall dialog without taking a record is expected to leave the new
                 ' form unchanged.
                 DialogActions(GetType(packing_list_panggil_form)) = Sub(dialog) dialog.Close()
                 Click(form, "btnPanggil")
                 form.dtpTglKirim.Value = New Date(2026, 12, 1)
                 ' Only the date is set, so the save is refused with an error on the DO number and
                 ' one on the empty packing list.
                 Click(form, "btnSave")
                 Assert.Equal("Nomor DO tidak boleh kosong.", form.ErrorProvider1.GetError(form.txtNoDO))
                 Assert.Equal("Packing list kosong.", form.ErrorProvider1.GetError(form.lblPackingList))
                 fill(form)
                 Click(form, "btnSave")
             End Sub)
        Dim header As DataRow = Query("SELECT * FROM tb_trs_pkl").Rows(0)
        Assert.Equal({"00001/L/26", "Buyer", "Pending"}, {header("no_transaksi"), header("buyer"), header("status")})
        Assert.Equal({2, 95.5}, {CInt(header("grand_total_roll")), CDbl(header("grand_total"))})
        ' Each detail code is the transaction number plus a two-digit row suffix.
        Assert.Equal({"00001/L/26/01", "00001/L/26/02"}, Query("SELECT kode_packing FROM tb_trs_pkl_dtl ORDER BY no_urut").Rows.Cast(Of DataRow).Select(Function(r) r(0)))

        form = open_form()
        OnUi(Sub()
                 DialogActions(GetType(packing_list_panggil_form)) =
                     Sub(dialog As packing_list_panggil_form)
                         ' The dialog is expected to list only the one list just saved.
                         picked = dialog.dgvBrowser.Rows.Count = 1
                         dialog.btnAmbil.PerformClick()
                     End Sub
                 Click(form, "btnPanggil")
                 ' Loaded lengths come back formatted to two decimals: 45.5 shows as "45.50" and
                 ' the total as "95.50".
                 Assert.Equal({"00001/L/26", "Buyer", "45.50", "95.50"}, {form.txtNoKirim.Text, form.txtBuyer.Text, form.DataGridView1.Rows(1).Cells(1).Value, form.txtTotalGradeA.Text})
                 form.txtBuyer.Text = "Buyer Baru"
                 ' Adding 10 to column 3 (grade C) of row 2 gives three rolls, one of them grade
                 ' C, and three detail rows after the update.
                 EditCell(form.DataGridView1, 3, 2, "10")
                 Click(form, "btnSave")
             End Sub)

        Assert.True(picked)
        ' The update shows the same "Data telah disimpan." message as the first save.
        Assert.Equal({"Mohon periksa masukan anda!", "Data telah disimpan.", "Data telah disimpan."}, Messages)
        header = Query("SELECT * FROM tb_trs_pkl").Rows(0)
        Assert.Equal({"Buyer Baru", "3", "1"}, {header("buyer"), CStr(header("grand_total_roll")), CStr(header("total_roll_grade_c"))})
        Assert.Equal(3, Query("SELECT * FROM tb_trs_pkl_dtl").Rows.Count)
    End Sub

    <Fact>
    Public Sub Lengths_keep_their_fractions_under_a_comma_decimal_culture()
        Dim form As verpacking_pengeluaran_form = open_form()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

        OnUi(Sub()
                 ' id-ID uses a comma as the decimal separator, so "45,5" must be read as 45.5 and
                 ' not as 455 or 0.
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
                 Try
                     fill(form)
                     ' This overwrites the "45.5" that fill put in row 1.
                     EditCell(form.DataGridView1, 1, 1, "45,5")
                     Click(form, "btnSave")
                     EditCell(form.DataGridView1, 3, 2, "10,25")
                     Click(form, "btnSave")
                 Finally
                     ' The culture captured before OnUi is put back even when a step throws.
                     Threading.Thread.CurrentThread.CurrentCulture = culture
                 End Try
             End Sub)

        Dim header As DataRow = Query("SELECT * FROM tb_trs_pkl").Rows(0)
        ' There is one header row: grade A 50 + 45.5 = 95.5, grade C 10.25, and the grand total
        ' 105.75.
        Assert.Equal({95.5, 10.25, 105.75}, {CDbl(header("total_grade_a")), CDbl(header("total_grade_c")), CDbl(header("grand_total"))})
        ' Row 2 has only grade C, so its grade_a is expected to be 0.
        Assert.Equal({50.0, 45.5, 0.0}, Query("SELECT grade_a FROM tb_trs_pkl_dtl ORDER BY no_urut").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))))
    End Sub

    <Fact>
    Public Sub Slip_and_labels_preview_the_stored_rows_and_need_a_saved_list()
        Dim form As verpacking_pengeluaran_form = open_form()
        Dim slip As New List(Of String), labels As New List(Of String)

        OnUi(Sub()
                 ' Printing before the first save is refused with "Data belum disimpan!", and no
                 ' report dialog opens.
                 Click(form, "btnCetakPackingList")
                 fill(form)
                 Click(form, "btnSave")
                 DialogActions(GetType(report_free_lock_form)) =
                     Sub(dialog As report_free_lock_form)
                         ' Three lines mean no parameter values, then the column line and the two
                         ' detail rows. So slip(2) is the second row, and labels(1) is the first.
                         slip.AddRange(dialog.rptBukti.GetLines())
                         dialog.Close()
                     End Sub
                 Click(form, "btnCetakPackingList")
                 DialogActions(GetType(report_free_lock_form)) =
                     Sub(dialog As report_free_lock_form)
                         labels.AddRange(dialog.rptBukti.GetLines())
                         dialog.Close()
                     End Sub
                 Click(form, "btnCetakBarcode")
             End Sub)

        Assert.Equal({"Data belum disimpan!", "Data telah disimpan."}, Messages)
        Assert.Equal(3, slip.Count)
        ' The stored length is expected as "45.5", with no padding to two decimals.
        Assert.Contains("| 00001/L/26/02 | 45.5 |", slip(2))
        Assert.Equal(3, labels.Count)
        Assert.StartsWith("00001/L/26/01 | Buyer | NoLot", labels(1))
    End Sub

    <Fact>
    Public Sub SaveAndPrint_sends_the_slip_to_the_slip_printer()
        ' The slip printer is expected to write its output as PDF files into this folder. Counting
        ' the files first shows when a new one appears.
        Dim folder As String = If(Environment.GetEnvironmentVariable("CALLEREX_PDF_DIR"), "/tmp/callerex-pdf")
        Dim before As Integer = IO.Directory.GetFiles(folder).Length
        Dim form As verpacking_pengeluaran_form = open_form()

        OnUi(Sub()
                 fill(form)
                 form.chkSaveAndPrint.Checked = True
                 Click(form, "btnSave")
             End Sub)

        Dim waited As Integer = 0
        ' Waits at most 30 one-second polls for the new file.
        Do While IO.Directory.GetFiles(folder).Length = before AndAlso waited < 30
            Threading.Thread.Sleep(1000)
            waited += 1
        Loop
        Assert.Equal(before + 1, IO.Directory.GetFiles(folder).Length)
        Dim pdf As String = IO.Directory.GetFiles(folder).OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last()
        ' A pause gives the writer time to finish the newest file before it is read.
        Threading.Thread.Sleep(2000)
        ' pdfinfo must report A4 paper. The text from pdftotext is joined into one line by tr, so
        ' a row split across lines still matches.
        Shell("pdfinfo '" & pdf & "' | grep -q '(A4)' && pdftotext '" & pdf & "' - | tr '\n' ' ' | grep -q '00001/L/26/02 | 45.5'")
    End Sub

    <Fact>
    Public Sub Number_counts_up_within_the_year_and_carries_the_month_letter()
        Dim form As verpacking_pengeluaran_form = open_form()
        Dim numbers As New List(Of String)

        OnUi(Sub()
                 ' The first number on an empty table is 00001 for December 2026. It is never
                 ' saved, so it does not raise the counter.
                 form.dtpTglKirim.Value = New Date(2026, 12, 1)
                 numbers.Add(form.txtNoKirim.Text)
             End Sub)
        ' The stored "00007/C/26" dated March 2026 sets the year's counter. December 2026 gives
        ' 00008 with L, January 2026 gives 00008 with A, and January 2027 starts again at 00001.
        Sql("INSERT INTO tb_trs_pkl (id_cabang, no_transaksi, tgl_transaksi) VALUES ('01', '00007/C/26', '2026-03-02')")
        OnUi(Sub()
                 For Each day In {New Date(2026, 12, 5), New Date(2026, 1, 9), New Date(2027, 1, 3)}
                     form.dtpTglKirim.Value = day
                     numbers.Add(form.txtNoKirim.Text)
                 Next
             End Sub)

        Assert.Equal({"00001/L/26", "00008/L/26", "00008/A/26", "00001/A/27"}, numbers)
    End Sub

    <Fact>
    Public Sub Grid_takes_numbers_only_no_gaps_and_one_grade_a_row()
        Dim form As verpacking_pengeluaran_form = open_form()
        Dim grid As DataGridView = form.DataGridView1

        OnUi(Sub()
                 ' Text that is not a number is refused with a message, and the cell keeps "0.00".
                 EditCell(grid, 1, 0, "abc")
                 Assert.Equal("0.00", grid.Rows(0).Cells(1).Value)
                 ' Row 1 column 2 is refused because the cell above it in row 0 still holds only
                 ' "0.00".
                 EditCell(grid, 2, 1, "12")
                 Assert.Equal("0.00", grid.Rows(1).Cells(2).Value)
                 ' After row 0 takes "7" in column 2, its column 1 is expected back at "0.00" with
                 ' no further message. So a row keeps one grade's length, and the totals show 0
                 ' for grade A and 7 for grade B in one roll.
                 EditCell(grid, 1, 0, "1234.5")
                 EditCell(grid, 2, 0, "7")
             End Sub)

        Assert.Equal({"Hanya dapat menerima masukan angka!", "Data sebelumnya tidak boleh kosong!"}, Messages)
        Assert.Equal({"0.00", "7.00"}, {grid.Rows(0).Cells(1).Value, grid.Rows(0).Cells(2).Value})
        Assert.Equal({"0.00", "7.00", "1"}, {form.txtTotalGradeA.Text, form.txtTotalGradeB.Text, form.txtTotalRoll.Text})
    End Sub

    <Fact>
    Public Sub Rows_with_one_join_piece_letter_make_one_roll_of_several_pieces()
        Dim form As verpacking_pengeluaran_form = open_form()

        OnUi(Sub()
                 ' Column 1 of rows 0 to 3 gets 10 to 13, which totals 46.
                 For row = 0 To 3
                     EditCell(form.DataGridView1, 1, row, CStr(10 + row))
                 Next
                 ' Rows 1 and 3 get the same join-piece letter from the context menu.
                 For Each row In {1, 3}
                     form.DataGridView1.CurrentCell = form.DataGridView1.Rows(row).Cells(1)
                     form.cmsJoinPieceA.PerformClick()
                 Next
                 ' After this blank edit of column 7 in row 0, the totals are read. Rows 1 and 3
                 ' count as one roll, so four pieces make three rolls.
                 EditCell(form.DataGridView1, 7, 0, "")
             End Sub)

        Assert.Equal({"3", "4", "46.00"}, {form.txtTotalRoll.Text, form.txtTotalPcs.Text, form.txtTotalGradeA.Text})
    End Sub

End Class
