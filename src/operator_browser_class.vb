''' <summary>
''' Looks up active operators in tb_mst_opr by either an id or a name pattern, running SQL through
''' lib_data_remote.GetExecute. pro_ambil_data fills the caller's table with one page of rows
''' ordered by id. pro_hitung_total_data runs the same filter as a count into the shared _table and
''' returns that count. Both methods write the status text into _hasil, which ret_hasil exposes.
''' </summary>
Public Class operator_browser_class

    Private _hasil As String = ""
    Private _table As New DataTable
    Sub pro_ambil_data(ByRef ref_table As DataTable, id As String, nama As String, limit As Integer, offset As Integer, order_by As String)
        ' Only one column is filtered at a time, and the other gets a bare "%". The "%%" replace
        ' makes empty input a single "%": "" becomes "%%" and then "%", while "ab" becomes "%ab%".
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If
        ' Doubling backslashes and single quotes keeps the value inside the quoted LIKE literal,
        ' so O'Neil becomes O''Neil.
        id = Replace(Replace(id, "\", "\\"), "'", "''")
        nama = Replace(Replace(nama, "\", "\\"), "'", "''")

        lib_data_remote.GetExecute("SELECT " & _
                                   "   A.nama, " & _
                                   "   A.id " & _
                                   "FROM " & _
                                   "   tb_mst_opr A " & _
                                   "WHERE " & _
                                   "   A.id LIKE '" & id & "' AND " & _
                                   "   A.nama LIKE '" & nama & "' AND " & _
                                   "   A.active = 'Y' " & _
                                   "ORDER BY A.id LIMIT " & limit & _
                                   " OFFSET " & offset & "", _
                                   _hasil, _
                                   ref_table)
    End Sub
    Function pro_hitung_total_data(id As String, nama As String, order_by As String) As Integer
        ' This filter mirrors pro_ambil_data so the total matches the paged rows.
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If
        id = Replace(Replace(id, "\", "\\"), "'", "''")
        nama = Replace(Replace(nama, "\", "\\"), "'", "''")

        lib_data_remote.GetExecute("SELECT " & _
                                   "   COUNT(A.id) AS total_data " & _
                                   "FROM " & _
                                   "   tb_mst_opr A " & _
                                   "WHERE " & _
                                   "   A.id LIKE '" & id & "' AND " & _
                                   "   A.nama LIKE '" & nama & "' AND " & _
                                   "   A.active = 'Y'", _
                                   _hasil, _
                                   _table)

        ' Any status other than "SUKSES" returns 0. Otherwise the first row's total_data is
        ' converted implicitly to Integer.
        If _hasil <> "SUKSES" Then Return 0
        Return _table.Rows(0).Item("total_data")
    End Function

    ReadOnly Property ret_hasil() As String
        Get
            Return _hasil
        End Get
    End Property

    Public ReadOnly Property ret_table() As DataTable
        Get
            Return _table
        End Get
    End Property
End Class
