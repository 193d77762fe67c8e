''' <summary>
''' A lookup dialog that lists records from lib_main page by page in a grid, filtered by the search
''' box, and hands back the chosen row's first two cells through ret_nama and ret_id before closing.
''' A change in search text recounts the rows and restarts at page one. The previous and next
''' buttons move offset by limit and fetch again. Clicking a column header sets order_by, which
''' labels the search field and goes to every count and fetch call. Enter or a double-click picks
''' the current row.
''' </summary>
Public Class defect_browser_form

    '---- Deklarasi global ------'
    Private lib_main As New defect_browser_class

    '--- Var Data-nya ----'
    Private total_data As Integer = 0
    Private total_halaman As Integer = 1
    Private halaman_ke As Integer = 1
    Private limit As Integer = 100
    Private offset As Integer = 0
    Private order_by As String = "Nama"

    '-- Var Return ---'
    Public ret_nama As String = ""
    Public ret_id As String = ""

    Private Sub ReloadDataFromServer()

        ' The search text is passed twice, together with order_by, so the count matches the filter
        ' used by ReloadPage.
        total_data = lib_main.pro_hitung_total_data(txtCari.Text, txtCari.Text, order_by)
        ' Rounds up so a partial last page counts; e.g. 250 rows with limit 100 give 3 pages, and
        ' exactly 200 give 2.
        total_halaman = Math.Ceiling(total_data / limit)
        ' A new count can shrink the page range, so the view restarts at page one with offset 0.
        halaman_ke = 1
        offset = 0
        ReloadPage()
    End Sub

    Public Sub ReloadPage()

        Dim dt As New DataTable
        ' Fetches at most limit rows starting at offset; page 3 with limit 100 reads from offset
        ' 200.
        lib_main.pro_ambil_data(dt, txtCari.Text, txtCari.Text, limit, offset, order_by)

        dgvBrowser.DataSource = dt
        PageNavigation()
        Status()

    End Sub

    Private Sub PageNavigation()
        ' Both buttons start disabled, so with one page neither is ever enabled.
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

    '---------------------------------------------
    '------ Prosedure, Events, methode dll -------
    '---------------------------------------------
    Private Sub MyForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblCari.Text = "Cari berdasarkan " & order_by & " :"
        ReloadDataFromServer()
    End Sub

    Private Sub dgvBrowser_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBrowser.SelectionChanged
        ' Only the status text is refreshed here; no data is fetched.
        Status()
    End Sub

    Private Sub dgvBrowser_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvBrowser.ColumnHeaderMouseClick
        ' The header text becomes the field the search and ordering use on the next reload.
        order_by = dgvBrowser.Columns(e.ColumnIndex).HeaderText
        lblCari.Text = "Cari berdasarkan " & order_by & " :"
        ' Clearing a non-empty box raises TextChanged, which reloads from the first page with the
        ' new order_by.
        txtCari.Text = ""
        txtCari.Focus()
    End Sub

    Private Sub dgvBrowser_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvBrowser.KeyDown
        ' Arrow keys (codes 37 to 40) and Enter stay in the grid, and any other key moves focus to
        ' the search box so typing filters.
        If (e.KeyCode >= 37 And e.KeyCode <= 40) Or e.KeyCode = Keys.Enter Then Else txtCari.Focus()
        ' Key code 13 is Enter, which picks the current row.
        If e.KeyCode = 13 Then btnAmbil_Click(Nothing, Nothing)
    End Sub

    Private Sub dgvBrowser_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBrowser.CellDoubleClick
        btnAmbil_Click(Nothing, Nothing)
    End Sub

    '--------------
    '-- Process --'
    '--------------
    Private Sub btnAmbil_Click(sender As Object, e As EventArgs) Handles btnAmbil.Click
        Try
            ' Column 0 goes to ret_nama and column 1 to ret_id; if there is no current row the
            ' exception is swallowed and the dialog stays open.
            ret_nama = dgvBrowser(0, dgvBrowser.CurrentRow.Index).Value
            ret_id = dgvBrowser(1, dgvBrowser.CurrentRow.Index).Value
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSebelum_Click(sender As Object, e As EventArgs) Handles btnSebelum.Click
        ' On page 3 of 3 with offset 200, this steps to page 2 and offset 100.
        If halaman_ke <= total_halaman And halaman_ke > 1 Then
            halaman_ke -= 1
            PageNavigation()
            Status()
            offset -= limit
            ReloadPage()
        End If
    End Sub

    Private Sub btnSetelah_Click(sender As Object, e As EventArgs) Handles btnSetelah.Click
        If halaman_ke < total_halaman Then
            halaman_ke += 1
            ' The buttons and status are updated before the fetch, and ReloadPage updates them
            ' again afterwards.
            PageNavigation()
            Status()
            offset += limit
            ReloadPage()
        End If
    End Sub

    Private Sub txtCari_TextChanged(sender As Object, e As EventArgs) Handles txtCari.TextChanged
        ReloadDataFromServer()
    End Sub

    Private Sub txtCari_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCari.KeyDown
        ' Arrow keys hand focus to the grid so the user can move between rows.
        If (e.KeyCode >= 37 And e.KeyCode <= 40) Then dgvBrowser.Focus()
        If e.KeyCode = 13 Then btnAmbil_Click(Nothing, Nothing)
    End Sub

End Class
