Public Class FrmMusteriTalepIptalNeden
    Private Sub frm_musteri_talep_iptalneden_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Try
            ' OK closes the modal window; the caller reads the reason from txtneden.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception

        End Try
    End Sub
End Class
