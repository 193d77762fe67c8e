''' <summary>
''' Lets the user type a new password twice and, once both entries are filled and match, saves it
''' for the user named in var_user_nama through ganti_password_class before closing the form.
''' </summary>
Public Class ganti_password_form

    ''' <summary>
    ''' Memanggil library
    ''' </summary>
    Dim lib_main As New ganti_password_class

    ''' <summary>
    ''' Jika button tutup diklik
    ''' </summary>
    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' An empty box in either field stops the save, and the match check is exact and
        ' case-sensitive, so the save call is reached only when both entries are identical.
        If txtPassword1.Text = "" Or txtPassword2.Text = "" Then
            MsgBox("Password tidak boleh kosong!", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        ElseIf txtPassword1.Text <> txtPassword2.Text Then
            MsgBox("Password tidak valid!", MsgBoxStyle.Critical, var_software_nama)
            Exit Sub
        End If

        lib_main.set_simpan(var_user_nama, txtPassword1.Text)
        Me.Close()
    End Sub

End Class
