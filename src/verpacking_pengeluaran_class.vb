''' <summary>
''' Numbers, inserts and updates packing-list headers in tb_trs_pkl and their lines in
''' tb_trs_pkl_dtl by building SQL text and running it through lib_data_remote.GetExecute. Every
''' method hands the shared ret_hasil field to its GetExecute call, so a later call replaces
''' whatever an earlier one left there. The number from get_new_id is the key that pro_save_header
''' stores and that the update, clear and detail methods match on. Detail lines are never edited in
''' place: pro_clear_detail removes all lines for a number, then pro_save_detail inserts each line
''' again.
''' </summary>
Public Class verpacking_pengeluaran_class

    ''' <summary>
    ''' Passed to every GetExecute call in this class, so it reflects only the most recent call.
    ''' </summary>
    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    ''' <summary>
    ''' Doubles backslashes and single quotes so a value stays inside the single-quoted literal its
    ''' callers wrap around it, e.g. O'Neil\2 becomes O''Neil\\2.
    ''' </summary>
    Private Shared Function sql_text(ByVal value As String) As String
        ' A Nothing value comes back as Nothing, and VB concatenation treats it as an empty
        ' string, so it is stored as ''.
        If value Is Nothing Then Return value
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns a number shaped NNNNN/L/YY, where the sequence restarts each calendar year and the
    ''' month letter does not affect it. For month 3 of a year ending 24 whose highest stored prefix
    ''' is 00041, the result is 00042/C/24.
    ''' </summary>
    Public Function get_new_id(ByVal tanggal As Date) As String
        Dim tb As DataTable
        Dim bln_huruf As String = "A"
        Dim no_trans As String
        Dim Tahun As String

        ' Months 1 to 11 map to A to K; Case Else catches 12 and yields L.
        Select Case tanggal.Date.Month
            Case 1
                bln_huruf = "A"
            Case 2
                bln_huruf = "B"
            Case 3
                bln_huruf = "C"
            Case 4
                bln_huruf = "D"
            Case 5
                bln_huruf = "E"
            Case 6
                bln_huruf = "F"
            Case 7
                bln_huruf = "G"
            Case 8
                bln_huruf = "H"
            Case 9
                bln_huruf = "I"
            Case 10
                bln_huruf = "J"
            Case 11
                bln_huruf = "K"
            Case Else
                bln_huruf = "L"
        End Select

        ' Keeps the last two digits of the year; the "00" prefix only matters for years below 10.
        Tahun = Right("00" & tanggal.Year.ToString, 2)
        ' Used when no header exists yet for that year.
        no_trans = "00001"

        tb = New DataTable
        ' Filters on the year of tgl_transaksi and sorts the first five characters as text;
        ' because stored prefixes are zero-padded to five digits, text order matches numeric order
        ' and LIMIT 1 returns the highest.
        lib_data_remote.GetExecute("SELECT    LEFT(no_transaksi, 5) AS no_transaksi " & _
                    "FROM    tb_trs_pkl " & _
                    "WHERE    YEAR(tgl_transaksi) = " & tanggal.Year & " " & _
                    "ORDER BY    LEFT(no_transaksi, 5) DESC " & _
                    "LIMIT    1", ret_hasil, tb)

        ' Converts the prefix to Integer, adds one and re-pads: "00041" gives 42, then "0000042",
        ' then "00042". Past 99999 the sum has six digits and Right keeps only the last five.
        If tb.Rows.Count > 0 Then no_trans = Right("00000" & (CType(tb.Rows(0).Item(0), Integer) + 1), 5)

        Return no_trans & "/" & bln_huruf & "/" & Tahun
    End Function

    ''' <summary>
    ''' Writes one new header with status 'Pending', the current user and NOW() in each audit stamp
    ''' pair, and a 0 between the last two pairs.
    ''' </summary>
    Public Sub pro_save_header(ByVal no_transaksi As String, ByVal tgl_transaksi As Date, ByVal no_do As String, _
                        ByVal no_kartu As String, ByVal buyer As String, ByVal tgl_inspeksi As Date, ByVal no_lot As String, ByVal motif As String, ByVal design As String, _
                        ByVal kombinasi As String, ByVal stamping As String, ByVal piece_length As String, ByVal jenis_order As String, ByVal orientasi_order As String, ByVal satuan As String, _
                        ByVal total_roll_grade_a As Integer, ByVal total_roll_grade_b As Integer, ByVal total_roll_grade_c As Integer, ByVal total_roll_piece_kecil As Integer, ByVal total_roll_contoh As Integer, ByVal grand_total_roll As Integer, _
                        ByVal total_pcs_grade_a As Integer, ByVal total_pcs_grade_b As Integer, ByVal total_pcs_grade_c As Integer, ByVal total_pcs_piece_kecil As Integer, ByVal total_pcs_contoh As Integer, ByVal grand_total_pcs As Integer, _
                        ByVal total_grade_a As Double, ByVal total_grade_b As Double, ByVal total_grade_c As Double, ByVal total_piece_kecil As Double, ByVal total_contoh As Double, ByVal grand_total As Double)

        ' The INSERT names no columns, so values must follow tb_trs_pkl's column order exactly;
        ' the constant '01' leads and no_transaksi fills both the second and fourth positions.
        ' Doubles pass through Str, which always uses a period as decimal separator whatever the
        ' culture.
        lib_data_remote.GetExecute("INSERT INTO tb_trs_pkl VALUES ('01','" & sql_text(no_transaksi) & "'," & _
            "'" & lib_reform.SetDateToSystem(tgl_transaksi) & "'," & _
            "'" & sql_text(no_transaksi) & "'," & _
            "'" & sql_text(no_do) & "'," & _
            "'" & sql_text(no_kartu) & "'," & _
            "'" & sql_text(buyer) & "'," & _
           "'" & lib_reform.SetDateToSystem(tgl_inspeksi) & "'," & _
           "'" & sql_text(no_lot) & "'," & _
           "'" & sql_text(motif) & "'," & _
           "'" & sql_text(design) & "'," & _
           "'" & sql_text(kombinasi) & "'," & _
           "'" & sql_text(stamping) & "'," & _
           "'" & sql_text(piece_length) & "'," & _
           "'" & sql_text(jenis_order) & "'," & _
           "'" & sql_text(orientasi_order) & "'," & _
           "'" & sql_text(satuan) & "'," & _
           "" & total_roll_grade_a & "," & _
           "" & total_roll_grade_b & "," & _
           "" & total_roll_grade_c & "," & _
           "" & total_roll_piece_kecil & "," & _
           "" & total_roll_contoh & "," & _
           "" & grand_total_roll & "," & _
           "" & total_pcs_grade_a & "," & _
           "" & total_pcs_grade_b & "," & _
           "" & total_pcs_grade_c & "," & _
           "" & total_pcs_piece_kecil & "," & _
           "" & total_pcs_contoh & "," & _
           "" & grand_total_pcs & "," & _
               "" & Str(total_grade_a) & "," & _
               "" & Str(total_grade_b) & "," & _
               "" & Str(total_grade_c) & "," & _
               "" & Str(total_piece_kecil) & "," & _
               "" & Str(total_contoh) & "," & _
               "" & Str(grand_total) & "," & _
            "'Pending'," & _
           "'" & sql_text(var_user_nama) & "'," & _
           "NOW()," & _
           "'" & sql_text(var_user_nama) & "'," & _
           "NOW()," & _
           "'" & sql_text(var_user_nama) & "'," & _
           "NOW()," & _
           "0," & _
           "'" & sql_text(var_user_nama) & "'," & _
           "NOW()" & _
           ")", ret_hasil)
    End Sub

    ''' <summary>
    ''' Rewrites every editable header field for an existing number; status, creation stamps and the
    ''' duplicate number column are left as they were, and only update_by and update_at are
    ''' refreshed.
    ''' </summary>
    Public Sub pro_update_header(ByVal no_transaksi As String, ByVal tgl_transaksi As Date, ByVal no_do As String, _
                        ByVal no_kartu As String, ByVal buyer As String, ByVal tgl_inspeksi As Date, ByVal no_lot As String, ByVal motif As String, ByVal design As String, _
                        ByVal kombinasi As String, ByVal stamping As String, ByVal piece_length As String, ByVal jenis_order As String, ByVal orientasi_order As String, ByVal satuan As String, _
                        ByVal total_roll_grade_a As Integer, ByVal total_roll_grade_b As Integer, ByVal total_roll_grade_c As Integer, ByVal total_roll_piece_kecil As Integer, ByVal total_roll_contoh As Integer, ByVal grand_total_roll As Integer, _
                        ByVal total_pcs_grade_a As Integer, ByVal total_pcs_grade_b As Integer, ByVal total_pcs_grade_c As Integer, ByVal total_pcs_piece_kecil As Integer, ByVal total_pcs_contoh As Integer, ByVal grand_total_pcs As Integer, _
                        ByVal total_grade_a As Double, ByVal total_grade_b As Double, ByVal total_grade_c As Double, ByVal total_piece_kecil As Double, ByVal total_contoh As Double, ByVal grand_total As Double)

        ' If no row has this no_transaksi the statement matches nothing and no error is raised by
        ' the SQL itself.
        lib_data_remote.GetExecute("UPDATE tb_trs_pkl SET " & _
            "    tgl_transaksi = '" & lib_reform.SetDateToSystem(tgl_transaksi) & "'," & _
            "    no_do = '" & sql_text(no_do) & "'," & _
            "    no_kartu = '" & sql_text(no_kartu) & "'," & _
            "    buyer = '" & sql_text(buyer) & "'," & _
            "    tgl_inspeksi = '" & lib_reform.SetDateToSystem(tgl_inspeksi) & "'," & _
            "    no_lot = '" & sql_text(no_lot) & "'," & _
            "    motif = '" & sql_text(motif) & "'," & _
            "    design = '" & sql_text(design) & "'," & _
            "    kombinasi = '" & sql_text(kombinasi) & "'," & _
            "    stamping = '" & sql_text(stamping) & "'," & _
            "    piece_length = '" & sql_text(piece_length) & "'," & _
            "    jenis_order = '" & sql_text(jenis_order) & "'," & _
            "    orientasi_order = '" & sql_text(orientasi_order) & "'," & _
            "    satuan = '" & sql_text(satuan) & "'," & _
            "    total_roll_grade_a = " & total_roll_grade_a & "," & _
            "    total_roll_grade_b = " & total_roll_grade_b & "," & _
            "    total_roll_grade_c = " & total_roll_grade_c & "," & _
            "    total_roll_piece_kecil = " & total_roll_piece_kecil & "," & _
            "    total_roll_contoh = " & total_roll_contoh & "," & _
            "    grand_total_roll = " & grand_total_roll & "," & _
            "    total_pcs_grade_a = " & total_pcs_grade_a & "," & _
            "    total_pcs_grade_b = " & total_pcs_grade_b & "," & _
            "    total_pcs_grade_c = " & total_pcs_grade_c & "," & _
            "    total_pcs_piece_kecil = " & total_pcs_piece_kecil & "," & _
            "    total_pcs_contoh = " & total_pcs_contoh & "," & _
            "    grand_total_pcs = " & grand_total_pcs & "," & _
            "    total_grade_a = " & Str(total_grade_a) & "," & _
            "    total_grade_b = " & Str(total_grade_b) & "," & _
            "    total_grade_c = " & Str(total_grade_c) & "," & _
            "    total_piece_kecil = " & Str(total_piece_kecil) & "," & _
            "    total_contoh = " & Str(total_contoh) & "," & _
            "    grand_total = " & Str(grand_total) & "," & _
            "    update_by = '" & sql_text(var_user_nama) & "'," & _
            "    update_at = NOW() " & _
            "WHERE " & _
            "    no_transaksi = '" & sql_text(no_transaksi) & "'", ret_hasil)
    End Sub

    ''' <summary>
    ''' Deletes all detail lines of the number, so a following series of pro_save_detail calls
    ''' writes the complete set rather than appending to old lines.
    ''' </summary>
    Public Sub pro_clear_detail(ByVal no_transaksi As String)
        lib_data_remote.GetExecute("DELETE FROM tb_trs_pkl_dtl WHERE " & _
            "    no_transaksi = '" & sql_text(no_transaksi) & "'", ret_hasil)
    End Sub

    ''' <summary>
    ''' Inserts one line: number, sequence, packing code, the five grade quantities, join_piece and
    ''' keterangan.
    ''' </summary>
    Public Sub pro_save_detail(ByVal no_transaksi As String, ByVal no_urut As Integer, ByVal kode_packing As String, _
                    ByVal grade_a As Double, ByVal grade_b As Double, ByVal grade_c As Double, ByVal piece_kecil As Double, _
                      ByVal contoh As Double, ByVal join_piece As String, ByVal keterangan As String)

        ' Values are positional against tb_trs_pkl_dtl's columns; no_urut is sent quoted, and this
        ' method does not check whether the sequence is already used for this number.
        lib_data_remote.GetExecute("INSERT INTO tb_trs_pkl_dtl VALUES ('" & sql_text(no_transaksi) & "','" & no_urut & "','" & sql_text(kode_packing) & "'," & _
            "" & Str(grade_a) & "," & _
           "" & Str(grade_b) & "," & _
           "" & Str(grade_c) & "," & _
           "" & Str(piece_kecil) & "," & _
           "" & Str(contoh) & ",'" & _
           "" & sql_text(join_piece) & "','" & _
                "" & sql_text(keterangan) & "')", ret_hasil)
    End Sub
End Class
