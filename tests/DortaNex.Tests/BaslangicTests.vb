Imports ObredexCommon

<Collection("Sunucu")>
Public Class BaslangicTests
    Private ReadOnly Sunucu As Sunucu

    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
    End Sub

    <Fact>
    Public Sub Giris_KullaniciyiYukler_LisansVermez()
        Assert.Equal("ADMIN", Islemler.KulAdi)
        Assert.Equal("DNSIRKET", Islemler.Command.Connection.Database)
        Assert.True(Islemler.DtKullanicilar.Rows.Count > 0)
        Dim Lisans = Islemler.Config(0)
        Assert.False(Lisans.MdlCrm Or Lisans.MdlFatura Or Lisans.MdlIrsaliye Or Lisans.MdlSiparis Or Lisans.MdlTeklif Or
                     Lisans.MdlObredexTeklif Or Lisans.MdlSatisSonrasiDestek Or Lisans.MdlFinansKasa Or Lisans.MdlFinansBanka)
    End Sub
End Class
