' Sets up the shipment form on load with today's dates, the first choice in each combo box and a
' numbered grid of zeroed rows. It regenerates the shipment number from the send date whenever
' that date changes while the status label reads "Baru".
Imports libs.date_module
Partial Public Class verpacking_pengeluaran_form
  Inherits System.Windows.Forms.Form

  Private Sub MyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    dtpTglInspeksi.Value = NowDate()
    dtpTglKirim.Value = NowDate()
    cboJenisOrder.SelectedIndex = 0
    cboOrientasiOrder.SelectedIndex = 0
    cboSatuan.SelectedIndex = 0

    ' The loop is inclusive, so total_record = 3 gives four rows numbered 1 to 4; Rows(i) matches
    ' the added row only if the grid starts with no rows.
    For i As Integer = 0 To total_record
      With DataGridView1
        .Rows.Add()
        .Rows(i).Cells(0).Value = i + 1
        .Rows(i).Cells(1).Value = "0.00"
        .Rows(i).Cells(2).Value = "0.00"
        .Rows(i).Cells(3).Value = "0.00"
        .Rows(i).Cells(4).Value = "0.00"
        .Rows(i).Cells(5).Value = "0.00"
        .Rows(i).Cells(6).Value = ""
        .Rows(i).Cells(7).Value = ""
      End With
    Next

    ' Puts the cursor in the first zero-filled cell, skipping the row-number column.
    DataGridView1.CurrentCell = DataGridView1.Item(1, 0)

  End Sub

  Private Sub refresh_number()
    If tssOperation.Text = "Baru" Then
      txtNoKirim.Text = lib_main.get_new_id(dtpTglKirim.Value)
    End If
  End Sub

  Private Sub dtpTglKirim_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTglKirim.ValueChanged
    refresh_number()
  End Sub

End Class
