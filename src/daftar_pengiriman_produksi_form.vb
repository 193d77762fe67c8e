' Collects delivery filter criteria and turns them into a landscape Crystal report shown inside
' the main MDI window. The Preview button passes every filter field to lib_main.get_data, then
' reads lib_main.ret_table and binds it to the report. Before opening the viewer form, it sets two
' report parameters and picks the printer and paper from shared settings. After handing the report
' over, the form closes itself.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Public Class daftar_pengiriman_produksi_form
    Dim lib_main As New daftar_pengiriman_produksi_class
    Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dtpTglKirim1.Value = NowDate()
        dtpTglKirim2.Value = NowDate()
        ' Selecting index 0 requires the combo to hold at least one item at load time; an empty
        ' list throws here.
        cboJenisOrder.SelectedIndex = 0
    End Sub


    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        show_report()
    End Sub

    Sub show_report()
        ' This call must come before ret_table is read below, because the report's rows are taken
        ' from lib_main afterwards.
        lib_main.get_data(txtNoKirim.Text, dtpTglKirim1.Value, dtpTglKirim2.Value, txtNoDO.Text, txtBuyer.Text, txtNoLot.Text, txtMotif.Text, txtDesign.Text, txtKombinasi.Text, txtStamping.Text, txtPieceLength.Text, cboJenisOrder.Text)


        Dim MyReportDocument As daftar_pengiriman_report
        Dim rfrm As report_form
        Dim mytable As DataTable
        Dim PaperSize As Printing.PaperSize
        Dim PrinterSettings As Printing.PrinterSettings
        Dim i As Integer

        mytable = lib_main.ret_table
        MyReportDocument = New daftar_pengiriman_report
        MyReportDocument.SetDataSource(mytable)
        MyReportDocument.Refresh()

        PrinterSettings = New Printing.PrinterSettings
        PaperSize = New Printing.PaperSize
        PrinterSettings.PrinterName = var_printer_laporan
        ' The first printer paper whose name equals var_paper_laporan wins; with no match,
        ' PaperSize stays the blank PaperSize made above.
        For i = 0 To PrinterSettings.PaperSizes.Count - 1
            If PrinterSettings.PaperSizes.Item(i).PaperName = var_paper_laporan Then
                PaperSize = PrinterSettings.PaperSizes.Item(i)
                Exit For
            End If
        Next

        ' Parameters are set by position, so index 0 and 1 must keep the order defined in
        ' daftar_pengiriman_report.
        MyReportDocument.SetParameterValue(0, var_company_nama)
        MyReportDocument.SetParameterValue(1, "Tanggal dari : " & Format(dtpTglKirim1.Value, "dd/MM/yyyy") & " s/d " & Format(dtpTglKirim2.Value, "dd/MM/yyyy"))
        MyReportDocument.PrintOptions.PaperOrientation = PaperOrientation.Landscape
        MyReportDocument.PrintOptions.PrinterName = var_printer_laporan
        ' The RawKind number of the paper chosen by the loop above is what the print options use.
        MyReportDocument.PrintOptions.PaperSize = PaperSize.RawKind


        rfrm = New report_form
        rfrm.Text = Me.Text
        rfrm.CrystalReportViewer1.ReportSource = MyReportDocument
        rfrm.MdiParent = main_form
        rfrm.Show()
        ' Closing this form leaves the report window open, since it is parented to main_form
        ' rather than owned by this form.
        Me.Close()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
