''' <summary>
''' Dialog that collects filters for printing the user list: a level id, whose name is looked up and
''' shown beside it, and an active status picked by option buttons. OK copies the choices into
''' public fields and sets ret_return to "SUKSES". Close leaves ret_return empty, which lets a
''' caller tell the two apart.
''' </summary>
Public Class pengguna_print_form

    Private lib_main As New pengguna_class
    Private tbl_main As New DataTable

    Public ret_hasil_status As String = ""
    Public ret_hasil_level As String = ""
    Public ret_return As String = ""

    Private Sub btnOke_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOke.Click

        ret_hasil_level = txtLevel.Text

        ' Status is empty for all users, "Y" for active users, and "N" otherwise.
        If optSeluruh.Checked = True Then
            ret_hasil_status = ""
        ElseIf optAktif.Checked = True Then
            ret_hasil_status = "Y"
        Else : ret_hasil_status = "N"
        End If

        ret_return = "SUKSES"
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ret_return = ""
        Me.Close()
    End Sub

    Private Sub chkSeluruh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSeluruh.CheckedChanged
        If chkSeluruh.Checked = True Then
            txtLevel.Text = ""
            ' Re-runs the lookup on the cleared text so the label no longer shows the previously
            ' chosen level's name.
            Call txtLevel_Validated(Nothing, Nothing)
            txtLevel.Enabled = False
            btnLevel.Enabled = False
        Else
            txtLevel.Enabled = True
            btnLevel.Enabled = True
        End If
    End Sub

    Private Sub btnLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLevel.Click
        Dim form As New level_browser_form
        form.ShowDialog()
        ' An empty ret_id leaves the current level untouched.
        If form.ret_id <> "" Then
            txtLevel.Text = form.ret_id
            Call txtLevel_Validated(Nothing, Nothing)
        End If
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Looks up the typed level id and shows the trimmed name from the first returned row, or "..."
    ''' when no row comes back.
    ''' </summary>
    Private Sub txtLevel_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLevel.Validated
        lib_main.get_nama_level(txtLevel.Text)
        tbl_main = lib_main.ret_table
        If tbl_main.Rows.Count > 0 Then
            lblLevel.Text = Trim(tbl_main.Rows(0)("nama"))
        Else
            lblLevel.Text = "..."
        End If
    End Sub
End Class
