''' <summary>
''' Writes the four printer and paper settings into tb_sys_rpt of the local settings file.
''' </summary>
Public Class print_setup_class

    Public ret_hasil As String = ""

    Public Sub set_simpan(ByVal printer_laporan As String, ByVal paper_laporan As String, _
                          ByVal printer_bukti As String, ByVal paper_bukti As String)
        ' The local database is pointed at the settings file again on every save.
        lib_data_local.Location = var_path_config

        ' The UPDATE has no WHERE, so it changes every row of tb_sys_rpt and stores nothing when
        ' the table is empty.
        lib_data_local.GetExecute("UPDATE tb_sys_rpt SET " & _
                                  "    printer_laporan = @printer_laporan, " & _
                                  "    paper_laporan = @paper_laporan, " & _
                                  "    printer_bukti = @printer_bukti, " & _
                                  "    paper_bukti = @paper_bukti", _
                                  New Dictionary(Of String, Object) From { _
                                      {"@printer_laporan", printer_laporan}, {"@paper_laporan", paper_laporan}, _
                                      {"@printer_bukti", printer_bukti}, {"@paper_bukti", paper_bukti}}, _
                                  ret_hasil)
    End Sub

End Class
