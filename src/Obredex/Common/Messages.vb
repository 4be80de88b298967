Namespace ObredexCommon.Obredex.Editors

    ''' <summary>
    ''' The message boxes every screen shows, titled with the application name, and the standard texts.
    ''' </summary>
    Public Class Messages
        Private ReadOnly Baslik As String

        Public ReadOnly Property AskAdd As String = "Ekrandaki Bilgiler Kayıt Edilmemiş ..." & vbCrLf & "Yine de Başka Bir Kayıt Getirmek İstediğinizden Emin misiniz ..."
        Public ReadOnly Property AskNew As String = "Ekrandaki Bilgiler Kayıt Edilmemiş ..." & vbCrLf & "Yine de Yeni Kayıt Açmak İstediğinizden Emin misiniz ..."
        Public ReadOnly Property AskSave As String = "Kayıt İşlemini Onaylıyor musunuz ..."
        Public ReadOnly Property AskDelete As String = "Kaydı Silmek İstediğinizden Emin misiniz ..."
        Public ReadOnly Property AskCloseSave As String = "Ekrandaki Bilgiler Kayıt Edilmemiş ..." & vbCrLf & "Yine de Pencereyi Kapatmak İstediğinizden Emin misiniz ..."
        Public ReadOnly Property AskClose As String = "Pencereyi Kapatmak İstediğinizden Emin misiniz ..."
        Public ReadOnly Property Saved As String = "Kayıt İşlemi Tamamlandı ..."
        Public ReadOnly Property Deleted As String = "Silme İşlemi Tamamlandı ..."
        Public ReadOnly Property Seviye As String = "Kaydın Seviyesi Kullanıcı Seviyenizden Düşük Olduğu İçin Bu İşlemi Yapamazsınız ..."

        Public Sub New(applicationName As String)
            Baslik = If(applicationName, "")
        End Sub

        Public Sub Hata(ex As Exception)
            MessageBox.Show(ex.Message, Baslik, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Sub Hata(mesaj As String)
            MessageBox.Show(mesaj, Baslik, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>A warning when uyari is True, otherwise a plain note.</summary>
        Public Sub Mesaj(mesaj As String, uyari As Boolean)
            MessageBox.Show(mesaj, Baslik, MessageBoxButtons.OK, If(uyari, MessageBoxIcon.Warning, MessageBoxIcon.Information))
        End Sub

        ''' <summary>
        ''' Asks yes/no and returns OK for yes, Cancel for no. With uyari the question is a warning and No is the
        ''' default answer.
        ''' </summary>
        Public Function Sor(soru As String, uyari As Boolean) As DialogResult
            Dim Cevap = MessageBox.Show(soru, Baslik, MessageBoxButtons.YesNo,
                                        If(uyari, MessageBoxIcon.Warning, MessageBoxIcon.Question),
                                        If(uyari, MessageBoxDefaultButton.Button2, MessageBoxDefaultButton.Button1))
            Return If(Cevap = DialogResult.Yes, DialogResult.OK, DialogResult.Cancel)
        End Function
    End Class

End Namespace
