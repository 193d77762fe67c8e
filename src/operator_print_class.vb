Imports ActDatabase

''' <summary>
''' Builds a filtered LIKE query on tb_mst_opr and fills the table passed in by the caller. _hasil
''' is handed to GetExecute alongside that table, and ret_hasil exposes it.
''' </summary>
Public Class operator_print_class

    Private _hasil As String = ""
    Public ReadOnly Property ret_hasil() As String
        Get
            Return _hasil
        End Get
    End Property

    Private _table As New DataTable
    Public ReadOnly Property ret_table() As DataTable
        Get
            Return _table
        End Get
    End Property

    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String, _
                              ByVal aktif As String)

        ' Wrapping in % and then collapsing "%%" turns an empty filter into a single "%" that
        ' matches everything: "" becomes "%%" and then "%". "A1" becomes "%A1%", a substring
        ' match.
        id = Replace("%" & id & "%", "%%", "%")
        nama = Replace("%" & nama & "%", "%%", "%")
        ' "Aktif" becomes "Y%" and "Pasif" becomes "N%", matching the Y/N active column; an empty
        ' status becomes "%" and matches both.
        aktif = Replace(Replace(aktif, "Aktif", "Y"), "Pasif", "N") & "%"

        ' Rows come back ordered by id, so the report lists operators in code order.
        lib_data_remote.GetExecute("SELECT " & _
                                        "    A.id, " & _
                                        "    A.nama, " & _
                                        "    A.active, " & _
                                        "    A.input_by, " & _
                                        "    A.input_at, " & _
                                        "    A.update_by, " & _
                                        "    A.update_at " & _
                                        "FROM " & _
                                        "    tb_mst_opr A " & _
                                        "WHERE " & _
                                        "    A.id LIKE '" & id & "' AND " & _
                                        "    A.nama LIKE '" & nama & "' AND " & _
                                        "    A.active LIKE '" & aktif & "' " & _
                                        "ORDER BY " & _
                                        "    A.id", _
                                        _hasil, ref_table)
    End Sub

End Class
