''' <summary>
''' A location picker dialog that loads rows from lok_main a page at a time, filtered by the search
''' box and ordered by the column whose header was last clicked. ReloadDataFromServer recounts the
''' rows and returns to page 1, while ReloadPage fetches only the current page using the shared
''' halaman_ke, offset and limit. Picking a row copies its first four cells into the public ret_
''' fields and closes the form, so callers read those fields afterwards.
''' </summary>
Public Class lokasi_browser_form
    Private lib_main As New lokasi_browser_class
    Private total_data As Integer = 0
    Private total_halaman As Integer = 1
    Private halaman_ke As Integer = 1
    Private limit As Integer = 100
    Private offset As Integer = 0
    Private order_by As String = "Nama"
    ''' <summary>
    ''' These stay empty if the form closes without a row being picked.
    ''' </summary>
    Public ret_id As String = ""
    Public ret_kota As String = ""
    Public ret_provinsi As String = ""
    Public ret_negara As String = ""

#Region "Constructor"

    Private Sub ReloadDataFromServer()
        ' The same search text is passed for all four filter arguments.
        total_data = lib_main.pro_hitung_total_data(txtCari.Text, txtCari.Text, txtCari.Text, txtCari.Text, order_by)
        ' For example, 250 rows at 100 per page gives 2.5, which rounds up to 3 pages. With 0 rows
        ' this gives 0 pages.
        total_halaman = Math.Ceiling(total_data / limit)
        halaman_ke = 1
        offset = 0
        ReloadPage()
    End Sub

    Public Sub ReloadPage()
        Dim data_ As New DataTable
        lib_main.pro_ambil_data(data_, txtCari.Text, txtCari.Text, txtCari.Text, txtCari.Text, limit, offset, order_by)

        dgvBrowser.DataSource = data_

        PageNavigation()
        Status()
    End Sub

    Private Sub PageNavigation()
        ' Both buttons start disabled, so with one page or none they stay off.
        btnSebelum.Enabled = False
        btnSetelah.Enabled = False

        If total_halaman > 1 Then
            If halaman_ke >= total_halaman Then
                btnSetelah.Enabled = False
            Else
                btnSetelah.Enabled = True
            End If

            If halaman_ke <= 1 Then
                btnSebelum.Enabled = False
            Else
                btnSebelum.Enabled = True
            End If
        End If
    End Sub

    Private Sub Status()
        Try
            tssHalaman.Text = "Halaman : " & halaman_ke & " / " & total_halaman
        Catch ex As Exception
            tssHalaman.Text = "Hal. 1 / 1"
        End Try
    End Sub

    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblCari.Text = "Cari berdasarkan " & order_by & " :"
        ReloadDataFromServer()
    End Sub

#End Region

#Region "Events"

    Private Sub dgvBrowser_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvBrowser.SelectionChanged
        Status()
    End Sub

    Private Sub dgvBrowser_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvBrowser.ColumnHeaderMouseClick
        ' The header text becomes the ordering field for both calls. Clearing a non-empty search
        ' box fires TextChanged, which reloads the data.
        order_by = dgvBrowser.Columns(e.ColumnIndex).HeaderText
        lblCari.Text = "Cari berdasarkan " & order_by & " :"

        txtCari.Text = ""
        txtCari.Focus()
    End Sub

    Private Sub dgvBrowser_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvBrowser.KeyDown
        ' Arrow keys (Left through Down) and Enter stay in the grid. Any other key moves focus to
        ' the search box so typing starts a search.
        If Not ((e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down) Or (e.KeyCode = Keys.Enter)) Then txtCari.Focus()
        If e.KeyCode = Keys.Enter Then btnAmbil_Click(Nothing, Nothing)
    End Sub

    Private Sub dgvBrowser_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBrowser.CellDoubleClick
        btnAmbil_Click(Nothing, Nothing)
    End Sub

    Private Sub btnAmbil_Click(sender As Object, e As System.EventArgs) Handles btnAmbil.Click
        Try
            ' Cells are read by position 0 to 3. Any failure, such as having no current row, is
            ' swallowed and the form stays open.
            ret_id = dgvBrowser.Item(0, dgvBrowser.CurrentRow.Index).Value
            ret_kota = dgvBrowser.Item(1, dgvBrowser.CurrentRow.Index).Value
            ret_provinsi = dgvBrowser.Item(2, dgvBrowser.CurrentRow.Index).Value
            ret_negara = dgvBrowser.Item(3, dgvBrowser.CurrentRow.Index).Value
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSebelum_Click(sender As Object, e As System.EventArgs) Handles btnSebelum.Click
        If halaman_ke <= total_halaman And halaman_ke > 1 Then
            halaman_ke -= 1
            PageNavigation()
            Status()
            ' The offset follows the page number. For example, going from page 3 to page 2 moves
            ' the offset from 200 to 100.
            offset -= limit
            ReloadPage()
        End If
    End Sub

    Private Sub btnSetelah_Click(sender As Object, e As System.EventArgs) Handles btnSetelah.Click
        If halaman_ke < total_halaman Then
            halaman_ke += 1
            PageNavigation()
            Status()
            offset += limit
            ReloadPage()
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke triggers a recount and returns the view to page 1.
    ''' </summary>
    Private Sub txtCari_TextChanged(sender As Object, e As System.EventArgs) Handles txtCari.TextChanged
        ReloadDataFromServer()
    End Sub

    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        ' Arrow keys hand focus to the grid, and Enter takes the current row.
        If e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down Then dgvBrowser.Focus()
        If e.KeyCode = Keys.Enter Then btnAmbil_Click(Nothing, Nothing)
    End Sub


#End Region

End Class
