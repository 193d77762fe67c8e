' Reads and rewrites which modules and tabs a level may use, limited to the software named by
' var_software_id. Module rows live in tb_sys_oto_mdl, and tab rows live in tb_sys_oto_tab. The
' save methods fit one order: clear the modules and tabs, insert each module, then call
' pro_save_tab. pro_save_tab has to come last because it builds tab rows from module rows already
' stored for the level.
Imports ActDatabase
Public Class otorisasi_module_class
    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    Private Function sql_teks(ByVal nilai As String) As String
        Return Replace(Replace(nilai, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Lists each tab of the current software together with its modules, one row per module.
    ''' </summary>
    Sub get_module()
        lib_data_remote.GetExecute( _
        "SELECT " + _
        vbCrLf + "   A.nama AS nama_tab," + _
        vbCrLf + "   B.id AS id_module," + _
        vbCrLf + "   B.nama AS nama_module" + _
        vbCrLf + "FROM" + _
        vbCrLf + "   tb_sys_sfr_tab A" + _
        vbCrLf + "INNER JOIN" + _
        vbCrLf + "   tb_sys_sfr_tab_mdl B" + _
        vbCrLf + "ON A.id = B.id_tab" + _
        vbCrLf + "WHERE" + _
        vbCrLf + "   A.id_software = '" & sql_teks(var_software_id) & "'", _
        ret_hasil, ret_table)
    End Sub

    ''' <summary>
    ''' The LIKE prefix keeps only module ids that begin with var_software_id. For example, with S1,
    ''' the ids S101 and S1X both match.
    ''' </summary>
    Sub get_otorisasi(ByVal id_level As String)
        lib_data_remote.GetExecute( _
        "SELECT " + _
        vbCrLf + "   A.*" + _
        vbCrLf + "FROM" + _
        vbCrLf + "   tb_sys_oto_mdl A" + _
        vbCrLf + "WHERE" + _
        vbCrLf + "   A.id_level = '" & sql_teks(id_level) & "' AND" + _
        vbCrLf + "   A.id_module LIKE '" & sql_teks(var_software_id) & "%'", _
        ret_hasil, ret_table)
    End Sub

    ''' <summary>
    ''' Deleting only ids with the software prefix leaves this level's rows for other software
    ''' untouched.
    ''' </summary>
    Sub pro_clear_module(ByVal id_level As String)
        lib_data_remote.GetExecute( _
        "DELETE FROM tb_sys_oto_mdl" + _
        vbCrLf + "WHERE" + _
        vbCrLf + "   id_module LIKE '" & sql_teks(var_software_id) & "%' AND" + _
        vbCrLf + "   id_level = '" + sql_teks(id_level) & "'", _
        ret_hasil)
    End Sub
    Sub pro_clear_tab(ByVal id_level As String)
        lib_data_remote.GetExecute( _
        "DELETE FROM tb_sys_oto_tab" + _
        vbCrLf + "WHERE" + _
        vbCrLf + "   id_tab LIKE '" & sql_teks(var_software_id) & "%' AND" + _
        vbCrLf + "   id_level = '" + sql_teks(id_level) & "'", _
        ret_hasil)
    End Sub

    Sub pro_save_module(ByVal id_level As String, ByVal id_module As String)
        lib_data_remote.GetExecute( _
        "INSERT INTO tb_sys_oto_mdl" + _
        vbCrLf + "VALUES ('" & sql_teks(id_level) & "', '" & sql_teks(id_module) & "')", _
        ret_hasil)
    End Sub

    ''' <summary>
    ''' DISTINCT gives one row per tab. If modules M1 and M2 both sit under tab T, only one (level,
    ''' T) row is inserted. Tabs with no stored module get no row.
    ''' </summary>
    Sub pro_save_tab(ByVal id_level As String)
        lib_data_remote.GetExecute( _
        "INSERT INTO tb_sys_oto_tab" + _
        vbCrLf + "(id_level, id_tab)" + _
        vbCrLf + "SELECT DISTINCT" + _
        vbCrLf + "   '" & sql_teks(id_level) & "' as id_level," + _
        vbCrLf + "   C.id as id_tab" + _
        vbCrLf + "FROM" + _
        vbCrLf + "   tb_sys_oto_mdl A" + _
        vbCrLf + "INNER JOIN" + _
        vbCrLf + "   tb_sys_sfr_tab_mdl B" + _
        vbCrLf + "on A.id_module = B.id" + _
        vbCrLf + "INNER JOIN" + _
        vbCrLf + "   tb_sys_sfr_tab C" + _
        vbCrLf + "on B.id_tab = C.id" + _
        vbCrLf + "WHERE" + _
        vbCrLf + "   C.id_software = '" & sql_teks(var_software_id) & "' AND" + _
        vbCrLf + "   A.id_level = '" & sql_teks(id_level) & "'", _
        ret_hasil)
    End Sub
End Class
