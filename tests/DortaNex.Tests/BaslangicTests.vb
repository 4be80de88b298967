Imports ObredexCommon

<Collection("Sunucu")>
Public Class BaslangicTests
    Private ReadOnly Sunucu As Sunucu

    Public Sub New(sunucu As Sunucu)
        Me.Sunucu = sunucu
    End Sub

    <Fact>
    Public Sub Giris_KullaniciyiYukler()
        ' Checks what startup left in the shared Islemler state: the signed-in user name, the
        ' database of its shared command's connection, and a non-empty user table.
        Assert.Equal("ADMIN", Islemler.KulAdi)
        Assert.Equal("DNSIRKET", Islemler.Command.Connection.Database)
        Assert.True(Islemler.DtKullanicilar.Rows.Count > 0)
    End Sub
End Class
