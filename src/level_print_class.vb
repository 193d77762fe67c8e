Public Class level_print_class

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


    '### DEKLARASI PROSEDUR TAMBAHAN LAINNYA ###
    ' berisi prosedur2 tambahan untuk membantu local prosedur
    ' tidak terakses dari luar

#Region "### DEKLARASI PROSEDUR TAMBAHAN LAINNYA ###"

    Private Function fungsi_aman_sql(ByVal nilai As String) As String
        ' menggandakan backslash dan tanda kutip agar inputan tidak merusak sql statement
        Return Replace(Replace(nilai, "\", "\\"), "'", "''")
    End Function

#End Region

    '### DEKLARASI PROSEDUR UTAMA ###
    ' berisi fungsi2 utama yang akan dijalankan dan dipanggil form
    ' menggunakan prosedur tambahan untuk membantu prosedur utama

#Region "### DEKLARASI PROSEDUR UTAMA ###"


    Public Sub pro_ambil_data(ByRef ref_table As DataTable, ByVal id As String, ByVal nama As String, _
                           ByVal aktif As String)
        ' function untuk mengisi tabel hasil browsing berdasarkan filter dan order by (yg mungkin berubah2)
        ' ada prosedur 2: perbaiki dulu inputan2
        ' ada prosedur 3: membuat sql statement
        ' ada prosedur 4: mengeksekusi sql statement

        '### deklarasi variable dan proses

        '### prosedur 2 : perbaiki inputan2 yg aneh
        id = Replace("%" & id & "%", "%%", "%")
        nama = Replace("%" & nama & "%", "%%", "%")
        aktif = Replace(Replace(aktif, "Aktif", "Y"), "Pasif", "N") & "%"

        id = fungsi_aman_sql(id)
        nama = fungsi_aman_sql(nama)
        aktif = fungsi_aman_sql(aktif)

        '### prosedur 3 : membuat sql statement
        ' untuk limit tidak boleh ada inputan user
        ' ordernya disamaratakan

        '### prosedur 4 : mengeksekusi sql statement
        lib_data_remote.GetExecute("" _
                                    & "SELECT " _
                                    & "   A.id, " _
                                    & "   A.nama, " _
                                    & "   A.active, " _
                                    & "   A.input_by, " _
                                    & "   A.input_at, " _
                                    & "   A.update_by, " _
                                    & "   A.update_at " _
                                    & "FROM " _
                                    & "   tb_sys_lev A " _
                                    & "WHERE " _
                                    & "   A.id LIKE '" & id & "' " _
                                    & "AND " _
                                    & "   A.nama LIKE '" & nama & "' " _
                                    & "AND " _
                                    & "   A.active LIKE '" & aktif & "' " _
                                    & "ORDER BY " _
                                    & "   A.id" _
                                    , _hasil, ref_table)
    End Sub

#End Region

End Class
