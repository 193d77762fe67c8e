''' <summary>
''' Fetches one packing list's slip data into ret_table, all header columns plus each detail row's
''' grades, join piece and remark, with the outcome text in ret_hasil. The packing list screen uses
''' it both for printing after a save and for the slip preview.
''' </summary>
Public Class packing_list_bukti_class

    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    ''' <summary>
    ''' The slip of one packing list: its header on every one of its detail rows, in row order.
    ''' </summary>
    Public Sub get_data(ByVal no_transaksi As String)
        ' A list without detail rows yields no rows because of the inner join, and the caller then
        ' shows its no-data message.
        lib_data_remote.GetExecute("SELECT " & _
                                   "    A.*, " & _
                                   "    B.no_urut, B.kode_packing, B.grade_a, B.grade_b, B.grade_c, " & _
                                   "    B.piece_kecil, B.contoh, B.join_piece, B.keterangan " & _
                                   "FROM " & _
                                   "    tb_trs_pkl A " & _
                                   "INNER JOIN " & _
                                   "    tb_trs_pkl_dtl B " & _
                                   "ON A.no_transaksi = B.no_transaksi " & _
                                   "WHERE " & _
                                   "    A.no_transaksi = @no_transaksi " & _
                                   "ORDER BY " & _
                                   "    B.no_urut", _
                                   New Dictionary(Of String, Object) From {{"@no_transaksi", no_transaksi}}, _
                                   ret_hasil, ret_table)
    End Sub

End Class
