Imports System.ComponentModel

Namespace ObredexCommon.Obredex.Enums

    ''' <summary>
    ''' Module numbers as stored in the *MODUL and *KAYNAK columns. Names for one module share one value; the
    ''' first name of a value carries its caption.
    ''' </summary>
    Public Enum Moduller
        <Description("Stok")> Stok = 1
        <Description("Cari")> Cari = 2
        Satislar = 2
        Cariler = 2
        CariModulu = 2
        CariModu = 2
        Musteriler = 2
        Potansiyel_Nitelikli_Musteri = 2
        CarKart = 2
        CariKart = 2
        CariHesaplar = 2
        CariFisleri = 2
        <Description("Fatura")> Fatura = 3
        Fat = 3
        Faturalar = 3
        fatmod = 3
        <Description("İrsaliye")> Irsaliye = 4
        Irs = 4
        Irsaliyeler = 4
        irsmod = 4
        <Description("Çek/Senet")> FinansCekSenet = 5
        cekfinmod = 5
        <Description("Muhasebe")> Muhasebe = 6
        <Description("Sipariş")> Siparis = 7
        <Description("Teklif")> Teklif = 8
        <Description("Obredex Teklif")> ObredexTeklif = 9
        <Description("Servis")> Servis = 10
        <Description("Servis Teklifi")> Servis_Teklifi = 11
        <Description("Satınalma Teklifi")> SatinalmaTeklifi = 12
        <Description("Teklif Kutusu")> TeklifKutusu = 13
        <Description("Crm Ürün Sipariş")> CrmUrunSiparis = 14
        <Description("Crm Teklif")> CrmTeklif = 15
        <Description("Proje Hazırlık")> ObredexMacProjeHz = 16
        <Description("Kasa")> FinansKasa = 38
        Kas = 38
        KasaFisleri = 38
        KasfinMod = 38
        <Description("Banka")> FinansBanka = 39
        Ban = 39
        BankaFisleri = 39
        bnkfinmod = 39
        <Description("Potansiyel")> Potansiyel = 43
        Pot = 43
        Crm = 43
        Potansiyel_Musteri = 43
        Potansiyel_Cariler = 43
        Musteri_Adayi = 43
        CrmMusteriAdayi = 43
    End Enum

    ''' <summary>Which records a restriction (Kisit) is applied to.</summary>
    Public Class ModKisit
        Public Enum kisitturu
            ''' <summary>Account vouchers (CARFISCARKOD).</summary>
            Fisler = 2
            ''' <summary>Account movements (CARHARCARKOD).</summary>
            Cariler = 3
        End Enum
    End Class

    ''' <summary>Where a voucher type list is opened from.</summary>
    Public Enum FisTipKullanim
        Liste = 0
        KartList = 1
    End Enum

    ''' <summary>SIRKETLOG.SIRLOGKONU of account vouchers.</summary>
    Public Enum CariKonular
        Kart = 1
        Fis = 2
    End Enum

    ''' <summary>SIRKETLOG.SIRLOGKYTTIPI: the record was saved.</summary>
    Public Enum KyTlog
        Kayit = 1
    End Enum

    ''' <summary>SIRKETLOG.SIRLOGKYTTIPI value of account vouchers.</summary>
    Public Enum LogKytTipi
        CariFish = 1
    End Enum

    ''' <summary>SIRKETLOG.SIRLOGKONU value of account vouchers.</summary>
    Public Enum LogKonu
        Ekleme = 2
    End Enum

End Namespace

Namespace ObredexCommon.Obredex.Enums.Design

    ''' <summary>Print design groups.</summary>
    Public Enum Moduller
        Cari = 1
        CAR_FIS = 1
        Cari_Kartları = 2
        Potansiyel_Cari_Kartları = 3
        RRCarEkstre = 4
        Fatura = 5
        Irsaliye = 6
        BankaFisi = 7
        KasaFisi = 8
    End Enum

End Namespace

Namespace ObredexCommon.Obredex.Enums.Eta

    ''' <summary>Firm type (CARKART.CAREKINT2).</summary>
    Public Enum MusteriTipi
        <Description("Yurt İçi Tüzel")> YurtIciTuzel = 0
        <Description("Yurt İçi Gerçek")> YurtICiGercek = 1
        <Description("Yurt Dışı")> YurtDisi = 2
    End Enum

    ''' <summary>E-document application (CARKART.CAREFATFLAG).</summary>
    Public Enum UygulamaTipi
        <Description("Kağıt")> Kagit = 0
        <Description("E-Arşiv")> EArsiv = 1
        <Description("E-Fatura")> EFatura = 2
    End Enum

    ''' <summary>E-invoice scenario (CARKART.CAREFATSENARYO).</summary>
    Public Enum SenaryoTipi
        <Description("Temel Fatura")> Temel = 0
        <Description("Ticari Fatura")> Ticari = 1
    End Enum

    ''' <summary>E-archive sending period (CARKART.CAREFATDONEMTIP).</summary>
    Public Enum DigerDonem
        <Description("Anlık")> Anlik = 0
        <Description("Günlük")> Gunluk = 1
        <Description("Haftalık")> Haftalik = 2
        <Description("Aylık")> Aylik = 3
    End Enum

    ''' <summary>E-archive delivery (CARKART.CAREKINT1).</summary>
    Public Enum GonderiSekliTipi
        <Description("Elektronik")> Elektronik = 0
        <Description("Kağıt")> Kagit = 1
    End Enum

    ''' <summary>CARKART.CARCALFLAG: may the account be worked with.</summary>
    Public Enum CalFlag
        <Description("İzin Verme")> IzinVerme = 0
        <Description("İzin Ver")> Alis = 1
        <Description("Uyar")> Uyar = 2
    End Enum

    ''' <summary>CARHARGCFLAG: debit or credit.</summary>
    Public Enum GcflagMuh
        <Description("Borç")> Borc = 1
        <Description("Alacak")> Alacak = 2
    End Enum

    ''' <summary>SIRKETLOG.SIRLOGKYTTIPI.</summary>
    Public Enum SirlogKytTipi
        kayit = 1
    End Enum

    ''' <summary>SIRKETLOG.SIRLOGKONU.</summary>
    Public Enum SirlogKonu
        KartTanimi = 1
    End Enum

End Namespace
