''' <summary>
''' Reads and writes rows of tb_mst_msn by building SQL text and running it through
''' lib_data_remote.GetExecute, passing every quoted value through sql_escape first. get_kode_baru
''' proposes the next three-digit code. set_simpan inserts a row, set_ubah updates one by id, and
''' get_data and cek_data look one up. Every statement is given the same public ret_hasil, and every
''' SELECT the same ret_table, so the caller reads results from these fields.
''' </summary>
Public Class mesin_class

    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value stays inside its quoted SQL literal; for
    ''' example, it's becomes it''s. Nothing becomes an empty string.
    ''' </summary>
    Private Function sql_escape(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    Function get_kode_baru() As String
        ' Only ids whose last three characters are all digits count; sorting those three
        ' characters in descending order with LIMIT 1 yields the highest suffix.
        lib_data_remote.GetExecute("" & _
                                   "SELECT " & _
                                   "   RIGHT(id, 3) as id " & _
                                   "FROM " & _
                                   "   tb_mst_msn " & _
                                   "WHERE " & _
                                   "   RIGHT(id, 3) REGEXP '^[0-9]+$' " & _
                                   "ORDER BY " & _
                                   "   RIGHT(id, 3) DESC " & _
                                   "LIMIT 1", _
                                   ret_hasil, _
                                   ret_table)
        If ret_table.Rows.Count > 0 Then
            Try
                ' Adds one and left-pads to three digits: suffix 041 becomes 42, then 00042, then
                ' 042. A value that will not convert falls back to 001, as does an empty result.
                get_kode_baru = Right("000" & (CType(ret_table.Rows(0)(0), Integer) + 1), 3)
            Catch ex As Exception
                get_kode_baru = "001"
            End Try
        Else
            get_kode_baru = "001"
        End If
    End Function

    ''' <summary>
    ''' Writes the current user name into both input_by and update_by and takes both timestamps from
    ''' the database's NOW(), so a new row starts with matching creation and update stamps.
    ''' </summary>
    Sub set_simpan(ByVal id As String, ByVal nama As String, ByVal active As String)
        lib_data_remote.GetExecute("" & _
                                   "INSERT INTO " & _
                                   "tb_mst_msn (" & _
                                   "   id, " & _
                                   "   nama, " & _
                                   "   active, " & _
                                   "   input_by, " & _
                                   "   input_at, " & _
                                   "   update_by, " & _
                                   "   update_at" & _
                                   ") " & _
                                   "VALUES (" & _
                                   "   '" & sql_escape(id) & "'," & _
                                   "   '" & sql_escape(nama) & "'," & _
                                   "   '" & sql_escape(active) & "'," & _
                                   "   '" & sql_escape(var_user_nama) & "'," & _
                                   "   NOW()," & _
                                   "   '" & sql_escape(var_user_nama) & "'," & _
                                   "   NOW()" & _
                                   ")", _
                                    ret_hasil)
    End Sub

    ''' <summary>
    ''' Leaves input_by and input_at untouched and refreshes only the update stamps; an id that
    ''' matches no row changes nothing.
    ''' </summary>
    Sub set_ubah(ByVal id As String, ByVal nama As String, ByVal active As String)
        lib_data_remote.GetExecute("" & _
                                   "UPDATE tb_mst_msn SET " & _
                                   "   nama = '" & sql_escape(nama) & "'," & _
                                   "   active = '" & sql_escape(active) & "'," & _
                                   "   update_by = '" & sql_escape(var_user_nama) & "'," & _
                                   "   update_at = NOW() " & _
                                   "WHERE " & _
                                   "   id = '" & sql_escape(id) & "'", _
                                   ret_hasil)
    End Sub

    ''' <summary>
    ''' Selects every column of the row with this id into ret_table, where the caller reads it.
    ''' </summary>
    Sub get_data(ByVal id As String)
        lib_data_remote.GetExecute("" & _
                                   "SELECT " & _
                                   "   A.* " & _
                                   "FROM " & _
                                   "   tb_mst_msn A " & _
                                   "WHERE " & _
                                   "   A.id = '" & sql_escape(id) & "'", _
                                   ret_hasil, _
                                   ret_table)
    End Sub

    Function cek_data(ByVal id As String) As Boolean
        lib_data_remote.GetExecute("" & _
                                   "SELECT " & _
                                   "   A.id " & _
                                   "FROM " & _
                                   "   tb_mst_msn A " & _
                                   "WHERE " & _
                                   "   A.id = '" & sql_escape(id) & "'", _
                                   ret_hasil, _
                                   ret_table)
        ' Any returned row means the id already exists in the table.
        If ret_table.Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function

End Class
