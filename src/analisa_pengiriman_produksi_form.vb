''' <summary>
''' Collects filter values from the form and passes them to lib_main.get_data, then binds
''' lib_main.ret_table to a Crystal report. It sets the report's two header parameters and its
''' printer, landscape orientation and paper size from the global report settings. The report is
''' shown in an MDI child viewer, and then this form closes.
''' </summary>
Public Class analisa_pengiriman_produksi_form
    ''' <summary>
    ''' The form shares one instance for all previews; get_data fills it before ret_table is read.
    ''' </summary>
    Dim lib_main As New analisa_pengiriman_produksi_class

    Private Sub MyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dtpTglKirim1.Value = NowDate()
        dtpTglKirim2.Value = NowDate()

        cboJenisOrder.SelectedIndex = 0
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        show_report()
    End Sub

    Sub show_report()

        ' Must run before ret_table is read, or the report binds stale or empty data.
        lib_main.get_data(txtNoKirim.Text, dtpTglKirim1.Value, dtpTglKirim2.Value, txtNoDO.Text, txtBuyer.Text, txtNoLot.Text, _
                          txtMotif.Text, txtDesign.Text, txtKombinasi.Text, txtStamping.Text, txtPieceLength.Text, cboJenisOrder.Text)

        Dim dtReport As DataTable = lib_main.ret_table
        Dim creport As New analisa_pengiriman_produksi_report

        creport.SetDataSource(dtReport)
        creport.Refresh()

        Dim PS As New System.Drawing.Printing.PrinterSettings
        Dim paper As New System.Drawing.Printing.PaperSize

        PS.PrinterName = var_printer_laporan
        ' Takes the first paper size whose name exactly matches var_paper_laporan on the
        ' configured printer.
        For I As Integer = 0 To PS.PaperSizes.Count - 1
            If PS.PaperSizes(I).PaperName = var_paper_laporan Then
                paper = PS.PaperSizes(I)
                Exit For
            End If
        Next I

        creport.SetParameterValue(0, var_company_nama)
        ' Parameter 1 is the period label, with both dates formatted as dd/MM/yyyy.
        creport.SetParameterValue(1, "Tanggal dari : " & Format(dtpTglKirim1.Value, "dd/MM/yyyy") & " s/d " & Format(dtpTglKirim2.Value, "dd/MM/yyyy"))

        creport.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
        creport.PrintOptions.PrinterName = var_printer_laporan
        ' If no paper name matched, paper is still the PaperSize created above, so the report gets
        ' that object's RawKind.
        creport.PrintOptions.PaperSize = CType(paper.RawKind, CrystalDecisions.Shared.PaperSize)

        Dim this_report As New report_form
        this_report.Text = Me.Text
        this_report.CrystalReportViewer1.ReportSource = creport
        this_report.MdiParent = main_form
        this_report.Show()

        ' The viewer is a separate MDI child that owns creport, so closing this form leaves the
        ' report open.
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()
    End Sub
End Class
