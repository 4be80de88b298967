''' <summary>
''' A form with an empty load handler, whose SimpleButton2 click closes the form.
''' </summary>
Public Class FrmMusteriTalepIptalNeden
    Private Sub frm_musteri_talep_iptalneden_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Any exception thrown while closing is caught and discarded, so this click handler never
        ' passes an error on.
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
