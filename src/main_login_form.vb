''' <summary>
''' The login dialog. On load it fills name and password from the remembered row when its flag is
''' set. Login checks the pair through main_login_class, stores the user's name and level in module
''' variables, saves or blanks the remembered pair and returns OK to Main.
''' </summary>
Public Class main_login_form
    Private lib_main As New main_login_class

    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lib_main.get_remember()
        If lib_main.ret_table.Rows.Count > 0 Then
            chkRemember.Checked = lib_reform.SetYNToBoolean(CStr(lib_main.ret_table.Rows(0).Item("remember")))
            If chkRemember.Checked Then
                txtNama.Text = Trim(CStr(lib_main.ret_table.Rows(0).Item("id")))
                txtPassword.Text = Trim(CStr(lib_main.ret_table.Rows(0).Item("password")))
            End If
        End If
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        lib_main.get_user(txtNama.Text, txtPassword.Text)
        ' With no matching row the dialog stays open for another try and DialogResult stays unset.
        If lib_main.ret_table.Rows.Count <= 0 Then
            MsgBox("Pengguna atau password salah!", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        End If

        ' main_form reads these variables later for the status strip and menu authorization.
        var_user_nama = Trim(CStr(lib_main.ret_table.Rows(0).Item("nama")))
        var_user_level_id = Trim(CStr(lib_main.ret_table.Rows(0).Item("id_level")))
        var_user_level_nama = Trim(CStr(lib_main.ret_table.Rows(0).Item("nama_level")))

        If chkRemember.Checked Then
            lib_main.save_remember(txtNama.Text, txtPassword.Text, "Y")
        Else
            ' Unticking remember overwrites the stored name and password with empty strings and
            ' the flag N.
            lib_main.save_remember("", "", "N")
        End If

        ' Setting DialogResult closes the modal dialog; Main opens main_form only on OK.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
