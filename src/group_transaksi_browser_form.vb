''' <summary>
''' A picker dialog that lists rows from group_transaksi_browser_class one page at a time, filters
''' them by the text in txtCari against the column whose header was last clicked, and on close hands
''' back the current row's first two cells through ret_nama and ret_id. Loading the form or editing
''' the search text runs ReloadDataFromServer. That method counts the matches, sizes the pages and
''' returns to page 1. ReloadPage then fetches limit rows at offset, binds them and refreshes the
''' buttons and status. The paging buttons keep halaman_ke and offset in step, so offset equals
''' (halaman_ke - 1) * limit, e.g. page 3 at offset 200.
''' </summary>
Public Class group_transaksi_browser_form
    Dim lib_main As New group_transaksi_browser_class
    Dim total_data As Integer = 0
    Dim total_halaman As Integer = 1
    Dim halaman_ke As Integer = 1
    Dim limit As Integer = 100
    Dim offset As Integer = 0
    Dim order_by As String = "Nama"
    Public ret_nama As String = ""
    Public ret_id As String = ""

    Private Sub ReloadDataFromServer()
        ' The search text is passed as both the id and name argument; order_by decides which of
        ' them the query uses.
        total_data = lib_main.pro_hitung_total_data(txtCari.Text, txtCari.Text, order_by)
        ' Ceiling counts a partial page as a whole page: 250 rows at 100 per page give 3 pages. 0
        ' rows give 0 pages, so the status reads 1 / 0 and both buttons stay disabled.
        total_halaman = Math.Ceiling(total_data / limit)
        ' A new count always restarts at page 1, because the old offset could lie past the new
        ' total.
        halaman_ke = 1
        offset = 0
        ReloadPage()
    End Sub
    Public Sub ReloadPage()
        Dim table As New DataTable
        lib_main.pro_ambil_data(table, txtCari.Text, txtCari.Text, limit, offset, order_by)
        dgvBrowser.DataSource = table
        PageNavigation()
        Status()
    End Sub
    Private Sub PageNavigation()
        ' Both buttons start disabled, so with one page or none, neither can be clicked.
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
    Private Sub MyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblCari.Text = "Cari berdasarkan " & order_by & " :"
        ReloadDataFromServer()
    End Sub
    Private Sub dgvBrowser_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBrowser.SelectionChanged
        Status()
    End Sub
    Private Sub dgvBrowser_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvBrowser.ColumnHeaderMouseClick
        ' The header text becomes the filter field and is later compared case-sensitively, e.g.
        ' against "Id".
        order_by = dgvBrowser.Columns(e.ColumnIndex).HeaderText
        lblCari.Text = "Cari berdasarkan " & order_by & " :"
        ' If the box held text, clearing it raises TextChanged, which reloads under the new field.
        ' If it was already empty, nothing reloads.
        txtCari.Text = ""
        txtCari.Focus()
    End Sub
    Private Sub dgvBrowser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvBrowser.KeyDown
        ' Keys.Left through Keys.Down covers the four arrow keys, which keep moving within the
        ' grid. Any other key except Enter sends focus to the search box so typing goes there.
        If Not (e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down) And e.KeyCode <> Keys.Enter Then
            txtCari.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            btnAmbil_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub dgvBrowser_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBrowser.CellDoubleClick
        btnAmbil_Click(Nothing, Nothing)
    End Sub
    Private Sub btnAmbil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmbil.Click
        Try
            ' With no current row, CurrentRow is Nothing and the exception is caught, so the
            ' dialog stays open and the return values are unchanged.
            ret_nama = dgvBrowser.Item(0, dgvBrowser.CurrentRow.Index).Value
            ret_id = dgvBrowser.Item(1, dgvBrowser.CurrentRow.Index).Value
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnSebelum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSebelum.Click
        ' PageNavigation and Status also run again inside ReloadPage once the new page is loaded.
        If halaman_ke <= total_halaman And halaman_ke > 1 Then
            halaman_ke = halaman_ke - 1
            PageNavigation()
            Status()
            offset = offset - limit
            ReloadPage()
        End If
    End Sub
    Private Sub btnSetelah_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetelah.Click
        If halaman_ke < total_halaman Then
            halaman_ke = halaman_ke + 1
            PageNavigation()
            Status()
            offset = offset + limit
            ReloadPage()
        End If
    End Sub
    Private Sub txtCari_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        ' Each keystroke re-counts on the server and goes back to page 1.
        ReloadDataFromServer()
    End Sub
    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        ' Arrow keys in the search box move focus to the grid so the user can pick a row.
        If e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down Then
            dgvBrowser.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            btnAmbil_Click(Nothing, Nothing)
        End If
    End Sub
End Class
