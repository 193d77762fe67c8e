' Keeps a packing-list grid consistent while it is edited and turns its rows into per-grade totals
' shown on the form. Each finished edit in the five amount columns is checked, reformatted to two
' decimals and kept as the row's only amount. sub_total then rescans the grid from row 0 to
' total_record and recounts pieces, rolls and amounts into form-level fields and text boxes.
' cek_error checks the header fields and that the grid holds at least one filled row, marking
' every problem with ErrorProvider1 at once. The two status routines fill the status strip with
' the current user and NowDate and differ only in whether the strip is shown.
Imports ActDatabase.Activate
Imports ActSystem.Activate
Imports MDIWindowManager

Partial Public Class verpacking_pengeluaran_form
    Inherits System.Windows.Forms.Form

#Region "Sub"
    ''' <summary>
    ''' Runs after any cell edit. Only columns 1 to 5, the amount columns, are checked and
    ''' formatted, but the totals are recomputed whichever column was edited.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        If e.ColumnIndex >= 1 And e.ColumnIndex <= 5 Then
            ' Row 0 has no row above it. A row may only be filled once the row above has some
            ' amount or text in column 7. Otherwise a warning is shown and the current row's five
            ' amounts are reset to "0.00", so the edited cell already reads "0.00" when it is
            ' parsed below.
            If e.RowIndex > 0 Then
                If Trim(DataGridView1.Rows(e.RowIndex - 1).Cells(1).Value) = "0.00" And Trim(DataGridView1.Rows(e.RowIndex - 1).Cells(2).Value) = "0.00" And Trim(DataGridView1.Rows(e.RowIndex - 1).Cells(3).Value) = "0.00" And Trim(DataGridView1.Rows(e.RowIndex - 1).Cells(4).Value) = "0.00" And Trim(DataGridView1.Rows(e.RowIndex - 1).Cells(5).Value) = "0.00" And Trim(DataGridView1.Rows(e.RowIndex - 1).Cells(7).Value) = "" Then
                    MsgBox("Data sebelumnya tidak boleh kosong!", MsgBoxStyle.Critical, var_software_nama)
                    DataGridView1.Rows(e.RowIndex).Cells(1).Value = "0.00"
                    DataGridView1.Rows(e.RowIndex).Cells(2).Value = "0.00"
                    DataGridView1.Rows(e.RowIndex).Cells(3).Value = "0.00"
                    DataGridView1.Rows(e.RowIndex).Cells(4).Value = "0.00"
                    DataGridView1.Rows(e.RowIndex).Cells(5).Value = "0.00"
                End If
            End If
            Try
                ' Converting the cell to Double throws for non-numeric text, which the Catch
                ' handles. Valid input is written back with two decimals, a leading zero,
                ' parentheses for negatives and digit grouping, so 1234.5 becomes "1,234.50" under
                ' a culture that groups with commas.
                Dim number As Double = DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatNumber(number, 2, TriState.True, TriState.True, TriState.True)
            Catch ex As Exception
                MsgBox("Hanya dapat menerima masukan angka!", MsgBoxStyle.Critical, var_software_nama)
                ' Resetting the cell to "0.00" instead of leaving the bad text keeps the
                ' conversion in sub_total from throwing on this cell.
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0.00"
            End Try
        End If

        ' The five blocks below keep one amount column per row. The edited column keeps its value
        ' and the other four end as "0.00": they are set when any of them differs from "0.00" or
        ' column 7 is empty, and otherwise they already read "0.00". The test compares trimmed
        ' text, so a zero written any other way counts as non-zero.
        If e.ColumnIndex = 1 Then
            If Not Trim(DataGridView1.Rows(e.RowIndex).Cells(2).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(3).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(4).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(5).Value) = "0.00" Or Trim(DataGridView1.Rows(e.RowIndex).Cells(7).Value) = "" Then
                DataGridView1.Rows(e.RowIndex).Cells(2).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(3).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(4).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(5).Value = "0.00"
            End If
        End If
        If e.ColumnIndex = 2 Then
            If Not Trim(DataGridView1.Rows(e.RowIndex).Cells(1).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(3).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(4).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(5).Value) = "0.00" Or Trim(DataGridView1.Rows(e.RowIndex).Cells(7).Value) = "" Then
                DataGridView1.Rows(e.RowIndex).Cells(1).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(3).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(4).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(5).Value = "0.00"
            End If
        End If
        If e.ColumnIndex = 3 Then
            If Not Trim(DataGridView1.Rows(e.RowIndex).Cells(1).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(2).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(4).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(5).Value) = "0.00" Or Trim(DataGridView1.Rows(e.RowIndex).Cells(7).Value) = "" Then
                DataGridView1.Rows(e.RowIndex).Cells(1).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(2).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(4).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(5).Value = "0.00"
            End If
        End If
        If e.ColumnIndex = 4 Then
            If Not Trim(DataGridView1.Rows(e.RowIndex).Cells(1).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(2).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(3).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(5).Value) = "0.00" Or Trim(DataGridView1.Rows(e.RowIndex).Cells(7).Value) = "" Then
                DataGridView1.Rows(e.RowIndex).Cells(1).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(2).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(3).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(5).Value = "0.00"
            End If
        End If
        If e.ColumnIndex = 5 Then
            If Not Trim(DataGridView1.Rows(e.RowIndex).Cells(1).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(2).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(3).Value) = "0.00" Or Not Trim(DataGridView1.Rows(e.RowIndex).Cells(4).Value) = "0.00" Or Trim(DataGridView1.Rows(e.RowIndex).Cells(7).Value) = "" Then
                DataGridView1.Rows(e.RowIndex).Cells(1).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(2).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(3).Value = "0.00"
                DataGridView1.Rows(e.RowIndex).Cells(4).Value = "0.00"
            End If
        End If

        ' Totals are recomputed after every edit, including edits to column 6, which changes how
        ' rolls are counted.
        sub_total()
    End Sub

    ''' <summary>
    ''' Rebuilds every total from scratch on each call, so the form-level fields are reset first and
    ''' nothing carries over between calls.
    ''' </summary>
    Private Sub sub_total()
        total_roll_grade_a = 0
        total_roll_grade_b = 0
        total_roll_grade_c = 0
        total_roll_piece_kecil = 0
        total_roll_contoh = 0
        grand_total_roll = 0

        total_pcs_grade_a = 0
        total_pcs_grade_b = 0
        total_pcs_grade_c = 0
        total_pcs_piece_kecil = 0
        total_pcs_contoh = 0

        total_grade_a = 0
        total_grade_b = 0
        total_grade_c = 0
        total_piece_kecil = 0
        total_contoh = 0

        Dim A_Temp As Double = 0
        Dim B_Temp As Double = 0
        Dim C_Temp As Double = 0
        Dim D_Temp As Double = 0
        Dim E_Temp As Double = 0

        Dim found As Boolean = False

        ' The loop runs up to and including total_record, so the grid must hold at least
        ' total_record + 1 rows.
        For i = 0 To total_record
            With DataGridView1
                ' Each cell goes through FormatNumber without grouping and back to Double, so
                ' "1,234.50" is read as 1234.5. A cell that cannot be converted throws here, and
                ' this method does not catch it.
                A_Temp = FormatNumber(.Rows(i).Cells(1).Value, 2, TriState.False, TriState.False, TriState.False)
                B_Temp = FormatNumber(.Rows(i).Cells(2).Value, 2, TriState.False, TriState.False, TriState.False)
                C_Temp = FormatNumber(.Rows(i).Cells(3).Value, 2, TriState.False, TriState.False, TriState.False)
                D_Temp = FormatNumber(.Rows(i).Cells(4).Value, 2, TriState.False, TriState.False, TriState.False)
                E_Temp = FormatNumber(.Rows(i).Cells(5).Value, 2, TriState.False, TriState.False, TriState.False)

                ' Rolls are counted only for rows with some non-zero amount. An empty column 6
                ' makes the row a roll of its own.
                If Not A_Temp = 0 Or Not B_Temp = 0 Or Not C_Temp = 0 Or Not D_Temp = 0 Or Not E_Temp = 0 Then
                    If Trim(.Rows(i).Cells(6).Value) = "" Then
                        If Not A_Temp = 0 Then
                            total_roll_grade_a = total_roll_grade_a + 1
                        End If
                        If Not B_Temp = 0 Then
                            total_roll_grade_b = total_roll_grade_b + 1
                        End If
                        If Not C_Temp = 0 Then
                            total_roll_grade_c = total_roll_grade_c + 1
                        End If
                        If Not D_Temp = 0 Then
                            total_roll_piece_kecil = total_roll_piece_kecil + 1
                        End If
                        If Not E_Temp = 0 Then
                            total_roll_contoh = total_roll_contoh + 1
                        End If
                        grand_total_roll = grand_total_roll + 1
                    End If
                    ' A non-empty column 6 groups rows, and the roll is counted only at the first
                    ' row with that value. The value is matched against every earlier row,
                    ' whatever that row's amounts are. Example: rows 0 to 2 with column 6 reading
                    ' "R1", "R1", "" and grade A amounts 50, 30 and 20 give 2 rolls, 3 grade A
                    ' pieces and a grade A total of 100.
                    If Not Trim(.Rows(i).Cells(6).Value) = "" Then
                        found = False
                        ' The scan does not stop at the first match, so its cost grows with the
                        ' square of the row count.
                        For j = 0 To i - 1
                            If Trim(.Rows(i).Cells(6).Value) = Trim(.Rows(j).Cells(6).Value) Then
                                found = True
                            End If
                        Next
                        If Not found = True Then
                            If Not A_Temp = 0 Then
                                total_roll_grade_a = total_roll_grade_a + 1
                            End If
                            If Not B_Temp = 0 Then
                                total_roll_grade_b = total_roll_grade_b + 1
                            End If
                            If Not C_Temp = 0 Then
                                total_roll_grade_c = total_roll_grade_c + 1
                            End If
                            If Not D_Temp = 0 Then
                                total_roll_piece_kecil = total_roll_piece_kecil + 1
                            End If
                            If Not E_Temp = 0 Then
                                total_roll_contoh = total_roll_contoh + 1
                            End If
                            grand_total_roll = grand_total_roll + 1
                        End If
                    End If
                End If

                ' Pieces and amounts are counted for each non-zero value, whatever column 6 holds.
                ' Rows grouped into one roll still each add a piece.
                If Not A_Temp = 0 Then
                    total_pcs_grade_a = total_pcs_grade_a + 1
                    total_grade_a = total_grade_a + A_Temp
                End If
                If Not B_Temp = 0 Then
                    total_pcs_grade_b = total_pcs_grade_b + 1
                    total_grade_b = total_grade_b + B_Temp
                End If
                If Not C_Temp = 0 Then
                    total_pcs_grade_c = total_pcs_grade_c + 1
                    total_grade_c = total_grade_c + C_Temp
                End If
                If Not D_Temp = 0 Then
                    total_pcs_piece_kecil = total_pcs_piece_kecil + 1
                    total_piece_kecil = total_piece_kecil + D_Temp
                End If
                If Not E_Temp = 0 Then
                    total_pcs_contoh = total_pcs_contoh + 1
                    total_contoh = total_contoh + E_Temp
                End If
            End With
        Next

        ' grand_total_pcs adds up the per-grade piece counts. grand_total adds up all five amounts
        ' but is only stored in its field here and is not displayed.
        grand_total_pcs = total_pcs_grade_a + total_pcs_grade_b + total_pcs_grade_c + total_pcs_piece_kecil + total_pcs_contoh

        grand_total = (total_grade_a + total_grade_b + total_grade_c) + total_piece_kecil + total_contoh

        txtTotalGradeA.Text = FormatNumber(total_grade_a, 2, TriState.True, TriState.True, TriState.True)
        txtTotalGradeB.Text = FormatNumber(total_grade_b, 2, TriState.True, TriState.True, TriState.True)
        txtTotalGradeC.Text = FormatNumber(total_grade_c, 2, TriState.True, TriState.True, TriState.True)
        txtTotalPieceKecil.Text = FormatNumber(total_piece_kecil, 2, TriState.True, TriState.True, TriState.True)
        txtTotalContoh.Text = FormatNumber(total_contoh, 2, TriState.True, TriState.True, TriState.True)
        txtTotalPcs.Text = grand_total_pcs
        txtTotalRoll.Text = grand_total_roll
    End Sub

    ''' <summary>
    ''' Returns True when at least one check fails. Every check runs instead of stopping at the
    ''' first failure, so all failing controls get an error icon together. Clear first removes icons
    ''' left by an earlier call.
    ''' </summary>
    Private Function cek_error() As Boolean
        Dim err_note As Boolean = False
        ErrorProvider1.Clear()
        ' Header fields are compared with "" without trimming, so a field holding only spaces
        ' passes.
        If txtNoDO.Text = "" Then
            ErrorProvider1.SetError(txtNoDO, "Nomor DO tidak boleh kosong.")
            err_note = True
        End If
        If txtNoKartu.Text = "" Then
            ErrorProvider1.SetError(txtNoKartu, "Nomor Kartu tidak boleh kosong.")
            err_note = True
        End If
        If txtBuyer.Text = "" Then
            ErrorProvider1.SetError(txtBuyer, "Buyer tidak boleh kosong.")
            err_note = True
        End If
        If txtNoLot.Text = "" Then
            ErrorProvider1.SetError(txtNoLot, "No. Lot tidak boleh kosong.")
            err_note = True
        End If
        If txtMotif.Text = "" Then
            ErrorProvider1.SetError(txtMotif, "Motif tidak boleh kosong.")
            err_note = True
        End If
        If txtDesign.Text = "" Then
            ErrorProvider1.SetError(txtDesign, "Design tidak boleh kosong.")
            err_note = True
        End If
        If txtKombinasi.Text = "" Then
            ErrorProvider1.SetError(txtKombinasi, "Kombinasi tidak boleh kosong.")
            err_note = True
        End If
        If txtStamping.Text = "" Then
            ErrorProvider1.SetError(txtStamping, "Stamping tidak boleh kosong.")
            err_note = True
        End If
        If txtPieceLength.Text = "" Then
            ErrorProvider1.SetError(txtPieceLength, "Piece length tidak boleh kosong.")
            err_note = True
        End If
        If cboJenisOrder.Text = "" Then
            ErrorProvider1.SetError(cboJenisOrder, "Jenis order tidak boleh kosong.")
            err_note = True
        End If
        If cboSatuan.Text = "" Then
            ErrorProvider1.SetError(cboSatuan, "Satuan tidak boleh kosong.")
            err_note = True
        End If

        Dim valid As Boolean = False

        ' The grid counts as filled if any row from 0 to total_record has an amount other than
        ' "0.00" or text in column 7. The test reads the cell text as CellEndEdit leaves it.
        For i = 0 To total_record
            With DataGridView1
                If Not Trim(.Rows(i).Cells(1).Value) = "0.00" Or Not Trim(.Rows(i).Cells(2).Value) = "0.00" Or Not Trim(.Rows(i).Cells(3).Value) = "0.00" Or Not Trim(.Rows(i).Cells(4).Value) = "0.00" Or Not Trim(.Rows(i).Cells(5).Value) = "0.00" Or Not Trim(.Rows(i).Cells(7).Value) = "" Then
                    valid = True
                End If
            End With
        Next

        If Not valid = True Then
            ErrorProvider1.SetError(lblPackingList, "Packing list kosong.")
            err_note = True
        End If

        cek_error = err_note
    End Function

#End Region

#Region "Sub Digunakan Menampilan Status"

    ''' <summary>
    ''' Shows the status strip with the operation "Ubah" and stamps both the input and the update
    ''' labels with the current user and NowDate.
    ''' </summary>
    Private Sub sub_show_status()

        tssStatus.Visible = True
        tssOperation.Text = "Ubah"
        ' The pattern combines the 24-hour HH with the AM/PM designator tt, so 14:05:09 is shown
        ' as "14:05:09 PM" under an English culture.
        tssInput.Text = "Input : " & var_user_nama & " (" & Format(NowDate, "dd/MM/yyyy HH:mm:ss tt") & ")"
        tssUpdate.Text = "Update : " & var_user_nama & " (" & Format(NowDate, "dd/MM/yyyy HH:mm:ss tt") & ")"

    End Sub

    ''' <summary>
    ''' Writes the same texts as sub_show_status but hides the strip, so the labels are already
    ''' filled if the strip is shown later.
    ''' </summary>
    Private Sub sub_hide_status()

        tssStatus.Visible = False
        tssOperation.Text = "Ubah"
        tssInput.Text = "Input : " & var_user_nama & " (" & Format(NowDate, "dd/MM/yyyy HH:mm:ss tt") & ")"
        tssUpdate.Text = "Update : " & var_user_nama & " (" & Format(NowDate, "dd/MM/yyyy HH:mm:ss tt") & ")"

    End Sub

#End Region
End Class
