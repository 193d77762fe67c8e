''' <summary>
''' Shows records from lib_main in a paged grid, lets the user search and pick one row, and returns
''' that row's first two cell values through ret_nama and ret_id before the form closes. Typing in
''' the search box calls ReloadDataFromServer, which recounts matches, goes back to page one and
''' calls ReloadPage. The previous and next buttons move offset by limit and reload only the current
''' page. PageNavigation and Status refresh the buttons and the page label from halaman_ke and
''' total_halaman. Clicking a column header changes order_by, which both the count and the fetch
''' use.
''' </summary>
Public Class kode_transaksi_browser_form

    Private lib_main As New kode_transaksi_browser_class

    Private total_data As Integer = 0
    Private total_halaman As Integer = 1
    Private halaman_ke As Integer = 1

    Private limit As Integer = 100
    Private offset As Integer = 0

    'pencarian
    Private order_by As String = "Nama"

    'data hasil pencarian
    Public ret_nama As String = ""
    Public ret_id As String = ""

    Private Sub ReloadDataFromServer()

        ' The count takes the same search text, empty argument and order_by that ReloadPage passes
        ' to pro_ambil_data, so the page total matches the rows that paging can reach.
        total_data = lib_main.pro_hitung_total_data(txtCari.Text, txtCari.Text, "", order_by)

        ' For example, 250 matches with a limit of 100 gives 2.5, rounded up to 3 pages. Zero
        ' matches gives 0 pages, so both buttons stay disabled and the label reads "1 / 0".
        total_halaman = Math.Ceiling(total_data / limit)

        halaman_ke = 1

        offset = 0

        ReloadPage()

    End Sub

    Public Sub ReloadPage()


        Dim dt As New DataTable

        ' The fetch asks for limit rows starting at offset, so page 3 uses offset 200.
        lib_main.pro_ambil_data(dt, txtCari.Text, txtCari.Text, "", limit, offset, order_by)

        dgvBrowser.DataSource = dt

        PageNavigation()

        Status()

    End Sub

    Private Sub PageNavigation()

        ' Both buttons start disabled, so with one page or none, navigation stays off. With more
        ' pages, each button is enabled by the current position.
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

    Private Sub dgvBrowser_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBrowser.SelectionChanged

        Status()

    End Sub

    Private Sub dgvBrowser_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvBrowser.ColumnHeaderMouseClick

        ' The clicked header text becomes the search and sort column. Clearing a non-empty search
        ' box fires TextChanged and reloads. If the box was already empty, nothing reloads until
        ' the user types.
        order_by = dgvBrowser.Columns(e.ColumnIndex).HeaderText
        lblCari.Text = "Cari berdasarkan " & order_by & " :"
        txtCari.Text = ""
        txtCari.Focus()

    End Sub

    Private Sub dgvBrowser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvBrowser.KeyDown

        ' Arrow keys and Enter stay with the grid. Any other key sends focus to the search box, so
        ' typing starts a search.
        If Not ((e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down) Or _
          e.KeyCode = Keys.Enter) Then

            txtCari.Focus()

        End If

        If e.KeyCode = Keys.Enter Then

            btnAmbil_Click(Nothing, Nothing)

        End If

    End Sub

    Private Sub dgvBrowser_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBrowser.CellDoubleClick

        btnAmbil_Click(Nothing, Nothing)

    End Sub

    Private Sub btnAmbil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAmbil.Click

        Try

            ' If no row is current, CurrentRow is Nothing, the exception is swallowed and the form
            ' stays open.
            ret_nama = dgvBrowser.Item(0, dgvBrowser.CurrentRow.Index).Value
            ret_id = dgvBrowser.Item(1, dgvBrowser.CurrentRow.Index).Value

            Me.Close()

        Catch ex As Exception
        End Try


    End Sub

    Private Sub btnSebelum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSebelum.Click

        'cek apa bila halaman berikutnya lebih kecil sama dengan total halaman
        If halaman_ke <= total_halaman And halaman_ke > 1 Then

            halaman_ke -= 1

            PageNavigation()
            Status()

            ' The offset moves back in step with halaman_ke, keeping offset equal to (halaman_ke -
            ' 1) * limit.
            offset -= limit

            ReloadPage()

        End If

    End Sub

    Private Sub btnSetelah_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetelah.Click

        'cek apa bila halaman berikutnya lebih kecil sama dengan total halaman
        If halaman_ke < total_halaman Then

            halaman_ke += 1

            PageNavigation()
            Status()

            offset += limit

            ReloadPage()

        End If

    End Sub

    Private Sub txtCari_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged


        ' Every change to the search text recounts the matches and fetches page one again.
        ReloadDataFromServer()


    End Sub

    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown

        ' Arrow keys hand focus to the grid for row movement, while Enter picks the grid's current
        ' row directly.
        If e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down Then

            dgvBrowser.Focus()

        End If

        If e.KeyCode = Keys.Enter Then

            btnAmbil_Click(Nothing, Nothing)

        End If


    End Sub

End Class
