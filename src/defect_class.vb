''' <summary>
''' Reads and writes table tb_mst_dfc through main_module.lib_data_remote.GetExecute, building SQL
''' text by concatenation with each value first passed through sql_escape. Every query hands over
''' the shared public fields ret_hasil and ret_table, so callers read the outcome from them right
''' after a call. get_kode_baru proposes the next three-digit code, cek_data tests whether an id
''' exists, get_data loads that row, and set_simpan and set_ubah insert or update it while stamping
''' the current user from var_user_nama.
''' </summary>
Public Class defect_class

    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    Private Function sql_escape(value As String) As String
        ' Nothing becomes an empty string, so the caller's quotes still produce a valid empty
        ' literal.
        If value Is Nothing Then Return ""
        ' Backslashes are doubled, then single quotes; e.g. a\b'c becomes a\\b''c.
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    Public Function get_kode_baru() As String
        ' Picks the highest last three characters made of digits; the ordering compares text, not
        ' numbers.
        main_module.lib_data_remote.GetExecute("SELECT " & _
                                               "   RIGHT(id, 3) as id " & _
                                               "FROM " & _
                                               "   tb_mst_dfc " & _
                                               "WHERE " & _
                                               "   RIGHT(id, 3) REGEXP '^[0-9]+$' " & _
                                               "ORDER BY " & _
                                               "   RIGHT(id, 3) DESC LIMIT 1", ret_hasil, ret_table)
        ' With no numeric suffix in the table, numbering starts at 001.
        If ret_table.Rows.Count > 0 Then
            Try
                ' The suffix is incremented and padded back to three characters; e.g. "041"
                ' becomes 42, then "00042", then "042".
                get_kode_baru = Strings.Right("000" & (ret_table.Rows(0)(0) + 1), 3)
            Catch ex As Exception
                ' A suffix that cannot be incremented also falls back to 001.
                get_kode_baru = "001"
            End Try
        Else
            get_kode_baru = "001"
        End If
    End Function

    Public Sub set_simpan(id As String, nama As String, active As String)
        ' Input and update columns both take the current user and the server's NOW(), so a new row
        ' starts with matching audit fields.
        main_module.lib_data_remote.GetExecute("INSERT INTO tb_mst_dfc " & _
                                               "(id, nama, active, input_by, input_at, update_by, update_at) " & _
                                               "VALUES ('" & sql_escape(id) & "'," & _
                                               "'" & sql_escape(nama) & "'," & _
                                               "'" & sql_escape(active) & "'," & _
                                               "'" & sql_escape(var_user_nama) & "'," & _
                                               "NOW()," & _
                                               "'" & sql_escape(var_user_nama) & "'," & _
                                               "NOW()" & _
                                               ")", ret_hasil)
    End Sub

    Public Sub set_ubah(id As String, nama As String, active As String)
        ' input_by and input_at are left untouched, and only the update audit columns change.
        main_module.lib_data_remote.GetExecute("UPDATE tb_mst_dfc SET " & _
                                               "    nama = '" & sql_escape(nama) & "'," & _
                                               "    active = '" & sql_escape(active) & "'," & _
                                               "    update_by = '" & sql_escape(var_user_nama) & "'," & _
                                               "    update_at = NOW() " & _
                                               "WHERE " & _
                                               "    id = '" & sql_escape(id) & "'", ret_hasil)
    End Sub

    Public Sub get_data(id As String)
        ' Every column of the matching row is loaded into ret_table for the caller to read.
        main_module.lib_data_remote.GetExecute("SELECT" & _
                                               "    A.* " & _
                                               "FROM" & _
                                               "    tb_mst_dfc A " & _
                                               "WHERE" & _
                                               "    A.id = '" & sql_escape(id) & "'", ret_hasil, ret_table)
    End Sub

    Public Function cek_data(id As String) As Boolean
        main_module.lib_data_remote.GetExecute("SELECT" & _
                                               "    A.id " & _
                                               "FROM" & _
                                               "    tb_mst_dfc A " & _
                                               "WHERE" & _
                                               "    A.id = '" & sql_escape(id) & "'", ret_hasil, ret_table)
        ' True as soon as at least one row carries the id.
        If ret_table.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
