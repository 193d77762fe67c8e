''' <summary>
''' Reads and writes rows of tb_sys_lev through main_module.lib_data_remote.GetExecute, building
''' each SQL statement as a string. Text values pass through escape_sql before being quoted into the
''' statement. Queries hand the public ret_table and ret_hasil fields to GetExecute, and callers
''' read ret_table after get_data. get_kode_baru proposes the next three-digit id suffix from the
''' highest numeric suffix already stored.
''' </summary>
Public Class level_class
    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    Private Shared Function escape_sql(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        ' Backslashes and single quotes are both doubled, so O'Neil becomes O''Neil and a\b
        ' becomes a\\b inside the quoted literal; Nothing comes back unchanged.
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    Public Function get_kode_baru() As String
        'fungsi ini akan mengambil nomor urut terakhir dari tabel ini
        main_module.lib_data_remote.GetExecute("SELECT " & _
                                     "   RIGHT(id, 3) as id " & _
                                     "FROM " & _
                                     "   tb_sys_lev " & _
                                     "WHERE " & _
                                     "   RIGHT(id, 3) REGEXP '^[0-9]+$' " & _
                                     "ORDER BY " & _
                                     "   RIGHT(id, 3) DESC " & _
                                     "LIMIT 1", ret_hasil, ret_table)
        Dim hasil As String

        ' With no digit suffix yet, or if reading it fails, numbering starts at 001. Otherwise the
        ' value plus one is padded with zeros and cut to three characters: 041 gives 042, and 999
        ' gives 1000, then 000.
        If ret_table.Rows.Count > 0 Then
            'kode id sudah ada sebelumnya, lanjutkan auto increment
            Try
                ' The filter keeps only suffixes made of digits, which CInt reads.
                hasil = Right("000" & (CInt(ret_table.Rows(0).Item(0)) + 1), 3)
            Catch ex As Exception
                'ada masalah? mulai dari awal
                hasil = "001"
            End Try
        Else
            'kode id belum ada sebelumnya
            hasil = "001"
        End If

        Return hasil
    End Function

    Public Sub set_simpan(ByVal id As String, ByVal nama As String, ByVal active As String)
        ' input_by and update_by both get var_user_nama, and both timestamps come from the
        ' database's NOW(), so a new row starts with matching creation and update stamps.
        main_module.lib_data_remote.GetExecute("INSERT INTO tb_sys_lev " & _
"(id, nama, active, input_by, input_at, update_by, update_at) " & _
"VALUES " & _
"('" & escape_sql(id) & "'," & _
"'" & escape_sql(nama) & "'," & _
"'" & escape_sql(active) & "'," & _
"'" & escape_sql(var_user_nama) & "'," & _
"NOW()," & _
"'" & escape_sql(var_user_nama) & "'," & _
"NOW())", ret_hasil)
    End Sub
    Public Sub set_ubah(ByVal id As String, ByVal nama As String, ByVal active As String)
        ' input_by and input_at are not touched, so only the update stamps change.
        main_module.lib_data_remote.GetExecute("UPDATE tb_sys_lev SET " & _
"    nama = '" & escape_sql(nama) & "'," & _
"    active = '" & escape_sql(active) & "'," & _
"    update_by = '" & escape_sql(var_user_nama) & "'," & _
"    update_at = NOW() " & _
"WHERE " & _
"    id = '" & escape_sql(id) & "'", ret_hasil)
    End Sub

    Public Sub get_data(ByVal id As String)
        main_module.lib_data_remote.GetExecute("SELECT " & _
"    A.* " & _
"FROM " & _
"    tb_sys_lev A " & _
"WHERE " & _
"    A.id = '" & escape_sql(id) & "'", ret_hasil, ret_table)
    End Sub

    Public Function cek_data(ByVal id As String) As Boolean
        main_module.lib_data_remote.GetExecute("SELECT " & _
"    A.id " & _
"FROM " & _
"    tb_sys_lev A " & _
"WHERE " & _
"    A.id = '" & escape_sql(id) & "'", ret_hasil, ret_table)

        ' True as soon as at least one row has this id.
        If ret_table.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
