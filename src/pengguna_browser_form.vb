''' <summary>
''' A searchable, paged picker grid that lets the user choose one row and hands its first two cells
''' back through ret_nama and ret_id before closing. ReloadDataFromServer counts the matching rows
''' and resets to page one, then ReloadPage fetches one page of limit rows at offset. PageNavigation
''' and Status redraw the buttons and page label from the shared paging fields. Clicking a column
''' header sets order_by, and search text changes trigger a fresh count.
''' </summary>
Public Class pengguna_browser_form

    Private lib_main As pengguna_browser_class
    Private total_data As Integer
    Private total_halaman As Integer
    Private halaman_ke As Integer
    Private limit As Integer
    Private offset As Integer
    Private order_by As String

    ''' <summary>
    ''' Both stay empty strings if the form closes without a successful pick, so the caller can tell
    ''' a pick from a cancel.
    ''' </summary>
    Public ret_nama As String
    Public ret_id As String

    Public Sub New()

        lib_main = New pengguna_browser_class
        total_data = 0
        total_halaman = 1
        halaman_ke = 1
        ' Page size. Offset only ever resets to zero or moves by this step, so it stays a multiple
        ' of it.
        limit = 100
        offset = 0
        order_by = "Nama"

        ret_nama = ""
        ret_id = ""

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub ReloadDataFromServer()
        ' The count must use the same filter as pro_ambil_data so the page total matches the
        ' fetched rows.
        total_data = lib_main.pro_hitung_total_Data(txtCari.Text, txtCari.Text, "", order_by)
        ' For example, 250 rows at limit 100 gives Ceiling(2.5) = 3 pages. Zero rows gives zero
        ' pages, so both paging buttons stay disabled.
        total_halaman = Math.Ceiling(total_data / limit)
        halaman_ke = 1
        offset = 0
        ReloadPage()
    End Sub

    Public Sub ReloadPage()
        Dim dt As DataTable

        dt = New DataTable

        lib_main.pro_ambil_data(dt, txtCari.Text, txtCari.Text, "", limit, offset, order_by)
        dgvBrowser.DataSource = dt

        PageNavigation()
        Status()
    End Sub

    Private Sub PageNavigation()
        ' Both buttons start disabled, so a single page or an empty result leaves neither enabled.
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
        ' Clearing the search box reloads through TextChanged only if it held text. Otherwise the
        ' new order applies on the next search.
        order_by = dgvBrowser.Columns(e.ColumnIndex).HeaderText
        lblCari.Text = "Cari berdasarkan " & order_by & " :"
        txtCari.Text = ""
        txtCari.Focus()
    End Sub

    Private Sub dgvBrowser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvBrowser.KeyDown
        ' Keys Left through Down are the four arrow keys. Any other key except Enter sends focus
        ' to the search box so typing lands there.
        If Not ((e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down) Or e.KeyCode = Keys.Enter) Then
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
            ' Column 0 supplies the name and column 1 the id. With no current row, the exception
            ' is swallowed and the form stays open.
            ret_nama = dgvBrowser.Item(0, dgvBrowser.CurrentRow.Index).Value()
            ret_id = dgvBrowser.Item(1, dgvBrowser.CurrentRow.Index).Value()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSebelum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSebelum.Click
        If halaman_ke <= total_halaman And halaman_ke > 1 Then
            halaman_ke = halaman_ke - 1
            PageNavigation()
            Status()

            ' Going from page 3 at offset 200 gives page 2 at offset 100.
            offset = offset - limit
            ReloadPage()
        End If
    End Sub

    Private Sub btnSetelah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetelah.Click
        If halaman_ke < total_halaman Then
            halaman_ke = halaman_ke + 1
            PageNavigation()
            Status()

            offset = offset + limit
            ReloadPage()
        End If
    End Sub

    Private Sub txtCari_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        ' Every keystroke re-counts and returns to page one.
        ReloadDataFromServer()
    End Sub

    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        If e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down Then
            dgvBrowser.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            btnAmbil_Click(Nothing, Nothing)
        End If
    End Sub

End Class
