''' <summary>
''' Edits which modules a level may use. Load lists every module in the grid and ticks those the
''' level already holds. Save clears the level's module and tab rights, writes one right per ticked
''' row, then saves tabs once. Callers set int_id_level and int_nama_level before showing the form.
''' </summary>
Public Class otorisasi_module_form
    Dim lib_main As New otorisasi_module_class
    Dim tbl_main As New DataTable
    Public int_id_level As String = ""
    Public int_nama_level As String = ""

    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblLevel.Text = "Level : " & int_id_level & " | " & int_nama_level
        lib_main.get_module()
        tbl_main = lib_main.ret_table
        ' Column 0 is the tick box, 1 the tab, 2 the module id and 3 its name.
        For i = 0 To tbl_main.Rows.Count - 1
            With dgvModule
                ' Rows.Add appends, so grid row i lines up with table row i only while the grid
                ' starts with no rows.
                .Rows.Add()
                .Rows(i).Cells(1).Value = Trim(tbl_main.Rows(i)("nama_tab"))
                .Rows(i).Cells(2).Value = Trim(tbl_main.Rows(i)("id_module"))
                .Rows(i).Cells(3).Value = Trim(tbl_main.Rows(i)("nama_module"))
            End With
        Next

        lib_main.get_otorisasi(int_id_level)
        ' Each grid row is compared with every granted row after trimming both sides; a row
        ' without a match stays unticked.
        For i = 0 To dgvModule.RowCount - 1
            For j = 0 To lib_main.ret_table.Rows.Count - 1
                If Trim(dgvModule.Rows(i).Cells(2).Value) = Trim(lib_main.ret_table.Rows(j)("id_module")) Then
                    dgvModule.Rows(i).Cells(0).Value = True
                End If
            Next
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' The level's module and tab rights are rebuilt: tabs follow the ticked modules.
        lib_main.pro_clear_module(int_id_level)
        lib_main.pro_clear_tab(int_id_level)
        For i = 0 To dgvModule.RowCount - 1
            ' Only a cell holding True counts; a tick cell never set holds Nothing, which compares
            ' as False.
            If dgvModule.Rows(i).Cells(0).Value = True Then
                lib_main.pro_save_module(int_id_level, Trim(dgvModule.Rows(i).Cells(2).Value))
            End If
        Next
        ' This runs after every module right is written, so it sees the whole new set.
        lib_main.pro_save_tab(int_id_level)
        Me.Close()
    End Sub
End Class
