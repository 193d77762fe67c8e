Public Class pengguna_browser_class

    '### DEKLARASI VARIABLE GLOBAL ###
    Private _hasil As String = "" ' hasil yang akan diberikan ke form jika ada error di class
    Private _table As DataTable = New DataTable ' hasil dari query


    '### DEKLARASI FUNGSI ###
    ' berisi prosedur2 yang akan dijalankan
    ' digunakan untuk mengembalikan variable global ke form lain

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

    Private Function fungsi_aman_sql(ByVal nilai As String) As String
        ' menggandakan backslash dan tanda kutip agar inputan tidak merusak sql statement
        Return Replace(Replace(nilai, "\", "\\"), "'", "''")
    End Function

    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String, ByVal id_level As String, _
                              ByVal limit As Integer, ByVal offset As Integer, ByVal order_by As String)
        ' function untuk mengisi tabel hasil browsing berdasarkan filter dan order by (yg mungkin berubah2)
        ' ada prosedur 2: perbaiki dulu inputan2
        ' ada prosedur 3: membuat sql statement
        ' ada prosedur 4: mengeksekusi sql statement

        '### deklarasi variable dan proses

        '### prosedur 2 : perbaiki inputan2 yg aneh
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If

        If id_level = "" Then id_level = "%"

        id = fungsi_aman_sql(id)
        nama = fungsi_aman_sql(nama)
        id_level = fungsi_aman_sql(id_level)

        '### prosedur 3 : membuat sql statement
        ' untuk limit tidak boleh ada inputan user
        ' ordernya disamaratakan

        '### prosedur 4 : mengeksekusi sql statement
        lib_data_remote.GetExecute("" _
                                    & "SELECT " _
                                    & "   A.nama, " _
                                    & "   A.id " _
                                    & "FROM " _
                                    & "   tb_sys_lev_usr A " _
                                    & "INNER JOIN " _
                                    & "   tb_sys_lev B ON A.id_level = B.id " _
                                    & "WHERE " _
                                    & "   A.id LIKE '" & id & "' " _
                                    & "AND " _
                                    & "   A.nama LIKE '" & nama & "' " _
                                    & "AND " _
                                    & "   A.id_level LIKE '" & id_level & "' " _
                                    & "AND " _
                                    & "   A.active = 'Y' " _
                                    & "ORDER BY A.id LIMIT " & limit & " OFFSET " & offset & "" _
                                    , _hasil, ref_table)
    End Sub

    Public Function pro_hitung_total_Data(ByVal id As String, ByVal nama As String, ByVal id_level As String, _
                                          ByVal order_by As String) As Integer
        ' function untuk menghitung total data yang didapat dari filter2

        '### deklarasi variable dan proses

        '### prosedur 2 : perbaiki inputan2 yg aneh
        If order_by = "Id" Then
            id = Replace("%" & id & "%", "%%", "%")
            nama = "%"
        Else
            id = "%"
            nama = Replace("%" & nama & "%", "%%", "%")
        End If

        If id_level = "" Then id_level = "%"

        id = fungsi_aman_sql(id)
        nama = fungsi_aman_sql(nama)
        id_level = fungsi_aman_sql(id_level)

        '### prosedur 3 : membuat sql statement
        ' untuk limit tidak boleh ada inputan user
        ' ordernya disamaratakan

        '### prosedur 4 : mengeksekusi sql statement
        lib_data_remote.GetExecute("" _
                                    & "SELECT " _
                                    & "   COUNT(A.id) AS total_data " _
                                    & "FROM " _
                                    & "   tb_sys_lev_usr A " _
                                    & "INNER JOIN " _
                                    & "   tb_sys_lev B ON A.id_level = B.id " _
                                    & "WHERE " _
                                    & "   A.id LIKE '" & id & "' " _
                                    & "AND " _
                                    & "   A.nama LIKE '" & nama & "' " _
                                    & "AND " _
                                    & "   A.id_level LIKE '" & id_level & "' " _
                                    & "AND " _
                                    & "   A.active = 'Y'" _
                                    , _hasil, _table)

        If _hasil <> "SUKSES" Then Return 0
        Return CInt(_table.Rows(0)("total_data"))
    End Function
End Class
