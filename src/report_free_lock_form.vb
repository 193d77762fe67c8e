Public Class report_free_lock_form
    ''' <summary>The report shown, which Print sends to its printer.</summary>
    Public rptBukti As CrystalDecisions.CrystalReports.Engine.ReportDocument

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        rptBukti.PrintToPrinter(1, False, 0, 0)
    End Sub
End Class
