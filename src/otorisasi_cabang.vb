' Lets a user choose which branches from tb_sys_cpy_brc a level may use, stored as level/branch
' pairs in tb_sys_oto_brc. On load, the form lists every branch in a grid and ticks the ones
' already linked to int_id_level. On save, it deletes all of that level's pairs and then inserts
' one pair per ticked row. int_id_level must be set before the form loads, because both the
' queries and the save use it. The data class hands results back through its public ret_hasil and
' ret_table fields, and every call reuses them.
Imports ActDatabase
Imports System.Windows.Forms

Public Class otorisasi_cabang_class
    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    ''' <summary>
    ''' Doubles each backslash and then each single quote, so O'Neil becomes O''Neil before it is
    ''' placed between single quotes in the SQL text.
    ''' </summary>
    Private Function sql_teks(ByVal nilai As String) As String
        Return Replace(Replace(nilai, "\", "\\"), "'", "''")
    End Function

    Sub pro_ambil_cabang()
        lib_data_remote.GetExecute( _
        "SELECT     A.id, " + _
        vbCrLf + "   A.nama" + _
        vbCrLf + "FROM     tb_sys_cpy_brc A" + _
        vbCrLf + "ORDER BY     A.id", ret_hasil, ret_table)
    End Sub

    ''' <summary>
    ''' Returns only branches that have a row for this level, with the branch name taken from the
    ''' join on the branch id.
    ''' </summary>
    Sub pro_ambil_by_level(ByVal id_level As String)
        lib_data_remote.GetExecute( _
        "SELECT     A.id_cabang, " + _
        vbCrLf + "   B.nama as nama_cabang" + _
        vbCrLf + "FROM     tb_sys_oto_brc A" + _
        vbCrLf + "INNER JOIN     tb_sys_cpy_brc B" + _
        vbCrLf + "ON A.id_cabang = B.id" + _
        vbCrLf + "WHERE     A.id_level = '" & sql_teks(id_level) & "'" + _
        vbCrLf + "ORDER BY     A.id_cabang", _
        ret_hasil, ret_table)
    End Sub

    Sub pro_clear(ByVal id_level As String)
        lib_data_remote.GetExecute( _
        "DELETE FROM tb_sys_oto_brc" + _
        vbCrLf + "WHERE id_level = '" & sql_teks(id_level) & "'", _
        ret_hasil)
    End Sub

    ''' <summary>
    ''' The values have no column list, so they follow the table's own column order: level first,
    ''' then branch.
    ''' </summary>
    Sub pro_simpan(ByVal id_level As String, ByVal id_cabang As String)
        lib_data_remote.GetExecute( _
        "INSERT INTO tb_sys_oto_brc" + _
        vbCrLf + "VALUES ('" & sql_teks(id_level) & "', '" & sql_teks(id_cabang) & "')", _
        ret_hasil)
    End Sub

End Class
Public Class otorisasi_cabang_form
    Dim lib_main As New otorisasi_cabang_class
    Dim tbl_main As New DataTable
    Public int_id_level As String = ""
    Public int_nama_level As String = ""
    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblLevel.Text = "Level : " & int_id_level & " | " & int_nama_level
        lib_main.pro_ambil_cabang()
        tbl_main = lib_main.ret_table
        ' Grid row i is filled from table row i because each pass adds exactly one row. Column 1
        ' holds the id, column 2 holds the name, and column 0 is left for the tick.
        For i = 0 To tbl_main.Rows.Count - 1
            With dgvCabang
                .Rows.Add()
                .Rows(i).Cells(1).Value = Trim(tbl_main.Rows(i)("id"))
                .Rows(i).Cells(2).Value = Trim(tbl_main.Rows(i)("nama"))
            End With
        Next

        lib_main.pro_ambil_by_level(int_id_level)
        ' Compares every grid row against every assigned branch by trimmed id. Rows with no match
        ' keep whatever value column 0 started with.
        For i = 0 To dgvCabang.RowCount - 1
            For j = 0 To lib_main.ret_table.Rows.Count - 1
                If Trim(dgvCabang.Rows(i).Cells(1).Value) = Trim(lib_main.ret_table.Rows(j)("id_cabang")) Then
                    dgvCabang.Rows(i).Cells(0).Value = True
                End If
            Next
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' Saving replaces the level's whole set. Unticking a branch removes it because the delete
        ' runs first and only ticked rows are reinserted.
        lib_main.pro_clear(int_id_level)
        For i = 0 To dgvCabang.RowCount - 1
            ' Only cells whose value equals True are saved.
            If dgvCabang.Rows(i).Cells(0).Value = True Then
                lib_main.pro_simpan(int_id_level, Trim(dgvCabang.Rows(i).Cells(1).Value))
            End If
        Next
        Me.Close()
    End Sub
End Class
