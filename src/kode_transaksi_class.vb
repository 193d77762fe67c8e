''' <summary>
''' Reads and writes rows of the tb_sys_trs table and looks up names in tb_sys_trs_grp, building
''' each SQL statement as text and running it through lib_data_remote.GetExecute. Every method
''' passes the shared ret_hasil and ret_table fields to that call, and the lookup methods then read
''' their answer from ret_table, so a caller should read those fields before starting the next query
''' on the same instance. Every string value is passed through sql_escape before it goes inside
''' single quotes. get_kode_baru supplies a three-character suffix, cek_data tests whether an id
''' exists, and set_simpan or set_ubah then inserts or updates the row.
''' </summary>
Public Class kode_transaksi_class
    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    ''' <summary>
    ''' Backslashes are doubled and each single quote becomes two, so O'Brien is sent as O''Brien
    ''' and a\b as a\\b inside the quoted literal. Nothing becomes an empty string, so the statement
    ''' still has a value between the quotes.
    ''' </summary>
    Private Function sql_escape(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    Function get_kode_baru() As String
        ' Only suffixes made of digits qualify. The sort compares text, which matches numeric
        ' order only when all suffixes have three characters.
        Call lib_data_remote.GetExecute("" & _
                                "SELECT  " & _
                                "  RIGHT(id, 3) as id " & _
                                "FROM  " & _
                                "  tb_sys_trs " & _
                                "WHERE " & _
                                "   RIGHT(id, 3) REGEXP '^[0-9]+$' " & _
                                "ORDER BY  " & _
                                "  RIGHT(id, 3) DESC " & _
                                "LIMIT 1", _
                                ret_hasil, ret_table)

        ' An empty result means no row has a numeric suffix yet, so numbering starts at "001".
        If ret_table.Rows.Count > 0 Then
            Try
                ' The addition runs before the concatenation. "041" gives 41 + 1 = 42, then
                ' "00042", and Right keeps "042". "999" gives 1000, then "0001000", and Right
                ' keeps "000".
                Return Right("000" & CInt(ret_table.Rows(0)(0)) + 1, 3)
            Catch ex As Exception
                ' A suffix that CInt cannot read falls back to "001".
                Return "001"
            End Try
        Else
            Return "001"
        End If
    End Function

    Sub set_simpan(ByVal id As String, _
                   ByVal nama As String, _
                   ByVal id_group As String, _
                   ByVal active As String)

        ' The current user's name goes into both input_by and update_by, and both timestamps come
        ' from the database server's NOW().
        Call lib_data_remote.GetExecute("" & _
                                "INSERT INTO tb_sys_trs (" & _
                                        "id, " & _
                                        "nama, " & _
                                        "id_group, " & _
                                        "active, " & _
                                        "input_by, " & _
                                        "input_at, " & _
                                        "update_by, " & _
                                        "update_at" & _
                                        ") " & _
                                    "VALUES (" & _
                                        "'" & sql_escape(id) & "'," & _
                                        "'" & sql_escape(nama) & "'," & _
                                        "'" & sql_escape(id_group) & "'," & _
                                        "'" & sql_escape(active) & "'," & _
                                        "'" & sql_escape(var_user_nama) & "'," & _
                                        "NOW()," & _
                                        "'" & sql_escape(var_user_nama) & "'," & _
                                        "NOW()" & _
                                        ")", _
                                ret_hasil)
    End Sub

    Sub set_ubah(ByVal id As String, _
                 ByVal nama As String, _
                 ByVal id_group As String, _
                 ByVal active As String)

        ' Rows are matched on id, which is never changed here, and input_by and input_at keep
        ' their original values.
        Call lib_data_remote.GetExecute("" & _
                                "UPDATE tb_sys_trs " & _
                                       "SET " & _
                                       "    nama = '" & sql_escape(nama) & "'," & _
                                       "    id_group = '" & sql_escape(id_group) & "'," & _
                                       "    active = '" & sql_escape(active) & "'," & _
                                       "    update_by = '" & sql_escape(var_user_nama) & "'," & _
                                       "    update_at = NOW() " & _
                                       "WHERE " & _
                                       "    id = '" & sql_escape(id) & "'", _
                                ret_hasil)
    End Sub

    Sub get_data(ByVal id As String)
        ' Loads every column of the matching row into ret_table, which has no rows when the id
        ' does not exist.
        Call lib_data_remote.GetExecute("" & _
                                "SELECT " & _
                                "    A.* " & _
                                "FROM " & _
                                "    tb_sys_trs A " & _
                                "WHERE " & _
                                "    A.id = '" & sql_escape(id) & "'", _
                                ret_hasil, ret_table)
    End Sub

    Function cek_data(ByVal id As String) As Boolean
        Call lib_data_remote.GetExecute("" & _
                                "SELECT " & _
                                "    A.id " & _
                                "FROM " & _
                                "    tb_sys_trs A " & _
                                "WHERE " & _
                                "    A.id = '" & sql_escape(id) & "'", _
                                ret_hasil, ret_table)

        ' Returns True when at least one row carries this id.
        If ret_table.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Sub get_nama_group(ByVal id As String)
        ' Looks in the group table, not tb_sys_trs. When the id matches, the group name is in the
        ' nama column of ret_table.
        Call lib_data_remote.GetExecute("" & _
                                "SELECT " & _
                                "    A.nama " & _
                                "FROM " & _
                                "    tb_sys_trs_grp A " & _
                                "WHERE " & _
                                "    A.id = '" & sql_escape(id) & "'", _
                                ret_hasil, ret_table)
    End Sub
End Class
