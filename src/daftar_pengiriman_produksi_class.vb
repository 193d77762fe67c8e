''' <summary>
''' Looks up rows of tb_trs_pkl that match a set of search filters and an inclusive date range.
''' get_data makes each text filter safe with escape_sql, then builds one SELECT and passes it to
''' lib_data_remote.GetExecute together with ret_hasil and ret_table. Callers read those two public
''' fields after get_data returns.
''' </summary>
Public Class daftar_pengiriman_produksi_class
    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    Public Sub get_data(ByVal no_kirim As String, ByVal tgl_kirim1 As Date, ByVal tgl_kirim2 As Date, ByVal no_do As String, ByVal buyer As String _
                        , ByVal no_lot As String, ByVal motif As String, ByVal design As String, ByVal kombinasi As String, ByVal stamping As String _
                        , ByVal piece_length As String, ByVal jenis_order As String)
        ' Each text filter becomes a prefix match, so "AB" becomes "AB%". An empty or Nothing
        ' filter becomes "%", which matches any non-null value.
        no_kirim = escape_sql(no_kirim) & "%"
        no_do = escape_sql(no_do) & "%"
        buyer = escape_sql(buyer) & "%"
        no_lot = escape_sql(no_lot) & "%"
        motif = escape_sql(motif) & "%"
        design = escape_sql(design) & "%"
        kombinasi = escape_sql(kombinasi) & "%"
        stamping = escape_sql(stamping) & "%"
        piece_length = escape_sql(piece_length) & "%"

        ' Only the exact value "Seluruh" turns off the order type filter. Any other value is
        ' matched exactly, with no wildcard added.
        If jenis_order = "Seluruh" Then
            jenis_order = "%"
        Else
            jenis_order = escape_sql(jenis_order)
        End If

        lib_data_remote.GetExecute("SELECT A.* FROM tb_trs_pkl A " & _
                               "WHERE     A.no_transaksi LIKE '" & no_kirim & "' " & _
                               "AND     A.tgl_transaksi >= '" & lib_reform.SetDateToSystem(tgl_kirim1) & "' " & _
                               "AND     A.tgl_transaksi <= '" & lib_reform.SetDateToSystem(tgl_kirim2) & "' " & _
                               "AND     A.no_do LIKE '" & no_do & "' " & _
                               "AND     A.buyer LIKE '" & buyer & "' " & _
                               "AND     A.no_lot LIKE '" & no_lot & "' " & _
                               "AND     A.motif LIKE '" & motif & "' " & _
                               "AND     A.design LIKE '" & design & "' " & _
                               "AND     A.kombinasi LIKE '" & kombinasi & "' " & _
                               "AND     A.stamping LIKE '" & stamping & "' " & _
                               "AND     A.piece_length LIKE '" & piece_length & "' " & _
                               "AND     A.jenis_order LIKE '" & jenis_order & "'" _
                              , ret_hasil, ret_table)
    End Sub

    Private Function escape_sql(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        ' Backslashes are doubled before quotes, so a\'b becomes a\\''b.
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

End Class
