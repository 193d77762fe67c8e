''' <summary>
''' Windows form for entering amounts per day of the month chosen in dtpBulan: each grid row is one
''' day, columns 1 to 4 hold the four amounts and column 5 their row total, while labels show the
''' column totals. Load and Refresh set the picker to NowDate and rebuild the grid, and choosing
''' another month rebuilds it as well. reload_grid first creates zeroed rows for every day, then
''' overwrites them from lib_main.get_data and ret_table. Editing an amount recomputes that row's
''' total and then all labels. Saving calls pro_clear for the month, then pro_simpan once per grid
''' row.
''' </summary>
Public Class verpacking_penerimaan_form
    Private lib_main As New verpacking_penerimaan_class

    Private Sub MyForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub dgvPenerimaan_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPenerimaan.CellEndEdit
        ' Only the four amount columns trigger recalculation; column 5 is derived, so editing it
        ' does not update any total.
        If e.ColumnIndex >= 1 And e.ColumnIndex <= 4 Then
            Dim v_dyeing, v_printing, v_knitting, v_makloon, v_total As Double

            Try
                Dim v_hitung As Double
                ' FormatNumber with TriState.False drops group separators, so the text can be
                ' stored as a Double. For example, "1234.5" becomes 1234.5 and is shown again as
                ' 1,234.50. Text that is not numeric throws and goes to the Catch.
                v_hitung = FormatNumber(dgvPenerimaan.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, 2, TriState.False, TriState.False, TriState.False)
                dgvPenerimaan.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatNumber(v_hitung, 2, True, True, True)
            Catch ex As Exception
                MsgBox("Mohon ketik numerik!", MsgBoxStyle.Critical, var_software_nama)
                ' Resetting the cell to "0.00" keeps the row sum below from failing on the bad
                ' text.
                dgvPenerimaan.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0.00"

            End Try

            ' All four amounts are read again, not just the edited cell, so the row total always
            ' matches the row. For example, 10 + 2.5 + 0 + 7.25 gives 19.75.
            v_dyeing = dgvPenerimaan.Rows(e.RowIndex).Cells(1).Value
            v_printing = dgvPenerimaan.Rows(e.RowIndex).Cells(2).Value
            v_knitting = dgvPenerimaan.Rows(e.RowIndex).Cells(3).Value
            v_makloon = dgvPenerimaan.Rows(e.RowIndex).Cells(4).Value

            v_total = v_dyeing + v_printing + v_knitting + v_makloon
            dgvPenerimaan.Rows(e.RowIndex).Cells(5).Value = FormatNumber(v_total, 2, True, True, True)

            total_grid()
        End If
    End Sub

    Private Sub total_grid()
        Dim i As Integer
        Dim v_dyeing As Double = 0
        Dim v_printing As Double = 0
        Dim v_knitting As Double = 0
        Dim v_makloon As Double = 0
        Dim v_grandtotal As Double = 0

        ' Column 5 is summed on its own rather than adding up the four label totals, so the grand
        ' total is the sum of the stored row totals. An empty grid leaves every label at 0.00.
        For i = 0 To dgvPenerimaan.Rows.Count - 1
            v_dyeing += FormatNumber(dgvPenerimaan.Rows(i).Cells(1).Value, 2, TriState.False, TriState.False, TriState.False)
            v_printing += FormatNumber(dgvPenerimaan.Rows(i).Cells(2).Value, 2, TriState.False, TriState.False, TriState.False)
            v_knitting += FormatNumber(dgvPenerimaan.Rows(i).Cells(3).Value, 2, TriState.False, TriState.False, TriState.False)
            v_makloon += FormatNumber(dgvPenerimaan.Rows(i).Cells(4).Value, 2, TriState.False, TriState.False, TriState.False)
            v_grandtotal += FormatNumber(dgvPenerimaan.Rows(i).Cells(5).Value, 2, TriState.False, TriState.False, TriState.False)
        Next

        lblTotalDyeing.Text = FormatNumber(v_dyeing, 2, True, True, True)
        lblTotalPrinting.Text = FormatNumber(v_printing, 2, True, True, True)
        lblTotalKnitting.Text = FormatNumber(v_knitting, 2, True, True, True)
        lblTotalMakloon.Text = FormatNumber(v_makloon, 2, True, True, True)
        lblGrandTotal.Text = FormatNumber(v_grandtotal, 2, True, True, True)
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub reload_grid()
        ' The month's last day is found by adding one month to the first day and stepping back one
        ' day. For a 30-day month this gives day 30, so rows 0 to 29 are created with day numbers
        ' 1 to 30.
        Dim v_mulai As Date = dtpBulan.Value.Year & "/" & dtpBulan.Value.Month & "/01 00:00:00"
        Dim v_akhir As Date = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, v_mulai))
        ' v_day_start is always 0, so after Clear the loop index i matches the grid row index.
        Dim v_day_start As Integer = v_mulai.Day - 1
        Dim v_day_end As Integer = v_akhir.Day - 1

        Dim i As Integer
        dgvPenerimaan.Rows.Clear()
        For i = v_day_start To v_day_end
            With dgvPenerimaan
                .Rows.Add()
                .Rows(i).Cells(0).Value = i + 1
                .Rows(i).Cells(1).Value = "0.00"
                .Rows(i).Cells(2).Value = "0.00"
                .Rows(i).Cells(3).Value = "0.00"
                .Rows(i).Cells(4).Value = "0.00"
                .Rows(i).Cells(5).Value = "0.00"
            End With
        Next

        lib_main.get_data(dtpBulan.Value.Year, dtpBulan.Value.Month)

        Dim v_table As DataTable = lib_main.ret_table

        Dim j As Integer
        ' Table rows are matched to grid rows by position, not by a day value: table row j fills
        ' the grid row for day j+1.
        For j = 0 To v_table.Rows.Count - 1

            dgvPenerimaan.Rows(j).Cells(1).Value = CDbl(v_table.Rows(j).Item("dyeing"))
            dgvPenerimaan.Rows(j).Cells(2).Value = CDbl(v_table.Rows(j).Item("printing"))
            dgvPenerimaan.Rows(j).Cells(3).Value = CDbl(v_table.Rows(j).Item("knitting"))
            dgvPenerimaan.Rows(j).Cells(4).Value = CDbl(v_table.Rows(j).Item("makloon"))
            dgvPenerimaan.Rows(j).Cells(5).Value = CDbl(v_table.Rows(j).Item("total"))
        Next

        total_grid()
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        ' Refresh always jumps back to the current month.
        dtpBulan.Value = NowDate()
        reload_grid()
    End Sub

    Private Sub dtpBulan_ValueChanged(sender As Object, e As EventArgs) Handles dtpBulan.ValueChanged
        ' Rebuilding on every month change discards any unsaved edits.
        reload_grid()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' pro_clear runs for the selected year and month before any row is written, and every day
        ' is then sent again, including rows still at zero.
        lib_main.pro_clear(dtpBulan.Value.Year, dtpBulan.Value.Month)

        Dim i As Integer
        For i = 0 To dgvPenerimaan.RowCount - 1
            With dgvPenerimaan
                ' The date is rebuilt from the picker's year and month plus the day number stored
                ' in column 0.
                lib_main.pro_simpan(CDate(dtpBulan.Value.Year & "/" _
                                    & dtpBulan.Value.Month & "/" _
                                    & .Rows(i).Cells(0).Value & " 00:00:00"), _
                                    CDbl(FormatNumber(.Rows(i).Cells(1).Value, 2, TriState.False, TriState.False, TriState.False)), _
                                    CDbl(FormatNumber(.Rows(i).Cells(2).Value, 2, TriState.False, TriState.False, TriState.False)), _
                                    CDbl(FormatNumber(.Rows(i).Cells(3).Value, 2, TriState.False, TriState.False, TriState.False)), _
                                    CDbl(FormatNumber(.Rows(i).Cells(4).Value, 2, TriState.False, TriState.False, TriState.False)), _
                                    CDbl(FormatNumber(.Rows(i).Cells(5).Value, 2, TriState.False, TriState.False, TriState.False)))
            End With
        Next

        ' The message is shown once the loop has finished.
        MsgBox("Simpan berhasil.", MsgBoxStyle.Information, var_software_nama)
    End Sub
End Class
