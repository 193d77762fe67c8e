' Dialog that collects print filters for the transaction code report: a group id and an active
' status. On OK it writes them to the public ret_ fields and sets ret_return to SUKSES; on close,
' ret_return stays empty. A caller therefore checks ret_return after the dialog closes before
' reading the filters.
Imports System.Windows.Forms

Public Class kode_transaksi_print_form

    Private lib_main As New kode_transaksi_class
    Private tbl_main As New DataTable

    Public ret_hasil_status As String = ""
    Public ret_hasil_group As String = ""
    Public ret_return As String = ""


    Private Sub btnOke_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOke.Click
        ret_hasil_group = txtGroupTransaksi.Text

        ' An empty status stands for all records, Y for active, and any other choice for N.
        If optSeluruh.Checked = True Then
            ret_hasil_status = ""
        ElseIf optAktif.Checked = True Then
            ret_hasil_status = "Y"
        Else
            ret_hasil_status = "N"
        End If

        ret_return = "SUKSES"
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ret_return = ""
        Me.Close()
    End Sub

    Private Sub chkSeluruh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSeluruh.CheckedChanged
        ' Clearing the group and rerunning validation refreshes the name label before the inputs
        ' are locked.
        If chkSeluruh.Checked = True Then
            txtGroupTransaksi.Text = ""
            txtGroupTransaksi_Validated(Nothing, Nothing)
            txtGroupTransaksi.Enabled = False
            btnGroupTransaksi.Enabled = False
        Else
            txtGroupTransaksi.Enabled = True
            btnGroupTransaksi.Enabled = True
        End If
    End Sub

    Private Sub btnGroupTransaksi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroupTransaksi.Click
        Dim frm As New group_transaksi_browser_form
        frm.ShowDialog()
        ' An empty ret_id means the browser closed without a pick.
        If Not frm.ret_id = "" Then
            txtGroupTransaksi.Text = frm.ret_id
            Call txtGroupTransaksi_Validated(Nothing, Nothing)
        End If
        frm.Dispose()
    End Sub

    Private Sub txtGroupTransaksi_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroupTransaksi.Validated
        lib_main.get_nama_group(txtGroupTransaksi.Text)
        tbl_main = lib_main.ret_table
        ' Shows the first matching row's trimmed nama, or ... when the lookup returns no rows.
        If tbl_main.Rows.Count > 0 Then
            lblGroupTransaksi.Text = Trim(tbl_main.Rows(0).Item("nama"))
        Else
            lblGroupTransaksi.Text = "..."
        End If
    End Sub
End Class
