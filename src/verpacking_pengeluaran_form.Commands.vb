' Runs the command buttons and context menu of a packing-list entry form. It saves a header and
' its grid of detail rows, loads a saved record back into the form, clears the form, prints or
' previews two reports, and tags grid rows with a join-piece letter. tssOperation.Text serves as
' the mode flag: "Baru" makes save insert rather than update, and it makes both print buttons
' refuse. Every grid loop walks rows 0 through total_record inclusive, so the grid must hold at
' least total_record + 1 rows. The total fields sent with the header are not computed here; the
' load and clear paths call sub_total after they rewrite the grid.
Imports System.Data
Imports System.Drawing.Printing

Partial Public Class verpacking_pengeluaran_form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the header, then replaces all detail rows for the current number, and optionally
    ''' prints the proof report straight to its configured printer without a preview.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim no_detail As String
        Dim i As Integer
        Dim ps As PrinterSettings
        Dim paper As PaperSize
        Dim rpt As packing_list_bukti_report
        Dim j As Integer

        ' When cek_error returns True nothing is written; the user only sees the warning.
        If cek_error() Then
            MsgBox("Mohon periksa masukan anda!", MsgBoxStyle.Critical, main_module.var_software_nama)
        Else
            ' In "Baru" mode the header is inserted; in any other mode the existing header for
            ' txtNoKirim.Text is updated with the same argument list.
            If tssOperation.Text = "Baru" Then
                ' refresh_number runs before txtNoKirim.Text is read, so the header and every
                ' detail key built below use whatever number it leaves there.
                refresh_number()
                lib_main.pro_save_header(txtNoKirim.Text, dtpTglKirim.Value, txtNoDO.Text, txtNoKartu.Text, txtBuyer.Text, dtpTglInspeksi.Value, txtNoLot.Text, txtMotif.Text, txtDesign.Text, txtKombinasi.Text, txtStamping.Text, txtPieceLength.Text, cboJenisOrder.Text, cboOrientasiOrder.Text, cboSatuan.Text, total_roll_grade_a, total_roll_grade_b, total_roll_grade_c, total_roll_piece_kecil, total_roll_contoh, grand_total_roll, total_pcs_grade_a, total_pcs_grade_b, total_pcs_grade_c, total_pcs_piece_kecil, total_pcs_contoh, grand_total_pcs, total_grade_a, total_grade_b, total_grade_c, total_piece_kecil, total_contoh, grand_total)
            Else
                lib_main.pro_update_header(txtNoKirim.Text, dtpTglKirim.Value, txtNoDO.Text, txtNoKartu.Text, txtBuyer.Text, dtpTglInspeksi.Value, txtNoLot.Text, txtMotif.Text, txtDesign.Text, txtKombinasi.Text, txtStamping.Text, txtPieceLength.Text, cboJenisOrder.Text, cboOrientasiOrder.Text, cboSatuan.Text, total_roll_grade_a, total_roll_grade_b, total_roll_grade_c, total_roll_piece_kecil, total_roll_contoh, grand_total_roll, total_pcs_grade_a, total_pcs_grade_b, total_pcs_grade_c, total_pcs_piece_kecil, total_pcs_contoh, grand_total_pcs, total_grade_a, total_grade_b, total_grade_c, total_piece_kecil, total_contoh, grand_total)
            End If

            ' Details are replaced rather than merged: the stored rows for this number are cleared
            ' and the qualifying grid rows are saved again. The header is written first so both
            ' the insert and update paths end with a matching detail set.
            lib_main.pro_clear_detail(txtNoKirim.Text)
            no_detail = ""
            ' The upper bound is inclusive, so total_record is the last grid row index and not a
            ' count.
            For i = 0 To total_record
                ' A row is saved only if one of its five quantity cells differs from the text
                ' "0.00" or its remark cell is non-blank. A join-piece letter in cell 6 alone does
                ' not qualify a row. The comparison is on text, so blank quantity cells must hold
                ' exactly "0.00", as the load and clear paths write them.
                If Trim(CStr(DataGridView1.Rows(i).Cells(1).Value)) <> "0.00" Or Trim(CStr(DataGridView1.Rows(i).Cells(2).Value)) <> "0.00" Or Trim(CStr(DataGridView1.Rows(i).Cells(3).Value)) <> "0.00" Or Trim(CStr(DataGridView1.Rows(i).Cells(4).Value)) <> "0.00" Or Trim(CStr(DataGridView1.Rows(i).Cells(5).Value)) <> "0.00" Or Trim(CStr(DataGridView1.Rows(i).Cells(7).Value)) <> "" Then
                    ' The detail key is the transaction number, a slash and the row sequence
                    ' padded to two digits. For example, "PK1" with sequence 3 gives "00" & "3" =
                    ' "003", whose last two characters make "PK1/03". Sequence 12 gives "PK1/12",
                    ' and 123 keeps only "23".
                    no_detail = txtNoKirim.Text & "/" & Strings.Right("00" & CStr(CInt(DataGridView1.Rows(i).Cells(0).Value)), 2)
                    ' FormatNumber is called with grouping off, so a value shown as "1,234.50"
                    ' becomes "1234.50" before CDbl. Each amount is rounded to two decimals before
                    ' it is stored.
                    lib_main.pro_save_detail(txtNoKirim.Text, CInt(DataGridView1.Rows(i).Cells(0).Value), no_detail, CDbl(FormatNumber(DataGridView1.Rows(i).Cells(1).Value, 2, TriState.False, TriState.False, TriState.False)), CDbl(FormatNumber(DataGridView1.Rows(i).Cells(2).Value, 2, TriState.False, TriState.False, TriState.False)), CDbl(FormatNumber(DataGridView1.Rows(i).Cells(3).Value, 2, TriState.False, TriState.False, TriState.False)), CDbl(FormatNumber(DataGridView1.Rows(i).Cells(4).Value, 2, TriState.False, TriState.False, TriState.False)), CDbl(FormatNumber(DataGridView1.Rows(i).Cells(5).Value, 2, TriState.False, TriState.False, TriState.False)), Trim(CStr(DataGridView1.Rows(i).Cells(6).Value)), Trim(CStr(DataGridView1.Rows(i).Cells(7).Value)))
                End If
            Next

            MsgBox("Data telah disimpan.", MsgBoxStyle.Information, main_module.var_software_nama)
            sub_show_status()

            ' Save-and-print uses the same data fetch and page setup as btnCetakPackingList, but
            ' sends the report to the printer instead of opening a viewer.
            If chkSaveAndPrint.Checked Then
                lib_bukti.get_data(txtNoKirim.Text)
                ' tbl_main is shared form state; each print path overwrites it with the rows
                ' fetched for the current number.
                tbl_main = lib_bukti.ret_table
                If tbl_main.Rows.Count > 0 Then
                    rpt = New packing_list_bukti_report
                    rpt.SetDataSource(tbl_main)
                    rpt.Refresh()

                    ' The configured paper name is looked up among the sizes reported for the
                    ' configured printer. The first exact name match wins. With no match, paper
                    ' keeps the default-constructed PaperSize.
                    ps = New PrinterSettings
                    paper = New PaperSize
                    ps.PrinterName = main_module.var_printer_bukti
                    For j = 0 To ps.PaperSizes.Count - 1
                        If ps.PaperSizes(j).PaperName = main_module.var_paper_bukti Then
                            paper = ps.PaperSizes(j)
                            Exit For
                        End If
                    Next

                    rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                    rpt.PrintOptions.PrinterName = main_module.var_printer_bukti
                    ' The Crystal paper size is set from the driver's numeric RawKind, not from
                    ' the paper name.
                    rpt.PrintOptions.PaperSize = CType(paper.RawKind, CrystalDecisions.Shared.PaperSize)
                    ' One copy, uncollated, with start and end page both passed as 0.
                    rpt.PrintToPrinter(1, False, 0, 0)
                Else
                    ' Nothing is printed when the fetch for this number returns no rows; the save
                    ' itself has already happened.
                    MsgBox("Tidak ada data yang ditampilkan.", MsgBoxStyle.Critical, main_module.var_software_nama)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog and, on success, copies its header row and detail rows into the
    ''' form.
    ''' </summary>
    Private Sub btnPanggil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPanggil.Click
        Dim frm As New packing_list_panggil_form
        frm.ShowDialog()

        ' Only the result "SUKSES" loads data, and then the header table is expected to have a row
        ' 0. Any other result leaves the form untouched.
        If frm.ret_hasil = "SUKSES" Then
            sub_show_status()
            txtNoKirim.Text = Trim(CStr(frm.ret_table_header.Rows(0)("no_transaksi")))
            dtpTglKirim.Value = CDate(frm.ret_table_header.Rows(0)("tgl_transaksi"))
            txtNoDO.Text = Trim(CStr(frm.ret_table_header.Rows(0)("no_do")))
            txtNoKartu.Text = Trim(CStr(frm.ret_table_header.Rows(0)("no_kartu")))
            txtBuyer.Text = Trim(CStr(frm.ret_table_header.Rows(0)("buyer")))
            dtpTglInspeksi.Value = CDate(frm.ret_table_header.Rows(0)("tgl_inspeksi"))
            txtNoLot.Text = Trim(CStr(frm.ret_table_header.Rows(0)("no_lot")))
            txtMotif.Text = Trim(CStr(frm.ret_table_header.Rows(0)("motif")))
            txtDesign.Text = Trim(CStr(frm.ret_table_header.Rows(0)("design")))
            txtKombinasi.Text = Trim(CStr(frm.ret_table_header.Rows(0)("kombinasi")))
            txtStamping.Text = Trim(CStr(frm.ret_table_header.Rows(0)("stamping")))
            txtPieceLength.Text = Trim(CStr(frm.ret_table_header.Rows(0)("piece_length")))
            cboJenisOrder.Text = Trim(CStr(frm.ret_table_header.Rows(0)("jenis_order")))
            cboOrientasiOrder.Text = Trim(CStr(frm.ret_table_header.Rows(0)("orientasi_order")))
            cboSatuan.Text = Trim(CStr(frm.ret_table_header.Rows(0)("satuan")))

            ' The stamps use a 24-hour clock followed by the AM/PM designator, e.g. "Input : name
            ' (05/03/2021 14:07:09 PM)".
            tssInput.Text = "Input : " & Trim(CStr(frm.ret_table_header.Rows(0)("input_by"))) & " (" & Format(CDate(frm.ret_table_header.Rows(0)("input_at")), "dd/MM/yyyy HH:mm:ss tt") & ")"
            tssUpdate.Text = "Update : " & Trim(CStr(frm.ret_table_header.Rows(0)("update_by"))) & " (" & Format(CDate(frm.ret_table_header.Rows(0)("update_at")), "dd/MM/yyyy HH:mm:ss tt") & ")"

            Dim i As Integer
            Dim j As Integer
            ' Every grid row is blanked first, so rows beyond the loaded detail count do not keep
            ' values from the previous record.
            For i = 0 To total_record
                DataGridView1.Rows(i).Cells(1).Value = "0.00"
                DataGridView1.Rows(i).Cells(2).Value = "0.00"
                DataGridView1.Rows(i).Cells(3).Value = "0.00"
                DataGridView1.Rows(i).Cells(4).Value = "0.00"
                DataGridView1.Rows(i).Cells(5).Value = "0.00"
                DataGridView1.Rows(i).Cells(6).Value = ""
                DataGridView1.Rows(i).Cells(7).Value = ""
            Next

            ' Detail rows fill grid rows by position (row j goes to grid row j), not by their
            ' stored sequence. The detail table must have no more than total_record + 1 rows.
            For j = 0 To frm.ret_table_detail.Rows.Count - 1
                ' Loaded amounts are shown with grouping and a leading digit, e.g. 1234.5 becomes
                ' "1,234.50" and 0 becomes "0.00". That zero text is what btnSave tests to skip
                ' empty rows.
                DataGridView1.Rows(j).Cells(1).Value = FormatNumber(frm.ret_table_detail.Rows(j)("grade_a"), 2, TriState.True, TriState.True, TriState.True)
                DataGridView1.Rows(j).Cells(2).Value = FormatNumber(frm.ret_table_detail.Rows(j)("grade_b"), 2, TriState.True, TriState.True, TriState.True)
                DataGridView1.Rows(j).Cells(3).Value = FormatNumber(frm.ret_table_detail.Rows(j)("grade_c"), 2, TriState.True, TriState.True, TriState.True)
                DataGridView1.Rows(j).Cells(4).Value = FormatNumber(frm.ret_table_detail.Rows(j)("piece_kecil"), 2, TriState.True, TriState.True, TriState.True)
                DataGridView1.Rows(j).Cells(5).Value = FormatNumber(frm.ret_table_detail.Rows(j)("contoh"), 2, TriState.True, TriState.True, TriState.True)
                DataGridView1.Rows(j).Cells(6).Value = Trim(CStr(frm.ret_table_detail.Rows(j)("join_piece")))
                DataGridView1.Rows(j).Cells(7).Value = Trim(CStr(frm.ret_table_detail.Rows(j)("keterangan")))
            Next

            ' Totals are recomputed from the refilled grid so the header totals match before the
            ' next save.
            sub_total()
        End If
        ' The dialog is disposed on both the success and the cancel path.
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' After confirmation, resets the form to a new, empty transaction in "Baru" mode with a fresh
    ''' number.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("Batalkan (kosongkan) pengisian form transaksi?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, main_module.var_software_nama) = MsgBoxResult.Yes Then
            ErrorProvider1.Clear()
            sub_hide_status()
            tssOperation.Text = "Baru"
            dtpTglKirim.Value = date_module.NowDate()
            refresh_number()
            txtNoDO.Text = ""
            txtNoKartu.Text = ""
            txtBuyer.Text = ""
            dtpTglInspeksi.Value = date_module.NowDate()
            txtNoLot.Text = ""
            txtMotif.Text = ""
            txtDesign.Text = ""
            txtKombinasi.Text = ""
            txtStamping.Text = ""
            txtPieceLength.Text = ""
            ' Index 0 assumes each combo box has at least one item loaded.
            cboJenisOrder.SelectedIndex = 0
            cboOrientasiOrder.SelectedIndex = 0
            cboSatuan.SelectedIndex = 0

            Dim i As Integer
            ' Clearing writes the same "0.00" and empty text that btnSave treats as an empty row.
            For i = 0 To total_record
                DataGridView1.Rows(i).Cells(1).Value = "0.00"
                DataGridView1.Rows(i).Cells(2).Value = "0.00"
                DataGridView1.Rows(i).Cells(3).Value = "0.00"
                DataGridView1.Rows(i).Cells(4).Value = "0.00"
                DataGridView1.Rows(i).Cells(5).Value = "0.00"
                DataGridView1.Rows(i).Cells(6).Value = ""
                DataGridView1.Rows(i).Cells(7).Value = ""
            Next

            ' Focus returns to the first quantity cell of the first row.
            DataGridView1.CurrentCell = DataGridView1(1, 0)
            sub_total()
        End If
    End Sub

    ''' <summary>
    ''' Previews the proof report for the saved record in a viewer dialog, using the proof printer
    ''' and paper settings.
    ''' </summary>
    Private Sub btnCetakPackingList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCetakPackingList.Click
        Dim frm As report_free_lock_form
        Dim ps As PrinterSettings
        Dim paper As PaperSize
        Dim rpt As packing_list_bukti_report
        Dim i As Integer

        ' A record still in "Baru" mode has no stored data to report on, so the preview is
        ' refused.
        If tssOperation.Text = "Baru" Then
            MsgBox("Data belum disimpan!", MsgBoxStyle.Critical, main_module.var_software_nama)
        Else
            lib_bukti.get_data(txtNoKirim.Text)
            tbl_main = lib_bukti.ret_table
            If tbl_main.Rows.Count > 0 Then
                rpt = New packing_list_bukti_report
                rpt.SetDataSource(tbl_main)
                rpt.Refresh()

                ps = New PrinterSettings
                paper = New PaperSize
                ps.PrinterName = main_module.var_printer_bukti
                ' This lookup matches the one in btnSave: the first exact paper name wins, and
                ' with no match the default PaperSize remains.
                For i = 0 To ps.PaperSizes.Count - 1
                    If ps.PaperSizes(i).PaperName = main_module.var_paper_bukti Then
                        paper = ps.PaperSizes(i)
                        Exit For
                    End If
                Next

                rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                rpt.PrintOptions.PrinterName = main_module.var_printer_bukti
                rpt.PrintOptions.PaperSize = CType(paper.RawKind, CrystalDecisions.Shared.PaperSize)

                ' The viewer form gets the same configured report both as rptBukti and as the
                ' viewer's source, so printing from it uses the printer options set above.
                frm = New report_free_lock_form
                frm.Text = "Bukti " & Me.Text
                frm.rptBukti = rpt
                frm.CrystalReportViewer1.ReportSource = rpt
                frm.ShowDialog()
                frm.Dispose()
            Else
                MsgBox("Tidak ada data yang ditampilkan.", MsgBoxStyle.Critical, main_module.var_software_nama)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as btnCetakPackingList, but it fetches through lib_barcode, uses the barcode
    ''' report, and takes the laporan printer and paper settings instead of the bukti ones.
    ''' </summary>
    Private Sub btnCetakBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCetakBarcode.Click
        Dim frm As report_free_lock_form
        Dim ps As PrinterSettings
        Dim paper As PaperSize
        Dim rpt As packing_list_barcode_report
        Dim i As Integer

        If tssOperation.Text = "Baru" Then
            MsgBox("Data belum disimpan!", MsgBoxStyle.Critical, main_module.var_software_nama)
        Else
            lib_barcode.get_data(txtNoKirim.Text)
            tbl_main = lib_barcode.ret_table
            If tbl_main.Rows.Count > 0 Then
                rpt = New packing_list_barcode_report
                rpt.SetDataSource(tbl_main)
                rpt.Refresh()

                ps = New PrinterSettings
                paper = New PaperSize
                ' The printer name given here must match the one set in PrintOptions below, or the
                ' paper lookup reads a different printer's size list.
                ps.PrinterName = main_module.var_printer_laporan
                For i = 0 To ps.PaperSizes.Count - 1
                    If ps.PaperSizes(i).PaperName = main_module.var_paper_laporan Then
                        paper = ps.PaperSizes(i)
                        Exit For
                    End If
                Next

                rpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                rpt.PrintOptions.PrinterName = main_module.var_printer_laporan
                rpt.PrintOptions.PaperSize = CType(paper.RawKind, CrystalDecisions.Shared.PaperSize)

                frm = New report_free_lock_form
                frm.Text = "Bukti " & Me.Text
                frm.rptBukti = rpt
                frm.CrystalReportViewer1.ReportSource = rpt
                frm.ShowDialog()
                frm.Dispose()
            Else
                MsgBox("Tidak ada data yang ditampilkan.", MsgBoxStyle.Critical, main_module.var_software_nama)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes only after the user confirms with Yes.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If MsgBox("Yakin akan menutup form ini?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, main_module.var_software_nama) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each context menu item writes its letter (A through Y) into the join-piece cell 6 of the
    ''' current row. A grid row must be current when the menu is used.
    ''' </summary>
    Private Sub cmsJoinPieceA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceA.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "A"
    End Sub

    Private Sub cmsJoinPieceB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceB.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "B"
    End Sub

    Private Sub cmsJoinPieceC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceC.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "C"
    End Sub

    Private Sub cmsJoinPieceD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceD.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "D"
    End Sub

    Private Sub cmsJoinPieceE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceE.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "E"
    End Sub

    Private Sub cmsJoinPieceF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceF.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "F"
    End Sub

    Private Sub cmsJoinPieceG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceG.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "G"
    End Sub

    Private Sub cmsJoinPieceH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceH.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "H"
    End Sub

    Private Sub cmsJoinPieceI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceI.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "I"
    End Sub

    Private Sub cmsJoinPieceJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceJ.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "J"
    End Sub

    Private Sub cmsJoinPieceK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceK.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "K"
    End Sub

    Private Sub cmsJoinPieceL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceL.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "L"
    End Sub

    Private Sub cmsJoinPieceM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceM.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "M"
    End Sub

    Private Sub cmsJoinPieceN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceN.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "N"
    End Sub

    Private Sub cmsJoinPieceO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceO.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "O"
    End Sub

    Private Sub cmsJoinPieceP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceP.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "P"
    End Sub

    Private Sub cmsJoinPieceQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceQ.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "Q"
    End Sub

    Private Sub cmsJoinPieceR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceR.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "R"
    End Sub

    Private Sub cmsJoinPieceS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceS.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "S"
    End Sub

    Private Sub cmsJoinPieceT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceT.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "T"
    End Sub

    Private Sub cmsJoinPieceU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceU.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "U"
    End Sub

    Private Sub cmsJoinPieceV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceV.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "V"
    End Sub

    Private Sub cmsJoinPieceW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceW.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "W"
    End Sub

    Private Sub cmsJoinPieceX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceX.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "X"
    End Sub

    Private Sub cmsJoinPieceY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsJoinPieceY.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = "Y"
    End Sub

    ''' <summary>
    ''' Clears the join-piece cell to empty text, the same value the load and clear paths write for
    ''' rows without a letter.
    ''' </summary>
    Private Sub cmsNonJoinPiece_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsNonJoinPiece.Click
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(6).Value = ""
    End Sub

End Class
