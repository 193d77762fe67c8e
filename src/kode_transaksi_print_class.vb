''' <summary>
''' Builds a filtered query over transaction codes joined to their groups and passes it, the target
''' table and the _hasil field to lib_data_remote.GetExecute; ret_hasil then exposes _hasil to the
''' caller.
''' </summary>
Public Class kode_transaksi_print_class

    Private _hasil As String = ""
    Private _table As New DataTable

    Public ReadOnly Property ret_hasil() As String
        Get
            Return Me._hasil
        End Get
    End Property
    Public ReadOnly Property ret_table() As DataTable
        Get
            Return Me._table
        End Get
    End Property

    ''' <summary>
    ''' Doubles backslashes and single quotes so a value can sit inside a quoted SQL literal.
    ''' </summary>
    Private Function esc_sql(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String, ByVal id_group As String, ByVal aktif As String)

        ' Wraps the filter in % wildcards: an empty id gives %%, which collapses to %, so every
        ' row matches; AB becomes %AB%.
        id = Replace("%" + id + "%", "%%", "%")
        nama = Replace("%" + nama + "%", "%%", "%")
        ' Aktif becomes Y% and Pasif becomes N%; the form's Y or N pass through unchanged as Y% or
        ' N%, and empty gives %.
        aktif = Replace(Replace(aktif, "Aktif", "Y"), "Pasif", "N") + "%"

        ' A group id gets no added wildcards, so only an empty one matches all groups.
        If id_group = "" Then id_group = "%"

        lib_data_remote.GetExecute("SELECT     B.id as id_group, " & _
                 "    B.nama as nama_group, " & _
                 "    A.id, " & _
                 "    A.nama, " & _
                 "    A.active, " & _
                 "    A.input_by, " & _
                 "    A.input_at, " & _
                 "    A.update_by, " & _
                 "    A.update_at " & _
                 "FROM     tb_sys_trs A INNER JOIN " & _
                 "    tb_sys_trs_grp B ON A.id_group = B.id " & _
                 "WHERE     A.id LIKE '" & esc_sql(id) & "' AND " & _
                 "    A.nama LIKE '" & esc_sql(nama) & "' AND " & _
                 "    B.id LIKE '" & esc_sql(id_group) & "' AND " & _
                 "    A.active LIKE '" & esc_sql(aktif) & "' " & _
                 "ORDER BY " & _
                 "    B.id, " & _
                 "    A.id ", _hasil, ref_table)

    End Sub

End Class
