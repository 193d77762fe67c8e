Imports ActSystem.Connection
Imports ActDatabase
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient



''' <summary>
''' Handles login data. get_user checks a name and password against the remote user tables, while
''' get_remember and save_remember read and overwrite the remembered credentials in the local config
''' database. As in main_class, results come back through the shared ret_hasil and ret_table fields.
''' </summary>
Public Class main_login_class

#Region " Variable "

    Public ret_hasil As String = ""
    Public ret_table As New DataTable

#End Region

    Private Function sql_text(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Matches on both nama and password, so a wrong name or password gives an empty ret_table. The
    ''' join adds the level's name as nama_level and drops users whose id_level has no tb_sys_lev
    ''' row.
    ''' </summary>
    Public Sub get_user(ByVal id_user As String, ByVal password As String)
        lib_data_remote.GetExecute("SELECT " & _
                      "    A.*," & _
                      "    B.nama AS nama_level " & _
                      "FROM " & _
                      "    tb_sys_lev_usr A " & _
                      "INNER JOIN " & _
                      "    tb_sys_lev B " & _
                      "ON A.id_level = B.id " & _
                      "WHERE " & _
                      "    A.nama = '" & _
                      sql_text(id_user) & _
                      "' AND " & _
                      "    A.password = '" & _
                      sql_text(password) & _
                      "'", ret_hasil, ret_table)
    End Sub

    Public Sub get_remember()
        ' Location is set again before every local query because lib_data_local is shared.
        lib_data_local.Location = var_path_config

        lib_data_local.GetExecute("SELECT " & _
                                  "    A.* " & _
                                  "FROM " & _
                                  "    tb_sys_usr A", ret_hasil, ret_table)
    End Sub

    Public Sub save_remember(ByVal id As String, ByVal password As String, ByVal remember As String)
        lib_data_local.Location = var_path_config

        ' Has no WHERE clause, so it overwrites every row of tb_sys_usr. Here only single quotes
        ' are doubled. Only ret_hasil is passed because an UPDATE returns no rows.
        lib_data_local.GetExecute("UPDATE tb_sys_usr SET " & _
                                  "    id = '" & _
                                  Replace(id, "'", "''") & _
                                  "', " & _
                                  "   password = '" & _
                                  Replace(password, "'", "''") & _
                                  "', " & _
                                  "   remember = '" & _
                                  Replace(remember, "'", "''") & _
                                  "'", ret_hasil)
    End Sub

End Class
