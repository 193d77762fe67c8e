''' <summary>Sign-in, the main window, change password, print setup.</summary>
Public Class SystemTests

    ''' <summary>
    ''' Each test starts from the reloaded database and settings file.
    ''' </summary>
    Public Sub New()
        ResetData()
    End Sub

    <Fact>
    Public Sub SignIn_opens_the_main_window_with_company_and_user()
        Dim main As main_form = OpenMain()

        Assert.Equal("PT Tekstil Nusantara", main.tssCompany.Text)
        Assert.Equal("admin | Administrator", main.tssUser.Text)
        ' Company and period come from the seeded data, and the status bar joins the user and
        ' level names with a bar.
        Assert.Equal("Periode : 01/12/2026 - 31/12/2026", main.tssPeriode.Text)
        Assert.True(main.mnuPrintSetup.Available)
    End Sub

    <Fact>
    Public Sub SignIn_refuses_a_wrong_password_and_the_form_stays()
        Dim stays As Boolean
        OnUi(Sub()
                 ' The sign-in form is made here rather than through OpenMain, so it can be
                 ' inspected after a refused login.
                 Using login As New main_login_form
                     login.Show()
                     Find(Of TextBox)(login, "txtNama").Text = "admin"
                     Find(Of TextBox)(login, "txtPassword").Text = "salah"
                     Click(login, "btnLogin")
                     ' A refused sign-in keeps the form open with no dialog result, and the
                     ' helper's timer closed the error box.
                     stays = login.Visible AndAlso login.DialogResult = DialogResult.None
                 End Using
             End Sub)

        Assert.True(stays)
        Assert.Equal({"Pengguna atau password salah!"}, Messages)
    End Sub

    <Fact>
    Public Sub SignIn_remembers_the_user_for_the_next_start()
        Dim nama As String = "", password As String = ""
        OnUi(Sub()
                 Using login As New main_login_form
                     login.Show()
                     Find(Of TextBox)(login, "txtNama").Text = "admin"
                     Find(Of TextBox)(login, "txtPassword").Text = "admin"
                     ' Remember is ticked, so the pair is stored for the next form.
                     Find(Of CheckBox)(login, "chkRemember").Checked = True
                     Click(login, "btnLogin")
                 End Using
                 Using login As New main_login_form
                     login.Show()
                     ' A fresh form fills both boxes from the stored pair, and ResetData gave a
                     ' new settings file, so this test stored it.
                     nama = Find(Of TextBox)(login, "txtNama").Text
                     password = Find(Of TextBox)(login, "txtPassword").Text
                 End Using
             End Sub)

        Assert.Equal("admin", nama)
        Assert.Equal("admin", password)
    End Sub

    <Fact>
    Public Sub MainWindow_hides_entries_and_tabs_the_level_has_no_right_to()
        ' This removes module CLX0102 and tab CLX02 from every level.
        Sql("DELETE FROM tb_sys_oto_mdl WHERE id_module = 'CLX0102'; DELETE FROM tb_sys_oto_tab WHERE id_tab = 'CLX02'")

        Dim main As main_form = OpenMain()

        Assert.True(main.mnuGantiPassword.Available)
        ' Print setup goes with module CLX0102, while change password and the Sistem menu stay
        ' available.
        Assert.False(main.mnuPrintSetup.Available)
        Assert.True(main.mnuSistem.Available)
    End Sub

    <Fact>
    Public Sub ChangePassword_refuses_empty_and_unequal_entries_and_the_new_one_signs_in()
        Dim main As main_form = OpenMain()
        Dim form As ganti_password_form = OpenEntry(Of ganti_password_form)(main, main.mnuGantiPassword)

        OnUi(Sub()
                 ' There are three tries (both empty, then unequal, then equal), and only the
                 ' first two give messages.
                 Click(form, "btnSimpan")
                 Find(Of TextBox)(form, "txtPassword1").Text = "baru1"
                 Find(Of TextBox)(form, "txtPassword2").Text = "baru2"
                 Click(form, "btnSimpan")
                 Find(Of TextBox)(form, "txtPassword2").Text = "baru1"
                 Click(form, "btnSimpan")
             End Sub)

        Assert.Equal({"Password tidak boleh kosong!", "Password tidak valid!"}, Messages)
        ' The accepted change closes the form.
        Assert.True(form.IsDisposed)
        ' The old password no longer signs in, and the new one does.
        Assert.False(SignIn("admin", "admin"))
        Assert.True(SignIn("admin", "baru1"))
    End Sub

    <Fact>
    Public Sub PrintSetup_saves_printers_and_papers_for_the_next_start()
        Dim main As main_form = OpenMain()
        Dim form As print_setup_form = OpenEntry(Of print_setup_form)(main, main.mnuPrintSetup)

        OnUi(Sub()
                 Assert.Contains("PDF", Find(Of ComboBox)(form, "cboPrinterLaporan").Items.Cast(Of Object).Select(Function(x) CStr(x)))
                 Find(Of ComboBox)(form, "cboPaperLaporan").Text = "US Letter"
                 Find(Of ComboBox)(form, "cboPaperBukti").Text = "A5"
                 Click(form, "btnSimpan")
             End Sub)
        ' A new main window reloads the saved print settings into the var_ globals.
        main = OpenMain()

        ' Both printers read PDF although the test picked only papers, so the form had PDF chosen
        ' for both.
        Assert.Equal("PDF", var_printer_laporan)
        Assert.Equal("US Letter", var_paper_laporan)
        Assert.Equal("PDF", var_printer_bukti)
        Assert.Equal("A5", var_paper_bukti)
    End Sub

End Class
