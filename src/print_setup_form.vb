''' <summary>
''' Lets the user pick a Laporan printer and a Bukti printer, each with a paper size, from the
''' printers installed on the machine. Loading fills both printer lists and preselects the saved
''' globals. Choosing a printer reloads its paper list through the shared obj_printer. Saving stores
''' all four choices through print_setup_class and updates the globals.
''' </summary>
Public Class print_setup_form
    Private obj_printer As New System.Drawing.Printing.PrinterSettings
    Private lib_printer As New print_setup_class

    Private Sub PrintSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim printer_name As Object
        For Each printer_name In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cboPrinterLaporan.Items.Add(printer_name)
            cboPrinterBukti.Items.Add(printer_name)
        Next

        ' Assigning Text selects the saved printer when it is in the list, which raises the
        ' selection handler below and loads that printer's paper sizes.
        If cboPrinterLaporan.Items.Count > 0 Then cboPrinterLaporan.Text = var_printer_laporan
        If cboPrinterBukti.Items.Count > 0 Then cboPrinterBukti.Text = var_printer_bukti
    End Sub

    Private Sub cboPrinterLaporan_SelectedIndexChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cboPrinterLaporan.SelectedIndexChanged
        Dim j As Integer

        ' obj_printer is shared by both printer lists, so PrinterName is set first to make
        ' PaperSizes describe this printer. The paper list is cleared so sizes from an earlier
        ' printer do not remain.
        obj_printer.PrinterName = cboPrinterLaporan.Text
        cboPaperLaporan.Items.Clear()
        For j = 0 To obj_printer.PaperSizes.Count - 1
            cboPaperLaporan.Items.Add(obj_printer.PaperSizes.Item(j).PaperName)
        Next
        If cboPaperLaporan.Items.Count > 0 Then cboPaperLaporan.Text = var_paper_laporan
    End Sub

    Private Sub cboPrinterBukti_SelectedIndexChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cboPrinterBukti.SelectedIndexChanged
        Dim j As Integer

        obj_printer.PrinterName = cboPrinterBukti.Text
        cboPaperBukti.Items.Clear()
        For j = 0 To obj_printer.PaperSizes.Count - 1
            cboPaperBukti.Items.Add(obj_printer.PaperSizes.Item(j).PaperName)
        Next
        If cboPaperBukti.Items.Count > 0 Then cboPaperBukti.Text = var_paper_bukti
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' All four choices are required, and nothing is saved or changed while any of them is
        ' blank.
        If cboPrinterLaporan.Text = "" Or cboPaperLaporan.Text = "" Or _
            cboPrinterBukti.Text = "" Or cboPaperBukti.Text = "" Then
            MsgBox("Choose printer and paper.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        lib_printer.set_simpan(cboPrinterLaporan.Text, cboPaperLaporan.Text, cboPrinterBukti.Text, cboPaperBukti.Text)

        ' The globals change only after set_simpan, so later openings of this form preselect these
        ' choices.
        var_printer_laporan = cboPrinterLaporan.Text
        var_paper_laporan = cboPaperLaporan.Text
        var_printer_bukti = cboPrinterBukti.Text
        var_paper_bukti = cboPaperBukti.Text
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
