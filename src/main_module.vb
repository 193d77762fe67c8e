''' <summary>
''' Holds the program-wide state: fixed software id and name, the settings file path, the signed-in
''' user, company, print settings and the shared database and helper objects. Main sets the remote
''' connection string, runs the login dialog, and starts main_form only after OK.
''' </summary>
Public Module main_module

    Public var_software_id As String = "CLX"
    Public var_software_nama As String = "Callerex"

    ''' <summary>
    ''' The settings file sits beside the executable.
    ''' </summary>
    Public var_path_config As String = IO.Path.Combine(Application.StartupPath, "callerex.db")

    ''' <summary>
    ''' These stay empty until login and main_form's load fill them.
    ''' </summary>
    Public var_user_nama As String = ""
    Public var_user_level_id As String = ""
    Public var_user_level_nama As String = ""
    Public var_company_nama As String = ""

    Public var_printer_laporan As String = ""
    Public var_paper_laporan As String = ""
    Public var_printer_bukti As String = ""
    Public var_paper_bukti As String = ""

    Public lib_data_remote As New ActDatabase.RemoteDatabase
    Public lib_data_local As New ActDatabase.LocalDatabase
    Public lib_reform As New ActSystem.Reform
    Public lib_setting As New ActSystem.Setting

    ''' <summary>
    ''' Points lib_data_remote at the MariaDB server that tb_sys_con of the settings file names.
    ''' </summary>
    Public Sub connect_database()
        Dim lib_main As New main_class

        lib_main.get_database_parameters()
        ' Row 0 is read with no count check, so a settings file without a parameter row stops
        ' start-up here.
        With lib_main.ret_table.Rows(0)
            ' Convert Zero Datetime lets all-zero dates from the server load as the minimum date
            ' instead of failing to convert.
            lib_data_remote.Location = "Server=" & .Item("server") & ";Port=" & .Item("port") & _
                ";Database=" & .Item("db_name") & ";User Id=" & .Item("user_id") & _
                ";Password=" & .Item("password") & ";SslMode=Disabled;Convert Zero Datetime=True"
        End With
    End Sub

    Public Sub Main()
        Application.EnableVisualStyles()
        ' The connection string is set before any form is shown.
        connect_database()

        ' If the login dialog ends any other way, Main returns and the program ends without a main
        ' window.
        If New main_login_form().ShowDialog() <> DialogResult.OK Then Exit Sub
        Application.Run(My.Forms.main_form)
    End Sub

End Module
