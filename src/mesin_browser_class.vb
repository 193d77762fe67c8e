''' <summary>
''' Lists active tb_mst_msn records for a browser, filtering by id or by nama depending on order_by.
''' pro_ambil_data fills the caller's DataTable with one page of nama and id, and
''' pro_hitung_total_data counts matches using the same filter. Both reset _hasil and pass it to
''' lib_data_remote.GetExecute, then treat it as a status, which ret_hasil exposes. The count query
''' fills the shared _table, so ret_table holds the last count result.
''' </summary>
Public Class mesin_browser_class
    Private _hasil As String = ""
    Private _table As New DataTable()
    '------------------------------------------------------------------------
    Public ReadOnly Property ret_hasil As String
        Get
            Return _hasil
        End Get
    End Property
    '------------------------------------------------------------------------
    Public ReadOnly Property ret_table As DataTable
        Get
            Return _table
        End Get
    End Property
    '------------------------------------------------------------------------
    Public Sub pro_ambil_data(ByRef ref_table As DataTable, id As String, nama As String, limit As Integer, offset As Integer, order_by As String)
        'reset variable hasil agar tdk ada pesan ambigu
        _hasil = ""
        If order_by = "Id" Then
            'Clear field lain
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            'Clear field lain
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If
        ' Doubles backslashes and single quotes so the value fits inside the quoted LIKE literal.
        id = Replace(Replace(id, "\", "\\"), "'", "''")
        nama = Replace(Replace(nama, "\", "\\"), "'", "''")
        lib_data_remote.GetExecute("SELECT" & _
                "    A.nama," & _
                "    A.id " & _
                "FROM" & _
                "    tb_mst_msn A " & _
                "WHERE" & _
                "    A.id LIKE '" & id & "' AND" & _
                "    A.nama LIKE '" & nama & "' AND" & _
                "    A.active = 'Y' " & _
                "ORDER BY A.id LIMIT " & limit & " OFFSET " & offset & "" _
                , _hasil, ref_table)
    End Sub
    '------------------------------------------------------------------------
    Public Function pro_hitung_total_data(id As String, nama As String, order_by As String) As Integer
        'reset variable hasil agar tdk ada pesan ambigu
        _hasil = ""
        If order_by = "Id" Then
            'Clear field lain
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            'Clear field lain
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If
        id = Replace(Replace(id, "\", "\\"), "'", "''")
        nama = Replace(Replace(nama, "\", "\\"), "'", "''")
        lib_data_remote.GetExecute("SELECT" & _
                "    COUNT(A.id) AS total_data " & _
                "FROM" & _
                "    tb_mst_msn A " & _
                "WHERE" & _
                "    A.id LIKE '" & id & "' AND" & _
                "    A.nama LIKE '" & nama & "' AND" & _
                "    A.active = 'Y'" _
                , _hasil, _table)
        ' A failed query and zero matches both return 0, and only ret_hasil tells them apart.
        If _hasil <> "SUKSES" Then Return 0
        ' COUNT returns a single row, so row 0 holds the total.
        Return _table.Rows(0).Item("total_data")
    End Function
    '------------------------------------------------------------------------
End Class
