' Saves a current-account voucher and its lines from this form in two phases. The first phase
' checks rights, the period, required header fields and every filled grid line, and resolves the
' account and counter-account codes against CARKART. When the voucher type posts to accounting, it
' also checks e-ledger months and each line's ledger account in MUHHESAP and CARMUHGRUP. Once the
' user confirms, one SqlTransaction is opened, a CARFIS model with its CARHAR lines is built from
' the header editors and grid, and it is passed to ManageCari.InsertCariFis, whose numbers are
' copied back into the form. The shared connection Baglan is closed and reopened between phases,
' and one SqlCommand is reused throughout, so its parameters are cleared before each new query.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Data.Eta.Manage
Imports ObredexCommon.Obredex.Data.Eta.Models
Imports ObredexMuhasebeForms
Imports ObredexFaturaForms
Imports ObredexStokForms
Imports ObredexOrderForms
Imports ObredexTeklif
Imports ObredexMacTeklif
Imports ObredexCrmForms
Imports ObredexBankaForms
Imports ObredexKasaForms
Imports ObredexIrsaliyeForms
Imports ObredexServicesForms
Imports ObredexComponents

Partial Public Class FrmCarFis
    Inherits XtraForm

    ''' <summary>
    ''' Handles both save buttons with the same checks and the same insert. Near the end,
    ''' e.Item.Name is compared with btnKaydetYeni to decide whether a new voucher is started after
    ''' a successful save. Every failed check shows a message, often moves focus to the field or
    ''' grid cell concerned, and leaves with Exit Sub without writing anything.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnKaydet.ItemClick, btnKaydetYeni.ItemClick
        ' The outer Try covers validation and lookups, where nothing has been written yet. The
        ' inner Try further down covers only the transactional insert, so a rollback is attempted
        ' only there.
        Try
            ' An empty or "0" number means a new voucher and needs the add right. Any other number
            ' needs the edit right.
            If txtcarfisrefno.Text = "" Or txtcarfisrefno.Text = "0" Then
                ' The empty Then branches are the file's "continue" idiom: a False result from
                ' Yetki.Cari ends the save before anything else runs.
                If Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.YETKICARIFISEKLE, True) Then
                Else : Exit Sub : End If
            Else
                If Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.YETKICARIFISDUZELT, True) Then
                Else : Exit Sub : End If
            End If

            XtraTabControl1.Focus()
            GridViewCariFisKalem.FocusedRowHandle = -1
            ' Clearing the column filter and the find filter makes the loops below, which walk
            ' rows 0 to DataRowCount - 1, cover every line in the grid and not only those shown by
            ' the current filter.
            GridViewCariFisKalem.ClearColumnsFilter()
            GridViewCariFisKalem.ClearFindFilter()

            ' A blank date is set to the current moment here, because the period check, the
            ' e-ledger month check and the CARFISTAR value built later all read
            ' txtcarfistar.EditValue.
            If txtcarfistar.EditValue Is Nothing Then txtcarfistar.EditValue = Now
            If TipGenel.CARGENFTKARSI = 1 Then
                ' With counter entries enabled, a voucher from the Cari module whose ref no is
                ' greater than its counter ref no is taken as the counter side and refused. For
                ' example, ref no 120 with counter ref no 119 is refused, while 119 with counter
                ' 120 goes on.
                If CInt(txtcarfisrefno.Text) > CInt(txtcarfiskarrefno.Text) And txtcarfiskaynak.EditValue = Enums.Moduller.Cari Then
                    Msg.Mesaj("Virman Fişinin Karşı Kaydı Kayıt Edilemez ..." & vbCrLf & "Ana Virman Fişine Giriniz ...", True)
                    Exit Sub
                End If
            End If
            Dim KayitID As Integer = 0
            If txtcarfisrefno.Text.Trim = "" Or txtcarfisrefno.Text.Trim = "0" Then
                KayitID = 0
            Else
                KayitID = txtcarfisrefno.Text.Trim
                ' An existing voucher whose source module is not Cari can still be saved, but only
                ' after the user explicitly confirms.
                If txtcarfiskaynak.EditValue = Enums.Moduller.Cari Then
                Else
                    If Msg.Sor("Kaynak Fiş Cari Değil ..." & vbCrLf & "Yinede Kayıt İşlemine Devam Etmek İstediğinizden Emin misiniz ...", True) = Windows.Forms.DialogResult.OK Then
                    Else : Exit Sub : End If
                End If
            End If

            ' The connection is always closed and reopened here, so the lookups below start from a
            ' freshly opened Baglan whatever state earlier code left it in.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Baglan

            Dim Okuyucu As SqlClient.SqlDataReader = Nothing
            ' The period check runs on the voucher date. A False result ends the save.
            If Params.Controls.DonemKontrol(txtcarfistar.EditValue, Enums.Moduller.Cari) Then
            Else : Exit Sub : End If

            ' Each required special-code setting is compared with 1. The error text is built from
            ' the label caption, so it follows the field's on-screen name. The header tab is
            ' selected so that the focused editor is visible.
            If Params.ParamList.Cari.GFisOzelKodZorunlu1 = 1 Then
                If txtcarfisozkod1.Text.Trim = "" Then
                    Msg.Hata("Lütfen " + lblOzkod1.Text.Trim + " Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabFisBilgileri
                    txtcarfisozkod1.Focus()
                    Exit Sub
                End If
            End If
            If Params.ParamList.Cari.GFisOzelKodZorunlu2 = 1 Then
                If txtcarfisozkod2.Text.Trim = "" Then
                    Msg.Hata("Lütfen " + lblOzkod2.Text.Trim + " Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabFisBilgileri
                    txtcarfisozkod2.Focus()
                    Exit Sub
                End If
            End If
            If Params.ParamList.Cari.GFisOzelKodZorunlu3 = 1 Then
                If txtcarfisozkod3.Text.Trim = "" Then
                    Msg.Hata("Lütfen " + lblOzkod3.Text.Trim + " Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabFisBilgileri
                    txtcarfisozkod3.Focus()
                    Exit Sub
                End If
            End If
            ' The required description checks work the same way, but their editors are on the
            ' extra-information tab.
            If Params.ParamList.Cari.GFisAciklamaZorunlu1 = 1 Then
                If txtcarfisaciklama1.Text.Trim = "" Then
                    Msg.Hata("Lütfen Açıklama 1 Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabEkBilgiler
                    txtcarfisaciklama1.Focus()
                    Exit Sub
                End If
            End If
            If Params.ParamList.Cari.GFisAciklamaZorunlu2 = 1 Then
                If txtcarfisaciklama2.Text.Trim = "" Then
                    Msg.Hata("Lütfen Açıklama 2 Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabEkBilgiler
                    txtcarfisaciklama2.Focus()
                    Exit Sub
                End If
            End If
            If Params.ParamList.Cari.GFisAciklamaZorunlu3 = 1 Then
                If txtcarfisaciklama3.Text.Trim = "" Then
                    Msg.Hata("Lütfen Açıklama 3 Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabEkBilgiler
                    txtcarfisaciklama3.Focus()
                    Exit Sub
                End If
            End If
            ' ÇOKLU CARİ SEÇİMİ YAPILMIŞ İSE GRID ÜZERİNDE KULLANICIYA PENCERE AÇILIYOR
            ' SEÇMİŞ OLDUĞU CARİYİ UYGULAYABILMESI İÇİN BU BÖLÜMÜ YAPTIK
            If txtcarfiscarkod.Text.Trim <> "" Then
                ' CARİ KOD
                For i As Integer = 0 To GridViewCariFisKalem.DataRowCount - 1
                    ' For each row, the inner loop looks for the first item with non-empty text. A
                    ' DBNull shows as "", so a row with nothing in it is never stamped. On any
                    ' other row, the header code and title overwrite the row's account code and
                    ' title, but only while the header code editor is visible. For example, a row
                    ' holding only an amount gets the header account.
                    Dim row As DataRow = GridViewCariFisKalem.GetDataRow(i)
                    Dim val_CARKOD As String = row("CARHARCARKOD").ToString.Trim
                    For Each val As Object In row.ItemArray
                        If val.ToString.Trim <> "" Then
                            If txtcarfiscarkod.Visible Then
                                ' yanbekle is raised just for the two cell writes and lowered
                                ' right after. The same bracket is used when a ledger code is
                                ' written further down.
                                yanbekle = True
                                GridViewCariFisKalem.SetRowCellValue(i, "CARHARCARKOD", txtcarfiscarkod.Text.Trim)
                                GridViewCariFisKalem.SetRowCellValue(i, "CARHARCARUNVAN", txtcarfiscarunvan.Text.Trim)
                                yanbekle = False
                            End If
                            Exit For
                        End If
                    Next
                Next
            End If

            ' These lists gather, from filled lines only, the account codes and counter codes. The
            ' header-versus-grid resolution below reads them.
            Dim lst_CariKod As List(Of String) = New List(Of String)()
            Dim lst_CariKarsiKod As List(Of String) = New List(Of String)()

            For i As Integer = 0 To GridViewCariFisKalem.DataRowCount - 1
                Dim row As DataRow = GridViewCariFisKalem.GetDataRow(i)
                Dim fark As Integer = 0
                ' A line counts as filled when it has an operation type or when its debit plus
                ' credit is not zero. Blank amount cells count as 0. For example, type empty,
                ' debit 0 and credit 0 means the row is ignored completely. Type set with both
                ' amounts 0 means the row is checked and fails the amount check below.
                If GridViewCariFisKalem.GetRowCellValue(i, "CARHARISTIPNO").ToString.Trim <> "" Or
                   If(row("CARHARBORC").ToString.Trim = "", 0, CDec(row("CARHARBORC").ToString.Trim)) +
                   If(row("CARHARALACAK").ToString.Trim = "", 0, CDec(row("CARHARALACAK").ToString.Trim)) <> 0 Then
                    fark = fark + 1
                End If

                If fark > 0 Then
                    Dim BORC As Decimal = If(row("CARHARBORC").ToString.Trim = "", 0, CDec(row("CARHARBORC").ToString.Trim))
                    Dim ALACAK As Decimal = If(row("CARHARALACAK").ToString.Trim = "", 0, CDec(row("CARHARALACAK").ToString.Trim))

                    Dim varISLEMTIPI As String = GridViewCariFisKalem.GetRowCellValue(i, "CARHARISTIPNO").ToString.Trim()

                    Dim varCARHARCARKOD As String = row("CARHARCARKOD").ToString.Trim
                    Dim varCARHARCARUNVAN As String = row("CARHARCARUNVAN").ToString.Trim

                    Dim varCARHARCARKARSIKOD As String = row("CARHARCARKARSIKOD").ToString.Trim
                    Dim varCARHARCARKARSIUNVAN As String = row("CARHARCARKARSIUNVAN").ToString.Trim

                    ' A filled line must have an operation type. Focus goes to the type cell so
                    ' the user can pick one.
                    If varISLEMTIPI = "" Then
                        Msg.Mesaj("Lütfen İşlem Cinsi Seçiniz ...", True)
                        GridViewCariFisKalem.FocusedRowHandle = i
                        GridViewCariFisKalem.FocusedColumn = GridViewCariFisKalem.Columns("CARHARISTIPNO")
                        Exit Sub
                    End If

                    ' A filled line must have a non-zero debit plus credit. The debit cell is
                    ' opened for editing.
                    If (ALACAK + BORC) = 0 Then
                        Msg.Mesaj("Lütfen Tutar Girişi Yapınız ...", True)
                        GridViewCariFisKalem.FocusedRowHandle = i
                        GridViewCariFisKalem.FocusedColumn = GridViewCariFisKalem.Columns("CARHARBORC")
                        GridViewCariFisKalem.ShowEditor()
                        Exit Sub
                    End If
                    ' The direction flag follows the debit: debit 100 gives 1, and debit 0 with
                    ' credit 50 gives 2. The insert loop later uses the same rule for
                    ' CARHARGCFLAG.
                    GridViewCariFisKalem.SetRowCellValue(i, "CARHARGCFLAG", If(BORC > 0, 1, 2))

                    If varCARHARCARKOD <> "" Then lst_CariKod.Add(varCARHARCARKOD)
                    ' Counter codes are collected only when the voucher type's CARFTKARFTNO is 1.
                    ' Otherwise the counter list stays empty, whatever the rows contain.
                    If varCARHARCARKARSIKOD <> "" And TipFis.CARFTKARFTNO = 1 Then lst_CariKarsiKod.Add(varCARHARCARKARSIKOD)
                End If
            Next

            ' MUHASEBEYE AKTARIM YAPACAK İSE BAKILACAK DEĞİŞKENLER
            Dim KisitKosulu As String = CariKartSorguKisit()

            ' CARİ KOD VARMI ?
            If lst_CariKod.Count = 0 And txtcarfiscarkod.Text.Trim = "" Then
                ' No account on any filled line and none in the header: there is nothing to post
                ' against.
                Msg.Mesaj("Lütfen Cari Seçimi Yapınız ...", True)
                txtcarfiscarkod.Focus()
                Exit Sub
            End If
            ' TEK CARİ KOD VAR HEADER ALANINDA
            If lst_CariKod.Count = 0 And txtcarfiscarkod.Text.Trim <> "" Then
                ' Only the header has an account. The code only needs to exist in CARKART under
                ' the restriction clause, so a COUNT is enough and the header editors are left as
                ' they are.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CARKOD", txtcarfiscarkod.Text.Trim)
                ' KisitKosulu is concatenated into the SQL as is. It must be empty or a
                ' complete clause starting with AND.
                cmd.CommandText = "select COUNT(*) from " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " +
                        KisitKosulu + " AND CARKOD=@CARKOD"
                Dim exist As Integer = CInt(cmd.ExecuteScalar)
                If exist > 0 Then
                Else
                    Msg.Mesaj("Belirtmiş Olduğunuz Cari Listede Bulunamadı (" & txtcarfiscarkod.Text.Trim & ") ...", True)
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Exit Sub
                End If
            ElseIf lst_CariKod.Count = 1 And txtcarfiscarkod.Text.Trim = "" Then
                ' TEK CARİ KOD VAR GRID ALANINDA
                cmd.Parameters.Clear()
                ' Exactly one filled line has an account and the header is empty. The card is
                ' read, and its code and title are copied into the header, so the voucher header
                ' takes the line's account.
                cmd.Parameters.AddWithValue("@CARKOD", lst_CariKod(0).ToString.Trim)
                cmd.CommandText = "select TOP 1 CARKOD,CARUNVAN,CARCALFLAG from " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " +
                        KisitKosulu + " AND CARKOD=@CARKOD"
                Okuyucu = cmd.ExecuteReader
                If Okuyucu.Read Then
                    txtcarfiscarkod.Text = Okuyucu("CARKOD").ToString
                    txtcarfiscarunvan.Text = Okuyucu("CARUNVAN").ToString
                    Okuyucu.Close()
                Else
                    Okuyucu.Close()
                    Msg.Mesaj("Belirtmiş Olduğunuz Cari Listede Bulunamadı (" & lst_CariKod(0).ToString.Trim & ") ...", True)
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Exit Sub
                End If
            Else
                ' ÇOKLU CARİ KOD VAR GRİD ÜZERİNDE
                For Each cari As String In lst_CariKod
                    ' This branch handles two or more coded lines, or coded lines together with a
                    ' header code. The inner loop checks whether any listed code differs from the
                    ' current one. If one does, the header code and title are cleared, the balance
                    ' panel is refreshed with the empty code, and the loop stops. If all are
                    ' equal, the first code's card is read into the header. Example: lines A, A
                    ' give header A; lines A, B give an empty header.
                    If cari <> "" Then
                        Dim fark As Integer = 0
                        For cx As Integer = 0 To lst_CariKod.Count - 1
                            If cari <> lst_CariKod(cx).ToString.Trim Then
                                fark = fark + 1
                                Exit For
                            End If
                        Next
                        If fark <> 0 Then
                            txtcarfiscarkod.Text = ""
                            txtcarfiscarunvan.Text = ""
                            UserCariBakiye1.Getir(txtcarfiscarkod.Text.Trim)
                            Exit For
                        Else
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@CARKOD", lst_CariKod(0).ToString.Trim)
                            cmd.CommandText = "select TOP 1 CARKOD,CARUNVAN,CARCALFLAG from " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " +
                        KisitKosulu + " AND CARKOD=@CARKOD"
                            Okuyucu = cmd.ExecuteReader
                            If Okuyucu.Read Then
                                txtcarfiscarkod.Text = Okuyucu("CARKOD").ToString
                                txtcarfiscarunvan.Text = Okuyucu("CARUNVAN").ToString
                                Okuyucu.Close()
                            Else
                                Okuyucu.Close()
                                Msg.Mesaj("Belirtmiş Olduğunuz Cari Listede Bulunamadı (" & lst_CariKod(0).ToString.Trim & ") ...", True)
                                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If
            ' The list is not used again after this point.
            lst_CariKod.Clear()
            ' CARİ KOD SON

            ' CARİ KARŞI KODU
            If TipGenel.CARGENFTKARSI = 1 Then
                ' TEK KARŞI CARİ KODU VAR HEADER ALANINDA 
                If lst_CariKarsiKod.Count = 0 And txtcarfiscarkarsikod.Text.Trim <> "" Then
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@CARKOD", txtcarfiscarkarsikod.Text.Trim)
                    cmd.CommandText = "select COUNT(*) from " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " +
                            KisitKosulu + " AND CARKOD=@CARKOD"
                    Dim exist As Integer = CInt(cmd.ExecuteScalar)
                    If exist > 0 Then
                    Else
                        Msg.Mesaj("Belirtmiş Olduğunuz Karşı Cari Listede Bulunamadı (" & txtcarfiscarkarsikod.Text.Trim & ") ...", True)
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Exit Sub
                    End If
                ElseIf lst_CariKarsiKod.Count = 1 And txtcarfiscarkarsikod.Text.Trim = "" Then
                    ' TEK KARŞI CARİ KODU VAR GRID ALANINDA
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@CARKOD", lst_CariKarsiKod(0).ToString.Trim)
                    cmd.CommandText = "select TOP 1 CARKOD,CARUNVAN,CARCALFLAG from " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " +
                            KisitKosulu + " AND CARKOD=@CARKOD"
                    Okuyucu = cmd.ExecuteReader
                    If Okuyucu.Read Then
                        txtcarfiscarkarsikod.Text = Okuyucu("CARKOD").ToString
                        txtcarfiscarkarsiunvan.Text = Okuyucu("CARUNVAN").ToString
                        Okuyucu.Close()
                    Else
                        Okuyucu.Close()
                        Msg.Mesaj("Belirtmiş Olduğunuz Karşı Cari Listede Bulunamadı (" & lst_CariKarsiKod(0).ToString.Trim & ") ...", True)
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Exit Sub
                    End If
                Else
                    ' ÇOKLU KARŞI CARİ KODU VAR GRİD ÜZERİNDE
                    For Each cari As String In lst_CariKarsiKod
                        If cari <> "" Then
                            Dim fark As Integer = 0
                            For cx As Integer = 0 To lst_CariKarsiKod.Count - 1
                                If cari <> lst_CariKarsiKod(cx).ToString.Trim Then
                                    fark = fark + 1
                                    Exit For
                                End If
                            Next
                            If fark <> 0 Then
                                txtcarfiscarkarsikod.Text = ""
                                txtcarfiscarkarsiunvan.Text = ""
                                ' Mixed counter codes clear only the counter header. The balance
                                ' panel is refreshed for the main account code, which is left as
                                ' it is.
                                UserCariBakiye1.Getir(txtcarfiscarkod.Text.Trim)
                                Exit For
                            Else
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@CARKOD", lst_CariKarsiKod(0).ToString.Trim)
                                cmd.CommandText = "select TOP 1 CARKOD,CARUNVAN,CARCALFLAG from " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " +
                            KisitKosulu + " AND CARKOD=@CARKOD"
                                Okuyucu = cmd.ExecuteReader
                                If Okuyucu.Read Then
                                    txtcarfiscarkarsikod.Text = Okuyucu("CARKOD").ToString
                                    txtcarfiscarkarsiunvan.Text = Okuyucu("CARUNVAN").ToString
                                    Okuyucu.Close()
                                Else
                                    Okuyucu.Close()
                                    Msg.Mesaj("Belirtmiş Olduğunuz Karşı Cari Listede Bulunamadı (" & lst_CariKarsiKod(0).ToString.Trim & ") ...", True)
                                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                lst_CariKarsiKod.Clear()

                ' Unlike the main-account stamping above, this fills only counter cells that are
                ' still empty and skips the visibility check. A line that already has its own
                ' counter account keeps it.
                If txtcarfiscarkarsikod.Text.Trim <> "" Then
                    ' KARŞI CARİ KOD
                    For i As Integer = 0 To GridViewCariFisKalem.DataRowCount - 1
                        Dim row As DataRow = GridViewCariFisKalem.GetDataRow(i)
                        Dim val_CARKOD As String = row("CARHARCARKARSIKOD").ToString.Trim
                        If val_CARKOD = "" Then
                            For Each val As Object In row.ItemArray
                                If val.ToString.Trim <> "" Then
                                    GridViewCariFisKalem.SetRowCellValue(i, "CARHARCARKARSIKOD", txtcarfiscarkarsikod.Text.Trim)
                                    GridViewCariFisKalem.SetRowCellValue(i, "CARHARCARKARSIUNVAN", txtcarfiscarkarsiunvan.Text.Trim)
                                    Exit For
                                End If
                            Next
                        End If
                    Next
                End If
            End If
            ' CARİ KARŞI KOD SON

            Dim CMuhGrupKodu As String = ""
            ' CMuhGrupKodu and CMuhFTNo hold the ledger group and the ledger voucher type.
            ' flgMuhasebe is set to True only when a ledger group is known, and it decides whether
            ' the line-level ledger checks run.
            Dim CMuhFTNo As Integer = 0
            Dim flgMuhasebe As Boolean = False

            ' MUHASEBE VARSA BAKILACAK
            If TipGenel.CARGENFTMUH = 1 Then
                ' E-DEFTER KONTROL
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                cmd.Connection = Baglan
                ' A voucher that posts to accounting is refused if EDEFISLEMTAKIP has any row for
                ' its year and month. Both values are written into the SQL as quoted text, for
                ' example EDEFDONEM='2020' and EDEFAY='3'. The month has no leading zero.
                cmd.CommandText = "SELECT COUNT(*) FROM  " & Islemler.SirketName & "..EDEFISLEMTAKIP WITH(NOLOCK) WHERE EDEFDONEM='" & CDate(txtcarfistar.EditValue).Year & "' and  EDEFAY='" & CDate(txtcarfistar.EditValue).Month & "'"
                Dim vardir As Integer = cmd.ExecuteScalar
                If vardir > 0 Then
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Msg.Mesaj("E-Defter Gönderilmiş Döneme Kayıt Yapılamaz ...", True)
                    Exit Sub
                End If

            Else
                ' A voucher that does not post to accounting is still checked when it already
                ' carries a ledger ref no. The date of that ledger voucher, not the current
                ' voucher date, decides whether its e-ledger month blocks the save.
                If txtcarfismuhrefno.Text.Trim = "" Or txtcarfismuhrefno.Text.Trim = "0" Then
                Else
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@MUHFISREFNO", txtcarfismuhrefno.Text.Trim)
                    cmd.CommandText = "select TOP 1 MUHFISTAR from " & Islemler.SirketName & "..MUHFIS WITH(NOLOCK) WHERE MUHFISREFNO=@MUHFISREFNO"
                    Okuyucu = cmd.ExecuteReader
                    If Okuyucu.Read Then
                        Dim tarih As Date = Okuyucu("MUHFISTAR").ToString.Trim
                        Okuyucu.Close()
                        cmd.CommandText = "SELECT * FROM " & Islemler.SirketName & "..EDEFISLEMTAKIP WITH(NOLOCK) WHERE EDEFDONEM='" & tarih.Year & "' and  EDEFAY='" & tarih.Month & "'"
                        Okuyucu = cmd.ExecuteReader
                        If Okuyucu.Read Then
                            Okuyucu.Close()
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Msg.Mesaj("E-Defter Gönderilmiş Dönemde Kayıt Değiştirilemez ...", True)
                            Exit Sub
                        Else : Okuyucu.Close() : End If
                    Else : Okuyucu.Close() : End If

                End If
            End If

            If TipGenel.CARGENFTMUH = 1 Then
                ' The ledger group comes from the voucher type. When the type has none, a picker
                ' is shown. A choice is written back to TipFis.CARFTMUHGRUP, so later saves on
                ' this form take the first branch. Cancelling leaves the group empty.
                If TipFis.CARFTMUHGRUP <> "" Then
                    CMuhGrupKodu = TipFis.CARFTMUHGRUP
                    flgMuhasebe = True
                Else
                    Dim frmMG As New FrmListCarMuhGrup
                    If frmMG.ShowDialog = Windows.Forms.DialogResult.OK Then
                        TipFis.CARFTMUHGRUP = frmMG.Result(0).Kod
                    End If
                    CMuhGrupKodu = TipFis.CARFTMUHGRUP
                End If
                ' With no group, the user can choose to save without accounting. flgMuhasebe then
                ' stays False and the line checks are skipped. Declining ends the save.
                If CMuhGrupKodu = "" Then
                    If Msg.Sor("Cari Muhasebe Grubu Belirtilmemiş." & vbCrLf & "Muhasebe Kaydı Yapılamaz. Yinede Kayıt İşlemine Devam Etmek İstediğinizden Emin misiniz ...", True) = Windows.Forms.DialogResult.OK Then
                        flgMuhasebe = False
                    Else
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Exit Sub
                    End If
                Else
                    flgMuhasebe = True
                End If

                ' MUHASEBE FİŞ TİPİ
                If TipFis.CARFTMUHFTNO = 0 Then
                    Dim frmC As New ObredexForms.FrmMuhFisTipList
                    If frmC.ShowDialog = Windows.Forms.DialogResult.OK Then
                        TipFis.CARFTMUHFTNO = frmC.Result(0).FisTipNo
                    End If
                    CMuhFTNo = TipFis.CARFTMUHFTNO
                Else : CMuhFTNo = TipFis.CARFTMUHFTNO : End If
                If CMuhFTNo = 0 Then
                    If Msg.Sor("Dikkat Muhasebe Fiş Tipi Belirtilmemiş..." & vbCrLf & "Muhasebe Kaydı Yapılamaz. Yinede Devam Etmek İstediğinizden Emin misiniz ...", True) = Windows.Forms.DialogResult.OK Then
                        flgMuhasebe = False
                    Else
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Exit Sub
                    End If
                End If


                ' The connection is reopened before the per-line ledger lookups, and the
                ' restriction clause is fetched again for them.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                cmd.Connection = Baglan

                ' MUHASEBEYE AKTARIM YAPACAK İSE BAKILACAK DEĞİŞKENLER
                KisitKosulu = CariKartSorguKisit()

                ' Line-level ledger checks are skipped when counter entries are enabled, and when
                ' flgMuhasebe is False.
                If TipGenel.CARGENFTKARSI = 1 Then
                Else
                    ' MUHASEBEYE AKTARACAK İSE KONTROL BAŞLA
                    If flgMuhasebe Then
                        For i As Integer = 0 To GridViewCariFisKalem.DataRowCount - 1
                            Dim row As DataRow = GridViewCariFisKalem.GetDataRow(i)

                            Dim varMUHKODU As String = ""
                            Dim varMUHKODUGRID As String = ""
                            Dim varBORCALACAK As Decimal = If(row("CARHARBORC").ToString.Trim = "", 0, CDec(row("CARHARBORC").ToString.Trim))
                            ' The credit is tested on the DataRow but read through
                            ' GetRowCellValue. Both refer to the same cell of the same row index.
                            Dim varALACAKBORC As Decimal = If(row("CARHARALACAK").ToString.Trim = "", 0, CDec(GridViewCariFisKalem.GetRowCellValue(i, "CARHARALACAK").ToString.Trim))
                            Dim varISLEMTIPI As String = row("CARHARISTIPNO").ToString.Trim
                            ' The return and own-account flags are taken as 1 when the cell text
                            ' is either "1" or "True", so integer and Boolean columns give the
                            ' same value.
                            Dim varIADEFLAG As Integer = If(row("CARHARIADEFLAG2").ToString.Trim = "1" Or row("CARHARIADEFLAG2").ToString.Trim = "True", 1, 0)
                            Dim varCSKENDIFLAG As Integer = If(row("CARHARCSKENDI2").ToString.Trim = "1" Or row("CARHARCSKENDI2").ToString.Trim = "True", 1, 0)

                            Dim varCARHARCARKOD As String = row("CARHARCARKOD").ToString.Trim
                            Dim varCARHARCARUNVAN As String = row("CARHARCARUNVAN").ToString.Trim

                            Dim varCARHARCARKARSIKOD As String = row("CARHARCARKARSIKOD").ToString.Trim
                            Dim varCARHARCARKARSIUNVAN As String = row("CARHARCARKARSIUNVAN").ToString.Trim

                            ' Lines without an account code are not checked against the ledger.
                            If varCARHARCARKOD <> "" Then
                                ' VARSA YUKLE
                                varMUHKODUGRID = row("CARHARMUHKOD").ToString.Trim

                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@CARKOD", varCARHARCARKOD)
                                cmd.CommandText = "SELECT TOP 1 CARMUHKODU,CAREKCHAR1 FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE 1=1 " +
                                        KisitKosulu + " AND CARKOD=@CARKOD"
                                Okuyucu = cmd.ExecuteReader
                                If Okuyucu.Read Then
                                    ' The card's ledger code depends on the line direction. Debit
                                    ' above 0 uses CARMUHKODU; otherwise CAREKCHAR1 is used. For
                                    ' example, debit 0 with credit 250 takes CAREKCHAR1.
                                    varMUHKODU = If(varBORCALACAK > 0, Okuyucu("CARMUHKODU").ToString.Trim, Okuyucu("CAREKCHAR1").ToString.Trim)
                                    Okuyucu.Close()
                                Else
                                    Okuyucu.Close()
                                    Msg.Mesaj("Cari Kart Koduna Ait Muhasebe Kodu Belirtilmemiş...", True)
                                    ' Focusla
                                    GridViewCariFisKalem.FocusedRowHandle = i
                                    GridViewCariFisKalem.FocusedColumn = GridViewCariFisKalem.Columns("CARHARMUHKOD")
                                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                    Exit Sub
                                End If
                                If varMUHKODU = "" Then
                                    Msg.Mesaj("Cari Kart Koduna Ait Muhasebe Kodu Belirtilmemiş ...", True)
                                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                    ' Focusla
                                    GridViewCariFisKalem.FocusedRowHandle = i
                                    GridViewCariFisKalem.FocusedColumn = GridViewCariFisKalem.Columns("CARHARMUHKOD")
                                    Exit Sub
                                Else
                                    ' VAR MI YOK MU YUKLE BAKIYOR
                                    cmd.Parameters.Clear()
                                    ' The card's ledger code must exist in MUHHESAP and must be a
                                    ' leaf. The LIKE pattern finds any account whose code is this
                                    ' code followed by a space and more text, so for code 120, an
                                    ' account 120 01 would block the save.
                                    cmd.Parameters.AddWithValue("@MUHKOD", varMUHKODU.ToString.Trim)
                                    cmd.CommandText = "select TOP 1 MUHKOD from " & Islemler.SirketName & "..MUHHESAP WITH(NOLOCK) WHERE MUHKOD=@MUHKOD"
                                    Okuyucu = cmd.ExecuteReader
                                    If Okuyucu.Read Then
                                        Okuyucu.Close()
                                        cmd.CommandText = "select TOP 1 MUHKOD from " & Islemler.SirketName & "..MUHHESAP WITH(NOLOCK) WHERE MUHKOD LIKE @MUHKOD+' %'"
                                        Okuyucu = cmd.ExecuteReader
                                        If Okuyucu.Read Then
                                            Okuyucu.Close()
                                            Msg.Mesaj(varMUHKODU.ToString.Trim + " Nolu Muhasebe Hesabının Alt Seviyesi Mevcut ...", True)
                                            GridViewCariFisKalem.FocusedRowHandle = i
                                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                            Exit Sub
                                        Else : Okuyucu.Close() : End If
                                        ' MUHASEBE KOD YUKLE
                                        GridViewCariFisKalem.SetRowCellValue(i, "CARHAREKCHAR1", varMUHKODU)
                                    Else
                                        Okuyucu.Close()
                                        Msg.Mesaj(varMUHKODU.ToString.Trim + " Nolu Muhasebe Hesabı Listede Bulunamadı...", True)
                                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                        ' Focusla
                                        GridViewCariFisKalem.FocusedRowHandle = i
                                        GridViewCariFisKalem.FocusedColumn = GridViewCariFisKalem.Columns("CARHARMUHKOD")
                                        Exit Sub
                                    End If
                                    ' VAR MI YOK MU BAKIYOR SONU

                                    If varMUHKODUGRID <> "" Then
                                        varMUHKODU = varMUHKODUGRID
                                    Else
                                        cmd.Parameters.Clear()
                                        cmd.Parameters.AddWithValue("@GRUPKOD", CMuhGrupKodu)
                                        cmd.Parameters.AddWithValue("@ISLEMNO", varISLEMTIPI)
                                        ' The two flags are written into the SQL as quoted
                                        ' literals '0' or '1'. The group and operation number are
                                        ' passed as parameters.
                                        cmd.CommandText = "select TOP 1 CMGMUHKOD from " & Islemler.SirketName & "..CARMUHGRUP WHERE CMGGRUPKOD=@GRUPKOD AND CMGISLEMNO=@ISLEMNO AND CMGCSKENDIFLAG='" & varCSKENDIFLAG & "'" & vbCrLf &
                                                "                               AND CMGIADEFLAG='" & varIADEFLAG & "'"
                                        Okuyucu = cmd.ExecuteReader
                                        If Okuyucu.Read Then
                                            yanbekle = True
                                            GridViewCariFisKalem.SetRowCellValue(i, "CARHARMUHKOD", Okuyucu("CMGMUHKOD").ToString.Trim)
                                            yanbekle = False
                                            varMUHKODUGRID = Okuyucu("CMGMUHKOD").ToString.Trim
                                            Okuyucu.Close()
                                        Else
                                            Okuyucu.Close()
                                            Msg.Mesaj("Lütfen Muhasebe Kodu Belirtiniz ...", True)
                                            GridViewCariFisKalem.FocusedRowHandle = i
                                            GridViewCariFisKalem.FocusedColumn = GridViewCariFisKalem.Columns("CARHARMUHKOD")
                                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                            Exit Sub
                                        End If
                                    End If

                                    ' Whether typed or taken from the group, the line's ledger
                                    ' code goes through the same two checks as the card code: it
                                    ' must exist, and it must have no sub-accounts.
                                    If varMUHKODUGRID <> "" Then
                                        cmd.Parameters.Clear()
                                        cmd.Parameters.AddWithValue("@MUHKOD", varMUHKODUGRID.ToString.Trim)
                                        cmd.CommandText = "select TOP 1 MUHKOD from " & Islemler.SirketName & "..MUHHESAP WITH(NOLOCK) WHERE MUHKOD=@MUHKOD"
                                        Okuyucu = cmd.ExecuteReader
                                        If Okuyucu.Read Then
                                            Okuyucu.Close()
                                            cmd.CommandText = "select TOP 1 MUHKOD from " & Islemler.SirketName & "..MUHHESAP WITH(NOLOCK) WHERE MUHKOD LIKE @MUHKOD+' %'"
                                            Okuyucu = cmd.ExecuteReader
                                            If Okuyucu.Read Then
                                                Okuyucu.Close()
                                                Msg.Mesaj(varMUHKODUGRID.ToString.Trim + " Nolu Muhasebe Hesabının Alt Seviyesi Mevcut ...", True)
                                                GridViewCariFisKalem.FocusedRowHandle = i
                                                GridViewCariFisKalem.FocusedColumn = GridViewCariFisKalem.Columns("CARHARMUHKOD")
                                                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                                Exit Sub
                                            Else : Okuyucu.Close() : End If
                                        Else
                                            Okuyucu.Close()
                                            Msg.Mesaj(varMUHKODUGRID.ToString.Trim + " Nolu Muhasebe Hesabı Listede Bulunamadı...", True)
                                            GridViewCariFisKalem.FocusedRowHandle = i
                                            GridViewCariFisKalem.FocusedColumn = GridViewCariFisKalem.Columns("CARHARMUHKOD")
                                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                            Exit Sub
                                        End If
                                    Else
                                        Okuyucu.Close()
                                        Msg.Mesaj("Lütfen Muhasebe Kodu Belirtiniz ...", True)
                                        GridViewCariFisKalem.FocusedRowHandle = i
                                        GridViewCariFisKalem.FocusedColumn = GridViewCariFisKalem.Columns("CARHARMUHKOD")
                                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                        Exit Sub
                                    End If
                                End If
                            End If

                        Next
                    End If
                End If

                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            End If

            ' Nothing has been written so far. Declining this confirmation leaves the database
            ' untouched.
            If Msg.Sor(Msg.AskSave, False) = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            cmd.Connection = Baglan
            cmd.Parameters.Clear()
            ' The transaction is opened on the freshly opened Baglan, and the command is bound to
            ' it. ManageCari is given that same command.
            Dim TRN As SqlClient.SqlTransaction = Baglan.BeginTransaction()
            cmd.Transaction = TRN

            Try

                Dim cari As New ManageCari(cmd, Islemler.MasterName, Islemler.KulKod)

                Dim Liste As List(Of ModelCariGrup.CARFIS) = New List(Of ModelCariGrup.CARFIS)
                Dim Harlar As List(Of ModelCariGrup.CARHAR) = New List(Of ModelCariGrup.CARHAR)
                Dim cvt As New ObredexCommon.Obredex.Convert
                Dim varBORC As Decimal = 0
                Dim varALACAK As Decimal = 0
                ' Only lines whose debit plus credit is not zero become CARHAR models. Lines
                ' without an operation type but with an amount never reach this point, because the
                ' type check above rejects them.
                For t As Integer = 0 To GridViewCariFisKalem.DataRowCount - 1
                    varBORC = cvt.StringToDecimal(If(GridViewCariFisKalem.GetRowCellValue(t, "CARHARBORC").ToString.Trim = "", 0, CDec(GridViewCariFisKalem.GetRowCellValue(t, "CARHARBORC").ToString.Trim)))
                    varALACAK = cvt.StringToDecimal(If(GridViewCariFisKalem.GetRowCellValue(t, "CARHARALACAK").ToString.Trim = "", 0, CDec(GridViewCariFisKalem.GetRowCellValue(t, "CARHARALACAK").ToString.Trim)))
                    If (varBORC + varALACAK) <> 0 Then
                        ' Amount and direction come from the same rule as the direction flag
                        ' above: debit 0 with credit 75 gives CARHARTUTAR 75 and CARHARGCFLAG 2.
                        ' For the three Boolean-like flags, DBNull becomes 0, True becomes 1 and
                        ' anything else becomes 0.
                        Harlar.Add(New ModelCariGrup.CARHAR With {
                                      .CARHARCARKOD = GridViewCariFisKalem.GetRowCellValue(t, "CARHARCARKOD").ToString(),
                                       .CARHARCARUNVAN = GridViewCariFisKalem.GetRowCellValue(t, "CARHARCARUNVAN").ToString(),
                                     .CARHARCARKARSIKOD = GridViewCariFisKalem.GetRowCellValue(t, "CARHARCARKARSIKOD").ToString(),
                                    .CARHARCARKARSIUNVAN = GridViewCariFisKalem.GetRowCellValue(t, "CARHARCARKARSIUNVAN").ToString(),
                                    .CARHARISTIPNO = cvt.StringToInteger(GridViewCariFisKalem.GetRowCellValue(t, "CARHARISTIPNO").ToString()),
                             .CARHARISTIPKOD = GridViewCariFisKalem.GetRowCellValue(t, "CARHARISTIPKOD").ToString(),
                           .CARHAREVRAKNO = GridViewCariFisKalem.GetRowCellValue(t, "CARHAREVRAKNO").ToString(),
                   .CARHARACIKLAMA = GridViewCariFisKalem.GetRowCellValue(t, "CARHARACIKLAMA").ToString(),
                     .CARHARGCFLAG = If(varBORC > 0, 1, 2),
                   .CARHARTUTAR = If(varBORC > 0, varBORC, varALACAK),
                   .CARHARDOVKOD = GridViewCariFisKalem.GetRowCellValue(t, "CARHARDOVKOD").ToString(),
                   .CARHARDOVTUR = GridViewCariFisKalem.GetRowCellValue(t, "CARHARDOVTUR").ToString(),
                    .CARHARDOVTUTAR = cvt.StringToDecimal(GridViewCariFisKalem.GetRowCellValue(t, "CARHARDOVTUTAR").ToString()),
                    .CARHARVADETAR = cvt.StringToDate(GridViewCariFisKalem.GetRowCellValue(t, "CARHARVADETAR").ToString()),
                .CARHARVALORTAR = cvt.StringToDate(GridViewCariFisKalem.GetRowCellValue(t, "CARHARVALORTAR").ToString()),
                   .CARHAROZKOD = GridViewCariFisKalem.GetRowCellValue(t, "CARHAROZKOD").ToString(),
                 .CARHARCSKENDI = If(IsDBNull(GridViewCariFisKalem.GetRowCellValue(t, "CARHARCSKENDI2")), 0, If(GridViewCariFisKalem.GetRowCellValue(t, "CARHARCSKENDI2") = True, 1, 0)),
                  .CARHARODENDI = If(IsDBNull(GridViewCariFisKalem.GetRowCellValue(t, "CARHARODENDI2")), 0, If(GridViewCariFisKalem.GetRowCellValue(t, "CARHARODENDI2") = True, 1, 0)),
              .CARHARACIKLAMA1 = GridViewCariFisKalem.GetRowCellValue(t, "CARHARACIKLAMA1").ToString(),
              .CARHARACIKLAMA2 = GridViewCariFisKalem.GetRowCellValue(t, "CARHARACIKLAMA2").ToString(),
              .CARHARACIKLAMA3 = GridViewCariFisKalem.GetRowCellValue(t, "CARHARACIKLAMA3").ToString(),
               .CARHARMUHKOD = GridViewCariFisKalem.GetRowCellValue(t, "CARHARMUHKOD").ToString(),
              .CARHARMASMER = GridViewCariFisKalem.GetRowCellValue(t, "CARHARMASMER").ToString(),
          .CARHARIADEFLAG = If(IsDBNull(GridViewCariFisKalem.GetRowCellValue(t, "CARHARIADEFLAG2")), 0, If(GridViewCariFisKalem.GetRowCellValue(t, "CARHARIADEFLAG2") = True, 1, 0)),
              .CARHARKDVVADESI = cvt.StringToDate(GridViewCariFisKalem.GetRowCellValue(t, "CARHARKDVVADESI").ToString()),
             .CARHARKDVTUTAR = cvt.StringToDecimal(GridViewCariFisKalem.GetRowCellValue(t, "CARHARKDVTUTAR").ToString()),
                .CARHARTOPREFNO = cvt.StringToInteger(GridViewCariFisKalem.GetRowCellValue(t, "CARHARTOPREFNO").ToString()),
             .CARHARDOVKUR = cvt.StringToDecimal(GridViewCariFisKalem.GetRowCellValue(t, "CARHARDOVKUR").ToString()),
              .CARHARODENEN = cvt.StringToDecimal(GridViewCariFisKalem.GetRowCellValue(t, "CARHARODENEN").ToString()),
             .CARHARKALAN = cvt.StringToDecimal(GridViewCariFisKalem.GetRowCellValue(t, "CARHARKALAN").ToString())
                                            })
                    End If
                Next
                ' One header model is built, carrying the line list. A blank ref no is sent as 0.
                ' Empty date editors are sent as 01.01.1900 00:00:00. The ledger, total and
                ' transfer reference numbers are always sent as 0.
                Liste.Add(New ModelCariGrup.CARFIS With {
                             .CARFISREFNO = If(txtcarfisrefno.Text.Trim = "", 0, CInt(txtcarfisrefno.Text.Trim)),
                          .CARFISACIKLAMA1 = txtcarfisaciklama1.Text.Trim,
                          .CARFISACIKLAMA2 = txtcarfisaciklama2.Text.Trim,
                          .CARFISACIKLAMA3 = txtcarfisaciklama3.Text.Trim,
               .CARFISOZKOD1 = txtcarfisozkod1.Text.Trim,
              .CARFISOZKOD2 = txtcarfisozkod2.Text.Trim,
              .CARFISOZKOD3 = txtcarfisozkod3.Text.Trim,
          .CARFISDOVKOD = txtcarfisdovkod.Text.Trim,
              .CARFISDOVTUR = txtcarfisdovtur.Text.Trim,
             .CARFISDOVKUR = cvt.StringToDecimal(txtcarfisdovkur.EditValue),
             .CARFISDOVTAR = If(txtcarfisdovtar.EditValue Is Nothing Or txtcarfisdovtar.Text = "", CDate("01.01.1900 00:00:00"), CDate(txtcarfisdovtar.EditValue)),
             .CARFISCARKOD = txtcarfiscarkod.Text.Trim,
             .CARFISCARUNVAN = txtcarfiscarunvan.Text.Trim,
             .CARFISEVRAKNO1 = txtcarfisevrakno1.Text.Trim,
             .CARFISEVRAKNO2 = txtcarfisevrakno2.Text.Trim,
             .CARFISEVRAKNO3 = txtcarfisevrakno3.Text.Trim,
             .CARFISHAZKOD = txtcarfishazkod.Text.Trim,
             .CARFISHAZNOT = txtcarfishaznot.Text.Trim,
        .CARFISISYKOD = txtcarfisisykod.Text.Trim,
            .CARFISKAYNAK = txtcarfiskaynak.EditValue,
         .CARFISKARREFNO = If(TipGenel.CARGENFTKARSI = 1, If(txtcarfisrefno.Text.Trim = "", 0, CInt(txtcarfiskarrefno.Text.Trim)), 0),
        .CARFISKONTKOD = txtcarfiskontkod.Text.Trim,
       .CARFISKONTNOT = txtcarfiskontnot.Text.Trim,
           .CARFISMASMER = txtcarfismasmer.Text.Trim,
             .CARFISONAYKOD = txtcarfisonaykod.Text.Trim,
           .CARFISSEVNO = txtcarfissevno.Text.Trim,
            .CARFISONAYNOT = txtcarfisonaynot.Text.Trim,
            .CARFISTAR = If(txtcarfistar.EditValue Is Nothing Or txtcarfistar.Text = "", CDate("01.01.1900 00:00:00"), CDate(txtcarfistar.EditValue)),
            .CARFISHAZTAR = If(txtcarfishaztar.EditValue Is Nothing Or txtcarfishaztar.Text = "", CDate("01.01.1900 00:00:00"), CDate(txtcarfishaztar.EditValue)),
           .CARFISKONTTAR = If(txtcarfiskonttar.EditValue Is Nothing Or txtcarfiskonttar.Text = "", CDate("01.01.1900 00:00:00"), CDate(txtcarfiskonttar.EditValue)),
             .CARFISTIPI = TipFis.CARFTNO,
               .CARFISONAYTAR = If(txtcarfisonaytar.EditValue Is Nothing Or txtcarfisonaytar.Text = "", CDate("01.01.1900 00:00:00"), CDate(txtcarfisonaytar.EditValue)),
        .CARFISCARKARSIKOD = txtcarfiscarkarsikod.Text.Trim,
      .CARFISCARKARSIUNVAN = txtcarfiscarkarsiunvan.Text.Trim,
      .CARFISMUHREFNO = 0,
       .CARFISKARTDOVTOP = 0,
     .CARFISTOPREFNO = 0,
      .CARFISTRNREFNO = 0,
       .CARHARLIST = Harlar
                            })
                Dim lstResult As List(Of IResult) = New List(Of IResult)
                ' Only the first result is read. Its document number, ref no, counter ref no and
                ' ledger ref no replace the header editors' values, so a later save of this form
                ' is treated as an edit.
                lstResult = cari.InsertCariFis(Liste)

                txtcarfisevrakno1.Text = lstResult(0).EvrakNo
                txtcarfisrefno.Text = lstResult(0).RefNo
                txtcarfiskarrefno.Text = lstResult(0).KarRefNo
                txtcarfismuhrefno.Text = lstResult(0).MuhRefNo
                For t As Integer = 0 To GridViewCariFisKalem.DataRowCount - 1
                    varBORC = cvt.StringToDecimal(If(GridViewCariFisKalem.GetRowCellValue(t, "CARHARBORC").ToString.Trim = "", 0, CDec(GridViewCariFisKalem.GetRowCellValue(t, "CARHARBORC").ToString.Trim)))
                    varALACAK = cvt.StringToDecimal(If(GridViewCariFisKalem.GetRowCellValue(t, "CARHARALACAK").ToString.Trim = "", 0, CDec(GridViewCariFisKalem.GetRowCellValue(t, "CARHARALACAK").ToString.Trim)))
                    If (varBORC + varALACAK) <> 0 Then
                        If GridViewCariFisKalem.GetRowCellValue(t, "CARHAREVRAKNO").ToString = "" Then GridViewCariFisKalem.SetRowCellValue(t, "CARHAREVRAKNO", lstResult(0).EvrakNo)
                        If GridViewCariFisKalem.GetRowCellValue(t, "CARHARACIKLAMA").ToString = "" Then GridViewCariFisKalem.SetRowCellValue(t, "CARHARACIKLAMA", lstResult(0).EvrakNo + " NO LU EVRAK.İLE")
                    End If
                Next

                ' The window title shows the voucher type code and the new ref no, for example
                ' "Cari Fiş (TAH)(120)".
                Me.Text = "Cari Fiş (" + TipFis.CARFTKOD.ToString + ")(" + txtcarfisrefno.Text.Trim + ")"
                ' The buttons that need a stored voucher follow the new ref no.
                txtcarfistar_TextChanged(txtcarfistar, EventArgs.Empty)

                ' Every write and form update above happens before Commit. An exception at any
                ' earlier point goes to the inner Catch, which rolls the transaction back.
                TRN.Commit()
                ' The balance panel is refreshed for the header account only after the commit.
                UserCariBakiye1.Getir(txtcarfiscarkod.Text.Trim)
                Msg.Mesaj(Msg.Saved, False)
                ' Only the "save and new" button opens the voucher type list. Choosing a type
                ' starts a fresh voucher of that type on this form.
                If e.Item.Name = btnKaydetYeni.Name Then
                    Dim frm As New FrmCarFisTipList
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        yenicarifis(frm.Result(0).FisTipNo)
                    End If
                End If

                bekle = False
            Catch ex As Exception
                ' The error is shown first, then the rollback is attempted. A failing rollback is
                ' caught here, so it does not reach the outer handler.
                Msg.Hata(ex.Message)
                Try
                    TRN.Rollback()
                Catch ex2 As Exception
                    Msg.Hata(ex.Message)
                End Try
            End Try

        Catch ex As Exception
            ' Validation, lookup and connection errors land here. No transaction exists at that
            ' stage.
            Msg.Hata(ex)
        End Try
    End Sub

End Class
