''' <summary>
''' The browse dialog for stored packing lists. Load shows every list newest first. A double-click
''' or Ambil reads the chosen list's header and detail rows into the public tables and closes. The
''' caller checks ret_hasil and reads both tables after ShowDialog.
''' </summary>
Public Class packing_list_panggil_form
    Public ret_hasil As String = ""
    Public ret_table_header As New DataTable
    Public ret_table_detail As New DataTable

    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tbl_list As New DataTable
        lib_data_remote.GetExecute("SELECT " & _
                                   "    A.no_transaksi, A.tgl_transaksi, A.no_do, A.buyer, A.no_lot, A.motif, A.design " & _
                                   "FROM " & _
                                   "    tb_trs_pkl A " & _
                                   "ORDER BY " & _
                                   "    A.tgl_transaksi DESC, A.no_transaksi DESC", ret_hasil, tbl_list)
        ' ret_hasil is blanked after the list query, so closing without picking leaves it empty
        ' and the caller loads nothing.
        ret_hasil = ""
        dgvBrowser.DataSource = tbl_list
    End Sub

    Private Sub dgvBrowser_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBrowser.CellDoubleClick
        btnAmbil_Click(Nothing, Nothing)
    End Sub

    ''' <summary>Reads the picked list's header and its detail rows in row order, then closes.</summary>
    Private Sub btnAmbil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmbil.Click
        ' With no current row nothing is read and the dialog stays open.
        If dgvBrowser.CurrentRow Is Nothing Then Exit Sub

        ' The grid's no_transaksi column comes from the list query bound at load.
        Dim parameter As New Dictionary(Of String, Object) From {{"@no_transaksi", dgvBrowser.CurrentRow.Cells("no_transaksi").Value}}
        ' Both reads share one parameter dictionary and the same ret_hasil; its value after the
        ' second read is what the caller compares with "SUKSES".
        lib_data_remote.GetExecute("SELECT * FROM tb_trs_pkl WHERE no_transaksi = @no_transaksi", _
                                   parameter, ret_hasil, ret_table_header)
        ' Details are ordered by no_urut because the caller fills grid rows by position.
        lib_data_remote.GetExecute("SELECT * FROM tb_trs_pkl_dtl WHERE no_transaksi = @no_transaksi ORDER BY no_urut", _
                                   parameter, ret_hasil, ret_table_detail)
        Me.Close()
    End Sub
End Class
