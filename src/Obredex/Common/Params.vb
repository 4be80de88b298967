' Reads DNSIRKET..PARAMETRE (PARMODUL, PARADI, PARDEGER): the company's settings per module, one row per setting
' named as the property it fills.
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Enums

Namespace ObredexCommon.Obredex.Params

    ''' <summary>The account module's settings: defaults (K...) and required fields (G..., 1 = required).</summary>
    Public Class CariParametreleri
        Public Property KKartOzelKodOnDegerOzelKod1 As String = ""
        Public Property KKartOzelKodOnDegerOzelKod2 As String = ""
        Public Property KKartOzelKodOnDegerOzelKod3 As String = ""
        Public Property KKartOzelKodOnDegerOzelKod4 As String = ""
        Public Property KKartOzelKodOnDegerOzelKod5 As String = ""
        Public Property KKartAciklamaOnDegerAciklama1 As String = ""
        Public Property KKartAciklamaOnDegerAciklama2 As String = ""
        Public Property KKartAciklamaOnDegerAciklama3 As String = ""
        Public Property KKartAciklamaOnDegerAciklama4 As String = ""
        Public Property KKartAciklamaOnDegerAciklama5 As String = ""
        Public Property KFisOzelKodOnDegerOzelKod1 As String = ""
        Public Property KFisOzelKodOnDegerOzelKod2 As String = ""
        Public Property KFisOzelKodOnDegerOzelKod3 As String = ""
        Public Property KFisAciklamaOnDegerAciklama1 As String = ""
        Public Property KFisAciklamaOnDegerAciklama2 As String = ""
        Public Property KFisAciklamaOnDegerAciklama3 As String = ""
        Public Property GYetkiliZorunlu As Integer
        Public Property GVergiDaireZorunlu As Integer
        Public Property GOdemeGunZorunlu As Integer
        Public Property GOdemeSekliZorunlu As Integer
        Public Property GTeslimatSekliZorunlu As Integer
        Public Property GAdresZorunlu As Integer
        Public Property GIlZorunlu As Integer
        Public Property GIlceZorunlu As Integer
        Public Property GUlkeZorunlu As Integer
        Public Property GEpostaZorunlu As Integer
        Public Property GKartOzelKodZorunlu1 As Integer
        Public Property GKartOzelKodZorunlu2 As Integer
        Public Property GKartOzelKodZorunlu3 As Integer
        Public Property GKartOzelKodZorunlu4 As Integer
        Public Property GKartOzelKodZorunlu5 As Integer
        Public Property GKartAciklamaZorunlu1 As Integer
        Public Property GKartAciklamaZorunlu2 As Integer
        Public Property GKartAciklamaZorunlu3 As Integer
        Public Property GKartAciklamaZorunlu4 As Integer
        Public Property GKartAciklamaZorunlu5 As Integer
        Public Property GFisOzelKodZorunlu1 As Integer
        Public Property GFisOzelKodZorunlu2 As Integer
        Public Property GFisOzelKodZorunlu3 As Integer
        Public Property GFisAciklamaZorunlu1 As Integer
        Public Property GFisAciklamaZorunlu2 As Integer
        Public Property GFisAciklamaZorunlu3 As Integer
        ''' <summary>The last date of the closed period; vouchers on or before it are refused.</summary>
        Public Property DonemKapanisTarihi As String = ""
    End Class

    ''' <summary>The CRM settings.</summary>
    Public Class CrmParametreleri
        ''' <summary>1: users see the activities of their department too.</summary>
        Public Property GDepartmanAktiviteGor As Integer
    End Class

    ''' <summary>The settings as they are now: every read goes to the company database.</summary>
    Public Class ParamList
        Public Shared ReadOnly Property Cari As CariParametreleri
            Get
                Return Oku(New CariParametreleri, Moduller.Cari)
            End Get
        End Property

        Public Shared ReadOnly Property CRM As CrmParametreleri
            Get
                Return Oku(New CrmParametreleri, Moduller.Crm)
            End Get
        End Property

        ''' <summary>Fills the settings object's properties from the module's PARAMETRE rows of the same name.</summary>
        Friend Shared Function Oku(Of T)(ayarlar As T, modul As Moduller) As T
            Dim Komut = Islemler.Command
            If Komut.Connection.State = ConnectionState.Closed Then Komut.Connection.Open()
            Using Sorgu As New SqlCommand("SELECT PARADI, PARDEGER FROM " & Islemler.SirketName & "..PARAMETRE WITH(NOLOCK) WHERE PARMODUL=@MODUL", Komut.Connection, Komut.Transaction)
                Sorgu.Parameters.AddWithValue("@MODUL", CInt(modul))
                Using Satirlar = Sorgu.ExecuteReader()
                    While Satirlar.Read()
                        Dim Ozellik = GetType(T).GetProperty(Satirlar("PARADI").ToString.Trim)
                        If Ozellik Is Nothing Then Continue While
                        Dim Deger = Satirlar("PARDEGER").ToString.Trim
                        Ozellik.SetValue(ayarlar, If(Ozellik.PropertyType Is GetType(Integer), CObj(CInt(Val(Deger))), Deger))
                    End While
                End Using
            End Using
            Return ayarlar
        End Function
    End Class

    Public Class Controls
        ''' <summary>
        ''' False, with a message, when the date lies in the module's closed period (on or before its
        ''' DonemKapanisTarihi setting, yyyyMMdd); True otherwise.
        ''' </summary>
        Public Shared Function DonemKontrol(tarih As Date, modul As Moduller) As Boolean
            Dim Kapanis = ParamList.Oku(New CariParametreleri, modul).DonemKapanisTarihi
            Dim Son As Date
            If Kapanis = "" OrElse Not Date.TryParseExact(Kapanis, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Son) Then Return True
            If tarih.Date > Son Then Return True
            Call New Editors.Messages(Islemler.ApplicationName).Mesaj(Son.ToString("dd.MM.yyyy") & " Tarihine Kadar Olan Dönem Kapatılmıştır ..." & vbCrLf & "Bu Tarihe Kayıt Yapılamaz ...", True)
            Return False
        End Function
    End Class

End Namespace
