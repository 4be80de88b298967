' Code for the card-code field of a form that edits records in either the CARKART or SATKART
' table, chosen by `modul`. The code box's buttons either load an existing card chosen from a list
' dialog, or fill in the next free code. The next free code comes from a starting code, which is
' the highest match of a typed pattern or the latest logged record.
' `CariKartGuvenligi.SonrakiBosKod` then moves from that code until `KayitliKartUnvani` finds no
' card with it. The file also draws grid row indicators, converts a bitmap to bytes and checks
' required fields, moving focus to the first missing one.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Yetki
Imports ObredexComponents
Imports ObredexMuhasebeForms
Imports DevExpress.XtraBars

Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Numbers the data rows of several grids from 1, so row handle 0 shows "1". Negative handles
    ''' are left with their default drawing.
    ''' </summary>
    Public Sub indicator(ByVal sender As Object, ByVal e As RowIndicatorCustomDrawEventArgs) Handles GridViewAktivite.CustomDrawRowIndicator, GridViewHesapDokumu.CustomDrawRowIndicator, GridViewTeknikNot.CustomDrawRowIndicator, GridViewSiparis.CustomDrawRowIndicator, GridViewTeklif.CustomDrawRowIndicator
        Try
            Dim View As GridView = CType(sender, GridView)
            If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
                e.Info.DisplayText = (e.RowHandle + 1).ToString
                Dim GetDefaultImageIndex As Boolean = False
                e.Appearance.TextOptions.HAlignment = HorzAlignment.Near
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Labels each address row with its BASLIK value instead of a number. Any exception while
    ''' drawing is swallowed, so a bad row just keeps its default indicator.
    ''' </summary>
    Public Sub indicatorAdresler(ByVal sender As Object, ByVal e As RowIndicatorCustomDrawEventArgs) Handles GridViewAdresler.CustomDrawRowIndicator
        Try
            If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
                e.Info.DisplayText = GridViewAdresler.GetRowCellValue(e.RowHandle, "BASLIK").ToString
                Dim GetDefaultImageIndex As Boolean = False
                e.Appearance.TextOptions.HAlignment = HorzAlignment.Near
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Button 0 opens the list that matches the module and loads the chosen card, asking for
    ''' confirmation first when `Bekle` is set. Button 1 fills in a new free code, but only while
    ''' the form is in a new-card state.
    ''' </summary>
    Private Sub txtSATKOD_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtsatkod.ButtonClick
        Try
            If e.Button.Index = 0 Then
                If modul = ObredexCommon.Obredex.Enums.Moduller.Cari Then

                    ' Returns without opening the list if the user lacks list permission.
                    If Not Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.Liste, True) Then Return

                    Dim Liste As New FrmListCarKart(True)

                    If Liste.ShowDialog = DialogResult.OK Then
                        If Bekle Then
                            If Msg.Sor(Msg.AskAdd, True) <> DialogResult.OK Then Return
                        End If
                        ' Only the first selected row is used, and its code is trimmed before
                        ' loading.
                        Eski_carkart(Liste.Result.Item(0).CarKod.Trim)
                    Else
                        Exit Sub
                    End If
                ElseIf modul = ObredexCommon.Obredex.Enums.Moduller.Pot Then
                    Try
                        If Not Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.Potansiyel, True) Then Return

                        ' The list is opened for the current `_PotType`, so supplier and customer
                        ' prospects are listed apart.
                        Dim Liste As New FrmListPotKart(_PotType, True)

                        If Liste.ShowDialog = DialogResult.OK Then
                            If Bekle Then
                                If Msg.Sor(Msg.AskAdd, True) <> DialogResult.OK Then Return
                            End If
                            Eski_carkart(Liste.Result.Item(0).SatKod.Trim)
                        Else
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Msg.Hata(ex)
                    End Try
                End If
            ElseIf e.Button.Index = 1 Then
                If Not YeniKartMi() Then
                    Msg.Mesaj("Yeni kod almak için önce Yeni Kart işlemini başlatınız.", True)
                    Return
                End If

                txtsatkod.Text = YeniBosKartKoduGetir()
                txtsatkod.SelectAll()
            End If
        Catch ex As InvalidOperationException
            Msg.Mesaj(ex.Message, True)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The form's mode is read from the status text, so these strings must match the text set
    ''' elsewhere exactly.
    ''' </summary>
    Private Function YeniKartMi() As Boolean
        Return txtdurum.Text = "Yeni Cari Kartı" OrElse
               txtdurum.Text = "Yeni Potansiyel Müşteri Adayı" OrElse
               txtdurum.Text = "Yeni Potansiyel Tedarikçi Adayı"
    End Function
    ''' <summary>
    ''' Builds a three-part table name in the company database. A "]" in the name is doubled so it
    ''' stays inside the brackets, for example "A]B" gives "[A]]B]..CARKART".
    ''' </summary>
    Private Function KartTablosu() As String
        Return "[" & SirketName.Replace("]", "]]") & "].." & If(modul = ObredexCommon.Obredex.Enums.Moduller.Cari, "CARKART", "SATKART")
    End Function
    Private Function KartKodAlani() As String
        Return If(modul = ObredexCommon.Obredex.Enums.Moduller.Cari, "CARKOD", "SATKOD")
    End Function
    ''' <summary>
    ''' Returns the trimmed title of the card with this code, or Nothing when no row exists. Inside
    ''' a transaction, UPDLOCK and HOLDLOCK keep that key locked until the transaction ends. The
    ''' parameter size is at least 40 and never shorter than the code, so the value is not cut
    ''' short.
    ''' </summary>
    Private Function KayitliKartUnvani(ByVal baglanti As SqlConnection, ByVal kod As String, Optional ByVal islem As SqlTransaction = Nothing) As String
        Dim alan = If(modul = ObredexCommon.Obredex.Enums.Moduller.Cari, "CARUNVAN", "SATUNVAN")
        Dim kilit = If(islem Is Nothing, "", " WITH (UPDLOCK, HOLDLOCK)")
        Using komut = New SqlCommand("SELECT " & alan & " FROM " & KartTablosu() & kilit & " WHERE " & KartKodAlani() & "=@Kod", baglanti, islem)
            komut.Parameters.Add("@Kod", SqlDbType.VarChar, Math.Max(40, kod.Length)).Value = kod
            Dim sonuc = komut.ExecuteScalar()
            ' ExecuteScalar gives Nothing only when no row exists. A NULL title becomes "" through
            ' Convert.ToString, so that card still counts as existing.
            If sonuc Is Nothing Then Return Nothing
            Return Convert.ToString(sonuc).Trim()
        End Using
    End Function
    ''' <summary>
    ''' Finds a starting code and returns the first free code after it. Typed text is treated as a
    ''' pattern with * as wildcard, so "POT*" becomes "POT%" and the highest matching code is used.
    ''' With an empty box, the latest logged record of this module is used, limited to TED% or POT%
    ''' for prospects.
    ''' </summary>
    Private Function YeniBosKartKoduGetir() As String
        Using baglanti = New SqlConnection(kartBaglantiMetni)
            baglanti.Open()
            Dim sonKod As String = ""

            Using komut = New SqlCommand
                komut.Connection = baglanti
                If txtsatkod.Text.Trim <> "" Then
                    komut.CommandText = "SELECT MAX(" & KartKodAlani() & ") FROM " & KartTablosu() & " WHERE " & KartKodAlani() & " LIKE @Desen"
                    komut.Parameters.Add("@Desen", SqlDbType.VarChar, Math.Max(40, txtsatkod.Text.Length)).Value = txtsatkod.Text.Trim.Replace("*", "%")
                Else
                    Dim varsayilanDesen = "%"
                    If modul = ObredexCommon.Obredex.Enums.Moduller.Pot Then
                        varsayilanDesen = If(_PotType = PotType.Tedarikci, "TED%", "POT%")
                    End If
                    komut.CommandText = "SELECT TOP 1 SIRLOGKYTKODU FROM [" & SirketName.Replace("]", "]]") & "]..SIRKETLOG WHERE SIRLOGMODUL=@Modul AND SIRLOGKONU=@Konu AND SIRLOGKYTTIPI=1 AND SIRLOGKYTKODU LIKE @Desen ORDER BY SIRLOGILKTAR DESC, SIRLOGKYTKODU DESC"
                    komut.Parameters.Add("@Modul", SqlDbType.Int).Value = CInt(modul)
                    komut.Parameters.Add("@Konu", SqlDbType.Int).Value = 1
                    komut.Parameters.Add("@Desen", SqlDbType.VarChar, 40).Value = varsayilanDesen
                End If

                ' Convert.ToString turns both "no row" and a NULL MAX into "", which the checks
                ' below treat as "nothing found".
                sonKod = Convert.ToString(komut.ExecuteScalar()).Trim()

                ' The fallback only applies to the empty-box case. It reuses the @Desen parameter
                ' already holding the default pattern and takes the highest existing code.
                If sonKod = "" AndAlso txtsatkod.Text.Trim = "" Then
                    komut.CommandText = "SELECT MAX(" & KartKodAlani() & ") FROM " & KartTablosu() & " WHERE " & KartKodAlani() & " LIKE @Desen"
                    sonKod = Convert.ToString(komut.ExecuteScalar()).Trim()
                End If
            End Using

            ' Caught by the button handler and shown as a message.
            If sonKod = "" Then Throw New InvalidOperationException("Bu aralıkta son kullanılan kod bulunamadı. İlk kart kodunu elle giriniz veya kod aralığını belirtiniz (örnek: POT*).")

            ' The connection is still open here because the check runs once for each candidate
            ' code. A code counts as used when a card has it.
            Return CariKartGuvenligi.SonrakiBosKod(sonKod, Function(kod) KayitliKartUnvani(baglanti, kod) IsNot Nothing)
        End Using
    End Function

    Private Sub btnKapat_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the bitmap as BMP into memory and copies out every byte. The stream is rewound first
    ''' because Save leaves its position at the end, where Read would return nothing.
    ''' </summary>
    Public Function GetByteArrayFromImage(img As Bitmap) As Byte()
        Dim str As New MemoryStream
        Dim byteArray() As Byte
        img.Save(str, Imaging.ImageFormat.Bmp)
        ReDim byteArray(CInt(str.Length - 1))
        str.Seek(0, SeekOrigin.Begin)
        str.Read(byteArray, 0, CInt(str.Length))
        Return byteArray
    End Function

    ''' <summary>
    ''' Posts the open address cell first so a value still being typed is checked. Returns False if
    ''' that row fails its own validation.
    ''' </summary>
    Private Function ZorunluAlanlariKontrolEt() As Boolean
        GridViewAdresler.PostEditor()
        If Not GridViewAdresler.UpdateCurrentRow() Then Return False

        ' Values are keyed by control name, and that same name comes back as `eksik.Alan` to
        ' locate the control.
        Dim degerler = New Dictionary(Of String, String)
        For Each ctrl In New Control() {txtsatkod, txtsatunvan, txtodemesekli, txtodemegun, txtsatvergidaire, txtsatvergino, txtsattcno, txtsatyetkili,
            txtsatozkod1, txtsatozkod2, txtsatozkod3, txtsatozkod4, txtsatozkod5, txtsataciklama1, txtsataciklama2, txtsataciklama3, txtsataciklama4, txtsataciklama5}
            degerler.Add(ctrl.Name, ctrl.Text)
        Next
        degerler.Add(txtteslimat.Name, Convert.ToString(txtteslimat.EditValue))

        ' The address data may be bound as a DataTable or a DataView, and both are reduced to the
        ' table.
        Dim adresTable As DataTable = TryCast(GridControl1.DataSource, DataTable)
        Dim adresView As DataView = TryCast(GridControl1.DataSource, DataView)
        If adresTable Is Nothing AndAlso adresView IsNot Nothing Then adresTable = adresView.Table
        Dim eksik = CariKartZorunluluklari.KontrolEt(modul, degerler, adresTable)
        ' A Nothing result means every required value is present.
        If eksik Is Nothing Then Return True

        ' A non-negative `AdresSatiri` points to a missing address value. Filters are cleared so
        ' that row is visible, and the row index is converted to a grid handle.
        If eksik.AdresSatiri >= 0 Then
            XtraTabControl1.SelectedTabPage = tabIletisim
            GridViewAdresler.ClearColumnsFilter()
            If adresTable IsNot Nothing AndAlso eksik.AdresSatiri < adresTable.Rows.Count Then GridViewAdresler.FocusedRowHandle = GridViewAdresler.GetRowHandle(eksik.AdresSatiri)
            GridViewAdresler.FocusedColumn = GridViewAdresler.Columns(eksik.Alan)
            GridControl1.Focus()
        Else
            ' Searches every nested control by name, then selects the nearest enclosing tab page
            ' so the control can take focus.
            Dim hedefKontrol = Me.Controls.Find(eksik.Alan, True)
            If hedefKontrol.Length > 0 Then
                Dim ebeveyn = hedefKontrol(0).Parent
                Do While ebeveyn IsNot Nothing
                    If TypeOf ebeveyn Is DevExpress.XtraTab.XtraTabPage Then
                        XtraTabControl1.SelectedTabPage = DirectCast(ebeveyn, DevExpress.XtraTab.XtraTabPage)
                        Exit Do
                    End If
                    ebeveyn = ebeveyn.Parent
                Loop
                hedefKontrol(0).Focus()
            End If
        End If

        ' The message appears after focus has moved. For an address cell the editor opens
        ' afterwards, ready for input.
        Msg.Mesaj(eksik.Mesaj, True)
        If eksik.AdresSatiri >= 0 Then GridViewAdresler.ShowEditor()
        Return False
    End Function

End Class
