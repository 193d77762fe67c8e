''' <summary>
''' Looks up active customers in tb_mst_cst by an id or name pattern for a paged browser.
''' pro_ambil_data loads one page of name and id into the caller's table, and pro_hitung_total_data
''' counts every match under the same filter so the number of pages can be worked out. Both build
''' the same LIKE patterns and hand the SQL to lib_data_remote.GetExecute, which writes a status
''' into _hasil. ret_hasil exposes the last status, and ret_table exposes the table used for the
''' count.
''' </summary>
Public Class customer_browser_class
    Private _hasil As String = ""
    Private _table As New DataTable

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
    ''' Doubles backslashes and single quotes so the value stays inside its quoted literal, e.g.
    ''' O'Neil\ becomes O''Neil\\.
    ''' </summary>
    Private Shared Function escape_sql(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function
    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String, ByVal limit As Integer, ByVal offset As Integer, ByVal order_by As String)
        ' order_by only chooses which column is filtered; the other column gets a bare % and so
        ' matches every row. Rows are always sorted by A.id.
        If order_by = "Id" Then
            ' Wraps the input in %, then collapses %% to %, so "ab" gives %ab% and an empty id
            ' gives %, which matches all ids.
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If
        id = escape_sql(id)
        nama = escape_sql(nama)

        ' Paging is done in SQL: limit is the page size and offset the number of rows to skip. The
        ' status goes to _hasil, but the rows go to ref_table, not _table.
        lib_data_remote.GetExecute("SELECT " & _
                      "   A.nama, " & _
                      "   A.id " & _
                      "FROM " & _
                      "   tb_mst_cst A " & _
                      "WHERE " & _
                      "   A.id " & _
                      "   LIKE '" & id & "' AND " & _
                      "   A.nama " & _
                      "   LIKE '" & nama & "' AND " & _
                      "   A.active = 'Y' " & _
                      "ORDER BY A.id LIMIT " & limit & " OFFSET " & offset & "", _
                      _hasil, _
                      ref_table)

    End Sub
    Public Function pro_hitung_total_data(ByVal id As String, ByVal nama As String, ByVal order_by As String) As Integer

        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If
        id = escape_sql(id)
        nama = escape_sql(nama)

        lib_data_remote.GetExecute("SELECT " & _
                 "   COUNT(A.id) AS total_data " & _
                 "FROM " & _
                 "   tb_mst_cst A " & _
                 "WHERE " & _
                 "   A.id " & _
                 "   LIKE '" & id & "' AND " & _
                 "   A.nama " & _
                 "   LIKE '" & nama & "' AND " & _
                 "   A.active = 'Y' ", _
                      _hasil, _
                      _table)

        ' Any status other than SUKSES yields 0, so a failed query looks the same as having no
        ' matches.
        If _hasil <> "SUKSES" Then Return 0
        ' COUNT always returns one row, so the total is read from row 0.
        Return _table.Rows(0).Item("total_data")

    End Function
End Class
