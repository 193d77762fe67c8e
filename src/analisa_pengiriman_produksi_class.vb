' Builds and runs one grouped MySQL-style query over tb_trs_pkl and leaves its outcome in two
' public fields for the caller to read after calling get_data. Text filters become prefix LIKE
' patterns and the dates bound the transaction date. Quantities are normalised per row by unit
' before summing per buyer, DO, design, motif and order type: Mtr is multiplied by 1.09361, Kgr by
' 3, and any other unit is summed unchanged, so 10 Mtr adds 10.9361.
Imports ActDatabase
Public Class analisa_pengiriman_produksi_class

    ''' <summary>
    ''' Status text from the last query; it is passed to GetExecute together with ret_table and is
    ''' meaningful only after get_data runs.
    ''' </summary>
    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    ''' <summary>
    ''' Doubles backslashes before quotes, so input ending in a backslash cannot escape the closing
    ''' quote. For example, O'Neil\ becomes O''Neil\\. The % and _ characters pass through
    ''' untouched, so wildcards typed by the user stay active.
    ''' </summary>
    Private Function escape_sql(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Public Sub get_data( _
            ByVal no_kirim As String, _
            ByVal tgl_kirim1 As Date, _
            ByVal tgl_kirim2 As Date, _
            ByVal no_do As String, _
            ByVal buyer As String, _
            ByVal no_lot As String, _
            ByVal motif As String, _
            ByVal design As String, _
            ByVal kombinasi As String, _
            ByVal stamping As String, _
            ByVal piece_length As String, _
            ByVal jenis_order As String)
        ' The appended % makes every text filter a prefix match. An empty filter becomes % and
        ' matches any non-NULL value, but rows with NULL in that column are still excluded.
        no_kirim = no_kirim + "%"
        no_do = no_do + "%"
        buyer = buyer + "%"
        no_lot = no_lot + "%"
        motif = motif + "%"
        design = design + "%"
        kombinasi = kombinasi + "%"
        stamping = stamping + "%"
        piece_length = piece_length + "%"

        ' Only "Seluruh" widens this filter to every order type; any other value gets no trailing
        ' %, so it is matched exactly apart from any wildcards it contains.
        If jenis_order = "Seluruh" Then
            jenis_order = "%"
        End If

        ' Both date bounds are inclusive. ORDER BY omits motif, so groups that differ only by
        ' motif come back in no guaranteed order.
        lib_data_remote.GetExecute( _
                "SELECT " + _
                "    A.buyer, " + _
                "    A.no_do, " + _
                "    A.design, " + _
                "    A.motif, " + _
                "    A.jenis_order, " + _
                "    SUM(IF(A.satuan = 'Mtr', A.total_grade_a * 1.09361, IF(A.satuan = 'Kgr', A.total_grade_a * 3, A.total_grade_a))) AS Total_Grade_A, " + _
                "    SUM(IF(A.satuan = 'Mtr', A.total_grade_b * 1.09361, IF(A.satuan = 'Kgr', A.total_grade_b * 3, A.total_grade_b))) AS Total_Grade_B, " + _
                "    SUM(IF(A.satuan = 'Mtr', A.total_grade_c * 1.09361, IF(A.satuan = 'Kgr', A.total_grade_c * 3, A.total_grade_c))) AS Total_Grade_C, " + _
                "    SUM(IF(A.satuan = 'Mtr', A.total_piece_kecil * 1.09361, IF(A.satuan = 'Kgr', A.total_piece_kecil * 3, A.total_piece_kecil))) AS Total_Piece_Kecil, " + _
                "    SUM(IF(A.satuan = 'Mtr', A.total_contoh * 1.09361, IF(A.satuan = 'Kgr', A.total_contoh * 3, A.total_contoh))) AS Total_Contoh, " + _
                "    SUM(IF(A.satuan = 'Mtr', A.grand_total * 1.09361, IF(A.satuan = 'Kgr', A.grand_total * 3, A.grand_total))) AS Total_All " + _
                "FROM " + _
                "    tb_trs_pkl A " + _
                "WHERE " + _
                "    A.no_transaksi LIKE '" + escape_sql(no_kirim) + "' " + _
                "AND " + _
                "    A.tgl_transaksi >= '" + lib_reform.SetDateToSystem(tgl_kirim1) + "' " + _
                "AND " + _
                "    A.tgl_transaksi <= '" + lib_reform.SetDateToSystem(tgl_kirim2) + "' " + _
                "AND " + _
                "    A.no_do LIKE '" + escape_sql(no_do) + "' " + _
                "AND " + _
                "    A.buyer LIKE '" + escape_sql(buyer) + "' " + _
                "AND " + _
                "    A.no_lot LIKE '" + escape_sql(no_lot) + "' " + _
                "AND " + _
                "    A.motif LIKE '" + escape_sql(motif) + "' " + _
                "AND " + _
                "    A.design LIKE '" + escape_sql(design) + "' " + _
                "AND " + _
                "    A.kombinasi LIKE '" + escape_sql(kombinasi) + "' " + _
                "AND " + _
                "    A.stamping LIKE '" + escape_sql(stamping) + "' " + _
                "AND " + _
                "    A.piece_length LIKE '" + escape_sql(piece_length) + "' " + _
                "AND " + _
                "    A.jenis_order LIKE '" + escape_sql(jenis_order) + "' " + _
                "GROUP BY " + _
                "    A.buyer, " + _
                "    A.no_do, " + _
                "    A.design, " + _
                "    A.motif, " + _
                "    A.jenis_order " + _
                "ORDER BY " + _
                "    A.buyer, " + _
                "    A.no_do, " + _
                "    A.design, " + _
                "    A.jenis_order", ret_hasil, ret_table)
    End Sub

End Class
