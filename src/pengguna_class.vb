''' <summary>
''' Reads and writes rows of tb_sys_lev_usr, plus one name lookup in tb_sys_lev, by building SQL
''' text and sending it through lib_data_remote.GetExecute. Every call passes the shared ret_hasil
''' and ret_table fields, and ret_table is read back afterwards, so a caller should read results
''' straight after a call, before the next one reuses them. Each value placed inside quotes goes
''' through sql_text first.
''' </summary>
Public Class pengguna_class
    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    ''' <summary>
    ''' Doubles backslashes, then single quotes, so the text O'Neil\ becomes O''Neil\\ inside a
    ''' quoted SQL literal.
    ''' </summary>
    Private Function sql_text(nilai As String) As String
        Return Replace(Replace(nilai, "\", "\\"), "'", "''")
    End Function

    '# AMBIL KODE =========================================================================================
    Public Function get_kode_baru() As String
        ' The top code is picked by text order on the last three characters of id. The REGEXP
        ' requires that they are all digits.
        lib_data_remote.GetExecute("SELECT " &
                "   RIGHT(id, 3) as id " &
                "FROM " &
                "   tb_sys_lev_usr " &
                "WHERE " &
                "   RIGHT(id, 3) REGEXP '^[0-9]+$' " &
                "ORDER BY " &
                "   RIGHT(id, 3) DESC LIMIT 1", ret_hasil, ret_table)
        If ret_table.Rows.Count > 0 Then
            Try
                ' Adds one to the top suffix and left-pads it to three digits. For example, "041"
                ' gives 41 + 1 = 42, then "00042", then "042". A top suffix of "999" gives 1000,
                ' which cuts to "000".
                Return Microsoft.VisualBasic.Right("000" & (CInt(ret_table.Rows(0)(0)) + 1), 3)
            Catch ex As Exception
                Return "001"
            End Try
        Else
            ' When no id ends in three digits, numbering starts at "001".
            Return "001"
        End If
    End Function

    '# EXECUTE DIRECT =========================================================================================
    Public Sub set_simpan(id As String, nama As String, id_level As String, active As String)
        ' Both audit pairs start equal: var_user_nama is stored as the input and update user, and
        ' the database's NOW() gives both times.
        lib_data_remote.GetExecute("INSERT INTO tb_sys_lev_usr " &
                                   "(id, nama, id_level, active, input_by, input_at, update_by, update_at)" &
                                   " VALUES " &
                                   "('" & sql_text(id) & "'," &
                                   "'" & sql_text(nama) & "'," &
                                   "'" & sql_text(id_level) & "'," &
                                   "'" & sql_text(active) & "'," &
                                   "'" & sql_text(var_user_nama) & "'," &
                                   "NOW()," &
                                   "'" & sql_text(var_user_nama) & "'," &
                                   "NOW()" &
                                   ")", ret_hasil)
    End Sub
    Public Sub set_ubah(id As String, nama As String, id_level As String, active As String)
        ' The id only selects the row. The input_by and input_at columns are left as they were.
        lib_data_remote.GetExecute("UPDATE tb_sys_lev_usr SET " &
                                   "    nama = '" & sql_text(nama) & "'," &
                                   "    id_level = '" & sql_text(id_level) & "'," &
                                   "    active = '" & sql_text(active) & "'," &
                                   "    update_by = '" & sql_text(var_user_nama) & "'," &
                                   "    update_at = NOW() " &
                                   "WHERE " &
                                   "    id = '" & sql_text(id) & "'", ret_hasil)

    End Sub

    '# LIHAT DATA =========================================================================================
    Public Sub get_data(id As String)
        ' Loads every column of the matching row into ret_table.
        lib_data_remote.GetExecute("SELECT " &
                                   "    A.* " &
                                   "FROM " &
                                   "    tb_sys_lev_usr A " &
                                   "WHERE " &
                                   "    A.id = '" & sql_text(id) & "'", ret_hasil, ret_table)
    End Sub

    Public Function cek_data(id As String) As Boolean
        lib_data_remote.GetExecute("SELECT " &
                                   "    A.id " &
                                   "FROM " &
                                   "    tb_sys_lev_usr A " &
                                   "WHERE " &
                                   "    A.id = '" & sql_text(id) & "'", ret_hasil, ret_table)
        ' True when at least one row has this id.
        If ret_table.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Looks up the nama column in tb_sys_lev rather than tb_sys_lev_usr. The result is left in
    ''' ret_table.
    ''' </summary>
    Public Sub get_nama_level(id As String)
        lib_data_remote.GetExecute("SELECT " &
                                   "    A.nama " &
                                   "FROM " &
                                   "    tb_sys_lev A " &
                                   "WHERE " &
                                   "    A.id = '" & sql_text(id) & "'", ret_hasil, ret_table)
    End Sub

End Class
