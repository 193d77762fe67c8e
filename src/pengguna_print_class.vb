''' <summary>
''' Loads user accounts joined with their level names into the DataTable passed by reference,
''' filtered by id, name, active flag and level, and ordered by level then user id. Each filter
''' becomes a SQL LIKE pattern so that an empty filter matches every row. The outcome text is kept
''' in _hasil and exposed through ret_hasil.
''' </summary>
Public Class pengguna_print_class

    Private _hasil As String = ""

    Private _table As New DataTable

    ReadOnly Property ret_hasil() As String
        Get
            Return _hasil
        End Get
    End Property
    ReadOnly Property ret_table() As DataTable
        Get
            Return _table
        End Get
    End Property

    Private Function escape_sql(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String, ByVal aktif As String, ByVal id_level As String)

        ' Wraps the value in wildcards for a contains-match and collapses the doubled wildcard, so
        ' "12" gives "%12%" and an empty id gives "%".
        id = Replace("%" + id + "%", "%%", "%")
        nama = Replace("%" + nama + "%", "%%", "%")
        ' Maps the labels Aktif and Pasif to the flags Y and N plus a wildcard: "Aktif" gives
        ' "Y%", and an empty value gives "%".
        aktif = Replace(Replace(aktif, "Aktif", "Y"), "Pasif", "N") + "%"
        ' Only an empty level becomes a wildcard; any other value must match the level id exactly.
        If id_level = "" Then
            id_level = "%"
        End If

        Call lib_data_remote.GetExecute("" &
                            "SELECT " &
                            "   B.nama AS nama_level, " &
                            "   A.id, " &
                            "   A.nama, " &
                            "   A.active, " &
                            "   A.input_by, " &
                            "   A.input_at, " &
                            "   A.update_by, " &
                            "   A.update_at " &
                            "FROM " &
                            "   tb_sys_lev_usr A " &
                            "INNER JOIN " &
                            "   tb_sys_lev B ON A.id_level = B.id " &
                            "WHERE " &
                            "   A.id LIKE '" + escape_sql(id) + "' AND " &
                            "   A.nama LIKE '" + escape_sql(nama) + "' AND " &
                            "   A.active LIKE '" + escape_sql(aktif) + "' AND " &
                            "   A.id_level LIKE '" + escape_sql(id_level) + "' " &
                            "ORDER BY " &
                            "   B.id, " &
                            "   A.id", _hasil, ref_table)

    End Sub

End Class
