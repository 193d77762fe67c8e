''' <summary>
''' Reads and writes customer rows in tb_mst_cst by building SQL strings for
''' lib_data_remote.GetExecute, escaping each value with escape_sql. Results land in the shared
''' fields ret_hasil and ret_table, which each call overwrites, so callers read them right after
''' get_data or cek_data. get_kode_baru proposes the next three-digit code. set_simpan and set_ubah
''' stamp the audit columns with var_user_nama and NOW().
''' </summary>
Public Class customer_class
    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    Private Function escape_sql(ByVal value As String) As String
        If value Is Nothing Then Return ""
        ' Nothing becomes an empty string. Backslashes are doubled, then quotes, e.g. a'b\c
        ' becomes a''b\\c.
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    Function get_kode_baru() As String
        ' Only ids whose last three characters are all digits count. The highest is taken, sorted
        ' as text.
        lib_data_remote.GetExecute("SELECT    RIGHT(id, 3) as id " _
                                            & "FROM    tb_mst_cst " _
                                            & "WHERE    RIGHT(id, 3) REGEXP '^[0-9]+$' " _
                                            & "ORDER BY    RIGHT(id, 3) DESC " _
                                            & "LIMIT 1", ret_hasil, ret_table)
        If ret_table.Rows.Count > 0 Then
            Try
                ' Because & binds looser than +, "041" gives "000" & 42 = "00042", trimmed to
                ' "042". "999" gives "000". A value that fails to convert falls back to "001".
                Return Strings.Right("000" & CInt(ret_table.Rows(0).Item(0)) + 1, 3)
            Catch ex As Exception
                Return "001"
            End Try
        Else
            Return "001"
        End If
    End Function
    Sub set_simpan(ByVal id As String, ByVal nama As String, ByVal active As String)
        ' The insert and update audit columns get the same user and time.
        lib_data_remote.GetExecute("INSERT INTO tb_mst_cst (id, nama, active, input_by, input_at, update_by, update_at) VALUES ('" & escape_sql(id) & "'," _
                                            & "'" & escape_sql(nama) & "'," _
                                            & "'" & escape_sql(active) & "'," _
                                            & "'" & escape_sql(var_user_nama) & "'," _
                                            & "NOW()," _
                                            & "'" & escape_sql(var_user_nama) & "'," _
                                            & "NOW()" _
                                            & ")", ret_hasil)
    End Sub
    Sub set_ubah(ByVal id As String, ByVal nama As String, ByVal active As String)
        ' The id is only used to find the row, so set_ubah cannot change a customer's code.
        lib_data_remote.GetExecute("UPDATE tb_mst_cst SET " _
                                            & "    nama = '" & escape_sql(nama) & "'," _
                                            & "    active = '" & escape_sql(active) & "'," _
                                            & "    update_by = '" & escape_sql(var_user_nama) & "'," _
                                            & "    update_at = NOW() " _
                                            & "WHERE " _
                                            & "    id = '" & escape_sql(id) & "'", ret_hasil)
    End Sub
    Sub get_data(ByVal id As String)
        lib_data_remote.GetExecute("SELECT " _
                                & "    A.* " _
                                & "FROM " _
                                & "    tb_mst_cst A " _
                                & "WHERE " _
                                & "    A.id = '" & escape_sql(id) & "'", ret_hasil, ret_table)
    End Sub
    Function cek_data(ByVal id As String) As Boolean
        lib_data_remote.GetExecute("SELECT " _
                                & "    A.id " _
                                & "FROM " _
                                & "    tb_mst_cst A " _
                                & "WHERE " _
                                & "    A.id = '" & escape_sql(id) & "'", ret_hasil, ret_table)
        ' Any matching row means the id is taken. ret_table keeps that result for the caller.
        If ret_table.Rows.Count > 0 Then Return True Else Return False
    End Function
End Class
