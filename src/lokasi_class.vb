''' <summary>
''' Manages rows of the tb_sys_loc table (id, kota, provinsi, negara) by building SQL strings and
''' passing them to lib_data_remote.GetExecute. Every method sends its status through the shared
''' ret_hasil field. The queries reuse the shared ret_table, so each call replaces the rows from the
''' previous one. Text values go through escape_sql before they are put inside quoted SQL literals.
''' </summary>
Public Class lokasi_class
    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value stays inside its quoted literal. Nothing
    ''' is returned as is, and VB's &amp; operator then joins it as an empty string.
    ''' </summary>
    Private Function escape_sql(ByVal nilai As String) As String
        If nilai Is Nothing Then
            Return nilai
        End If
        Return nilai.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Reads the highest numeric three-character id suffix and adds one. For example, "041" becomes
    ''' 41 + 1 = 42, then "00042", and Right(…, 3) gives "042".
    ''' </summary>
    Function get_kode_baru() As String
        lib_data_remote.GetExecute("SELECT    RIGHT(id, 3) as id " & _
                                   "FROM    tb_sys_loc " & _
                                   "WHERE    RIGHT(id, 3) REGEXP '^[0-9]+$' " & _
                                   "ORDER BY    RIGHT(id, 3) DESC LIMIT 1", ret_hasil, ret_table)

        If ret_table.Rows.Count > 0 Then
            Try
                Return Microsoft.VisualBasic.Right("000" & CInt(ret_table.Rows(0).Item(0)) + 1, 3)

            Catch ex As Exception
                Return "001"
            End Try
        Else
            Return "001"

        End If
    End Function

    Sub set_simpan(ByVal id As String, ByVal kota As String, ByVal provinsi As String, ByVal negara As String)
        lib_data_remote.GetExecute("INSERT INTO tb_sys_loc (id, kota, provinsi, negara) VALUES ('" & escape_sql(id) & "','" & _
                                   escape_sql(kota) & "','" & _
                                   escape_sql(provinsi) & "','" & _
                                   escape_sql(negara) & "')", ret_hasil)
    End Sub

    ''' <summary>
    ''' The id is used only to find the row, so this method never changes an id.
    ''' </summary>
    Sub set_ubah(ByVal id As String, ByVal kota As String, ByVal provinsi As String, ByVal negara As String)
        lib_data_remote.GetExecute("UPDATE tb_sys_loc SET " & _
                                   "    kota = '" & escape_sql(kota) & "'," & _
                                   "    provinsi = '" & escape_sql(provinsi) & "'," & _
                                   "    negara = '" & escape_sql(negara) & "' " & _
                                   "WHERE " & _
                                   "    id = '" & escape_sql(id) & "'", ret_hasil)
    End Sub

    Sub get_data(ByVal id As String)
        lib_data_remote.GetExecute("SELECT " & _
                                   "    A.* " & _
                                   "FROM " & _
                                   "    tb_sys_loc A " & _
                                   "WHERE " & _
                                   "    A.id = '" & escape_sql(id) & "'", ret_hasil, ret_table)
    End Sub

    ''' <summary>
    ''' The result is True when at least one row has this id.
    ''' </summary>
    Function cek_data(ByVal id As String) As Boolean
        lib_data_remote.GetExecute("SELECT " & _
                                   "    A.id " & _
                                   "FROM " & _
                                   "    tb_sys_loc A " & _
                                   "WHERE " & _
                                   "    A.id = '" & escape_sql(id) & "'", ret_hasil, ret_table)

        If ret_table.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
