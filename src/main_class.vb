Imports ActSystem.Connection
Imports ActDatabase
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient



''' <summary>
''' Runs read-only queries for general settings and access rights. Settings held in the local config
''' database go through lib_data_local, while company, period and authorization data go through
''' lib_data_remote. Every method passes the same public ret_hasil and ret_table fields to
''' GetExecute, so a caller should read each query's output from them before making the next call on
''' the same instance.
''' </summary>
Public Class main_class

#Region " Variable "

    Public ret_hasil As String = ""
    Public ret_table As New DataTable

#End Region

    ''' <summary>
    ''' Doubles each backslash and then each single quote so a value can sit inside a quoted SQL
    ''' literal; for example a\b'c becomes a\\b''c. Callers still add the surrounding quotes
    ''' themselves.
    ''' </summary>
    Private Function sql_text(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    '=========================
    ' DATA UMUM
    '=========================
    Public Sub get_database_parameters()
        ' Points the shared local connection at var_path_config before each local query, because
        ' Location may have been changed elsewhere.
        lib_data_local.Location = var_path_config

        lib_data_local.GetExecute("SELECT * FROM tb_sys_con", ret_hasil, ret_table)
    End Sub

    Public Sub get_company()
        lib_data_remote.GetExecute("SELECT * FROM tb_sys_cpy", ret_hasil, ret_table)
    End Sub

    Public Sub get_printer()
        lib_data_local.Location = var_path_config

        lib_data_local.GetExecute("SELECT * FROM tb_sys_rpt", ret_hasil, ret_table)
    End Sub

    Public Sub get_periode()
        lib_data_remote.GetExecute("SELECT * FROM tb_sys_cpy_brc_prd", ret_hasil, ret_table)
    End Sub

    '=========================
    ' DATA OTORISASI
    '=========================

    Public Sub get_otorisasi_tab(ByVal id_level As String, ByVal id_software As String)
        ' Returns the tab ids granted to a level, keeping only tabs whose tb_sys_sfr_tab row
        ' belongs to the given software. The inner join drops grants whose tab id is missing from
        ' that table.
        lib_data_remote.GetExecute("SELECT " & _
                                  "    A.id_tab " & _
                                  "FROM " & _
                                  "    tb_sys_oto_tab A " & _
                                  "INNER JOIN " & _
                                  "    tb_sys_sfr_tab B " & _
                                  "ON A.id_tab = B.id " & _
                                  "WHERE " & _
                                  "    A.id_level = '" & _
                                  sql_text(id_level) & _
                                  "' AND " & _
                                  "    B.id_software = '" & _
                                  sql_text(id_software) & _
                                  "'", ret_hasil, ret_table)
    End Sub

    Public Sub get_otorisasi_module(ByVal id_level As String, ByVal id_software As String)
        ' Module grants carry no software id, so the query joins from module to tab to reach
        ' id_software, and sorts by id_module.
        lib_data_remote.GetExecute("SELECT " & _
                                  "    A.id_module " & _
                                  "FROM " & _
                                  "    tb_sys_oto_mdl A " & _
                                  "INNER JOIN " & _
                                  "    tb_sys_sfr_tab_mdl B " & _
                                  "ON A.id_module = B.id " & _
                                  "INNER JOIN " & _
                                  "    tb_sys_sfr_tab C " & _
                                  "ON B.id_tab = C.id " & _
                                  "WHERE " & _
                                  "    A.id_level = '" & _
                                  sql_text(id_level) & _
                                  "' AND " & _
                                  "    C.id_software = '" & _
                                  sql_text(id_software) & _
                                  "' ORDER BY " & _
                                  "    A.id_module", ret_hasil, ret_table)
    End Sub


End Class
