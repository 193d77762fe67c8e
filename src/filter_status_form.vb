''' <summary>
''' A dialog that hands its choice back through public fields: OK sets ret_return to "SUKSES" and
''' ret_hasil_status to "" for optSeluruh, "Y" for optAktif or "N" otherwise, while Close leaves
''' ret_return empty.
''' </summary>
Public Class filter_status_form

    Public ret_hasil_status As String = ""
    Public ret_return As String = ""

    Private Sub btnOke_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOke.Click
        If optSeluruh.Checked = True Then
            ret_hasil_status = ""
        ElseIf optAktif.Checked = True Then
            ret_hasil_status = "Y"
        Else : ret_hasil_status = "N"
        End If

        ret_return = "SUKSES"
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ret_return = ""
        Me.Close()
    End Sub

End Class
