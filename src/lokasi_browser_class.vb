''' <summary>
''' Looks up rows of the location table tb_sys_loc by a substring filter on one column, either one
''' page of rows or a count of matches. Both query methods build the same LIKE patterns, put them
''' into SQL text with quotes escaped, and run it through lib_data_remote.GetExecute, which writes a
''' status into _hasil and rows into a table. A caller usually pairs pro_hitung_total_data, which
''' gives the page count, with pro_ambil_data for each page. The two filter blocks must stay the
''' same, or the totals will not match the pages.
''' </summary>
Public Class lokasi_browser_class

    ''' <summary>
    ''' Status of the last GetExecute call from either method, read through ret_hasil; "SUKSES"
    ''' means the query succeeded.
    ''' </summary>
    Private _hasil As String = ""
    ''' <summary>
    ''' Filled only by the count query, so ret_table shows the count row, not the page rows.
    ''' </summary>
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

    Private Shared Function escape_sql(ByVal value As String) As String
        ' Backslashes are doubled first, then single quotes, so O'Neil becomes O''Neil inside the
        ' quoted literal.
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' order_by only picks which column is filtered; the other three become "%" and match any
    ''' value. Rows come in id order, so pages do not overlap.
    ''' </summary>
    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal kota As String, ByVal provinsi As String, ByVal negara As String, ByVal limit As Integer, ByVal offset As Integer, ByVal order_by As String)
        If order_by = "Id" Then
            ' Wrapping in % gives a contains-match: "12" becomes "%12%", while an empty filter
            ' gives "%%" and then "%", which matches every id.
            id = Replace("%" & id & "%", "%%", "%")
            kota = "%"
            provinsi = "%"
            negara = "%"
        ElseIf order_by = "Kota" Then
            id = "%"
            kota = Replace("%" & kota & "%", "%%", "%")
            provinsi = "%"
            negara = "%"
        ElseIf order_by = "Provinsi" Then
            id = "%"
            kota = "%"
            provinsi = Replace("%" & provinsi & "%", "%%", "%")
            negara = "%"
        Else
            id = "%"
            kota = "%"
            provinsi = "%"
            ' Any order_by other than the three names, Nothing included, filters on negara.
            negara = Replace("%" & negara & "%", "%%", "%")
        End If

        ' Rows go into the caller's ref_table and not into _table, so ret_table is left unchanged.
        lib_data_remote.GetExecute("SELECT " & _
                            "   A.id, " & _
                            "   A.kota, " & _
                            "   A.provinsi, " & _
                            "   A.negara " & _
                            "FROM " & _
                            "   tb_sys_loc A " & _
                            "WHERE " & _
                            "   A.id LIKE '" & escape_sql(id) & "' AND " & _
                            "   A.kota LIKE '" & escape_sql(kota) & "' AND " & _
                            "   A.provinsi LIKE '" & escape_sql(provinsi) & "' AND " & _
                            "   A.negara LIKE '" & escape_sql(negara) & "'" & _
                                            " ORDER BY A.id LIMIT " & limit & " OFFSET " & offset & "", _
                                            _hasil, ref_table)
    End Sub

    Public Function pro_hitung_total_data(ByVal id As String, ByVal kota As String, ByVal provinsi As String, ByVal negara As String, ByVal order_by As String) As Object
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            kota = "%"
            provinsi = "%"
            negara = "%"
        ElseIf order_by = "Kota" Then
            id = "%"
            kota = Replace("%" & kota & "%", "%%", "%")
            provinsi = "%"
            negara = "%"
        ElseIf order_by = "Provinsi" Then
            id = "%"
            kota = "%"
            provinsi = Replace("%" & provinsi & "%", "%%", "%")
            negara = "%"
        Else
            id = "%"
            kota = "%"
            provinsi = "%"
            negara = Replace("%" & negara & "%", "%%", "%")
        End If

        lib_data_remote.GetExecute("SELECT " & _
                         "   COUNT(A.id) AS total_data " & _
                         "FROM " & _
                         "   tb_sys_loc A " & _
                         "WHERE " & _
                         "   A.id LIKE '" & escape_sql(id) & "' AND " & _
                         "   A.kota LIKE '" & escape_sql(kota) & "' AND " & _
                         "   A.provinsi LIKE '" & escape_sql(provinsi) & "' AND " & _
                         "   A.negara LIKE '" & escape_sql(negara) & "'", _
                         _hasil, _table)
        ' On failure the result is 0, the same as for no matches, so a caller needs ret_hasil to
        ' tell the two apart.
        If _hasil <> "SUKSES" Then Return 0
        ' COUNT without GROUP BY always returns exactly one row, so Rows(0) is there once the
        ' query succeeds.
        Return _table.Rows(0).Item("total_data")
    End Function

End Class
