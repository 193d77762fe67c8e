''' <summary>Levels with branch and module rights, users, transaction codes.</summary>
Public Class RightsTests

    ''' <summary>
    ''' Each test starts from the reloaded database and settings.
    ''' </summary>
    Public Sub New()
        ResetData()
    End Sub

    ''' <summary>Ticks, in an open rights dialog's grid, the rows whose id (column idColumn) is listed, then saves.</summary>
    Private Shared Function tick_and_save(ByVal grid_name As String, ByVal id_column As Integer, ByVal ids As String()) As Action(Of Form)
        ' It runs once, when the rights dialog opens, and leaves exactly the listed ids ticked,
        ' unticking any others before saving.
        Return Sub(dialog)
                   For Each row As DataGridViewRow In Find(Of DataGridView)(dialog, grid_name).Rows
                       ' Column 0 is the tick column, and the id in id_column is compared as text.
                       row.Cells(0).Value = ids.Contains(CStr(row.Cells(id_column).Value))
                   Next
                   Click(dialog, "btnSimpan")
               End Sub
    End Function

    Private Shared Function ids_of(ByVal sql As String) As String()
        ' This returns the first column of each row as text, in query order, so callers that
        ' compare several rows add ORDER BY.
        Return Query(sql).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
    End Function

    <Fact>
    Public Sub Level_is_created_found_changed_and_listed_with_branch_rights()
        Dim main As main_form = OpenMain()
        Dim form As level_form = OpenEntry(Of level_form)(main, main.mnuLevel)
        ' It is an Object because the tick cell's value is kept as read and compared with True.
        Dim ticked_again As Object = Nothing

        OnUi(Sub()
                 ' A new level is offered the next free code after the seeded level 001.
                 Assert.Equal("002", form.txtKode.Text)
                 Click(form, "btnSave")
                 ' An empty name blocks the save, marks the name box and records the check
                 ' message.
                 Assert.Equal("Nama belum diisi.", form.ErrorProvider1.GetError(form.txtNama))
                 form.txtNama.Text = "Gudang"
                 Click(form, "btnSave")
                 ' The action is set before the click because the browser opens modally, and the
                 ' click returns only after the helper's timer has run this action once and
                 ' removed it.
                 DialogActions(GetType(level_browser_form)) = Sub(browser) PickRow(browser, 1, "002")
                 ' Loading level 002 back makes the next save an update.
                 Click(form, "btnFind")
                 form.txtNama.Text = "Gudang Utama"
                 ' The dialog's own save stores branch rights with only branch 01 ticked.
                 DialogActions(GetType(otorisasi_cabang_form)) = tick_and_save("dgvCabang", 1, {"01"})
                 Click(form, "btnOtorisasiCabang")
                 ' Reopening shows whether the tick survived, and this action reads the first row
                 ' and closes without saving.
                 DialogActions(GetType(otorisasi_cabang_form)) =
                     Sub(dialog)
                         ticked_again = Find(Of DataGridView)(dialog, "dgvCabang").Rows(0).Cells(0).Value
                         dialog.Close()
                     End Sub
                 Click(form, "btnOtorisasiCabang")
                 Click(form, "btnSave")
                 ' The list asks for a status first, and all statuses are chosen.
                 AnswerStatusFilter("optSeluruh")
                 Click(form, "btnList")
             End Sub)

        Assert.Equal(True, ticked_again)
        Assert.Equal({"01"}, ids_of("SELECT id_cabang FROM tb_sys_oto_brc WHERE id_level = '002'"))
        Assert.Equal({"Mohon periksa masukan anda!", "Data disimpan.", "Data diubah."}, Messages)
        ' Below the three heading lines come the seeded level and the new one.
        Assert.Equal(2, ReportLines(main).Skip(3).Count)
        Assert.Contains(ReportLines(main), Function(line) line.StartsWith("002 | Gudang Utama"))
    End Sub

    <Fact>
    Public Sub ModuleRights_are_rebuilt_per_level_and_the_level_user_sees_only_them()
        ' Level 002 has a user who signs in later and holds one module right, CLX0301, and one tab
        ' right, CLX03.
        Sql("INSERT INTO tb_sys_lev (id, nama, input_by, input_at, update_by, update_at) VALUES ('002', 'Gudang', 'admin', NOW(), 'admin', NOW()); " &
            "INSERT INTO tb_sys_lev_usr (id, nama, password, id_level) VALUES ('002', 'budi', 'rahasia', '002'); " &
            "INSERT INTO tb_sys_oto_mdl VALUES ('002', 'CLX0301'); INSERT INTO tb_sys_oto_tab VALUES ('002', 'CLX03')")
        Dim main As main_form = OpenMain()
        Dim form As level_form = OpenEntry(Of level_form)(main, main.mnuLevel)
        Dim ticked As New List(Of String)

        OnUi(Sub()
                 DialogActions(GetType(level_browser_form)) = Sub(browser) PickRow(browser, 1, "002")
                 Click(form, "btnFind")
                 DialogActions(GetType(otorisasi_module_form)) =
                     Sub(dialog)
                         ' This records the ticks the dialog opens with, before they are changed.
                         For Each row As DataGridViewRow In Find(Of DataGridView)(dialog, "dgvModule").Rows
                             If row.Cells(0).Value = True Then ticked.Add(CStr(row.Cells(2).Value))
                         Next
                         tick_and_save("dgvModule", 2, {"CLX0102", "CLX0201"})(dialog)
                     End Sub
                 Click(form, "btnOtorisasiModule")
             End Sub)

        ' The dialog opened showing the level's stored module.
        Assert.Equal({"CLX0301"}, ticked)
        ' The saved set replaces the old one, so CLX0301 is gone.
        Assert.Equal({"CLX0102", "CLX0201"}, ids_of("SELECT id_module FROM tb_sys_oto_mdl WHERE id_level = '002' ORDER BY 1"))
        ' Tab rights follow the modules: CLX0102 gives CLX01, CLX0201 gives CLX02, and CLX03 goes
        ' with CLX0301.
        Assert.Equal({"CLX01", "CLX02"}, ids_of("SELECT id_tab FROM tb_sys_oto_tab WHERE id_level = '002' ORDER BY 1"))
        ' The other level's 14 module rights are left alone.
        Assert.Equal(14, ids_of("SELECT id_module FROM tb_sys_oto_mdl WHERE id_level = '001'").Length)
        ' OpenMain disposes the earlier windows and opens a new one for the level 002 user.
        main = OpenMain("budi", "rahasia")
        Assert.Equal("budi | Gudang", main.tssUser.Text)
        ' With only CLX0102 and CLX0201 granted, print setup and customer are available, and
        ' change password and defect are not.
        Assert.Equal({True, True, False, False}, {main.mnuPrintSetup.Available, main.mnuCustomer.Available, main.mnuGantiPassword.Available, main.mnuDefect.Available})
    End Sub

    <Fact>
    Public Sub User_is_created_with_a_level_from_the_browser_found_changed_and_listed_by_level()
        Sql("INSERT INTO tb_sys_lev (id, nama) VALUES ('002', 'Gudang')")
        Dim main As main_form = OpenMain()
        Dim form As pengguna_form = OpenEntry(Of pengguna_form)(main, main.mnuPengguna)
        Dim level_name As String = ""

        OnUi(Sub()
                 Assert.Equal("002", form.txtKode.Text)
                 Click(form, "btnSave")
                 ' Saving with nothing entered marks the level box, and the test checks only that
                 ' error.
                 Assert.Equal("Level belum diisi.", form.ErrorProvider1.GetError(form.txtLevel))
                 form.txtNama.Text = "budi"
                 DialogActions(GetType(level_browser_form)) = Sub(browser) PickRow(browser, 1, "002")
                 ' Picking level 002 fills the code and shows the level's name in lblLevel.
                 Click(form, "btnLevel")
                 level_name = form.lblLevel.Text
                 Click(form, "btnSave")
                 DialogActions(GetType(pengguna_browser_form)) = Sub(browser) PickRow(browser, 1, "002")
                 ' Finding the user reloads the level code stored with it.
                 Click(form, "btnFind")
                 Assert.Equal("002", form.txtLevel.Text)
                 form.txtNama.Text = "budi santoso"
                 Click(form, "btnSave")
                 ' The filters are not all levels, only level 002 and only active users, so
                 ' exactly one row is expected.
                 DialogActions(GetType(pengguna_print_form)) =
                     Sub(dialog As pengguna_print_form)
                         dialog.chkSeluruh.Checked = False
                         dialog.txtLevel.Text = "002"
                         dialog.optAktif.Checked = True
                         dialog.btnOke.PerformClick()
                     End Sub
                 Click(form, "btnList")
             End Sub)

        Assert.Equal("Gudang", level_name)
        Assert.Equal({"Mohon periksa masukan anda!", "Data disimpan.", "Data diubah."}, Messages)
        Dim rows As String() = ReportLines(main).Skip(3).ToArray()
        Assert.Single(rows)
        Assert.Contains("budi santoso", rows(0))
    End Sub

    <Fact>
    Public Sub TransactionCode_is_created_with_a_group_found_changed_and_listed_by_status_and_group()
        ' There is one active code in group 01 and one inactive code in group 02.
        Sql("INSERT INTO tb_sys_trs (id, nama, id_group, active) VALUES ('001', 'Masuk', '01', 'Y'), ('002', 'Retur', '02', 'N')")
        Dim main As main_form = OpenMain()
        Dim form As kode_transaksi_form = OpenEntry(Of kode_transaksi_form)(main, main.mnuKodeTransaksi)
        Dim group_name As String = ""
        Dim lists As New List(Of String())

        OnUi(Sub()
                 Assert.Equal("003", form.txtKode.Text)
                 form.txtNama.Text = "Kirim"
                 Click(form, "btnSave")
                 ' A name without a group blocks the save and marks the group box.
                 Assert.Equal("Group transaksi belum diisi.", form.ErrorProvider1.GetError(form.txtGroupTransaksi))
                 DialogActions(GetType(group_transaksi_browser_form)) = Sub(browser) PickRow(browser, 1, "02")
                 Click(form, "btnGroupTransaksi")
                 ' Picking group 02 fills the code and shows the group's name.
                 group_name = form.lblGroupTransaksi.Text
                 Click(form, "btnSave")
                 DialogActions(GetType(kode_transaksi_browser_form)) = Sub(browser) PickRow(browser, 1, "003")
                 Click(form, "btnFind")
                 Assert.Equal("02", form.txtGroupTransaksi.Text)
                 form.txtNama.Text = "Kirim Barang"
                 Click(form, "btnSave")
                 ' The three filters are group 02 with all statuses, group 02 inactive only, and
                 ' every group active only.
                 For Each choice In {({"02", "optSeluruh"}), ({"02", "optNonAktif"}), ({"", "optAktif"})}
                     DialogActions(GetType(kode_transaksi_print_form)) =
                         Sub(dialog As kode_transaksi_print_form)
                             ' The all-groups box is ticked only when no group is given.
                             dialog.chkSeluruh.Checked = choice(0) = ""
                             dialog.txtGroupTransaksi.Text = choice(0)
                             Find(Of RadioButton)(dialog, choice(1)).Checked = True
                             dialog.btnOke.PerformClick()
                         End Sub
                     Click(form, "btnList")
                     ' Only the third cell of each row, the transaction code, is kept.
                     lists.Add(ReportLines(main).Skip(3).Select(Function(line) line.Split("|"c)(2).Trim()).ToArray())
                 Next
             End Sub)

        Assert.Equal("Pengeluaran", group_name)
        Assert.Equal({"Mohon periksa masukan anda!", "Data disimpan.", "Data diubah."}, Messages)
        ' The new code 003 is saved as active: it appears in group 02's full list and in the
        ' active list but not in the inactive one.
        Assert.Equal({({"002", "003"}), ({"002"}), ({"001", "003"})}, lists)
    End Sub

    <Fact>
    Public Sub Browsers_of_users_codes_and_groups_search_by_the_Id_column()
        Sql("INSERT INTO tb_sys_lev_usr (id, nama, id_level) VALUES ('012', 'budi', '001'); " &
            "INSERT INTO tb_sys_trs (id, nama, id_group) VALUES ('001', 'Masuk', '01'), ('012', 'Retur', '02')")
        Dim main As main_form = OpenMain()
        Dim user_form As pengguna_form = OpenEntry(Of pengguna_form)(main, main.mnuPengguna)
        Dim code_form As kode_transaksi_form = OpenEntry(Of kode_transaksi_form)(main, main.mnuKodeTransaksi)
        Dim found As New List(Of Integer)
        ' This action is shared by three browsers: the Id header picks the search column, 2 is
        ' typed as the search text, the remaining rows are counted, and the browser is closed
        ' without picking.
        Dim search_id As Action(Of Form) =
            Sub(browser)
                ClickHeader(Find(Of DataGridView)(browser, "dgvBrowser"), "Id")
                FindItem(Of ToolStripTextBox)(browser, "txtCari").Text = "2"
                found.Add(Find(Of DataGridView)(browser, "dgvBrowser").Rows.Count)
                browser.Close()
            End Sub

        OnUi(Sub()
                 DialogActions(GetType(pengguna_browser_form)) = search_id
                 Click(user_form, "btnFind")
                 DialogActions(GetType(kode_transaksi_browser_form)) = search_id
                 Click(code_form, "btnFind")
                 DialogActions(GetType(group_transaksi_browser_form)) = search_id
                 Click(code_form, "btnGroupTransaksi")
             End Sub)

        ' Each search leaves one row, and among the codes 012 contains 2 though not at its start,
        ' while 001 does not.
        Assert.Equal({1, 1, 1}, found)
    End Sub

End Class
