''' <summary>
''' Reads and writes operator records in tb_mst_opr through main_module.lib_data_remote.GetExecute,
''' building each SQL statement as text with values passed through sql_str. Every call passes the
''' shared ret_hasil, and the query calls also pass the shared ret_table, so a caller reads a result
''' after one call and before the next. get_kode_baru proposes the next three-digit id code and
''' cek_data tells whether an id exists. set_simpan and set_ubah insert or update a row, stamping it
''' with var_user_nama and the server's NOW().
''' </summary>
Public Class operator_class

    Public ret_hasil As String = ""
    ''' <summary>
    ''' All query methods reuse this table, so a later call overwrites the rows an earlier one left.
    ''' </summary>
    Public ret_table As DataTable = New DataTable

    Public Function get_kode_baru() As String
        ' Only ids whose last three characters are all digits count; sorting those suffixes in
        ' descending order and keeping one row gives the highest.
        main_module.lib_data_remote.GetExecute("SELECT " + _
                                               "   RIGHT(id, 3) as id " + _
                                               "FROM " + _
                                               "   tb_mst_opr " + _
                                               "WHERE " + _
                                               "   RIGHT(id, 3) REGEXP '^[0-9]+$' " + _
                                               "ORDER BY " + _
                                               "   RIGHT(id, 3) DESC " + _
                                               "LIMIT 1", _
                                               ret_hasil, ret_table)

        If (ret_table.Rows.Count > 0) Then
            Try
                ' Example: the suffix '041' converts to 41, and adding one gives 42; '000' & 42
                ' gives '00042', and Right keeps '042'. The + is applied before &, which binds
                ' less tightly.
                Return Right("000" & CInt(ret_table.Rows.Item(0).Item(0)) + 1, 3)
            Catch ex As Exception
                Return "001"
            End Try
        Else

            Return "001"
        End If

    End Function

    Public Sub set_simpan(ByVal id As String, ByVal nama As String, ByVal active As String)
        ' input_by and update_by both get the current user and both timestamps come from NOW(), so
        ' a new row starts with equal creation and update stamps.
        main_module.lib_data_remote.GetExecute("INSERT INTO tb_mst_opr " & _
                                        "(id, nama, active, input_by, input_at, update_by, update_at) " & _
                                        "VALUES " & _
                                        "('" & sql_str(id) & "'," & _
                                        "'" & sql_str(nama) & "'," & _
                                        "'" & sql_str(active) & "'," & _
                                        "'" & sql_str(var_user_nama) & "'," & _
                                        "NOW()," & _
                                        "'" & sql_str(var_user_nama) & "'," & _
                                        "NOW()" & _
                                        ")", _
                                        ret_hasil)
    End Sub

    Public Sub set_ubah(ByVal id As String, ByVal nama As String, ByVal active As String)
        ' Only nama, active and the update stamps change; input_by and input_at keep their insert
        ' values, and the row is matched by id.
        main_module.lib_data_remote.GetExecute("UPDATE tb_mst_opr " & _
                                        "SET " & _
                                        "    nama = '" & sql_str(nama) & "'," & _
                                        "    active = '" & sql_str(active) & "'," & _
                                        "    update_by = '" & sql_str(var_user_nama) & "'," & _
                                        "    update_at = NOW() " & _
                                        "WHERE " & _
                                        "    id = '" & sql_str(id) & "'", _
                                        ret_hasil)
    End Sub

    Public Sub get_data(ByVal id As String)
        main_module.lib_data_remote.GetExecute("SELECT " + _
                                                "    A.* " + _
                                                "FROM " + _
                                                "    tb_mst_opr A " + _
                                                "WHERE " + _
                                                "    A.id = '" + sql_str(id) + "'", _
                                                ret_hasil, ret_table)
    End Sub

    Public Function cek_data(ByVal id As String) As Boolean
        main_module.lib_data_remote.GetExecute("SELECT " + _
                                                "    A.id " + _
                                                "FROM " + _
                                                "    tb_mst_opr A " + _
                                                "WHERE " + _
                                                "    A.id = '" + sql_str(id) + "'", _
                                                ret_hasil, ret_table)

        ' Decides from the row count alone, so any matching row means the id already exists.
        If (ret_table.Rows.Count > 0) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Shared Function sql_str(ByVal value As String) As String
        ' Prepares a value for a single-quoted SQL literal: backslashes are doubled first, then
        ' each quote becomes two, so it's becomes it''s and a\b becomes a\\b.
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

End Class
