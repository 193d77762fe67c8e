''' <summary>
''' Builds and runs the two queries behind a paged picker over active rows of tb_sys_trs joined to
''' their group: one counts the matching rows, the other fetches one page of nama and id. Both use
''' the same filter, a LIKE on either id or nama chosen by order_by plus an optional group id, with
''' values passed through sql_escape before they go into the SQL text. The caller counts first to
''' size the pages, then fetches each page by limit and offset. The last query's status is kept in
''' _hasil and exposed as ret_hasil, and the count's result table as ret_table.
''' </summary>
Public Class kode_transaksi_browser_class
#Region "Data"
    Private _hasil As String = ""
    Private _table As DataTable = New DataTable
#End Region

    Public ReadOnly Property ret_hasil() As String
        Get
            Return _hasil
        End Get
    End Property
    Public ReadOnly Property ret_table() As DataTable
        Get
            Return _table
        End Get
    End Property

    ''' <summary>
    ''' Backslashes and single quotes are doubled, so a'b\ becomes a''b\\. The % and _ characters
    ''' are left alone and still act as LIKE wildcards.
    ''' </summary>
    Private Function sql_escape(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, _
                              ByVal nama As String, ByVal id_group As String, ByVal limit As Integer, _
                              ByVal offset As Integer, ByVal order_by As String)
        ' Only the field named by order_by is filtered, and the other matches anything. The
        ' comparison is case-sensitive, so only "Id", the grid's header, selects the id field.
        If order_by = "Id" Then
            ' The value is wrapped in % on both sides for a contains match: "12" becomes "%12%".
            ' An empty value gives "%%", which the Replace turns into "%", so it matches
            ' everything.
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If
        ' An empty group id turns into "%", which places no limit on the group.
        If id_group = "" Then
            id_group = "%"
        End If
        ' order_by only picks the filter field. Rows come in id order, so pages do not overlap.
        lib_data_remote.GetExecute("SELECT " & _
                                        "   A.nama, " & _
                                        "   A.id " & _
                                    "FROM " & _
                                        "   tb_sys_trs A " & _
                                        "INNER JOIN " & _
                                        "   tb_sys_trs_grp B " & _
                                        "ON A.id_group = B.id " & _
                                    "WHERE " & _
                                        "   A.id LIKE '" & sql_escape(id) & "' " & _
                                        "AND " & _
                                        "   A.nama LIKE '" & sql_escape(nama) & "' " & _
                                        "AND " & _
                                        "   A.id_group LIKE '" & sql_escape(id_group) & "' " & _
                                        "AND " & _
                                        "   A.active = 'Y' " & _
                                    "ORDER BY A.id LIMIT " & limit & " OFFSET " & offset & "", _
                                   _hasil, _
                                   ref_table)
    End Sub
    Public Function pro_hitung_total_data(ByVal id As String, _
                              ByVal nama As String, ByVal id_group As String, ByVal order_by As String) As Integer
        ' This is the same filter as in pro_ambil_data, so the total and the pages match.
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If
        If id_group = "" Then
            id_group = "%"
        End If
        lib_data_remote.GetExecute("SELECT " & _
                                        "   COUNT(A.id) AS total_data " & _
                                    "FROM " & _
                                        "   tb_sys_trs A " & _
                                        "INNER JOIN " & _
                                        "   tb_sys_trs_grp B " & _
                                        "ON A.id_group = B.id " & _
                                    "WHERE " & _
                                        "   A.id LIKE '" & sql_escape(id) & "' " & _
                                        "AND " & _
                                        "   A.nama LIKE '" & sql_escape(nama) & "' " & _
                                        "AND " & _
                                        "   B.id LIKE '" & sql_escape(id_group) & "' " & _
                                        "AND " & _
                                        "   A.active = 'Y'", _
                                   _hasil, _
                                   _table)
        ' A failed query reports 0 rows, so the caller's page count becomes 0.
        If _hasil <> "SUKSES" Then Return 0
        ' COUNT always returns exactly one row, so row 0 always holds the total under the alias
        ' total_data.
        Return _table.Rows(0).Item("total_data")
    End Function

End Class
