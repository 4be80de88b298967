' Saves the current-account (cari) card or potential-customer card shown on this form into the
' company database. The save handler first checks permissions, required fields and code
' uniqueness. For cari cards that are not domestic individuals it also checks tax and ID lengths
' and accounting codes, then asks the user to confirm. It then opens one transaction on the shared
' Baglan/Komut pair and rechecks the stored title. Either old rows for the code are deleted or CRM
' activity rows are added, and then the card, settings, image, identity, addresses, supplier rows
' and, for existing cards, the summaries are rewritten. After commit the form is cleared or
' reloaded; any failure rolls back. SqlDegeri turns editor values into parameter strings.
Imports System.Data.SqlClient
Imports System.CodeDom
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraBars
Imports ObredexComponents.BarkodUtility
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Data.Eta.Manage
Imports ObredexCommon.Obredex.Data.Eta.Models.ModelCariGrup
Imports ObredexForms.Doviz
Imports ObredexForms.CarShipAddress
Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles both Save and Save-and-New; only e.Item.Name tells them apart after the commit. Each
    ''' validation failure shows a message, usually focuses the field and exits before the
    ''' transaction starts, so nothing is written. The status caption in txtdurum is compared as
    ''' literal text to tell new cards from edits, so these strings must match the captions the form
    ''' sets exactly.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnKaydet.ItemClick, btnKaydetYeni.ItemClick
        Try
            ' Permission check: each module passes a different number to Yetki.Cari for a new card
            ' and for an edited one. A False result ends the save.
            If modul = Moduller.Cari Then
                If txtdurum.Text = "Yeni Cari Kartı" Then
                    If Yetki.Cari(1, True) = False Then Exit Sub
                Else
                    If Yetki.Cari(3, True) = False Then Exit Sub
                End If
            ElseIf modul = Moduller.Potansiyel Then
                ' A potential card counts as new under either of the two "Yeni ... Adayı"
                ' captions. Any other caption is treated as an edit.
                If txtdurum.Text = "Yeni Potansiyel Müşteri Adayı" Or txtdurum.Text = "Yeni Potansiyel Tedarikçi Adayı" Then
                    If Yetki.Cari(2, True) = False Then Exit Sub
                Else
                    If Yetki.Cari(4, True) = False Then Exit Sub
                End If
            End If

            ' The required-field check runs before any database access; a False result ends the
            ' save.
            If Not ZorunluAlanlariKontrolEt() Then Exit Sub

            ' Computed once, so the early uniqueness check and the recheck inside the transaction
            ' use the same new-or-existing decision.
            Dim secilenKodaAitYeniKayitMi As Boolean = YeniKartMi()

            ' For a new card with a non-empty code, the code is looked up on a short-lived
            ' connection built from kartBaglantiMetni. A non-Nothing title means another card
            ' already owns the code. An empty code skips the lookup.
            If secilenKodaAitYeniKayitMi AndAlso txtsatkod.Text.Trim() <> "" Then
                Using kodKontrolBaglanti As New SqlConnection(kartBaglantiMetni)
                    kodKontrolBaglanti.Open()
                    Dim mevcutUnvan = KayitliKartUnvani(kodKontrolBaglanti, txtsatkod.Text.Trim(), Nothing)

                    If mevcutUnvan IsNot Nothing Then
                        Msg.Mesaj("Bu kod zaten kullanılıyor: " & txtsatkod.Text.Trim + Environment.NewLine + "Kayıtlı ünvan: " & mevcutUnvan + Environment.NewLine + "Yeni kart için farklı bir kod giriniz.", True)
                        txtsatkod.Focus()
                        Exit Sub
                    End If
                End Using
            End If

            ' Existing potential cards are checked against SATKART: if any row's SATOZELKARTNO
            ' equals this card's special card number, the update is refused. The conversion branch
            ' further down writes such links into SATOZELKARTNO. An empty special card number
            ' skips the check.
            If modul = Moduller.Potansiyel And (txtdurum.Text = "Eski Potansiyel Müşteri Adayı" Or txtdurum.Text = "Eski Potansiyel Tedarikçi Adayı") Then

                If Baglan.State = ConnectionState.Closed Then Baglan.Open()
                If txtOzelKartNo.Text.Trim() <> "" Then

                    ' Komut is shared by the whole form, so leftover parameters are cleared before
                    ' each new statement set.
                    Komut.Parameters.Clear()
                    Komut.CommandText = "SELECT COUNT(*) FROM " & SirketName & "..SATKART WITH(NOLOCK) WHERE SATOZELKARTNO=@ozelKartNo"
                    Komut.Parameters.AddWithValue("@ozelKartNo", txtOzelKartNo.Text.Trim)
                    Dim bulunanKayitAdedi As Integer = CInt(Komut.ExecuteScalar)
                    If bulunanKayitAdedi > 0 Then
                        Msg.Mesaj("Nitelikli Hale Çevirilmiş Potansiyel Kart Güncelleştirilemez ... ", True)
                        Exit Sub
                    End If
                End If
            End If

            ' These checks run only for the cari module when the firm type is not YurtICiGercek.
            ' Empty credit and risk limits become "0,00" in the textboxes themselves, so the
            ' inserts below see a number. Spaces are stripped before measuring: "123 456 7890"
            ' becomes "1234567890", whose length 10 passes. Empty tax or TC numbers pass
            ' untouched.
            If (modul = Moduller.Cari And txtFirmaTipi.EditValue <> ObredexCommon.Obredex.Enums.Eta.MusteriTipi.YurtICiGercek) Then
                If txtsatkredilimit.Text.Trim = "" Then txtsatkredilimit.Text = "0,00"
                If txtsatrisklimit.Text.Trim = "" Then txtsatrisklimit.Text = "0,00"

                If txtsatvergino.Text.Trim.Replace(" ", "") <> "" And Not Len(txtsatvergino.Text.Trim.Replace(" ", "")) = 10 Then
                    Msg.Mesaj("Vergi No Alanı 10 Karakter Olmalı", True)
                    txtsatvergino.Focus() : Exit Sub
                End If
                If txtsattcno.Text.Trim.Replace(" ", "") <> "" And Not Len(txtsattcno.Text.Trim.Replace(" ", "")) = 11 Then
                    Msg.Mesaj("Tc.No Alanı 11 Karakter Olmalı", True)
                    txtsattcno.Focus() : Exit Sub
                End If

                ' The shared connection is closed and reopened so the lookups start from a known
                ' open state. kontrolKomut is a separate command on it, which leaves Komut
                ' untouched.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim kontrolKomut As New SqlCommand
                kontrolKomut.Connection = Baglan

                ' A non-empty accounting code must exist in MUHHESAP. With no row, the reader and
                ' connection are closed, the general tab is shown and focused, and the save stops.
                If txtmuhkodu.Text.Trim = "" Then
                Else
                    kontrolKomut.CommandText = "select MUHKOD FROM " & SirketName & "..MUHHESAP WHERE MUHKOD =@muhKod"
                    kontrolKomut.Parameters.Clear()
                    kontrolKomut.Parameters.AddWithValue("@muhKod", txtmuhkodu.Text.Trim)
                    Dim okuyucu As SqlDataReader = kontrolKomut.ExecuteReader()
                    If okuyucu.Read Then
                        okuyucu.Close()
                    Else
                        okuyucu.Close()
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        XtraTabControl1.SelectedTabPage = tabGenelBilgiler : txtmuhkodu.Focus()
                        Msg.Mesaj("Seçmiş Olduğunuz Muhasebe Kodu Listede Kayıtlı Değil ...", True)
                        Exit Sub
                    End If
                End If

                ' txtekchar1 is validated against MUHHESAP the same way as the main accounting
                ' code. It is later stored as CAREKCHAR1/SATEKCHAR1.
                If txtekchar1.Text.Trim = "" Then
                Else
                    kontrolKomut.CommandText = "select MUHKOD FROM " & SirketName & "..MUHHESAP WHERE MUHKOD =@muhKod"
                    kontrolKomut.Parameters.Clear()
                    kontrolKomut.Parameters.AddWithValue("@muhKod", txtekchar1.Text.Trim)
                    Dim okuyucu As SqlDataReader = kontrolKomut.ExecuteReader()
                    If okuyucu.Read Then
                        okuyucu.Close()
                    Else
                        okuyucu.Close()
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        XtraTabControl1.SelectedTabPage = tabGenelBilgiler : txtekchar1.Focus()
                        Msg.Mesaj("Seçmiş Olduğunuz Muhasebe Kodu Listede Kayıtlı Değil ...", True)
                        Exit Sub
                    End If
                End If

                ' Only a payment day below zero is rejected here; zero passes this test.
                If txtodemegun.EditValue < 0 Then
                    XtraTabControl1.SelectedTabPage = tabGenelBilgiler : txtodemegun.Focus()
                    Msg.Mesaj("Ödeme Günü Boş veya 0'dan Küçük Olamaz ...", True)
                    Exit Sub
                End If
            End If
            ' The trimmed code is the key for every statement in the transaction, including
            ' deletes, inserts, log and supplier rows.
            Dim kaydedilecekKod As String = txtsatkod.Text.Trim()
            Dim secilenKayitUnvani As String = Nothing
            ' For an existing card the stored title is read now and becomes the baseline for both
            ' the rename prompt and the concurrency recheck. Nothing means the card was deleted
            ' after it was opened, so the save stops.
            If Not secilenKodaAitYeniKayitMi Then
                Using kodKontrolBaglanti As New SqlConnection(kartBaglantiMetni)
                    kodKontrolBaglanti.Open()
                    secilenKayitUnvani = KayitliKartUnvani(kodKontrolBaglanti, kaydedilecekKod, Nothing)
                End Using

                If secilenKayitUnvani Is Nothing Then
                    Msg.Mesaj("Düzenlediğiniz kart artık bulunamıyor. Kart listesini yenileyip tekrar açınız.", True)
                    Exit Sub
                End If
            End If

            ' When the title differs from the stored one, CariKartGuvenligi asks for a rename
            ' confirmation with the code, old title and new title, and that replaces the generic
            ' save question. New cards and unchanged titles get Msg.Sor with AskSave, and only OK
            ' continues.
            If Not secilenKodaAitYeniKayitMi AndAlso CariKartGuvenligi.UnvanDegisti(secilenKayitUnvani, txtsatunvan.Text) Then
                If Not CariKartGuvenligi.UnvanDegisikliginiOnayla(Me, kaydedilecekKod, secilenKayitUnvani, txtsatunvan.Text.Trim) Then
                    Exit Sub
                End If
            ElseIf Msg.Sor(Msg.AskSave, False) <> DialogResult.OK Then
                Exit Sub
            End If

            ' From here on every statement goes through Komut bound to this connection and
            ' transaction. A commit at the end or a rollback in the catch decides the whole save
            ' as one unit.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Komut.Connection = Baglan
            Dim kayitIslemi = Baglan.BeginTransaction
            Komut.Transaction = kayitIslemi

            Try
                ' The module's LOCKTABLE row is removed first and a fresh one with LOCKDEGER 0 is
                ' inserted near the end, both inside the same transaction.
                Komut.CommandText = "DELETE FROM " & SirketName & "..LOCKTABLE WHERE LOCKMODUL='" & modul & "'" : Komut.ExecuteNonQuery()
                ' The title is read again inside the transaction to catch changes made after
                ' validation. A new card whose code now has a title, or an existing card that
                ' vanished or whose stored title UnvanDegisti reports as changed, throws. That
                ' exception reaches the inner catch, which rolls everything back. Example: the
                ' card was opened as "ABC Ltd" and another session renamed it; the throw stops the
                ' save.
                Dim veritabanindakiBaglantiliUnvan = KayitliKartUnvani(Baglan, kaydedilecekKod, kayitIslemi)

                If secilenKodaAitYeniKayitMi Then
                    If veritabanindakiBaglantiliUnvan IsNot Nothing Then
                        Throw New InvalidOperationException("Bu kod başka bir kart tarafından kullanılıyor: " & kaydedilecekKod +
                            Environment.NewLine + "Kayıtlı ünvan: " & veritabanindakiBaglantiliUnvan + Environment.NewLine +
                            "Yeni bir kod alıp tekrar kaydediniz.")
                    End If
                ElseIf veritabanindakiBaglantiliUnvan Is Nothing OrElse CariKartGuvenligi.UnvanDegisti(secilenKayitUnvani, veritabanindakiBaglantiliUnvan) Then
                    Throw New InvalidOperationException("Kart silinmiş veya ünvanı başka bir işlemle değiştirilmiş. Kartı yeniden açıp değişikliklerinizi kontrol ediniz.")
                End If

                ' A new cari card with the CRM module on gets an activity row stamped with today's
                ' date ("yyyyMMdd") and time ("yyyyMMdd HH:mm:ss") and a note naming KulAdi. This
                ' branch skips the deletes in the Else branch; the code was already proven unused
                ' above.
                If modul = Moduller.Cari And txtdurum.Text = "Yeni Cari Kartı" And Config(0).MdlCrm = True Then
                    Komut.Parameters.Clear()
                    Komut.CommandText = "INSERT INTO " & SirketName & "..TEKAKT(TEKAKTREFNO,TEKAKTKOD,TEKAKTTAR,TEKAKTSIRANO,TEKAKTDURUMU,TEKAKTNOT,TEKAKTHATIRLAT,TEKAKTHATTAR,TEKAKTHATNOT,TEKAKTEKLEYEN,TEKAKTGUNCELLEYEN,TEKAKTEKLEMETAR,TEKAKTGUNCELLEMETAR,TEKAKTMODUL,TEKAKTTAMAM,TEKAKTOKMESAJ)
                    VALUES(0,@kod,'" & Now.ToString("yyyyMMdd") & "',1,'Cari Oluşturuldu',@not,0,'','',@kulKod,@kulKod,
                    '" & Now.ToString("yyyyMMdd HH:mm:ss") & "','" & Now.ToString("yyyyMMdd HH:mm:ss") & "','" & modul & "',1,@not)"
                    Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                    Komut.Parameters.AddWithValue("@not", KulAdi & " Tarafından Cari Kartı Oluşturuldu.")
                    Komut.Parameters.AddWithValue("@kulKod", KulKod)
                    Komut.ExecuteNonQuery()

                    ' The link row reuses @kod and @kulKod, which are still on Komut because the
                    ' parameters are not cleared between the two inserts.
                    Komut.CommandText = "INSERT INTO " & SirketName & "..TEKAKTILG(TEKAKTILGSATKOD,TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGTAMAM,TEKAKTILGSIRANO,TEKAKTILGFIRMA,TEKAKTILGMODUL) VALUES(@kulKod,0,@kod,1,1,0,'" & modul & "')" : Komut.ExecuteNonQuery()

                ElseIf modul = Moduller.Potansiyel And (txtdurum.Text = "Yeni Potansiyel Müşteri Adayı" Or txtdurum.Text = "Yeni Potansiyel Tedarikçi Adayı") And Config(0).MdlCrm = True Then

                    ' This mirrors the cari branch for new potential cards. PotTypeStr is placed
                    ' into both the status text and the note.
                    Komut.Parameters.Clear()
                    Komut.CommandText = "INSERT INTO " & SirketName & "..TEKAKT(TEKAKTREFNO,TEKAKTKOD,TEKAKTTAR,TEKAKTSIRANO,TEKAKTDURUMU,TEKAKTNOT,TEKAKTHATIRLAT,TEKAKTHATTAR,TEKAKTHATNOT,TEKAKTEKLEYEN,TEKAKTGUNCELLEYEN,TEKAKTEKLEMETAR,TEKAKTGUNCELLEMETAR,TEKAKTMODUL,TEKAKTTAMAM,TEKAKTOKMESAJ)

                    VALUES(0,@kod,'" & Now.ToString("yyyyMMdd") & "',1,'Potansiyel " & PotTypeStr & " Oluşturuldu',@not,0,'','',@kulKod,@kulKod,
                    '" & Now.ToString("yyyyMMdd HH:mm:ss") & "','" & Now.ToString("yyyyMMdd HH:mm:ss") & "','" & modul & "',1,@not)"
                    Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                    Komut.Parameters.AddWithValue("@not", KulAdi & " Tarafından Potansiyel " & PotTypeStr & " Kartı Oluşturuldu.")
                    Komut.Parameters.AddWithValue("@kulKod", KulKod)
                    Komut.ExecuteNonQuery()

                    Komut.CommandText = "INSERT INTO " & SirketName & "..TEKAKTILG(TEKAKTILGSATKOD,TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGTAMAM,TEKAKTILGSIRANO,TEKAKTILGFIRMA,TEKAKTILGMODUL) VALUES(@kulKod,0,@kod,1,1,0,'" & modul & "')" : Komut.ExecuteNonQuery()


                Else
                    'Tüm Tablolardan Kod Silme İşlemi Başlıyor
                    Komut.Parameters.Clear()
                    ' Edits, and new cards when CRM is off, first delete every row for the code in
                    ' STKTEDARIK, the module's card table, ADRESLER, KIMLIKLER and MUHKONTROL. The
                    ' rest of the method reinserts them from the form, so a save always writes the
                    ' card afresh. The MUHKONTISLEM values 7 and 1 are exactly the ones inserted
                    ' below.
                    Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                    Komut.CommandText = "DELETE FROM " & SirketName & "..STKTEDARIK WHERE STKTEDCARKOD=@kod" : Komut.ExecuteNonQuery()
                    If modul = Moduller.Cari Then
                        Komut.CommandText = "DELETE FROM " & SirketName & "..CARKART WHERE CARKOD=@kod" : Komut.ExecuteNonQuery()

                    ElseIf modul = Moduller.Potansiyel Then
                        Komut.CommandText = "DELETE FROM " & SirketName & "..SATKART WHERE SATKOD=@kod" : Komut.ExecuteNonQuery()
                    End If
                    Komut.CommandText = "DELETE FROM " & SirketName & "..ADRESLER WHERE ADRMODUL='" & modul & "' AND ADRKOD1=@kod" : Komut.ExecuteNonQuery()
                    Komut.CommandText = "DELETE FROM " & SirketName & "..KIMLIKLER WHERE KIMMODUL='" & modul & "' and KIMKOD=@kod" : Komut.ExecuteNonQuery()
                    'Tüm Tablolardan Kod Silme İşlemi Biter
                    Komut.CommandText = "DELETE FROM " & SirketName & "..MUHKONTROL WHERE MUHKONTMODUL='" & modul & "' AND MUHKONTISLEM IN(7,1) AND MUHKONTKOD=@kod" : Komut.ExecuteNonQuery()
                End If

                Komut.Parameters.Clear()
                ' ManageCari receives the shared Komut, which carries the open transaction. Its
                ' delete-then-insert writes one TCARGENEL row with GENKONU 1 and GENINT 1 when the
                ' first-sample check box is ticked, or 0 otherwise.
                Dim cariData As New ObredexCommon.Obredex.Data.Eta.Manage.ManageCari(Komut, ObredexCommon.Islemler.MasterName, ObredexCommon.Islemler.KulKod)

                cariData.DeleteGenelOzellikler(kaydedilecekKod)

                Dim listCargenel As New List(Of TCARGENEL) From {
                    New TCARGENEL() With {
                    .GENCARKOD = kaydedilecekKod,
                    .GENINT = If(chkIlkNumuneKontrolu.Checked, 1, 0),
                    .GENKONU = 1
                    }
                }

                cariData.InsertGenelOzellikler(listCargenel)

                ' Three MUHKONTROL rows with MUHKONTISLEM 7 hold, by item number, payment type
                ' text (2), delivery value and name (3) and payment note (4). SqlDegeri turns an
                ' empty delivery value into "".
                Komut.Parameters.Clear()
                Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                Komut.Parameters.AddWithValue("@odemeSekli", txtodemesekli.Text.Trim)
                Komut.Parameters.AddWithValue("@teslimat", SqlDegeri(txtteslimat.EditValue))
                Komut.Parameters.AddWithValue("@teslimatAdi", txtteslimat.Text.Trim)
                Komut.Parameters.AddWithValue("@odemeNotu", txtodemenotu.Text.Trim)
                Komut.CommandText = "INSERT INTO " & SirketName & "..MUHKONTROL(MUHKONTMODUL,MUHKONTKONU,MUHKONTTIP,MUHKONTKOD,MUHKONTREFNO,MUHKONTISLEM,MUHKONTITEMNO,MUHKONTSTR)
                VALUES('" & modul & "',1,1,@kod,0,7,2,@odemeSekli)" : Komut.ExecuteNonQuery()
                Komut.CommandText = "INSERT INTO " & SirketName & "..MUHKONTROL(MUHKONTMODUL,MUHKONTKONU,MUHKONTTIP,MUHKONTKOD,MUHKONTREFNO,MUHKONTISLEM,MUHKONTITEMNO,MUHKONTINT,MUHKONTSTR)
                VALUES('" & modul & "',1,1,@kod,0,7,3,@teslimat,@teslimatAdi)" : Komut.ExecuteNonQuery()
                Komut.CommandText = "INSERT INTO " & SirketName & "..MUHKONTROL(MUHKONTMODUL,MUHKONTKONU,MUHKONTTIP,MUHKONTKOD,MUHKONTREFNO,MUHKONTISLEM,MUHKONTITEMNO,MUHKONTSTR)
                VALUES('" & modul & "',1,1,@kod,0,7,4,@odemeNotu)" : Komut.ExecuteNonQuery()
                ' Each of the five payment-type items adds a MUHKONTISLEM 1 row only when ticked,
                ' with MUHKONTITEMNO equal to the item index plus one. Example: ticking items 0
                ' and 3 stores item numbers 1 and 4. Unticked items leave no row.
                If chkodemesekli.GetItemChecked(0) = True Then
                    Komut.CommandText = "INSERT INTO " & SirketName & "..MUHKONTROL(MUHKONTMODUL,MUHKONTKONU,MUHKONTTIP,MUHKONTKOD,MUHKONTREFNO,MUHKONTISLEM,MUHKONTITEMNO,MUHKONTINT)
                VALUES('" & modul & "',1,1,@kod,0,1,1,'1')" : Komut.ExecuteNonQuery()
                End If
                If chkodemesekli.GetItemChecked(1) = True Then
                    Komut.CommandText = "INSERT INTO " & SirketName & "..MUHKONTROL(MUHKONTMODUL,MUHKONTKONU,MUHKONTTIP,MUHKONTKOD,MUHKONTREFNO,MUHKONTISLEM,MUHKONTITEMNO,MUHKONTINT)
                    VALUES('" & modul & "',1,1,@kod,0,1,2,'1')" : Komut.ExecuteNonQuery()
                End If
                If chkodemesekli.GetItemChecked(2) = True Then
                    Komut.CommandText = "INSERT INTO " & SirketName & "..MUHKONTROL(MUHKONTMODUL,MUHKONTKONU,MUHKONTTIP,MUHKONTKOD,MUHKONTREFNO,MUHKONTISLEM,MUHKONTITEMNO,MUHKONTINT)
                    VALUES('" & modul & "',1,1,@kod,0,1,3,'1')" : Komut.ExecuteNonQuery()

                End If
                If chkodemesekli.GetItemChecked(3) = True Then
                    Komut.CommandText = "INSERT INTO " & SirketName & "..MUHKONTROL(MUHKONTMODUL,MUHKONTKONU,MUHKONTTIP,MUHKONTKOD,MUHKONTREFNO,MUHKONTISLEM,MUHKONTITEMNO,MUHKONTINT)
                    VALUES('" & modul & "',1,1,@kod,0,1,4,'1')" : Komut.ExecuteNonQuery()

                End If
                If chkodemesekli.GetItemChecked(4) = True Then
                    Komut.CommandText = "INSERT INTO " & SirketName & "..MUHKONTROL(MUHKONTMODUL,MUHKONTKONU,MUHKONTTIP,MUHKONTKOD,MUHKONTREFNO,MUHKONTISLEM,MUHKONTITEMNO,MUHKONTINT)
                    VALUES('" & modul & "',1,1,@kod,0,1,5,'1')" : Komut.ExecuteNonQuery()
                End If

                ' The picture is written only when imagechange is set and txtlogo holds an image.
                ' A cleared picture skips both delete and insert, so any stored row stays. The
                ' image is saved in its own RawFormat to a byte array and sent as SqlDbType.Image.
                ' Parameters are cleared first, so @kod is added again.
                If imagechange = True Then

                    If txtlogo.Image Is Nothing Then
                    Else
                        Komut.CommandText = "DELETE FROM " & SirketName & "..RESIMLER WHERE  RESIMMODUL='" & modul & "' AND RESIMITEMNO=1 AND RESIMKOD=@kod" : Komut.ExecuteNonQuery()
                        Komut.Parameters.Clear()
                        Komut.CommandText = "INSERT INTO " & SirketName & "..RESIMLER(RESIMMODUL,RESIMKONU,RESIMTIP,RESIMKOD,RESIMREFNO,RESIMITEMNO,RESIMACIKLAMA,RESIMPATH,RESIMDETAY)
                                            VALUES('" & modul & "','1','1',@kod,'0','1','','',@img)"
                        Dim BW As New System.IO.MemoryStream
                        Dim iBild As Image = txtlogo.Image
                        iBild.Save(BW, iBild.RawFormat)
                        Komut.Parameters.Add("@img", SqlDbType.Image).Value = BW.ToArray
                        Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                        Komut.ExecuteNonQuery()
                        BW.Dispose()
                        BW.Close()
                    End If
                End If

                ' Number fields are written into the SQL text. Each amount goes through CDec (the
                ' discount rate through CSng) and then its comma is replaced with a dot, so 1234,5
                ' becomes '1234.5'. CSng keeps about seven significant digits. The call flag
                ' maps "İzin Verme" to 0, "İzin Ver" to 1 and anything else to 2. Debit, credit
                ' and balance start at 0.
                If modul = Moduller.Cari Then 'Cari İse
                    ' Parameters are cleared and every text column is bound again for the card
                    ' insert. CARSEVNO is written as the literal 5. The address numbers come from
                    ' lookup EditValue.ToString, so a Nothing EditValue raises an exception that
                    ' rolls the whole save back.
                    Komut.Parameters.Clear()
                    Komut.CommandText = "INSERT INTO " & SirketName & "..CARKART(CARKOD,CARUNVAN,CARUNVAN2,CARUNVAN3,CARYETKILI,CARYETKILI2,CARYETKILI3,CAROZKOD1,CAROZKOD2,CAROZKOD3,CAROZKOD4,CAROZKOD5,
                    CARVERDAIRE,CARVERHESNO,CAROZELKARTNO,CARACIK1,CARACIK2,CARACIK3,CARACIK4,CARACIK5,CARCALFLAG,CARUYARI,
                    CARKREDILIMIT,CARRISKLIMIT,CARGRUPKOD,CARSEKTORKODU,CARBOLGEKODU,CARYAZADRNO,CARFATADRNO,CARIRSADRNO,CARBORCTOP,CARALACAKTOP,CARBAKIYE,CARGRUPKODU,
                    CARKARALISTEFLAG,CARKARALISTEACK,CARSEVNO,CARMUHKODU,CAREKCHAR1,CARTEMINATTUT,CARISKYUZ,CARSTKALISFIYNO,CARSTKSATISFIYNO,CARLISFIYNO,CARDOVKOD1,CARDOVTUR1,CAREKINT2,
                    CAREFATFLAG,CAREFATSENARYO,CAREFATEMAIL,CAREKDATE1,CAREKCHAR2,CAREKDATE2,CAREFATDONEMTIP,CAREKINT1,CARMUAFGUN)
                    VALUES(@kod,@unvan,@unvan2,@unvan3,
                    @yetkili, @yetkili2,@yetkili3,
                    @ozKod1,@ozKod2,@ozKod3,@ozKod4,@ozKod5,
                    @vergiDaire,@vergiNo,@ozelKartNo,
                    @aciklama1,@aciklama2,@aciklama3,@aciklama4,@aciklama5,
                    '" & CStr(If(txtpotcalflag.Text.Trim = "İzin Verme", 0, If(txtpotcalflag.Text.Trim = "İzin Ver", 1, 2))) & "',@uyari,
                    '" & Replace(If(txtsatkredilimit.Text.Trim = "", 0, CDec(txtsatkredilimit.Text.Trim)).ToString(), ",", ".") & "',
                    '" & Replace(If(txtsatrisklimit.Text.Trim = "", 0, CDec(txtsatrisklimit.Text.Trim)).ToString(), ",", ".") & "',
                    @grupKod,@sektorKodu,@bolgeKodu,@yazismaAdrNo,
                    @faturaAdrNo,@irsaliyeAdrNo,0,0,0,@asGrupKodu,
                    '" & CStr(If(chksatkaraliste.Checked, 1, 0)) & "',@karaListeAck,5,@muhKodu,@ekChar1,
                    '" & Replace(If(txtteminat.Text.Trim = "", 0, CDec(txtteminat.Text.Trim)).ToString(), ",", ".") & "',
                    '" & Replace(CSng(If(txtSatIskYuz.Text.Trim = "", 0, CDec(txtSatIskYuz.Text.Trim))).ToString(), ",", ".") & "',
                    @alisFiyNo,@satisFiyNo,@fiyListesi,
                    @dovKod,@dovTur,@firmaTipi,
                    @uygulamaTipi,@senaryoTipi,@fatEPosta,@eFatGecTar,
                    @irsEPosta,@eIrsGecTar,
                    @eFatDonemTip,@gonderimSekli,@odemeGun )"
                    Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                    Komut.Parameters.AddWithValue("@unvan", txtsatunvan.Text.Trim)
                    Komut.Parameters.AddWithValue("@unvan2", txtsatunvan2.Text.Trim)
                    Komut.Parameters.AddWithValue("@unvan3", txtsatunvan3.Text.Trim)
                    Komut.Parameters.AddWithValue("@yetkili", txtsatyetkili.Text.Trim)
                    Komut.Parameters.AddWithValue("@yetkili2", txtsatyetkili2.Text.Trim)
                    Komut.Parameters.AddWithValue("@yetkili3", txtsatyetkili3.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozKod1", txtsatozkod1.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozKod2", txtsatozkod2.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozKod3", txtsatozkod3.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozKod4", txtsatozkod4.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozKod5", txtsatozkod5.Text.Trim)
                    Komut.Parameters.AddWithValue("@vergiDaire", txtsatvergidaire.Text.Trim)
                    Komut.Parameters.AddWithValue("@vergiNo", txtsatvergino.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozelKartNo", txtOzelKartNo.Text.Trim)
                    Komut.Parameters.AddWithValue("@aciklama1", txtsataciklama1.Text.Trim)
                    Komut.Parameters.AddWithValue("@aciklama2", txtsataciklama2.Text.Trim)
                    Komut.Parameters.AddWithValue("@aciklama3", txtsataciklama3.Text.Trim)
                    Komut.Parameters.AddWithValue("@aciklama4", txtsataciklama4.Text.Trim)
                    Komut.Parameters.AddWithValue("@aciklama5", txtsataciklama5.Text.Trim)
                    Komut.Parameters.AddWithValue("@uyari", txtsatuyari.Text.Trim)
                    Komut.Parameters.AddWithValue("@grupKod", txtcargrup.Text.Trim)
                    Komut.Parameters.AddWithValue("@sektorKodu", txtcarsektorgrupkodu.Text.Trim)
                    Komut.Parameters.AddWithValue("@bolgeKodu", txtcarbolgegrupkodu.Text.Trim)
                    Komut.Parameters.AddWithValue("@yazismaAdrNo", txtcaryazisma.EditValue.ToString)
                    Komut.Parameters.AddWithValue("@faturaAdrNo", txtcarfatura.EditValue.ToString)
                    Komut.Parameters.AddWithValue("@irsaliyeAdrNo", txtcarirs.EditValue.ToString)
                    Komut.Parameters.AddWithValue("@asGrupKodu", txtsatasgrupkodu.Text.Trim)
                    Komut.Parameters.AddWithValue("@karaListeAck", txtsatkarauyari.Text.Trim)
                    Komut.Parameters.AddWithValue("@muhKodu", txtmuhkodu.Text.Trim)
                    Komut.Parameters.AddWithValue("@ekChar1", txtekchar1.Text.Trim)
                    Komut.Parameters.AddWithValue("@alisFiyNo", txtSatAlisFiyNo.Text.Trim)
                    Komut.Parameters.AddWithValue("@satisFiyNo", txtSatSatisFiyNo.Text.Trim)
                    Komut.Parameters.AddWithValue("@fiyListesi", txtSatFiyListesi.Text.Trim)
                    Komut.Parameters.AddWithValue("@dovKod", txtSatDovKod.Text.Trim)
                    Komut.Parameters.AddWithValue("@dovTur", txtSatDovTur.Text.Trim)
                    Komut.Parameters.AddWithValue("@firmaTipi", SqlDegeri(txtFirmaTipi.EditValue))
                    Komut.Parameters.AddWithValue("@uygulamaTipi", SqlDegeri(txtUygulamaTipi.EditValue))
                    Komut.Parameters.AddWithValue("@senaryoTipi", SqlDegeri(txtSenaryoTipi.EditValue))
                    Komut.Parameters.AddWithValue("@fatEPosta", txtFatEPosta.Text.Trim)
                    ' An empty or Nothing e-invoice date stores the 01.01.1900 date passed through
                    ' CStr. Otherwise the picked date is sent as "yyyyMMdd" text. The e-dispatch
                    ' date below follows the same rule.
                    Komut.Parameters.AddWithValue("@eFatGecTar", SqlDegeri(If(txtEFatGecTar.Text = "" Or txtEFatGecTar.EditValue Is Nothing, CType("01.01.1900", Date), CType(txtEFatGecTar.EditValue, Date).ToString("yyyyMMdd"))))
                    Komut.Parameters.AddWithValue("@irsEPosta", txtIrsEPosta.Text.Trim)
                    Komut.Parameters.AddWithValue("@eIrsGecTar", SqlDegeri(If(txtEIrsGecTar.Text = "" Or txtEIrsGecTar.EditValue Is Nothing, CType("01.01.1900", Date), CType(txtEIrsGecTar.EditValue, Date).ToString("yyyyMMdd"))))
                    Komut.Parameters.AddWithValue("@eFatDonemTip", SqlDegeri(txtEFatDonemTip.EditValue))
                    Komut.Parameters.AddWithValue("@gonderimSekli", SqlDegeri(txtGonderimSekli.EditValue))
                    Komut.Parameters.AddWithValue("@odemeGun", SqlDegeri(txtodemegun.EditValue))
                    Komut.ExecuteNonQuery()
                ElseIf modul = Moduller.Potansiyel Then 'Müşteri İse
                    Komut.Parameters.Clear()
                    ' The potential card goes to SATKART with the same values as the cari insert.
                    ' The e-document columns, the invoice period type and the sending method are
                    ' left out, so only firm type and payment day come from lookup editors.
                    Komut.CommandText = "INSERT INTO " & SirketName & "..SATKART(SATKOD,SATUNVAN,SATUNVAN2,SATUNVAN3,SATYETKILI,SATYETKILI2,SATYETKILI3,SATOZKOD1,SATOZKOD2,SATOZKOD3,SATOZKOD4,SATOZKOD5,
                    SATVERDAIRE,SATVERHESNO,SATOZELKARTNO,SATACIK1,SATACIK2,SATACIK3,SATACIK4,SATACIK5,SATCALFLAG,SATUYARI,
                    SATKREDILIMIT,SATRISKLIMIT,SATGRUPKOD,SATSEKTORKODU,SATBOLGEKODU,SATYAZADRNO,SATFATADRNO,SATIRSADRNO,SATBORCTOP,SATALACAKTOP,SATBAKIYE,SATGRUPKODU,
                    SATKARALISTEFLAG,SATKARALISTEACK,SATSEVNO,SATMUHKODU,SATEKCHAR1,SATTEMINATTUT,SATISKYUZ,SATSTKALISFIYNO,SATSTKSATISFIYNO,SATLISFIYNO,SATDOVKOD1,SATDOVTUR1,SATEKINT2,SATMUAFGUN)
                    VALUES(@kod,@unvan,@unvan2,@unvan3,
                    @yetkili,@yetkili2,@yetkili3,
                    @ozKod1,@ozKod2,@ozKod3,@ozKod4,@ozKod5,
                    @vergiDaire,@vergiNo,@ozelKartNo,
                    @aciklama1,@aciklama2,@aciklama3,
                    @aciklama4,@aciklama5,'" & CStr(If(txtpotcalflag.Text.Trim = "İzin Verme", 0, If(txtpotcalflag.Text.Trim = "İzin Ver", 1, 2))) & "',
                    @uyari,'" & Replace(If(txtsatkredilimit.Text.Trim = "", 0, CDec(txtsatkredilimit.Text.Trim)).ToString(), ",", ".") & "',
                    '" & Replace(If(txtsatrisklimit.Text.Trim = "", 0, CDec(txtsatrisklimit.Text.Trim)).ToString(), ",", ".") & "',
                    @grupKod,@sektorKodu,@bolgeKodu,@yazismaAdrNo,
                    @faturaAdrNo,@irsaliyeAdrNo,0,0,0,@asGrupKodu,
                    '" & CStr(If(chksatkaraliste.Checked, 1, 0)) & "',@karaListeAck,5,@muhKodu,@ekChar1,
                    '" & Replace(If(txtteminat.Text.Trim = "", 0, CDec(txtteminat.Text.Trim)).ToString(), ",", ".") & "',
                    '" & Replace(CSng(If(txtSatIskYuz.Text.Trim = "", 0, CDec(txtSatIskYuz.Text.Trim))).ToString(), ",", ".") & "',
                    @alisFiyNo,@satisFiyNo,@fiyListesi,
                    @dovKod,@dovTur,@firmaTipi,@odemeGun)"
                    Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                    Komut.Parameters.AddWithValue("@unvan", txtsatunvan.Text.Trim)
                    Komut.Parameters.AddWithValue("@unvan2", txtsatunvan2.Text.Trim)
                    Komut.Parameters.AddWithValue("@unvan3", txtsatunvan3.Text.Trim)
                    Komut.Parameters.AddWithValue("@yetkili", txtsatyetkili.Text.Trim)
                    Komut.Parameters.AddWithValue("@yetkili2", txtsatyetkili2.Text.Trim)
                    Komut.Parameters.AddWithValue("@yetkili3", txtsatyetkili3.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozKod1", txtsatozkod1.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozKod2", txtsatozkod2.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozKod3", txtsatozkod3.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozKod4", txtsatozkod4.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozKod5", txtsatozkod5.Text.Trim)
                    Komut.Parameters.AddWithValue("@vergiDaire", txtsatvergidaire.Text.Trim)
                    Komut.Parameters.AddWithValue("@vergiNo", txtsatvergino.Text.Trim)
                    Komut.Parameters.AddWithValue("@ozelKartNo", txtOzelKartNo.Text.Trim)
                    Komut.Parameters.AddWithValue("@aciklama1", txtsataciklama1.Text.Trim)
                    Komut.Parameters.AddWithValue("@aciklama2", txtsataciklama2.Text.Trim)
                    Komut.Parameters.AddWithValue("@aciklama3", txtsataciklama3.Text.Trim)
                    Komut.Parameters.AddWithValue("@aciklama4", txtsataciklama4.Text.Trim)
                    Komut.Parameters.AddWithValue("@aciklama5", txtsataciklama5.Text.Trim)
                    Komut.Parameters.AddWithValue("@uyari", txtsatuyari.Text.Trim)
                    Komut.Parameters.AddWithValue("@grupKod", txtcargrup.Text.Trim)
                    Komut.Parameters.AddWithValue("@sektorKodu", txtcarsektorgrupkodu.Text.Trim)
                    Komut.Parameters.AddWithValue("@bolgeKodu", txtcarbolgegrupkodu.Text.Trim)
                    Komut.Parameters.AddWithValue("@yazismaAdrNo", txtcaryazisma.EditValue.ToString)
                    Komut.Parameters.AddWithValue("@faturaAdrNo", txtcarfatura.EditValue.ToString)
                    Komut.Parameters.AddWithValue("@irsaliyeAdrNo", txtcarirs.EditValue.ToString)
                    Komut.Parameters.AddWithValue("@asGrupKodu", txtsatasgrupkodu.Text.Trim)
                    Komut.Parameters.AddWithValue("@karaListeAck", txtsatkarauyari.Text.Trim)
                    Komut.Parameters.AddWithValue("@muhKodu", txtmuhkodu.Text.Trim)
                    Komut.Parameters.AddWithValue("@ekChar1", txtekchar1.Text.Trim)
                    Komut.Parameters.AddWithValue("@alisFiyNo", txtSatAlisFiyNo.Text.Trim)
                    Komut.Parameters.AddWithValue("@satisFiyNo", txtSatSatisFiyNo.Text.Trim)
                    Komut.Parameters.AddWithValue("@fiyListesi", txtSatFiyListesi.Text.Trim)
                    Komut.Parameters.AddWithValue("@dovKod", txtSatDovKod.Text.Trim)
                    Komut.Parameters.AddWithValue("@dovTur", txtSatDovTur.Text.Trim)
                    Komut.Parameters.AddWithValue("@firmaTipi", SqlDegeri(txtFirmaTipi.EditValue))
                    Komut.Parameters.AddWithValue("@odemeGun", SqlDegeri(txtodemegun.EditValue))
                    Komut.ExecuteNonQuery()

                End If 'Cari olayı Bitiyor
                ' Only cards whose caption is not one of the "new" captions reach the
                ' recalculation below, since a new card has no movements to summarise.
                If txtdurum.Text = "Yeni Cari Kartı" Then
                ElseIf txtdurum.Text = "Yeni Potansiyel Müşteri Adayı" Or txtdurum.Text = "Yeni Potansiyel Tedarikçi Adayı" Then
                Else
                    Komut.Parameters.Clear()
                    Komut.Parameters.AddWithValue("@kod", kaydedilecekKod.ToString.Trim)
                    ' For the code, this rebuilds CARMIZDEGER from CARHAR grouped by month, year
                    ' and transaction type. Kind 2, per currency, sums CARHARDOVTUTAR into debit
                    ' when CARHARGCFLAG is 1 and credit otherwise, keeping only groups whose sum
                    ' is positive. Kind 1 sums CARHARKALAN the same way. Kind 3 counts movements.
                    ' It then fills the dispatch and order totals from IRSFIS and SIPFIS. Finally
                    ' it sets balance, debit and credit from movements with CARHAROZELFIS 0: 100
                    ' at flag 1 and 30 at flag 2 give BORC 100, ALACAK 30 and BAKIYE 70, and no
                    ' movements give 0.
                    Komut.CommandText = "DECLARE @CARKOD VARCHAR(50) SET @CARKOD=@kod DELETE FROM " & SirketName & "..CARMIZDEGER WHERE CARKOD=@CARKOD
                    INSERT INTO CARMIZDEGER(CARKOD,CARAY,CARYIL,CARRAKTIP,CARDOVKOD,CARBORC,CARALACAK,CARISLTIP) SELECT CARHAR.CARHARCARKOD AS CARKOD, Month([CARHARTAR]) AS CARAY, Year([CARHARTAR]) AS CARYIL, 2 AS CARRAKTIP, CARHAR.CARHARDOVKOD, ISNULL(Sum(CASE WHEN CARHARGCFLAG=1 THEN CARHARDOVTUTAR ELSE 0 END),0) AS CARBORC, ISNULL(Sum(CASE WHEN [CARHARGCFLAG]=1 THEN 0 ELSE [CARHARDOVTUTAR] END),0) AS CARALACAK, CARHAR.CARHARISTIPNO AS CARISLTIP
                    FROM " & SirketName & "..CARHAR GROUP BY CARHAR.CARHARCARKOD, Month([CARHARTAR]), Year([CARHARTAR]), CARHAR.CARHARDOVKOD, CARHAR.CARHARISTIPNO HAVING (((CARHAR.CARHARCARKOD)=@CARKOD) AND ((Sum([CARHARDOVTUTAR]))>0))
                    UNION ALL SELECT CARHAR.CARHARCARKOD,Month([CARHARTAR]) AS CARAY, Year([CARHARTAR]) AS CARYIL,1 AS CARRAKTIP,'',ISNULL(Sum(CASE WHEN [CARHARGCFLAG]=1 THEN [CARHARKALAN] ELSE 0 END ),0) AS CARBORC,ISNULL(Sum(CASE WHEN [CARHARGCFLAG]=1 THEN 0 ELSE [CARHARKALAN] END),0) AS CARALACAK, CARHAR.CARHARISTIPNO AS CARISLTIP
                    FROM " & SirketName & "..CARHAR GROUP BY Month([CARHARTAR]), Year([CARHARTAR]), CARHAR.CARHARCARKOD, CARHAR.CARHARISTIPNO, CARHAR.CARHARISTIPNO HAVING (((CARHAR.CARHARCARKOD)=@CARKOD))
                    UNION ALL SELECT CARHAR.CARHARCARKOD,Month([CARHARTAR]) AS CARAY, Year([CARHARTAR]) AS CARYIL,3 AS CARRAKTIP,'',ISNULL(Sum(CASE WHEN [CARHARGCFLAG]=1 THEN 1 ELSE 0 END),0) AS CARBORC,ISNULL(Sum(CASE WHEN [CARHARGCFLAG]=1 THEN 0 ELSE 1 END ),0) AS CARALACAK, CARHAR.CARHARISTIPNO AS CARISLTIP
                    FROM " & SirketName & "..CARHAR GROUP BY Month([CARHARTAR]), Year([CARHARTAR]), CARHAR.CARHARCARKOD, CARHAR.CARHARISTIPNO, CARHAR.CARHARISTIPNO HAVING (((CARHAR.CARHARCARKOD)=@CARKOD))
                    ORDER BY Month([CARHARTAR]), CARHAR.CARHARISTIPNO update CARKART set  CARGIRIRSTOP=(SELECT ISNULL((SELECT SUM(IRSFISGENTOPLAM) FROM " & SirketName & "..IRSFIS  WHERE IRSFISCARKOD=@CARKOD AND IRSFISGCFLAG=1 AND IRSFISFATFLAG=0 AND IRSFISIPTALFLAG=0),0.0) )
                    ,CARCIKIRSTOP=(SELECT ISNULL((SELECT SUM(IRSFISGENTOPLAM) FROM " & SirketName & "..IRSFIS WHERE IRSFISCARKOD=@CARKOD AND IRSFISGCFLAG=2 AND IRSFISFATFLAG=0 AND IRSFISIPTALFLAG=0),0.0) ) ,CARGIRSIPTOPTUT=(SELECT ISNULL((SELECT SUM(SIPFISGENTOPLAM) FROM " & SirketName & "..SIPFIS
                    WHERE SIPFISCARKOD=@CARKOD AND SIPFISGCFLAG=1 AND SIPFISAKFLAG=1 AND SIPFISREZERVFLAG=1),0.0) - ISNULL((SELECT SUM(SIPFISGENTOPLAM) FROM " & SirketName & "..SIPFIS WHERE SIPFISCARKOD=@CARKOD AND SIPFISGCFLAG=1 AND SIPFISAKFLAG=2 AND SIPFISREZERVFLAG=1),0.0))
                    ,CARCIKSIPTOPTUT=(SELECT ISNULL((SELECT SUM(SIPFISGENTOPLAM) FROM " & SirketName & "..SIPFIS WHERE SIPFISCARKOD=@CARKOD AND SIPFISGCFLAG=2 AND SIPFISAKFLAG=1 AND SIPFISREZERVFLAG=1),0.0) - ISNULL((SELECT SUM(SIPFISGENTOPLAM) FROM " & SirketName & "..SIPFIS WHERE SIPFISCARKOD=@CARKOD
                    AND SIPFISGCFLAG=2 AND SIPFISAKFLAG=2 AND SIPFISREZERVFLAG=1),0.0)) where CARKOD=@CARKOD
                    UPDATE CARKART SET CARBAKIYE=ISNULL(HAREKET.BAKIYE,0),CARBORCTOP=ISNULL(HAREKET.BORC,0),CARALACAKTOP=ISNULL(HAREKET.ALACAK,0) FROM " & SirketName & "..CARKART LEFT JOIN
                    (SELECT CARHARCARKOD,ISNULL(SUM(CASE WHEN CARHARGCFLAG=1 THEN CARHARTUTAR ELSE -CARHARTUTAR END),0) BAKIYE,ISNULL(SUM(CASE WHEN CARHARGCFLAG=1 THEN CARHARTUTAR ELSE 0 END),0) BORC,		ISNULL(SUM(CASE WHEN CARHARGCFLAG=2 THEN CARHARTUTAR ELSE 0 END),0) ALACAK
                    FROM " & SirketName & "..CARHAR WHERE CARHAROZELFIS=0 AND CARHARCARKOD=@CARKOD GROUP BY CARHARCARKOD) HAREKET ON CARKOD=HAREKET.CARHARCARKOD WHERE CARKOD=@CARKOD" : Komut.ExecuteNonQuery()

                End If

                ' The identity row is removed again and reinserted only when a TC number was
                ' entered, so clearing the field removes any stored identity for the code.
                Komut.Parameters.Clear()
                Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                Komut.Parameters.AddWithValue("@tcNo", txtsattcno.Text.Trim)
                Komut.CommandText = "delete from " & SirketName & "..KIMLIKLER WHERE KIMKOD=@kod AND KIMMODUL='" & modul & "'" : Komut.ExecuteNonQuery()
                'kimlik bilgilerini yazıyoruz
                If txtsattcno.Text.Trim() <> "" Then
                    Komut.CommandText = "INSERT INTO " & SirketName & "..KIMLIKLER(KIMMODUL,KIMKONU,KIMKOD,KIMITEMNO,KIMMERNISNO) values('" & modul & "',1,@kod,1,@tcNo)" : Komut.ExecuteNonQuery()
                End If

                'Adreslerin eklendiği yer
                GridViewAdresler.FocusedRowHandle = -1
                ' With no focused row and no column filter, DataRowCount and GetRowCellValue cover
                ' every address row, including rows a filter would hide.
                GridViewAdresler.ClearColumnsFilter()
                ' Each grid row becomes one ADRESLER row whose ADRITEMNO is its index plus one, so
                ' the first row is address 1 and grid order sets the numbering. Every cell is
                ' passed through ToString.Trim.
                For i = 0 To GridViewAdresler.DataRowCount - 1
                    Komut.Parameters.Clear()
                    Komut.CommandText = "INSERT INTO " & SirketName & "..ADRESLER(ADRMODUL,ADRKONU,ADRTIP,ADRKOD1,ADRITEMNO,ADRYETKILI,ADRADRES1,ADRADRES2,ADRADRES3,
                                                               ADRPOSTAKOD,ADRULKE,ADRIL,ADRILCE,ADRTEL1,ADRTEL2,ADRTEL3,ADRFAX1,ADRFAX2,ADRFAX3,
                                                               ADREMAIL1,ADREMAIL2,ADREMAIL3,ADRURL1,ADRURL2,ADRURL3)
                    VALUES(" & modul & ",1,1,@kod,'" & i + 1 & "',
                    @yetkili,@adres1,@adres2,@adres3,
                    @postaKodu,@ulke,@il,
                    @ilce,@tel1,@tel2,
                    @tel3,@fax1,@fax2,@fax3,
                    @email1,@email2,@email3,@web1,
                    @web2,@web3)"
                    Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                    Komut.Parameters.AddWithValue("@yetkili", GridViewAdresler.GetRowCellValue(i, "Yetkili").ToString.Trim)
                    Komut.Parameters.AddWithValue("@adres1", GridViewAdresler.GetRowCellValue(i, "Adres 1").ToString.Trim)
                    Komut.Parameters.AddWithValue("@adres2", GridViewAdresler.GetRowCellValue(i, "Adres 2").ToString.Trim)
                    Komut.Parameters.AddWithValue("@adres3", GridViewAdresler.GetRowCellValue(i, "Adres 3").ToString.Trim)
                    Komut.Parameters.AddWithValue("@postaKodu", GridViewAdresler.GetRowCellValue(i, "Posta Kodu").ToString.Trim)
                    Komut.Parameters.AddWithValue("@ulke", GridViewAdresler.GetRowCellValue(i, "Ülke").ToString.Trim)
                    Komut.Parameters.AddWithValue("@il", GridViewAdresler.GetRowCellValue(i, "İl").ToString.Trim)
                    Komut.Parameters.AddWithValue("@ilce", GridViewAdresler.GetRowCellValue(i, "İlçe").ToString.Trim)
                    Komut.Parameters.AddWithValue("@tel1", GridViewAdresler.GetRowCellValue(i, "Telefon 1").ToString.Trim)
                    Komut.Parameters.AddWithValue("@tel2", GridViewAdresler.GetRowCellValue(i, "Telefon 2").ToString.Trim)
                    Komut.Parameters.AddWithValue("@tel3", GridViewAdresler.GetRowCellValue(i, "Telefon 3").ToString.Trim)
                    Komut.Parameters.AddWithValue("@fax1", GridViewAdresler.GetRowCellValue(i, "Fax 1").ToString.Trim)
                    Komut.Parameters.AddWithValue("@fax2", GridViewAdresler.GetRowCellValue(i, "Fax 2").ToString.Trim)
                    Komut.Parameters.AddWithValue("@fax3", GridViewAdresler.GetRowCellValue(i, "Fax 3").ToString.Trim)
                    Komut.Parameters.AddWithValue("@email1", GridViewAdresler.GetRowCellValue(i, "E-Mail 1").ToString.Trim)
                    Komut.Parameters.AddWithValue("@email2", GridViewAdresler.GetRowCellValue(i, "E-Mail 2").ToString.Trim)
                    Komut.Parameters.AddWithValue("@email3", GridViewAdresler.GetRowCellValue(i, "E-Mail 3").ToString.Trim)
                    Komut.Parameters.AddWithValue("@web1", GridViewAdresler.GetRowCellValue(i, "Web 1").ToString.Trim)
                    Komut.Parameters.AddWithValue("@web2", GridViewAdresler.GetRowCellValue(i, "Web 2").ToString.Trim)
                    Komut.Parameters.AddWithValue("@web3", GridViewAdresler.GetRowCellValue(i, "Web 3").ToString.Trim)
                    Komut.ExecuteNonQuery()
                Next
                'Adreslerin eklendiği yer

                If Potkart = True Then
                    ' With Potkart set, a potential card is being turned into this card and its
                    ' code is in txtOzelKartNo. With CRM on, activity, info and TEKHAT rows held
                    ' under the old code and module value 43 move to the new code and module. The
                    ' potential SATKART row receives the new code in SATOZELKARTNO, which the
                    ' earlier update check looks for.
                    Komut.Parameters.Clear()
                    Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                    Komut.Parameters.AddWithValue("@ozelKartNo", txtOzelKartNo.Text.Trim)
                    Komut.Parameters.AddWithValue("@unvan", txtsatunvan.Text.Trim)
                    If Config(0).MdlCrm = True Then
                        Komut.CommandText = "UPDATE " & SirketName & "..TEKAKT SET TEKAKTKOD=@kod,TEKAKTMODUL='" & modul & "'
                        WHERE TEKAKTKOD=@ozelKartNo AND TEKAKTMODUL='" & 43 & "'" : Komut.ExecuteNonQuery()
                        Komut.CommandText = "UPDATE " & SirketName & "..TEKAKTILG SET TEKAKTILGKOD=@kod,TEKAKTILGMODUL='" & modul & "'
                        WHERE TEKAKTILGKOD=@ozelKartNo AND TEKAKTILGMODUL='" & 43 & "'" : Komut.ExecuteNonQuery()
                        Komut.CommandText = "UPDATE " & SirketName & "..TEKHAT SET TEKHATKOD=@kod,TEKHATMODUL='" & modul & "'
                        WHERE TEKHATKOD=@ozelKartNo AND TEKHATMODUL='" & 43 & "'" : Komut.ExecuteNonQuery()
                    End If

                    Komut.CommandText = "UPDATE " & SirketName & "..SATKART SET SATOZELKARTNO=@kod WHERE SATKOD=@ozelKartNo" : Komut.ExecuteNonQuery()
                    ' When the matching modules are enabled, offers in TTEKFIS and TMACTEKFIS made
                    ' for the potential code are marked 'Kayıtlı' and take the new code and title.
                    ' CARDETAY rows follow the new code without a module check.
                    If Config(0).MdlTeklif = True Then
                        Komut.CommandText = "UPDATE " & SirketName & "..TTEKFIS SET TEKFISCARTIP='Kayıtlı',TEKFISCARKOD=@kod,TEKFISCARUNVAN=@unvan WHERE TEKFISCARKOD=@ozelKartNo" : Komut.ExecuteNonQuery()
                    End If
                    If Config(0).MdlObredexTeklif = True Then
                        Komut.CommandText = "UPDATE " & SirketName & "..TMACTEKFIS SET TEKFISCARTIP='Kayıtlı',TEKFISCARKOD=@kod,TEKFISCARUNVAN=@unvan WHERE TEKFISCARKOD=@ozelKartNo" : Komut.ExecuteNonQuery()
                    End If
                    Komut.CommandText = "UPDATE " & SirketName & "..CARDETAY SET CARDETKOD=@kod WHERE CARDETKOD=@ozelKartNo" : Komut.ExecuteNonQuery()

                End If
                ' A company log entry records this save as a kayit of the card definition for the
                ' code and user KulKod.
                Call General.SetSirketLog(modul, KulKod, 0, kaydedilecekKod, ObredexCommon.Obredex.Enums.Eta.SirlogKytTipi.kayit, ObredexCommon.Obredex.Enums.Eta.SirlogKonu.KartTanimi)
                ' This restores the module's lock row removed at the start of the transaction.
                Komut.CommandText = "INSERT INTO " & SirketName & "..LOCKTABLE(LOCKMODUL,LOCKDEGER) VALUES('" & modul & "',0)" : Komut.ExecuteNonQuery()

                ' The supplier grid is unfocused and unfiltered the same way, so every row is
                ' written.
                gridViewTedarik.FocusedRowHandle = -1
                gridViewTedarik.ClearColumnsFilter()

                If gridViewTedarik.DataRowCount = 0 Then
                Else
                    For i = 0 To gridViewTedarik.DataRowCount - 1
                        ' Empty quantity cells count as 0. Others go through CDec and then have
                        ' their comma replaced by a dot for the SQL text, so "12,5" becomes
                        ' "12.5".
                        Dim Minmik As String = If(gridViewTedarik.GetRowCellValue(i, "STKTEDSIPMINMIKTAR").ToString = "", 0, CDec(gridViewTedarik.GetRowCellValue(i, "STKTEDSIPMINMIKTAR").ToString)).ToString.Replace(",", ".")
                        Dim Maksmik As String = If(gridViewTedarik.GetRowCellValue(i, "STKTEDSIPMAXMIKTAR").ToString = "", 0, CDec(gridViewTedarik.GetRowCellValue(i, "STKTEDSIPMAXMIKTAR").ToString)).ToString.Replace(",", ".")
                        ' The two quantity texts are joined and parsed as one Double. When both
                        ' are "0", the joined "00" is 0 and the row is skipped. Any nonzero
                        ' quantity produces a nonzero number and an insert.
                        If CType(Minmik & Maksmik, Double) <> 0 Then

                            Komut.Parameters.Clear()
                            ' STKTEDSIRANO is the grid index plus one. The quantities are placed
                            ' in the SQL text as dot-decimal strings, and the other values are
                            ' bound as parameters.
                            Komut.CommandText = "INSERT INTO " & SirketName & "..STKTEDARIK(STKTEDSTKKOD,STKTEDBKOD,STKTEDSIRANO,STKTEDCARKOD,
                            STKTEDGUN,STKTEDSIPMINMIKTAR,STKTEDSIPMAXMIKTAR) VALUES(@stkKod,@bKod,'" & i + 1 & "',@kod,
                            @gun,'" & Minmik & "',
                            '" & Maksmik & "')"
                            Komut.Parameters.AddWithValue("@stkKod", gridViewTedarik.GetRowCellValue(i, "STKTEDSTKKOD").ToString)
                            Komut.Parameters.AddWithValue("@bKod", gridViewTedarik.GetRowCellValue(i, "STKTEDBKOD").ToString)
                            Komut.Parameters.AddWithValue("@kod", kaydedilecekKod)
                            Komut.Parameters.AddWithValue("@gun", gridViewTedarik.GetRowCellValue(i, "STKTEDGUN").ToString)
                            Komut.ExecuteNonQuery()
                        End If
                    Next

                End If
                'Eğer veri tabanında tutulan bir kayıt değiştirildiyse o kayıt her şey ok ise veritabanına aktarılıyor.
                kayitIslemi.Commit()
                ' After the commit the connection is closed. Save-and-New clears the form through
                ' Yeni_carkart; plain Save reloads the saved code through Eski_carkart once the
                ' success message is shown.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                If e.Item.Name = btnKaydetYeni.Name Then
                    Yeni_carkart()
                End If

                Msg.Mesaj(Msg.Saved, False)
                ' Resetting imagechange keeps the next save from rewriting the picture unless it
                ' is changed again.
                Bekle = False : imagechange = False
                If e.Item.Name = btnKaydetYeni.Name Then
                Else
                    Eski_carkart(kaydedilecekKod)
                End If

                ' When Gib is set, setting DialogResult to OK closes the form if it was opened
                ' modally and reports success to the caller.
                If Gib = True Then Me.DialogResult = DialogResult.OK

            Catch ex As Exception
                ' Any exception inside the transaction, including the concurrency throws, is
                ' rolled back here. A failing rollback does not replace the original error, which
                ' is closed over and shown with Msg.Hata.
                Try
                    kayitIslemi.Rollback()
                Catch exRollback As Exception

                End Try
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Hata(ex)
            End Try

        Catch ex As Exception
            ' This catches errors from the validation phase and the pre-transaction lookups, where
            ' nothing has been written yet.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Converts an editor value for a parameter: Nothing or DBNull becomes "", and anything else
    ''' goes through CStr. Example: an EditValue of 3 gives "3".
    ''' </summary>
    Private Shared Function SqlDegeri(deger As Object) As String
        If deger Is Nothing OrElse IsDBNull(deger) Then Return ""
        Return CStr(deger)
    End Function

End Class
