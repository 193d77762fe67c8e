''' <summary>
''' Writes a new password for the user row matched by name, recording who changed it and when, and
''' leaves the outcome text of the remote call in ret_hasil.
''' </summary>
Public Class ganti_password_class

    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    ''' <summary>
    ''' Backslashes are doubled before quotes, so O'Br\ becomes O''Br\\.
    ''' </summary>
    Private Function escape_sql(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Public Sub set_simpan(ByVal nama As String, ByVal password As String)

        Call lib_data_remote.GetExecute("" &
                    "UPDATE tb_sys_lev_usr SET " &
                    "   password = '" + escape_sql(Trim(password)) + "'," &
                    "   update_by = '" & var_user_nama & "'," &
                    "   update_at = '" & lib_setting.GetDateTime & "' " &
                    "WHERE " &
                    "   nama = '" & escape_sql(nama) & "'", _
         ret_hasil)
    End Sub

End Class
