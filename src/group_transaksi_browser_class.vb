''' <summary>
''' Lists and counts rows of tb_sys_trs_grp through lib_data_remote.GetExecute, filtering by id or
''' by nama. Both methods build the same filter, so a page of rows and its total agree. Each call
''' overwrites the status read through ret_hasil, and only the count query fills ret_table.
''' </summary>
Public Class group_transaksi_browser_class

    Public ReadOnly Property ret_hasil() As String
        Get
            Return _hasil
        End Get
    End Property
    Private _hasil As String = ""

    Public ReadOnly Property ret_table() As DataTable
        Get
            Return _table
        End Get
    End Property
    Private _table As New DataTable

    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String, ByVal limit As Integer, ByVal offset As Integer, ByVal order_by As String)
        ' When order_by is "Id" only id is filtered and nama matches anything, otherwise the
        ' reverse. Wrapping the term in % makes a substring match, and the Replace collapses an
        ' empty term: "" becomes "%", while "A1" becomes "%A1%".
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If
        ' Rows are always sorted by id, whichever field is filtered, so LIMIT and OFFSET page
        ' through a stable order.
        lib_data_remote.GetExecute("SELECT " & _
         "   A.nama, " & _
         "   A.id " & _
         "FROM " & _
         "   tb_sys_trs_grp A " & _
         "WHERE " & _
         "   A.id LIKE '" & escape_sql(id) & "' AND " & _
         "   A.nama LIKE '" & escape_sql(nama) & "' " & _
         "ORDER BY A.id LIMIT " & limit & " OFFSET " & offset & "", _hasil, ref_table)
    End Sub

    Public Function pro_hitung_total_data(ByVal id As String, ByVal nama As String, ByVal order_by As String) As Integer
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If
        lib_data_remote.GetExecute("SELECT " & _
         "   COUNT(A.id) AS total_data " & _
         "FROM " & _
         "   tb_sys_trs_grp A " & _
         "WHERE " & _
         "   A.id LIKE '" & escape_sql(id) & "' AND " & _
         "   A.nama LIKE '" & escape_sql(nama) & "'", _hasil, _table)
        ' A failed query returns 0 here instead of reading row 0 of the result.
        If _hasil <> "SUKSES" Then Return 0
        Dim hasil As Integer = _table.Rows(0).Item("total_data")
        Return hasil
    End Function

    Private Shared Function escape_sql(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

End Class
