''' <summary>
''' Shows server rows in a paged grid that the user filters by typing, and returns the picked row's
''' first two cells through ret_nama and ret_id before closing. Typing in txtCari calls
''' ReloadDataFromServer, which recounts matching rows for the current order_by column, recomputes
''' the page count and returns to page one. ReloadPage then fetches the limit/offset window through
''' lib_main and refreshes the buttons and the status label. Clicking a column header changes
''' order_by and clears the search box, which reloads when the box held text. Enter, double-click
''' and the Ambil button all end in btnAmbil_Click.
''' </summary>
Public Class operator_browser_form

    Private lib_main As New operator_browser_class()

    Private total_data As Integer = 0
    Private total_halaman As Integer = 1
    Private halaman_ke As Integer = 1
    ''' <summary>
    ''' Page size and row offset: offset stays at (halaman_ke - 1) * limit, so page 3 with a size of
    ''' 100 starts at offset 200.
    ''' </summary>
    Private limit As Integer = 100
    Private offset As Integer = 0
    Private order_by As String = "Nama"

    ''' <summary>
    ''' The caller reads these after the form closes; they stay empty if the form closes without a
    ''' pick.
    ''' </summary>
    Public ret_nama As String = ""
    Public ret_id As String = ""


    Private Sub ReloadDataFromServer()
        total_data = lib_main.pro_hitung_total_data(txtCari.Text, txtCari.Text, order_by)
        ' With 250 rows and a limit of 100, 2.5 rounds up to 3 pages; with zero rows the count is
        ' 0, so PageNavigation leaves both buttons disabled.
        total_halaman = CInt(Math.Ceiling(total_data / limit))

        ' A new filter or ordering starts again at the first page, since the old offset may lie
        ' past the new row count.
        halaman_ke = 1
        offset = 0

        ReloadPage()
    End Sub

    Public Sub ReloadPage()
        Dim dt As New DataTable
        lib_main.pro_ambil_data(dt, txtCari.Text, txtCari.Text, limit, offset, order_by)

        dgvBrowser.DataSource = dt

        PageNavigation()
        Status()
    End Sub

    Private Sub PageNavigation()
        ' Both buttons start disabled, so a single page or no pages leaves no way to move;
        ' otherwise Next turns off on the last page and Previous on the first.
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
        lblCari.Text = "Cari berdasarkan " + order_by + " :"

        ReloadDataFromServer()
    End Sub

    Private Sub dgvBrowser_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBrowser.SelectionChanged
        Status()
    End Sub

    Private Sub dgvBrowser_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvBrowser.ColumnHeaderMouseClick
        ' The header text becomes the column passed to lib_main, so later reloads filter and sort
        ' by the clicked header.
        order_by = dgvBrowser.Columns(e.ColumnIndex).HeaderText
        lblCari.Text = "Cari berdasarkan " + order_by + " :"
        txtCari.Text = ""
        txtCari.Focus()
    End Sub

    Private Sub dgvBrowser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvBrowser.KeyDown
        ' Arrow keys and Enter stay with the grid; any other key sends focus to the search box so
        ' typing keeps filtering.
        If Not ((e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down) Or e.KeyCode = Keys.Enter) Then
            txtCari.Focus()
        End If
        If (e.KeyCode = Keys.Enter) Then
            btnAmbil_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub dgvBrowser_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBrowser.CellDoubleClick
        btnAmbil_Click(Nothing, Nothing)
    End Sub

    Private Sub btnAmbil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmbil.Click
        Try
            ' Column 0 is read as the name and column 1 as the id; with no current row the
            ' exception is swallowed and the form stays open.
            ret_nama = CStr(dgvBrowser.Item(0, dgvBrowser.CurrentRow.Index).Value)
            ret_id = CStr(dgvBrowser.Item(1, dgvBrowser.CurrentRow.Index).Value)
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSebelum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSebelum.Click
        If (halaman_ke <= total_halaman) And (halaman_ke > 1) Then
            halaman_ke = halaman_ke - 1
            PageNavigation()
            Status()

            ' Offset moves back by one page; ReloadPage then refetches the rows and refreshes the
            ' buttons and status again.
            offset = offset - limit

            ReloadPage()
        End If
    End Sub

    Private Sub btnSetelah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetelah.Click
        If (halaman_ke < total_halaman) Then
            halaman_ke = halaman_ke + 1
            PageNavigation()
            Status()

            offset = offset + limit

            ReloadPage()
        End If
    End Sub

    Private Sub txtCari_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        ReloadDataFromServer()
    End Sub

    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        ' Arrow keys hand focus to the grid for moving through rows, and Enter takes the current
        ' row.
        If (e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down) Then
            dgvBrowser.Focus()
        End If
        If (e.KeyCode = Keys.Enter) Then
            btnAmbil_Click(Nothing, Nothing)
        End If
    End Sub

End Class
