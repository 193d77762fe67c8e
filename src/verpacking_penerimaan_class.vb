''' <summary>
''' Keeps daily receipt figures by month in tb_trs_vpk_trm: get_data reads a month, pro_clear
''' deletes it and pro_simpan inserts one day. The class has no update, so storing a month again
''' means pro_clear followed by one pro_simpan per day, or the month's rows are doubled. Each call
''' leaves its outcome text in ret_hasil and reads fill ret_table.
''' </summary>
Public Class verpacking_penerimaan_class

    Public ret_hasil As String = ""
    Public ret_table As New DataTable

    ''' <summary>The stored receipts of a month, one row a day in day order.</summary>
    Public Sub get_data(ByVal tahun As Integer, ByVal bulan As Integer)
        ' Matching on YEAR() and MONTH() of tanggal makes a stored time of day irrelevant to the
        ' filter.
        lib_data_remote.GetExecute("SELECT " & _
                                   "    A.tanggal, A.dyeing, A.printing, A.knitting, A.makloon, A.total " & _
                                   "FROM " & _
                                   "    tb_trs_vpk_trm A " & _
                                   "WHERE " & _
                                   "    YEAR(A.tanggal) = @tahun AND MONTH(A.tanggal) = @bulan " & _
                                   "ORDER BY " & _
                                   "    A.tanggal", _
                                   New Dictionary(Of String, Object) From {{"@tahun", tahun}, {"@bulan", bulan}}, _
                                   ret_hasil, ret_table)
    End Sub

    Public Sub pro_clear(ByVal tahun As Integer, ByVal bulan As Integer)
        ' Every row of the month is deleted, whoever entered it.
        lib_data_remote.GetExecute("DELETE FROM tb_trs_vpk_trm " & _
                                   "WHERE YEAR(tanggal) = @tahun AND MONTH(tanggal) = @bulan", _
                                   New Dictionary(Of String, Object) From {{"@tahun", tahun}, {"@bulan", bulan}}, _
                                   ret_hasil)
    End Sub

    Public Sub pro_simpan(ByVal tanggal As Date, ByVal dyeing As Double, ByVal printing As Double, _
                          ByVal knitting As Double, ByVal makloon As Double, ByVal total As Double)
        ' tanggal.Date drops the time part so each row holds a plain day. total is stored as
        ' passed, not summed from the four figures. input_at takes the server clock through NOW(),
        ' and input_by the signed-in user's name.
        lib_data_remote.GetExecute("INSERT INTO tb_trs_vpk_trm " & _
                                   "(tanggal, dyeing, printing, knitting, makloon, total, input_by, input_at) " & _
                                   "VALUES (@tanggal, @dyeing, @printing, @knitting, @makloon, @total, @input_by, NOW())", _
                                   New Dictionary(Of String, Object) From { _
                                       {"@tanggal", tanggal.Date}, {"@dyeing", dyeing}, {"@printing", printing}, _
                                       {"@knitting", knitting}, {"@makloon", makloon}, {"@total", total}, _
                                       {"@input_by", var_user_nama}}, _
                                   ret_hasil)
    End Sub

End Class
