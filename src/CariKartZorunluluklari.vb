' Validates a customer card before saving by checking form field texts and address rows against
' "required" flags in the Cari parameter set, where a flag counts only when it equals 1. KontrolEt
' walks the rules in a fixed order and returns the first failure as an EksikAlan, so that order
' decides which message and focus target the user sees. Address rules go to AdresleriKontrolEt,
' which tries each live row through AdresEksigi. The helpers Deger, Bos and Hucre turn missing
' keys, missing columns and null values into empty strings, so absent input reads as blank.
Imports ObredexCommon.Obredex.Enums

''' <summary>
''' Cari kartı kaydedilmeden önce, hangi alanların boş bırakılmasına
''' izin verildiğini cari parametrelerinden okuyarak denetleyen salt mantık.
''' Formun görünümünden ayrıdır: <c>alanlar</c> ve <c>adresler</c> çağıran
''' form tarafından geçirilir.
''' </summary>
Friend NotInheritable Class CariKartZorunluluklari

    ''' <summary>
    ''' Kayıt almaya izin verilmiyorsa, sebebini ve odaklanacak denetimin
    ''' anahtarını taşıyan bilgiyi döndürür; her şey tamamsa <c>Nothing</c> döner.
    ''' <paramref name="alanlar"/> sözlüğünün anahtarları alan adlarıdır ("txtsatkod",
    ''' "txtsatunvan", ...; teslimat alanı "txtteslimat"), değerler alanın metin içeriğidir.
    ''' </summary>
    Public Shared Function KontrolEt(modul As Moduller, alanlar As IDictionary(Of String, String),
                                      adresler As DataTable) As EksikAlan
        Dim p = ObredexCommon.Obredex.Params.ParamList.Cari

        ' Code and title are checked unconditionally, before any parameter flag, so they are
        ' always reported first.
        If Bos(alanlar, "txtsatkod") Then
            Return New EksikAlan("txtsatkod", "Müşteri Kodu Boş Olamaz ...")
        End If
        If Bos(alanlar, "txtsatunvan") Then
            Return New EksikAlan("txtsatunvan", "Müşteri Ünvanı Boş Olamaz ...")
        End If
        If p.GYetkiliZorunlu = 1 AndAlso Bos(alanlar, "txtsatyetkili") Then
            Return New EksikAlan("txtsatyetkili", "Yetkili Alanı Boş Olamaz ...")
        End If
        ' Tax office and identity number are required only in the Cari module and only when the
        ' tax office flag is 1; in other modules this whole block is skipped.
        If modul = Moduller.CariModulu AndAlso p.GVergiDaireZorunlu = 1 Then
            If Bos(alanlar, "txtsatvergidaire") Then
                Return New EksikAlan("txtsatvergidaire", "Vergi Dairesi Alanı Boş Olamaz ...")
            End If
            ' Either a TC number or a tax number is enough; only when both are blank does the
            ' check fail, and focus then goes to the tax number field.
            If Bos(alanlar, "txtsattcno") AndAlso Bos(alanlar, "txtsatvergino") Then
                Return New EksikAlan("txtsatvergino", "Lütfen Tc.No/Vergi No Alanını Doldurunuz ...")
            End If
        End If

        ' Address problems are reported after the header fields but before descriptions, payment
        ' and special codes.
        Dim adresEksigi As EksikAlan = AdresleriKontrolEt(adresler)
        If adresEksigi IsNot Nothing Then Return adresEksigi

        ' The five flags are put into arrays so the loops below can pair index i with field suffix
        ' i+1; for example i = 2 checks GKartAciklamaZorunlu3 against "txtsataciklama3".
        Dim ozelKodZorunlu = New Integer() {p.GKartOzelKodZorunlu1, p.GKartOzelKodZorunlu2,
                                            p.GKartOzelKodZorunlu3, p.GKartOzelKodZorunlu4,
                                            p.GKartOzelKodZorunlu5}
        Dim aciklamaZorunlu = New Integer() {p.GKartAciklamaZorunlu1, p.GKartAciklamaZorunlu2,
                                             p.GKartAciklamaZorunlu3, p.GKartAciklamaZorunlu4,
                                             p.GKartAciklamaZorunlu5}

        For i As Integer = 0 To 4
            Dim ad = "txtsataciklama" & (i + 1).ToString
            If aciklamaZorunlu(i) = 1 AndAlso Bos(alanlar, ad) Then
                Return New EksikAlan(ad, "Lütfen Açıklama " & (i + 1).ToString & " Giriniz ...")
            End If
        Next

        ' Payment day applies in every module. It is demanded unless the method is exactly "Nakit"
        ' or "Kredi Kartı", so a blank method also requires a day; for example method "Çek" with
        ' day "0" or "abc" fails, while day "15" passes.
        If p.GOdemeGunZorunlu = 1 Then
            Dim odemeSekli = Deger(alanlar, "txtodemesekli")
            If odemeSekli <> "Nakit" AndAlso odemeSekli <> "Kredi Kartı" Then
                Dim gun As Decimal
                ' TryParse uses the current culture; text that does not parse, or a value of zero
                ' or less, counts as missing.
                If Not Decimal.TryParse(Deger(alanlar, "txtodemegun"), gun) OrElse gun <= 0D Then
                    Return New EksikAlan("txtodemegun", "Lütfen Ödeme Gününü Belirtiniz ...")
                End If
            End If
        End If

        ' Ödeme şekli yalnızca cari modülünde zorunludur.
        If modul = Moduller.CariModulu AndAlso p.GOdemeSekliZorunlu = 1 AndAlso
           Bos(alanlar, "txtodemesekli") Then
            Return New EksikAlan("txtodemesekli", "Lütfen Ödeme Şeklini Seçiniz ...")
        End If

        ' Special codes come after the payment checks, so a missing payment day is reported before
        ' a missing Özel Kod 1.
        For i As Integer = 0 To 4
            Dim ad = "txtsatozkod" & (i + 1).ToString
            If ozelKodZorunlu(i) = 1 AndAlso Bos(alanlar, ad) Then
                Return New EksikAlan(ad, "Lütfen Özel Kod " & (i + 1).ToString & " Giriniz ...")
            End If
        Next

        If modul = Moduller.CariModulu AndAlso p.GTeslimatSekliZorunlu = 1 AndAlso
           Bos(alanlar, "txtteslimat") Then
            Return New EksikAlan("txtteslimat", "Lütfen Teslimat Şeklini Seçiniz ...")
        End If

        ' Nothing tells the caller that every enabled rule passed.
        Return Nothing
    End Function

    ''' <summary>
    ''' Cari adres satırlarını kontrol eder: silinmemiş satırlardan biri tüm
    ''' adres kurallarını sağlıyorsa adresler tamam sayılır; sağlamıyorsa ilk
    ''' eksik satırın bilgisi döner.
    ''' </summary>
    Private Shared Function AdresleriKontrolEt(adresler As DataTable) As EksikAlan
        Dim p = ObredexCommon.Obredex.Params.ParamList.Cari
        ' When no address flag is 1 the table is not inspected at all, so a null or empty table is
        ' accepted.
        If p.GAdresZorunlu <> 1 AndAlso p.GIlZorunlu <> 1 AndAlso p.GIlceZorunlu <> 1 AndAlso
           p.GUlkeZorunlu <> 1 AndAlso p.GEpostaZorunlu <> 1 Then
            Return Nothing
        End If

        'Kurallari saglayan tek bir satir yeterlidir; hic yoksa ilk eksik satir bildirilir.
        Dim ilkEksik As EksikAlan = Nothing
        If adresler IsNot Nothing Then
            For i As Integer = 0 To adresler.Rows.Count - 1
                Dim satir = adresler.Rows(i)
                ' Deleted rows are skipped because their current values can no longer be read; i
                ' still counts them, so the reported row number matches the position in Rows.
                If satir.RowState = DataRowState.Deleted Then Continue For

                Dim eksik = AdresEksigi(satir, i)
                ' A single row that satisfies every enabled rule is enough for the whole card,
                ' even if earlier rows failed.
                If eksik Is Nothing Then Return Nothing
                If ilkEksik Is Nothing Then ilkEksik = eksik
            Next
        End If
        ' ilkEksik stays Nothing only when no live row was examined, since each examined row
        ' either returns or sets it.
        If ilkEksik IsNot Nothing Then Return ilkEksik

        'Hic satir yoksa kurallar bos bir adres uzerinden denetlenir.
        Return AdresEksigi(Nothing, 0)
    End Function

    ''' <summary>
    ''' Checks one row in the order address, country, province, district, e-mail and returns the
    ''' first failure tagged with satirNo; for address and e-mail any one of the three columns is
    ''' enough. Example: with GIlZorunlu and GEpostaZorunlu both 1, a row with empty İl and no
    ''' e-mails reports "İl".
    ''' </summary>
    Private Shared Function AdresEksigi(satir As DataRow, satirNo As Integer) As EksikAlan
        Dim p = ObredexCommon.Obredex.Params.ParamList.Cari
        If p.GAdresZorunlu = 1 AndAlso String.IsNullOrWhiteSpace(Hucre(satir, "Adres 1")) AndAlso
           String.IsNullOrWhiteSpace(Hucre(satir, "Adres 2")) AndAlso
           String.IsNullOrWhiteSpace(Hucre(satir, "Adres 3")) Then
            Return New EksikAlan("Adres 1", "Lütfen Adres 1, Adres 2 veya Adres 3 Alanlarından " &
                                            "Birini Doldurunuz ...", satirNo)
        End If
        If p.GUlkeZorunlu = 1 AndAlso String.IsNullOrWhiteSpace(Hucre(satir, "Ülke")) Then
            Return New EksikAlan("Ülke", "Ülke Alanı Boş Olamaz ...", satirNo)
        End If
        If p.GIlZorunlu = 1 AndAlso String.IsNullOrWhiteSpace(Hucre(satir, "İl")) Then
            Return New EksikAlan("İl", "İl Alanı Boş Olamaz ...", satirNo)
        End If
        If p.GIlceZorunlu = 1 AndAlso String.IsNullOrWhiteSpace(Hucre(satir, "İlçe")) Then
            Return New EksikAlan("İlçe", "İlçe Alanı Boş Olamaz ...", satirNo)
        End If
        If p.GEpostaZorunlu = 1 AndAlso String.IsNullOrWhiteSpace(Hucre(satir, "E-Mail 1")) AndAlso
           String.IsNullOrWhiteSpace(Hucre(satir, "E-Mail 2")) AndAlso
           String.IsNullOrWhiteSpace(Hucre(satir, "E-Mail 3")) Then
            Return New EksikAlan("E-Mail 1", "Lütfen E-posta Alanlarından Birini Doldurunuz ...", satirNo)
        End If
        Return Nothing
    End Function

    Private Shared Function Hucre(satir As DataRow, alan As String) As String
        ' A null row or a missing column reads as empty, so a table lacking, say, an "İlçe" column
        ' fails that rule whenever it is enabled.
        If satir Is Nothing OrElse Not satir.Table.Columns.Contains(alan) Then Return ""
        ' Convert.ToString turns DBNull into an empty string, so null cells also count as blank.
        Return Convert.ToString(satir(alan)).Trim
    End Function

    Private Shared Function Bos(alanlar As IDictionary(Of String, String), alan As String) As Boolean
        Return String.IsNullOrWhiteSpace(Deger(alanlar, alan))
    End Function

    Private Shared Function Deger(alanlar As IDictionary(Of String, String), alan As String) As String
        Dim icerik As String = Nothing
        ' A missing key or a Nothing value gives "", so fields the form did not pass count as
        ' empty in Bos and fail TryParse in the payment-day check.
        If alanlar.TryGetValue(alan, icerik) AndAlso icerik IsNot Nothing Then Return icerik.Trim
        Return ""
    End Function

    ''' <summary>Eksik alan bilgisi: gösterilecek uyarı metni ve odaklanacak denetim anahtarı/kolon adı. AdresSatiri: alan bir adres kolonuysa kuralın ihlal edildiği satır, değilse -1.</summary>
    Friend NotInheritable Class EksikAlan
        Public ReadOnly Alan As String
        Public ReadOnly Mesaj As String
        Public ReadOnly AdresSatiri As Integer

        Public Sub New(alan As String, mesaj As String, Optional adresSatiri As Integer = -1)
            Me.Alan = alan
            Me.Mesaj = mesaj
            Me.AdresSatiri = adresSatiri
        End Sub
    End Class
End Class
