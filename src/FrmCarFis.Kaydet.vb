' Kaydet runs the pre-save checks for a current-account voucher form and stops at the first one
' that fails. It checks permission first, choosing add or change by whether a reference number
' exists. It then clears the item grid's focus and filters, fills in a default date and parses the
' reference number. Next it opens Baglan, checks the accounting period and enforces the mandatory
' special-code and description fields set in the Cari parameters. Every failed check shows a
' message and exits. The Finally block disposes the command and closes the connection.
Imports ObredexCommon

Partial Public Class FrmCarFis
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variable"
#End Region

    Public Sub Kaydet()
        Dim MySorgu As SqlClient.SqlCommand = Nothing
        Try
            ' An empty reference number means a new voucher, so FisEkle permission is checked;
            ' otherwise FisDegistir is checked. Both denials exit before the connection opens, so
            ' Finally has nothing to release.
            If txtcarfisrefno.Text = "" Then
                If Yetki.Cari(Obredex.Yetki.Cari.FisEkle, True) = True Then
                    GoTo Tamam
                Else
                    Exit Sub
                End If
            Else
                If Yetki.Cari(Obredex.Yetki.Cari.FisDegistir, True) = True Then
                    GoTo Tamam
                Else
                    Exit Sub
                End If
            End If
Tamam:
            XtraTabControl1.Focus()
            ' Focus leaves the grid, its focused row is cleared, and the column and find filters
            ' are removed, so the grid shows all rows again.
            GridViewCariFisKalem.FocusedRowHandle = -1
            GridViewCariFisKalem.ClearColumnsFilter()
            GridViewCariFisKalem.ClearFindFilter()

            If txtcarfistar.EditValue Is Nothing Then
                ' An empty date becomes the current moment, so DonemKontrol always receives a
                ' value.
                txtcarfistar.EditValue = Now
            End If

            Dim FisNo As Integer = 0
            ' Both "" and "0" give FisNo 0. Other text goes through CType, so text such as "12a"
            ' throws and the Catch reports it.
            If txtcarfisrefno.Text.Trim = "" Or txtcarfisrefno.Text.Trim = "0" Then
                FisNo = 0
            Else
                FisNo = CType(txtcarfisrefno.Text.Trim, Integer)
                ' A voucher whose source module is not Cari needs the user's confirmation; any
                ' answer other than OK ends the method.
                If txtcarfiskaynak.EditValue = Obredex.Enums.Moduller.Cari Then
                Else
                    If Msg.Sor("Kaynak Fiş Cari Değil ..." & ControlChars.NewLine & "Yinede Kayıt İşlemine Devam Etmek İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                    Else
                        Exit Sub
                    End If

                End If
            End If

            ' Closing an already open connection first keeps Open from throwing.
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Baglan.Open()

            MySorgu = New SqlClient.SqlCommand
            MySorgu.Connection = Baglan

            Dim MyReader As SqlClient.SqlDataReader = Nothing

            ' If the date fails the Cari period check, the method exits. MySorgu already exists by
            ' then, so Finally disposes it and closes Baglan.
            If Obredex.Params.Controls.DonemKontrol(txtcarfistar.EditValue, Obredex.Enums.Moduller.Cari) = True Then
            Else
                Exit Sub
            End If

            ' Each special code and description is required only when its parameter equals 1. The
            ' first empty one is reported, its tab is selected and its field focused, so one call
            ' shows at most one message.
            If Obredex.Params.ParamList.Cari.GFisOzelKodZorunlu1 = 1 Then
                If txtcarfisozkod1.Text.Trim = "" Then
                    Msg.Hata("Lütfen " & lblOzkod1.Text.Trim & " Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabFisBilgileri
                    txtcarfisozkod1.Focus()
                    Exit Sub
                End If
            End If

            If Obredex.Params.ParamList.Cari.GFisOzelKodZorunlu2 = 1 Then
                If txtcarfisozkod2.Text.Trim = "" Then
                    Msg.Hata("Lütfen " & lblOzkod2.Text.Trim & " Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabFisBilgileri
                    txtcarfisozkod2.Focus()
                    Exit Sub
                End If
            End If

            If Obredex.Params.ParamList.Cari.GFisOzelKodZorunlu3 = 1 Then
                If txtcarfisozkod3.Text.Trim = "" Then
                    Msg.Hata("Lütfen " & lblOzkod3.Text.Trim & " Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabFisBilgileri
                    txtcarfisozkod3.Focus()
                    Exit Sub
                End If
            End If

            If Obredex.Params.ParamList.Cari.GFisAciklamaZorunlu1 = 1 Then
                If txtcarfisaciklama1.Text.Trim = "" Then
                    Msg.Hata("Lütfen Açıklama 1 Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabEkBilgiler
                    txtcarfisaciklama1.Focus()
                    Exit Sub
                End If
            End If

            If Obredex.Params.ParamList.Cari.GFisAciklamaZorunlu2 = 1 Then
                If txtcarfisaciklama2.Text.Trim = "" Then
                    Msg.Hata("Lütfen Açıklama 2 Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabEkBilgiler
                    txtcarfisaciklama2.Focus()
                    Exit Sub
                End If
            End If

            If Obredex.Params.ParamList.Cari.GFisAciklamaZorunlu3 = 1 Then
                If txtcarfisaciklama3.Text.Trim = "" Then
                    Msg.Hata("Lütfen Açıklama 3 Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabEkBilgiler
                    txtcarfisaciklama3.Focus()
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            ' Exceptions are shown to the user through Msg.Hata instead of reaching the caller.
            Msg.Hata(ex)
        Finally
            ' Baglan is closed only when the command was created, which happens right after the
            ' connection is opened.
            If MySorgu IsNot Nothing Then
                MySorgu.Dispose()
                Baglan.Close()
            End If
        End Try
    End Sub

End Class
