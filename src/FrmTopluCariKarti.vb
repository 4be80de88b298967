' Lets a user type, load or paste many cari cards in one grid and insert them together. The grid
' is bound to DtCari, whose columns come from SrgStr: the card joined with its identity row and
' its first address item, every value turned to text, with a FLAG and a CARSTATE marker in front.
' Each cell edit goes through GridView1_CellValueChanged to YanTopla, which checks codes against
' the grid and the CARKART table and keeps CARSTATE as new, existing or blank. YanBekle stops the
' form's own cell writes from re-entering that path. btnKaydet checks every row, builds card,
' address and identity models and inserts them all in one transaction, while Bekle tracks unsaved
' changes for the close prompt.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid

Public Class FrmTopluCariKarti
    ''' <summary>
    ''' Data source of the grid for the form's whole life. Its columns are fixed by the schema-only
    ''' fill in the constructor, and later fills reuse this same table, so the binding and column
    ''' names stay valid. btnSablonOlustur binds a column-only clone of it for a short time.
    ''' </summary>
    Dim DtCari As New DataTable
    ''' <summary>
    ''' Used only by the constructor; the other methods declare a local komut that hides this field.
    ''' </summary>
    Dim komut As New SqlClient.SqlCommand
    ''' <summary>
    ''' Select list shared by the constructor, Getir and btnTumUrunleriGetir, which each append
    ''' their own WHERE. FLAG and CARSTATE come first, which CariState's Skip(2) relies on. ISNULL
    ''' turns every missing value into '', so ToString and Trim comparisons never meet DBNull, and
    ''' the LEFT JOINs keep cards that have no identity or address row.
    ''' </summary>
    Dim SrgStr As String
    ''' <summary>
    ''' Re-entry guard, set True around the form's own cell writes so GridView1_CellValueChanged
    ''' returns before it calls YanTopla again. Each writer resets it to False right after. YanTopla
    ''' and Getir also reset it in their Catch, so a failure does not leave later edits unchecked.
    ''' </summary>
    Dim YanBekle As Boolean = False
    ''' <summary>
    ''' One connection shared by all methods. Each method closes it if it is open and then reopens
    ''' it before use, so a connection left open by an earlier method does not make Open throw.
    ''' </summary>
    Dim Baglan As New SqlClient.SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString)
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' Unsaved-changes flag read by FrmTopluCariKarti_FormClosing. Any cell change sets it,
    ''' including the form's own guarded writes, and so does loading all cards. Only a committed
    ''' save in btnKaydet clears it.
    ''' </summary>
    Dim Bekle As Boolean = False
    ''' <summary>
    ''' Permission checker built from the user's permission code; btnKaydet asks it for the add
    ''' right before it writes anything.
    ''' </summary>
    Dim Yetki As New ObredexCommon.Obredex.Yetki.Controls(ObredexCommon.Islemler.KulInfo.KULYETKIKOD, ObredexCommon.Islemler.Command)
    Public Sub New()
        InitializeComponent()
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan
            SrgStr = "select CAST(0 AS BIT) as FLAG,'' CARSTATE, ISNULL(T1.CARKOD, '') AS CARKOD,ISNULL(T1.CARUNVAN, '') AS CARUNVAN,ISNULL(T1.CARUNVAN2, '') AS CARUNVAN2,ISNULL(T1.CARUNVAN3, '') AS CARUNVAN3,ISNULL(T1.CARYETKILI, '') AS CARYETKILI," & vbCrLf &
                "    ISNULL(T1.CARYETKILI2, '') AS CARYETKILI2,ISNULL(T1.CARYETKILI3, '') AS CARYETKILI3,ISNULL(T1.CAROZKOD1, '') AS CAROZKOD1,ISNULL(T1.CAROZKOD2, '') AS CAROZKOD2,ISNULL(T1.CAROZKOD3, '') AS CAROZKOD3," & vbCrLf &
                "    ISNULL(T1.CAROZKOD4, '') AS CAROZKOD4,ISNULL(T1.CAROZKOD5, '') AS CAROZKOD5,ISNULL(T1.CARACIK1, '') AS CARACIK1,ISNULL(T1.CARACIK2, '') AS CARACIK2,ISNULL(T1.CARACIK3, '') AS CARACIK3,ISNULL(T1.CARACIK4, '') AS CARACIK4," & vbCrLf &
                "    ISNULL(T1.CARACIK5, '') AS CARACIK5,ISNULL(T1.CARVERDAIRE, '') AS CARVERDAIRE,ISNULL(T1.CARVERHESNO, '') AS CARVERHESNO,ISNULL(T2.KIMMERNISNO, '') AS KIMMERNISNO,ISNULL(T3.ADRADRES1, '') AS ADRADRES1,ISNULL(T3.ADRADRES2, '') AS ADRADRES2," & vbCrLf &
                "    ISNULL(T3.ADRADRES3, '') AS ADRADRES3,ISNULL(T3.ADRPOSTAKOD, '') AS ADRPOSTAKOD,ISNULL(T3.ADRULKE, '') AS ADRULKE,ISNULL(T3.ADRIL, '') AS ADRIL,ISNULL(T3.ADRILCE, '') AS ADRILCE,ISNULL(T3.ADRTEL1, '') AS ADRTEL1,ISNULL(T3.ADRTEL2, '') AS ADRTEL2," & vbCrLf &
                "    ISNULL(T3.ADRTEL3, '') AS ADRTEL3,ISNULL(T3.ADRFAX1, '') AS ADRFAX1,ISNULL(T3.ADRFAX2, '') AS ADRFAX2,ISNULL(T3.ADRFAX3, '') AS ADRFAX3,ISNULL(T3.ADREMAIL1, '') AS ADREMAIL1,ISNULL(T3.ADREMAIL2, '') AS ADREMAIL2,ISNULL(T3.ADREMAIL3, '') AS ADREMAIL3," & vbCrLf &
                "    ISNULL(T3.ADRURL1, '') AS ADRURL1,ISNULL(T3.ADRURL2, '') AS ADRURL2,ISNULL(T3.ADRURL3, '') AS ADRURL3" & vbCrLf &
                "            FROM " & ObredexCommon.Islemler.SirketName & "..CARKART T1 WITH(NOLOCK) " & vbCrLf &
                "            LEFT JOIN " & ObredexCommon.Islemler.SirketName & "..KIMLIKLER T2 WITH(NOLOCK) ON(T1.CARKOD=T2.KIMKOD)" & vbCrLf &
                "            LEFT JOIN " & ObredexCommon.Islemler.SirketName & "..ADRESLER T3 WITH(NOLOCK) ON(T1.CARKOD=T3.ADRKOD1 AND T3.ADRITEMNO=1) "
            ' WHERE 1=0 returns no rows but still gives DtCari every column of SrgStr, so the grid
            ' has its columns before any data exists.
            komut.CommandText = SrgStr & " WHERE 1=0"

            Dim da As New SqlDataAdapter(komut)
            Dim DtAra As New DataTable
            da.Fill(DtCari)
            GridControl1.DataSource = DtCari
            ' The loop runs 101 times (0 to 100 inclusive) to give the user blank rows to type
            ' into; btnTemizle repeats it after clearing.
            For i = 0 To 100
                GridViewTopluCariKarti.AddNewRow()
            Next
            GridViewTopluCariKarti.FocusedRowHandle = 0
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the user-defined titles for the CarKart module and puts them on the column headers.
    ''' One BaslikOzKod result names the five special-code columns and one BaslikAciklama result
    ''' names the five description columns, slot by slot through Saha1 to Saha5.
    ''' </summary>
    Sub BaslikGetir()
        Try
            Dim td As New ObredexCommon.Obredex.Data.Eta.Titles(ObredexCommon.Islemler.Command, ObredexCommon.Obredex.Enums.Moduller.CarKart)
            Dim dr As ObredexCommon.Obredex.Data.Eta.Titles.IResult = td.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.BaslikOzKod)
            colCAROZKOD1.Caption = dr.Saha1
            colCAROZKOD2.Caption = dr.Saha2
            colCAROZKOD3.Caption = dr.Saha3
            colCAROZKOD4.Caption = dr.Saha4
            colCAROZKOD5.Caption = dr.Saha5
            dr = td.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.BaslikAciklama)
            colCARACIK1.Caption = dr.Saha1
            colCARACIK2.Caption = dr.Saha2
            colCARACIK3.Caption = dr.Saha3
            colCARACIK4.Caption = dr.Saha4
            colCARACIK5.Caption = dr.Saha5
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the icon and hooks the grid to the per-user layout store under this form's name, so its
    ''' column layout is saved and restored. It then applies the shared grid list settings.
    ''' </summary>
    Private Sub FrmTopluCariKarti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.IconOptions.Image = My.Resources.Resources.musteri48
            Dim SaveRestore As New ObredexCommon.Obredex.Editors.SaveRestore(ObredexCommon.Islemler.LayoutPath, ObredexCommon.Islemler.KulKod)
            SaveRestore.EventObject(GridViewTopluCariKarti, Me.Name)
            Dim View As New ObredexCommon.Obredex.Views.Grid(GridViewTopluCariKarti)
            View.VeriListeAyar(50)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the focused cell of the focused special-code column from the code picker.
    ''' </summary>
    Private Sub secOzKod_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles secOzKod.ButtonClick
        Try
            Dim gCol As GridColumn = GridViewTopluCariKarti.FocusedColumn
            ' The special-code columns carry their slot number, 1 to 5, in Tag. That number tells
            ' the picker which code list (slot, module) to show. A column without a numeric Tag
            ' fails this conversion.
            Dim TagMdl As Integer = gCol.Tag
            Dim frm As New ObredexForms.FrmListOzkod(TagMdl, ObredexCommon.Obredex.Enums.Moduller.CarKart)
            If frm.ShowDialog = DialogResult.OK Then
                ' Takes the first chosen code. Writing it raises CellValueChanged, so YanTopla
                ' flags the row and works out CARSTATE again.
                GridViewTopluCariKarti.SetFocusedRowCellValue(gCol, frm.Result(0).OzKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for each user cell change. It first flags the row as touched, then branches. A CARKOD
    ''' edit is checked for duplicates in the grid and in CARKART; any other edit only recomputes
    ''' CARSTATE through CariState. Bekle is set here as well, so every checked edit counts as
    ''' unsaved.
    ''' </summary>
    Sub YanTopla(e As CellValueChangedEventArgs)
        Try
            Bekle = True
            YanBekle = True
            ' Guarded write, so FLAG's own change does not come back through YanTopla.
            GridViewTopluCariKarti.SetRowCellValue(e.RowHandle, "FLAG", True)
            YanBekle = False
            If e.Column.FieldName = "CARKOD" Then
                Dim CariKodu As String = e.Value.ToString.Trim
                ' A cleared code is treated like any other edit: CARSTATE falls back to what the
                ' remaining cells hold.
                If CariKodu = "" Then
                    CariState()
                Else
                    ' Both sides are trimmed, so ' 120' on one row and '120' on another count as
                    ' the same code. Example: the code typed on row 3 already sits on row 7. Row
                    ' 3's code is cleared, focus moves to row 7, and the database is not queried.
                    For i = 0 To GridViewTopluCariKarti.DataRowCount - 1
                        If GridViewTopluCariKarti.GetRowCellValue(i, "CARKOD").ToString.Trim = CariKodu And Not i = e.RowHandle Then
                            Msg.Mesaj("Kart Kodu Kullanılmış ...", True)
                            ' Not guarded, so clearing the code re-enters YanTopla through
                            ' CellValueChanged and ends in CariState for the now empty code.
                            GridViewTopluCariKarti.SetFocusedRowCellValue("CARKOD", "")
                            GridViewTopluCariKarti.FocusedRowHandle = i
                            Exit Sub
                        End If
                    Next
                    ' Reached only when no other grid row holds the code. The table lookup passes
                    ' the code as a parameter.
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim komut As New SqlClient.SqlCommand
                    komut.Connection = Baglan
                    komut.CommandText = "select * FROM " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD"
                    komut.Parameters.AddWithValue("@CARKOD", CariKodu)
                    Dim dr As SqlClient.SqlDataReader = komut.ExecuteReader
                    ' The reader is closed before the prompt and before Getir, which opens its own
                    ' reader on the same connection.
                    If dr.Read Then
                        dr.Close()
                        ' OK loads the stored card into this row. Any other answer clears the
                        ' code, which re-enters YanTopla as an empty code.
                        If Msg.Sor("Cari Kodu Daha Önce Kullanılmış" & vbNewLine & "Cari Bilgilerini Yüklemek İster misiniz ...", False) = DialogResult.OK Then
                            Getir(CariKodu)
                        Else
                            GridViewTopluCariKarti.SetFocusedRowCellValue("CARKOD", "")
                        End If
                    Else
                        dr.Close()
                        ' Not guarded, so this write comes back through YanTopla for CARSTATE.
                        ' CariState then finds the filled code cell and sets the same 'Yeni Cari'.
                        GridViewTopluCariKarti.SetFocusedRowCellValue("CARSTATE", "Yeni Cari")
                    End If
                End If
            Else
                CariState()
            End If
        Catch ex As Exception
            YanBekle = False
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the focused row's CARSTATE from its content alone. It becomes 'Yeni Cari' when any cell
    ''' after FLAG and CARSTATE holds non-blank text, and '' otherwise. It never queries the
    ''' database, so a row with only a phone number typed in is also marked 'Yeni Cari'.
    ''' </summary>
    Sub CariState()
        Try
            YanBekle = True
            ' Cleared first under the guard; the loop below decides the final value.
            GridViewTopluCariKarti.SetFocusedRowCellValue("CARSTATE", "")
            YanBekle = False
            Dim Sayac As Integer = 0
            Dim hucreler As Object()
            ' Reads the focused row, not necessarily the row whose cell changed. FLAG and CARSTATE
            ' (the first two items) are skipped, so only the card's own cells count.
            hucreler = GridViewTopluCariKarti.GetDataRow(GridViewTopluCariKarti.FocusedRowHandle).ItemArray.Skip(2).Select(Function(x) x.ToString).ToArray
            ' Stops at the first non-blank cell, and Sayac never goes above 1. The values come
            ' from ToString, so DBNull in a fresh row reads as '' and counts as blank.
            For Each hucre As String In hucreler
                If hucre Is Nothing Then
                Else
                    If Not hucre.Trim = "" Then
                        Sayac = 1
                        Exit For
                    End If
                End If
            Next
            If Sayac = 1 Then
                YanBekle = True
                GridViewTopluCariKarti.SetFocusedRowCellValue("CARSTATE", "Yeni Cari")
                YanBekle = False
            Else
                YanBekle = True
                GridViewTopluCariKarti.SetFocusedRowCellValue("CARSTATE", "")
                YanBekle = False
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Single entry point for grid edits. Bekle is set before the guard is checked, so the form's
    ''' own guarded writes also mark the form as changed.
    ''' </summary>
    Private Sub GridView1_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GridViewTopluCariKarti.CellValueChanged
        Try
            Bekle = True
            If YanBekle Then Exit Sub
            YanTopla(e)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads one stored card into the focused row. The reader only tests that SrgStr returns a row
    ''' for the code. The adapter then runs the same command, with the parameter still attached, to
    ''' fill a table. Every DtCari column is copied by name as text, then CARSTATE becomes 'Mevcut
    ''' Cari' and FLAG True. All of this runs under YanBekle, so none of it triggers YanTopla.
    ''' </summary>
    Sub Getir(Kod As String)
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komut As New SqlClient.SqlCommand
            komut.Connection = Baglan
            komut.CommandText = SrgStr & " WHERE CARKOD=@CARKOD"
            komut.Parameters.AddWithValue("@CARKOD", Kod)
            Dim dr As SqlClient.SqlDataReader = komut.ExecuteReader
            If dr.Read Then
                dr.Close()
                Dim da As New SqlClient.SqlDataAdapter(komut)
                Dim dt As New DataTable("Cari")
                da.Fill(dt)
                YanBekle = True
                ' Each returned row overwrites the same focused row, so if the joins give more
                ' than one row for the code, the last one stays.
                For Each karti As DataRow In dt.Rows
                    For Each clm As DataColumn In DtCari.Columns
                        ' FLAG and CARSTATE are copied too (as 'False' and ''), which is why both
                        ' are set again after the loop.
                        GridViewTopluCariKarti.SetFocusedRowCellValue(clm.ColumnName, karti(clm.ColumnName).ToString)
                    Next
                    GridViewTopluCariKarti.SetFocusedRowCellValue("CARSTATE", "Mevcut Cari")
                    GridViewTopluCariKarti.SetFocusedRowCellValue("FLAG", True)
                Next
                YanBekle = False
            Else
                dr.Close()
            End If
            ' Closed on the success path. After an exception the connection stays as it is until
            ' the next method's close-and-reopen.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            YanBekle = False
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Picks a card code from the card list and writes it, trimmed, into the focused row. That
    ''' write runs the YanTopla code checks, including the offer to load a card that already exists.
    ''' </summary>
    Private Sub secCARKOD_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles secCarKod.ButtonClick
        Try
            Dim frm As New FrmListCarKart(True)
            If frm.ShowDialog = DialogResult.OK Then
                GridViewTopluCariKarti.SetFocusedRowCellValue("CARKOD", frm.Result(0).CarKod.Trim)

            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows 1-based row numbers in the indicator column, so row handle 0 shows '1'. Negative
    ''' handles, such as the new-item row, are left unnumbered.
    ''' </summary>
    Sub indicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridViewTopluCariKarti.CustomDrawRowIndicator
        Try
            If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
                e.Info.DisplayText = (e.RowHandle + 1).ToString
                Dim ColorColum As Boolean = False
                e.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                e.Appearance.ForeColor = DXSkinColors.ForeColors.Question
            End If
        Catch ex As Exception
            Msg.Mesaj(ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Asks before closing only while Bekle is True. OK closes the form and drops the grid's
    ''' contents; any other answer keeps the form open.
    ''' </summary>
    Private Sub FrmTopluCariKarti_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If Bekle Then
                If Msg.Sor(Msg.AskCloseSave, True) = DialogResult.OK Then
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves in four stages: movement check, row checks, model building, then one transactional
    ''' insert. Each stage stops at the first problem and focuses the offending cell. Nothing
    ''' reaches the database until every row has passed the first two stages.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick
        Try
            ' Focus is moved off the rows before they are read. Clearing both filters makes
            ' DataRowCount and the loops below cover all rows, not only those the filters show.
            GridViewTopluCariKarti.FocusedRowHandle = -1
            GridViewTopluCariKarti.ClearColumnsFilter()
            GridViewTopluCariKarti.ClearFindFilter()

            ' The permission check comes after the filters are cleared but before the confirmation
            ' and any database work.
            If Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.Ekle, True) = False Then Exit Sub
            If Msg.Sor(Msg.AskSave, False) = DialogResult.OK Then
            Else
                Exit Sub
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komut As New SqlClient.SqlCommand
            komut.Connection = Baglan
            ' One command serves every lookup, so Parameters.Clear comes before each new text;
            ' otherwise @CARKOD parameters would pile up on the command. Any row whose code
            ' already has rows in CARHAR stops the whole save.
            For i = 0 To GridViewTopluCariKarti.DataRowCount - 1
                ' The empty test is on the untrimmed text, so a code made only of spaces is still
                ' looked up here.
                If GridViewTopluCariKarti.GetRowCellValue(i, "CARKOD").ToString = "" Then

                Else
                    komut.Parameters.Clear()
                    komut.CommandText = "SELECT COUNT(*) FROM " & ObredexCommon.Islemler.SirketName & "..CARHAR WITH(NOLOCK) WHERE CARHARCARKOD=@CARKOD"
                    komut.Parameters.AddWithValue("@CARKOD", GridViewTopluCariKarti.GetRowCellValue(i, "CARKOD").ToString)
                    Dim hareketSayisi As Integer = komut.ExecuteScalar
                    If hareketSayisi = 0 Then
                    Else
                        GridViewTopluCariKarti.FocusedColumn = GridViewTopluCariKarti.Columns("CARKOD")
                        GridViewTopluCariKarti.FocusedRowHandle = i
                        Msg.Mesaj("Hareket Görmüş Cari Kartı Silme İşlemi Yapılamaz ...", True)
                        Exit Sub
                    End If
                End If
            Next
            ' Checks trimmed values. Rows with neither code nor title are skipped as blank; a
            ' title without a code, or a code without a title, stops the save.
            For i = 0 To GridViewTopluCariKarti.DataRowCount - 1
                Dim karti As DataRow = GridViewTopluCariKarti.GetDataRow(i)
                Dim CariKodu As String = karti("CARKOD").ToString.Trim
                Dim CariUnvan As String = karti("CARUNVAN").ToString.Trim
                Dim CariUnvan2 As String = karti("CARUNVAN2").ToString.Trim
                Dim CariVerDai As String = karti("CARVERDAIRE").ToString.Trim
                Dim CariVerHes As String = karti("CARVERHESNO").ToString.Trim
                Dim CariKimNo As String = karti("KIMMERNISNO").ToString.Trim
                If CariKodu = "" Then
                    If CariUnvan = "" Then
                    Else
                        Msg.Mesaj("Lütfen Cari Kodu Belirtiniz ...", True)
                        GridViewTopluCariKarti.FocusedRowHandle = i
                        GridViewTopluCariKarti.FocusedColumn = GridViewTopluCariKarti.Columns("CARKOD")
                        Exit Sub
                    End If
                Else
                    If CariUnvan = "" Then
                        Msg.Mesaj("Lütfen Cari Ünvanı Belirtiniz ...", True)
                        GridViewTopluCariKarti.FocusedRowHandle = i
                        GridViewTopluCariKarti.FocusedColumn = GridViewTopluCariKarti.Columns("CARUNVAN")
                        Exit Sub
                    Else
                        Dim VerNoCalistimi As Boolean = False
                        Dim TcNoCalistimi As Boolean = False
                        ' Tax and identity numbers are optional, but when given, their trimmed
                        ' length must be exact. A 9-character tax number such as '123456789' stops
                        ' the save and a 10-character one passes; the identity number needs 11.
                        If CariVerHes = "" Then

                        Else
                            If Not Len(CariVerHes.Trim) = 10 Then
                                Msg.Mesaj("Vergi No Alanı 10 Karakter Olmalı", True)
                                GridViewTopluCariKarti.FocusedRowHandle = i
                                GridViewTopluCariKarti.FocusedColumn = GridViewTopluCariKarti.Columns("CARVERHESNO")
                                Exit Sub
                            End If
                        End If

                        If CariKimNo = "" Then

                        Else
                            If Not Len(CariKimNo.Trim) = 11 Then
                                Msg.Mesaj("Tc.No Alanı 11 Karakter Olmalı", True)
                                GridViewTopluCariKarti.FocusedRowHandle = i
                                GridViewTopluCariKarti.FocusedColumn = GridViewTopluCariKarti.Columns("KIMMERNISNO")
                                Exit Sub
                            End If
                        End If
                        ' An existing code only sets the 'Mevcut Cari' marker here; the row still
                        ' goes on to the insert stage.
                        komut.Parameters.Clear()
                        komut.CommandText = "Select TOP 1 CARKOD from " & ObredexCommon.Islemler.SirketName & "..CARKART With(NOLOCK) WHERE CARKOD=@CARKOD"
                        komut.Parameters.AddWithValue("@CARKOD", CariKodu)
                        ' The reader is closed on both branches before the command is reused for
                        ' the next row.
                        Dim dr As SqlClient.SqlDataReader = komut.ExecuteReader
                        If dr.Read Then
                            YanBekle = True
                            GridViewTopluCariKarti.SetRowCellValue(i, "CARSTATE", "Mevcut Cari")
                            YanBekle = False
                            dr.Close()
                        Else
                            dr.Close()
                        End If
                    End If
                End If
            Next
            ' Builds one CARKART model per row with a non-blank code, each with its own
            ' single-item address and identity lists. Address item number 1 matches the
            ' ADRITEMNO=1 join in SrgStr, so a saved card reads back through Getir with this
            ' address. CARCALFLAG is always Alis.
            Dim kartlar As New List(Of ObredexCommon.Obredex.Data.Eta.Models.ModelCariGrup.CARKART)
            For i = 0 To GridViewTopluCariKarti.DataRowCount - 1
                Dim Adresler As New List(Of ObredexCommon.Obredex.Data.Eta.Models.ModelCariGrup.ADRESLER)
                Dim Kimlikler As New List(Of ObredexCommon.Obredex.Data.Eta.Models.ModelCariGrup.KIMLIKLER)
                Dim karti As DataRow = GridViewTopluCariKarti.GetDataRow(i)
                If Not karti("CARKOD").ToString.Trim = "" Then
                    Adresler.Add(New ObredexCommon.Obredex.Data.Eta.Models.ModelCariGrup.ADRESLER With {
                                 .ADRMODUL = ObredexCommon.Obredex.Enums.Moduller.CarKart,
                                 .ADRKONU = 1,
                                 .ADRTIP = 1,
                                 .ADRITEMNO = 1,
                                 .ADRKOD1 = karti("CARKOD").ToString.Trim,
                                 .ADRKOD2 = "",
                                 .ADRADRES1 = karti("ADRADRES1").ToString.Trim,
                                 .ADRADRES2 = karti("ADRADRES2").ToString.Trim,
                                 .ADRADRES3 = karti("ADRADRES3").ToString.Trim,
                                 .ADRPOSTAKOD = karti("ADRPOSTAKOD").ToString.Trim,
                                 .ADRULKE = karti("ADRULKE").ToString.Trim,
                                 .ADRIL = karti("ADRIL").ToString.Trim,
                                 .ADRILCE = karti("ADRILCE").ToString.Trim,
                                 .ADRTEL1 = karti("ADRTEL1").ToString.Trim,
                                 .ADRTEL2 = karti("ADRTEL2").ToString.Trim,
                                 .ADRTEL3 = karti("ADRTEL3").ToString.Trim,
                                 .ADRFAX1 = karti("ADRFAX1").ToString.Trim,
                                 .ADRFAX2 = karti("ADRFAX2").ToString.Trim,
                                 .ADRFAX3 = karti("ADRFAX3").ToString.Trim,
                                 .ADREMAIL1 = karti("ADREMAIL1").ToString.Trim,
                                 .ADREMAIL2 = karti("ADREMAIL2").ToString.Trim,
                                 .ADREMAIL3 = karti("ADREMAIL3").ToString.Trim,
                                 .ADRURL1 = karti("ADRURL1").ToString.Trim,
                                 .ADRURL2 = karti("ADRURL2").ToString.Trim,
                                 .ADRURL3 = karti("ADRURL3").ToString.Trim})
                    ' KIMKOD, like ADRKOD1 above, carries the card code, the same keys that SrgStr
                    ' joins on.
                    Kimlikler.Add(New ObredexCommon.Obredex.Data.Eta.Models.ModelCariGrup.KIMLIKLER With {
                                  .KIMMODUL = 2,
                                  .KIMKONU = 1,
                                  .KIMKOD = karti("CARKOD").ToString.Trim,
                                  .KIMITEMNO = 1,
                                  .KIMMERNISNO = karti("KIMMERNISNO").ToString.Trim})

                    kartlar.Add(New ObredexCommon.Obredex.Data.Eta.Models.ModelCariGrup.CARKART With {
                             .CARKOD = karti("CARKOD").ToString.Trim,
                             .CARUNVAN = karti("CARUNVAN").ToString.Trim,
                             .CARUNVAN2 = karti("CARUNVAN2").ToString.Trim,
                             .CARUNVAN3 = karti("CARUNVAN3").ToString.Trim,
                             .CARYETKILI = karti("CARYETKILI").ToString.Trim,
                             .CARYETKILI2 = karti("CARYETKILI2").ToString.Trim,
                             .CARYETKILI3 = karti("CARYETKILI3").ToString.Trim,
                             .CARCALFLAG = ObredexCommon.Obredex.Enums.Eta.CalFlag.Alis,
                             .CARACIK1 = karti("CARACIK1").ToString.Trim,
                             .CARACIK2 = karti("CARACIK2").ToString.Trim,
                             .CARACIK3 = karti("CARACIK3").ToString.Trim,
                             .CARACIK4 = karti("CARACIK4").ToString.Trim,
                             .CARACIK5 = karti("CARACIK5").ToString.Trim,
                             .CAROZKOD1 = karti("CAROZKOD1").ToString.Trim,
                             .CAROZKOD2 = karti("CAROZKOD2").ToString.Trim,
                             .CAROZKOD3 = karti("CAROZKOD3").ToString.Trim,
                             .CAROZKOD4 = karti("CAROZKOD4").ToString.Trim,
                             .CAROZKOD5 = karti("CAROZKOD5").ToString.Trim,
                             .CARVERDAIRE = karti("CARVERDAIRE").ToString.Trim,
                             .CARVERHESNO = karti("CARVERHESNO").ToString.Trim,
                             .LISTADRESLER = Adresler,
                             .LISTKIMLIKLER = Kimlikler})
                End If
            Next
            ' The connection is reopened and reassigned to the command so the transaction starts
            ' on a connection with no reader left open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            komut.Connection = Baglan
            komut.Parameters.Clear()
            Dim MyTrans As SqlClient.SqlTransaction
            ' Every card in kartlar is inserted under this one transaction. Any exception rolls all
            ' of them back, and Bekle stays True so the close prompt still appears.
            MyTrans = Baglan.BeginTransaction()
            komut.Transaction = MyTrans
            Try
                ' ManageCari receives the command that carries MyTrans, along with the master name
                ' and the user code. Commit, and the reset of Bekle, happen only if InsertCari
                ' returns without an exception.
                Dim MN As New ObredexCommon.Obredex.Data.Eta.Manage.ManageCari(komut, ObredexCommon.Islemler.MasterName, ObredexCommon.Islemler.KulKod)
                MN.InsertCari(kartlar)
                MyTrans.Commit()
                Bekle = False
                Msg.Mesaj("Cari Kartlar Başarıyla Oluşturuldu ...", False)
            Catch ex As Exception
                MyTrans.Rollback()
                Msg.Hata(ex)
            End Try

        Catch ex As Exception

            ' Reached by failures before the transaction starts, such as a lookup error; no insert
            ' has run at that point.
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Requires an untrimmed code and title on every row that has either; rows with neither, such
    ''' as the blank rows the grid starts with, are skipped. It marks each row as existing or new
    ''' and writes nothing to the database.
    ''' </summary>
    Private Sub btnKontrolEt_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKontrolEt.ItemClick
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komut As New SqlClient.SqlCommand
            komut.Connection = Baglan
            For i = 0 To GridViewTopluCariKarti.DataRowCount - 1
                Dim karti As DataRow = GridViewTopluCariKarti.GetDataRow(i)
                Dim CariKodu As String = karti("CARKOD").ToString
                Dim CariUnvan As String = karti("CARUNVAN").ToString
                Dim CariUnvan2 As String = karti("CARUNVAN2").ToString
                ' A row holding only spaces in both cells counts as blank and is skipped.
                If CariKodu.Trim = "" And CariUnvan.Trim = "" Then Continue For
                If CariKodu = "" Then
                    Msg.Mesaj("Lütfen Cari Kodu Belirtiniz ...", True)
                    GridViewTopluCariKarti.FocusedRowHandle = i
                    GridViewTopluCariKarti.FocusedColumn = GridViewTopluCariKarti.Columns("CARKOD")
                    Exit Sub
                End If
                If CariUnvan = "" Then
                    Msg.Mesaj("Lütfen Cari Unvanı Belirtiniz ...", True)
                    GridViewTopluCariKarti.FocusedRowHandle = i
                    GridViewTopluCariKarti.FocusedColumn = GridViewTopluCariKarti.Columns("CARUNVAN")
                    Exit Sub
                End If
                komut.Parameters.Clear()
                komut.CommandText = "select TOP 1 CARKOD from " & ObredexCommon.Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD"
                komut.Parameters.AddWithValue("@CARKOD", CariKodu)
                Dim dr As SqlClient.SqlDataReader = komut.ExecuteReader
                If dr.Read Then
                    ' Each row gets 'Mevcut Cari' or 'Yeni Cari' from the lookup. The writes are
                    ' guarded, but GridView1_CellValueChanged still sets Bekle, so running the
                    ' check alone makes the close prompt appear.
                    YanBekle = True
                    GridViewTopluCariKarti.SetRowCellValue(i, "CARSTATE", "Mevcut Cari")
                    YanBekle = False
                    dr.Close()
                Else
                    dr.Close()
                    YanBekle = True
                    GridViewTopluCariKarti.SetRowCellValue(i, "CARSTATE", "Yeni Cari")
                    YanBekle = False
                End If
            Next
        Catch ex As Exception

            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, refills DtCari with every card from SrgStr (WHERE 1=1), replacing all
    ''' grid rows including the blank ones. Filling the same table keeps the grid bound to it, and
    ''' Bekle is set so that closing asks first.
    ''' </summary>
    Private Sub btnTumUrunleriGetir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTumUrunleriGetir.ItemClick
        Try
            If Msg.Sor("Tüm Carileri Yüklemek İstediğinizden Emin misiniz...", False) = DialogResult.OK Then
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim komut As New SqlClient.SqlCommand
                komut.Connection = Baglan
                komut.CommandText = SrgStr & " WHERE 1=1"

                Dim da As New SqlClient.SqlDataAdapter(komut)
                DtCari.Clear()
                da.Fill(DtCari)
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Bekle = True
            End If
        Catch ex As Exception
            ' Any error from closing a splash form is swallowed so that Msg.Hata still reports the
            ' original error.
            Try
                SplashScreenManager.CloseForm()
            Catch ex4 As Exception

            End Try
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSatirEkle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSatirEkle.ItemClick
        Try
            ' Inserts a row at the focused position through the shared grid helper.
            ObredexCommon.Obredex.Views.Grid.ArayaSatir(GridViewTopluCariKarti)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSatirSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSatirSil.ItemClick
        Try
            ' Only data rows have handles of 0 or more; a negative focused handle, such as the
            ' new-item row, is not deleted.
            If Not GridViewTopluCariKarti.FocusedRowHandle < 0 Then
                GridViewTopluCariKarti.DeleteRow(GridViewTopluCariKarti.FocusedRowHandle)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnOtoGenislik_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOtoGenislik.ItemClick
        Try
            GridViewTopluCariKarti.BestFitColumns()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYukari_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYukari.ItemClick
        Try
            ' Moves the focused row up one place through the shared grid helper; btnAsagi does the
            ' reverse.
            Dim grid As New ObredexCommon.Obredex.Views.Grid(GridViewTopluCariKarti)
            grid.UpRow()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnAsagi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAsagi.ItemClick
        Try
            Dim grid As New ObredexCommon.Obredex.Views.Grid(GridViewTopluCariKarti)
            grid.DownRow()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKopyala_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKopyala.ItemClick
        Try
            ' Copies the focused row through the shared grid helper.
            ObredexCommon.Obredex.Views.Grid.CopyRow(GridViewTopluCariKarti)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisaVer.ItemClick
        Try
            ' Opens the export dialog on the grid as shown, with all its current rows, titled as
            ' the card list.
            Dim frm As New ObredexForms.FrmExport(GridViewTopluCariKarti, "Toplu Cari Kartı Listesi")
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKolonSecimi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKolonSecimi.ItemClick
        Try
            ' Opens the column chooser, where hidden columns can be shown again; btnYapistir
            ' pastes only into visible columns.
            GridViewTopluCariKarti.ShowCustomization()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnTemizle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTemizle.ItemClick
        Try
            ' After confirmation, removes every row and adds the same 101 blank rows as the
            ' constructor. Bekle keeps whatever value it had.
            If Msg.Sor("Ekrandaki Bilgileri Temizlemek İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                DtCari.Rows.Clear()
                For i = 0 To 100
                    GridViewTopluCariKarti.AddNewRow()
                Next
                GridViewTopluCariKarti.Focus()
                GridViewTopluCariKarti.FocusedRowHandle = 0
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSablonOlustur_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSablonOlustur.ItemClick
        Try
            ' The template is the grid's columns without rows, written through the export, so
            ' Dışardan Al reads it back once filled.
            GridControl1.DataSource = DtCari.Clone
            Dim frm As New ObredexForms.FrmExport(GridViewTopluCariKarti, "Toplu Cari Kartı Şablonu")
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            ' Runs even when the export throws, so the grid is always bound back to DtCari and the
            ' user's rows come back.
            GridControl1.DataSource = DtCari
        End Try
    End Sub

    Private Sub btnYapistir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYapistir.ItemClick
        Try
            ' Clipboard text as a spreadsheet copies it: one line per row, cells split by tabs. It
            ' is written from the focused cell on, in the shown column order; rows are added at the
            ' end as needed. Each cell goes in on its focused row as a typed one does, so YanTopla
            ' checks it.
            Dim Kolonlar = GridViewTopluCariKarti.Columns.Cast(Of GridColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList
            ' A hidden focused column gives IndexOf -1 and no focused row gives a negative handle;
            ' in both cases pasting starts at 0.
            Dim Ilk = Math.Max(0, Kolonlar.IndexOf(GridViewTopluCariKarti.FocusedColumn))
            Dim Satir = Math.Max(0, GridViewTopluCariKarti.FocusedRowHandle)
            ' Removing carriage returns turns CR-LF line ends into plain line feeds. Empty lines,
            ' such as the one after a trailing line end, are dropped.
            For Each Metin In Clipboard.GetText.Replace(vbCr, "").Split(vbLf).Where(Function(m) m <> "")
                ' Satir grows by one per line, so adding one row is enough to keep it inside the
                ' grid.
                If Satir >= GridViewTopluCariKarti.DataRowCount Then DtCari.Rows.Add()
                Dim Hucreler = Metin.Split(vbTab)
                ' Cells beyond the last visible column are dropped. Example: with focus on the
                ' third of 10 visible columns (Ilk = 2), a line of 12 cells writes Min(12, 8) = 8
                ' cells and ignores the last 4.
                For j = 0 To Math.Min(Hucreler.Length, Kolonlar.Count - Ilk) - 1
                    GridViewTopluCariKarti.FocusedRowHandle = Satir
                    GridViewTopluCariKarti.SetRowCellValue(Satir, Kolonlar(Ilk + j), Hucreler(j).Trim)
                Next
                Satir += 1
            Next
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnDisardanAl_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisardanAl.ItemClick
        Try
            ' Hands the grid and the CarKart module to the import dialog.
            Dim frm As New ObredexForms.FrmImports(GridViewTopluCariKarti, ObredexCommon.Obredex.Enums.Moduller.CarKart)
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub secVerDaire_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles secVerDaire.ButtonClick
        Try
            Dim frm As New ObredexForms.FrmListVerdaire
            If frm.ShowDialog = DialogResult.OK Then
                ' Writes the first chosen tax office into the focused row's CARVERDAIRE, which
                ' runs YanTopla like a typed value.
                GridViewTopluCariKarti.SetFocusedRowCellValue("CARVERDAIRE", frm.Result(0).VergiDairesi)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub seculke_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles secUlke.ButtonClick
        Try
            Dim frm As New ObredexForms.FrmListBolgeAdres("Ülke", ObredexForms.FrmListBolgeAdres.Bolge.Ulke)
            If frm.ShowDialog = DialogResult.OK Then
                ' Writes the first chosen country into the focused row's ADRULKE; secil reads that
                ' value to filter its picker.
                GridViewTopluCariKarti.SetFocusedRowCellValue("ADRULKE", frm.Result(0).BolgeUlke)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub secil_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles secIl.ButtonClick
        Try
            Dim ulke As String = ""
            ' Passes the focused row's country to the province picker; when the country is empty,
            ' the text 'Ülke Yok' is passed instead.
            If Not GridViewTopluCariKarti.GetRowCellValue(GridViewTopluCariKarti.FocusedRowHandle, "ADRULKE").ToString = "" Then
                ulke = GridViewTopluCariKarti.GetRowCellValue(GridViewTopluCariKarti.FocusedRowHandle, "ADRULKE")
            Else
                ulke = "Ülke Yok"
            End If
            Dim frm As New ObredexForms.FrmListBolgeAdres(ulke, ObredexForms.FrmListBolgeAdres.Bolge.Il)
            If frm.ShowDialog = DialogResult.OK Then
                GridViewTopluCariKarti.SetFocusedRowCellValue("ADRIL", frm.Result(0).BolgeIl)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub secilce_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles secIlce.ButtonClick
        Try
            Dim il As String = ""
            ' Passes the focused row's province to the district picker; when the province is
            ' empty, the text 'İl Yok' is passed instead.
            If Not GridViewTopluCariKarti.GetRowCellValue(GridViewTopluCariKarti.FocusedRowHandle, "ADRIL").ToString = "" Then
                il = GridViewTopluCariKarti.GetRowCellValue(GridViewTopluCariKarti.FocusedRowHandle, "ADRIL")
            Else
                il = "İl Yok"
            End If

            Dim frm As New ObredexForms.FrmListBolgeAdres(il, ObredexForms.FrmListBolgeAdres.Bolge.Ilce)
            If frm.ShowDialog = DialogResult.OK Then
                GridViewTopluCariKarti.SetFocusedRowCellValue("ADRILCE", frm.Result(0).BolgeIlce)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
