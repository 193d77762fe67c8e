''' <summary>
''' Shows a paged, searchable grid of rows fetched through lib_main, 100 rows per page, and hands
''' the picked row's first two cells back through ret_nama and ret_id. Loading the form or editing
''' the search box re-counts the matching rows, works out the page count, resets to page 1 and
''' fetches that page. The previous and next buttons move halaman_ke and offset together and fetch
''' again. Each fetch ends by refreshing the button states and the page label. Enter, a double-click
''' or the pick button copies the current row and closes the form.
''' </summary>
Public Class level_browser_form
    Private lib_main As New level_browser_class()
    Private total_data As Integer = 0
    Private total_halaman As Integer = 1
    Private halaman_ke As Integer = 1
    Private limit As Integer = 100
    Private offset As Integer = 0

    Private order_by As String = "Nama"
    Public ret_nama As String = ""
    Public ret_id As String = ""

    Private Sub ReloadDataFromServer()
        'ambil total data dlu
        total_data = lib_main.pro_hitung_total_data(Me.txtCari.Text, Me.txtCari.Text, order_by)
        ' Rounds up so a partial last page still counts: 250 rows at limit 100 give 2.5, which
        ' becomes 3 pages.
        total_halaman = CInt(Math.Ceiling(total_data / limit))
        ' A new count always restarts at the first page, so offset has to return to 0 with it.
        halaman_ke = 1
        offset = 0

        ReloadPage()
    End Sub
    Public Sub ReloadPage()
        Dim dtTemp As New DataTable
        ' The search text goes into both of the first two parameters, together with the current
        ' window (limit, offset) and order_by.
        lib_main.pro_ambil_data(dtTemp, Me.txtCari.Text, Me.txtCari.Text, limit, offset, order_by)

        Me.dgvBrowser.DataSource = dtTemp

        PageNavigation()
        Status()
    End Sub
    Private Sub PageNavigation()
        ' Both buttons start disabled, so with one page neither is enabled; on page 3 of 3 only
        ' previous is enabled, and on page 1 of 3 only next.
        Me.btnSebelum.Enabled = False
        Me.btnSetelah.Enabled = False

        If total_halaman > 1 Then
            If halaman_ke >= total_halaman Then
                Me.btnSetelah.Enabled = False
            Else
                Me.btnSetelah.Enabled = True
            End If
            If halaman_ke <= 1 Then
                Me.btnSebelum.Enabled = False
            Else
                Me.btnSebelum.Enabled = True
            End If
        End If
    End Sub

    Private Sub Status()
        Try
            Me.tssHalaman.Text = "Halaman : " & halaman_ke & " / " & total_halaman
        Catch ex As Exception
            Me.tssHalaman.Text = "Hal. 1 / 1"
        End Try
    End Sub

    Private Sub MyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.lblCari.Text = "Cari berdasarkan " & order_by & " :"
        ReloadDataFromServer()
    End Sub

    Private Sub dgvBrowser_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvBrowser.SelectionChanged
        Status()
    End Sub

    Private Sub dgvBrowser_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvBrowser.ColumnHeaderMouseClick
        ' The clicked header text becomes order_by for the next count and fetch, and is shown in
        ' the search label.
        order_by = Me.dgvBrowser.Columns(e.ColumnIndex).HeaderText
        Me.lblCari.Text = "Cari berdasarkan " & order_by & " :"

        ' Clearing a non-empty search box raises TextChanged, which reloads from page 1 with the
        ' new order_by; if the box was already empty, nothing is fetched until the next edit.
        Me.txtCari.Text = ""
        Me.txtCari.Focus()
    End Sub

    Private Sub dgvBrowser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvBrowser.KeyDown
        'pindah kursor langsung ke txtCari
        If (e.KeyCode < Keys.Left Or e.KeyCode > Keys.Down) And e.KeyCode <> Keys.Enter Then
            Me.txtCari.Focus()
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
            ' Column 0 goes to ret_nama and column 1 to ret_id, so the fetched column order
            ' matters; if this throws (for example with no current row), the form stays open and
            ' both values are unchanged.
            ret_nama = CStr(Me.dgvBrowser.Item(0, dgvBrowser.CurrentRow.Index).Value)
            ret_id = CStr(Me.dgvBrowser.Item(1, dgvBrowser.CurrentRow.Index).Value)
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSebelum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSebelum.Click
        If halaman_ke <= total_halaman And halaman_ke > 1 Then
            ' Page and offset move in step, keeping offset equal to (page - 1) * limit; for
            ' example, page 3 uses offset 200.
            halaman_ke -= 1
            PageNavigation()
            Status()

            offset -= limit
            ReloadPage()
        End If
    End Sub

    Private Sub btnSetelah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetelah.Click
        If halaman_ke < total_halaman Then
            halaman_ke += 1
            PageNavigation()
            Status()

            offset += limit
            ReloadPage()
        End If
    End Sub

    Private Sub txtCari_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        ' Every keystroke re-counts and refetches from page 1.
        ReloadDataFromServer()
    End Sub

    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        'pindah kursor ke dgvBrowser
        If e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down Then
            Me.dgvBrowser.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            btnAmbil_Click(Nothing, Nothing)
        End If
    End Sub
End Class
