''' <summary>
''' Queries active rows of tb_sys_lev for a paged browser. One method fetches a page of nama and id
''' into the caller's table, and the other counts all matches under the same filter. The status of
''' the last query stays in _hasil and is exposed by ret_hasil.
''' </summary>
Public Class level_browser_class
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

    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String, _
        ByVal limit As Integer, ByVal offset As Integer, ByVal order_by As String)
        ' Backslashes and single quotes are doubled so the values can sit inside the single-quoted
        ' LIKE literals below.
        id = Replace(Replace(id, "\", "\\"), "'", "''")
        nama = Replace(Replace(nama, "\", "\\"), "'", "''")

        ' Only one field is filtered: order_by "Id" searches id, otherwise nama is searched, and
        ' the other field gets "%". Id "ab" becomes "%ab%"; an empty id gives "%%", which
        ' collapses to "%" so every row matches.
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If

        lib_data_remote.GetExecute("SELECT " & _
            "   A.nama, " & _
            "   A.id " & _
            "FROM " & _
            "   tb_sys_lev A " & _
            "WHERE " & _
            "   A.id LIKE '" & id & "' AND " & _
            "   A.nama LIKE '" & nama & "' AND " & _
            "   A.active = 'Y' ORDER BY A.id LIMIT " & limit & " OFFSET " & offset & "", _
            _hasil, ref_table)
    End Sub

    Public Function pro_hitung_total_data(ByVal id As String, ByVal nama As String, ByVal order_by As String) As Integer
        id = Replace(Replace(id, "\", "\\"), "'", "''")
        nama = Replace(Replace(nama, "\", "\\"), "'", "''")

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
            "   tb_sys_lev A " & _
            "WHERE " & _
            "   A.id LIKE '" & id & "' AND " & _
            "   A.nama LIKE '" & nama & "' AND " & _
            "   A.active = 'Y'", _
            _hasil, _table)

        ' A failed query yields 0 instead of reading row 0. On success, the count table is also
        ' what ret_table returns.
        If _hasil <> "SUKSES" Then Return 0
        Return CInt(_table.Rows(0).Item("total_data"))
    End Function
End Class
