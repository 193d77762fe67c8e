''' <summary>
''' Feeds a paged browser of active rows from tb_mst_dfc, searching either the id or the nama
''' column. pro_ambil_data fills the caller's table with one page, while pro_hitung_total_data
''' counts every matching row so the caller can size its paging. Both methods pass _hasil to
''' lib_data_remote.GetExecute as the status holder, and callers read it through ret_hasil. The
''' count query also reuses _table, which ret_table exposes.
''' </summary>
Public Class defect_browser_class

    Private _hasil As String = ""
    Private _table As New DataTable

    Public ReadOnly Property ret_hasil As String
        Get
            Return _hasil
        End Get
    End Property

    Public ReadOnly Property ret_table As DataTable
        Get
            Return _table
        End Get
    End Property

    Public Sub pro_ambil_data(ByRef ref_table As DataTable, id As String, nama As String, limit As Integer, offset As Integer, order_by As String)

        ' Only an order_by of exactly "Id" searches by id; any other value searches by nama. The
        ' unused column becomes "%" so it matches any value. For example, "ab" becomes "%ab%", and
        ' an empty input becomes "%%", which is collapsed to "%".
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If

        ' Doubles backslashes and single quotes so the patterns can be placed inside the quoted
        ' SQL literals.
        id = Replace(Replace(id, "\", "\\"), "'", "''")
        nama = Replace(Replace(nama, "\", "\\"), "'", "''")

        ' Rows are ordered by id so that LIMIT and OFFSET give consistent pages. For example, a
        ' limit of 20 and an offset of 40 returns the third page.
        lib_data_remote.GetExecute(
        "SELECT " & _
        "   A.nama, " & _
        "   A.id" & _
        " FROM " & _
        "   tb_mst_dfc A" & _
        " WHERE " & _
        "   A.id LIKE '" & id & "' AND " & _
        "   A.nama LIKE '" & nama & "' AND " & _
        "   A.active = 'Y'" & _
        " ORDER BY A.id LIMIT " & limit & " OFFSET " & offset & "", _
        _hasil, ref_table)
    End Sub

    Public Function pro_hitung_total_data(id As String, nama As String, order_by As String) As Integer
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If

        id = Replace(Replace(id, "\", "\\"), "'", "''")
        nama = Replace(Replace(nama, "\", "\\"), "'", "''")

        lib_data_remote.GetExecute(
        "SELECT " & _
        "   COUNT(A.id) AS total_data" & _
        " FROM " & _
        "   tb_mst_dfc A" & _
        " WHERE " & _
        "   A.id LIKE '" & id & "' AND " & _
        "   A.nama LIKE '" & nama & "' AND " & _
        "   A.active = 'Y'", _
        _hasil, _table)

        ' On failure this returns 0, the same as when nothing matches. Callers must check
        ' ret_hasil to tell the two apart.
        If _hasil <> "SUKSES" Then Return 0
        ' COUNT returns a single row, and its value is converted to Integer on return.
        Return _table.Rows(0)("total_data")
    End Function
End Class
