' Lists the rows of the CARFIS table in a master grid and, while the detail grid is visible, shows
' the focused row's CARHAR lines in a second grid. Liste builds the master query, filtered by
' TopRefNo and by a restriction clause, and binds the result. The focused-row handler then refills
' the shared dthareketler table for the detail grid. A single SqlConnection is opened and closed
' around each query. Double-click or Enter either adds the row to Result and closes with OK
' (dialog mode) or opens the row in FrmCarFis; toolbar buttons open related forms.
Option Explicit On
Imports System.Data.SqlClient

Public Class FrmListCariFis
#Region "Properties"

    ''' <summary>
    ''' Zero means no filter: Liste then compares CARFISTOPREFNO with itself, and the toolbar is
    ''' hidden only when this is non-zero.
    ''' </summary>
    Public Property TopRefNo As Integer
    ''' <summary>
    ''' Dialog-mode constructor with no TopRefNo filter, so every row passing the restriction clause
    ''' is listed.
    ''' </summary>
    Public Sub New(_FormDialog As Boolean)
        InitializeComponent()
        Me.TopRefNo = 0
        Me.FormDialog = _FormDialog
    End Sub
    ''' <summary>
    ''' Limits the list to rows whose CARFISTOPREFNO equals fTopRefNo; passing 0 behaves like the
    ''' other constructor.
    ''' </summary>
    Public Sub New(fTopRefNo As Integer, _FormDialog As Boolean)
        InitializeComponent()
        Me.TopRefNo = fTopRefNo
        Me.FormDialog = _FormDialog
    End Sub

    ''' <summary>
    ''' One connection shared by Liste, IslemTipGetir and the focused-row handler; each closes it
    ''' first if open, then opens it for its own query.
    ''' </summary>
    Private Baglan As New SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString)
    Private GridSave As New ObredexCommon.Obredex.Editors.SaveRestore(ObredexCommon.Islemler.LayoutPath, ObredexCommon.Islemler.KulKod)
    Private Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    Private Yetki As New ObredexCommon.Obredex.Yetki.Controls(ObredexCommon.Islemler.KulInfo.KULYETKIKOD, ObredexCommon.Islemler.Command)
    Dim con As New ObredexCommon.Obredex.Convert
    Private Kisit As New ObredexCommon.Obredex.Kisit.Controls(ObredexCommon.Islemler.KulInfo.KULKISITKOD, ObredexCommon.Islemler.Command)

#End Region


#Region "Form Load"

    ''' <summary>
    ''' Kept as a field so the detail grid stays bound to the same table; each focus change clears
    ''' its rows and fills it again.
    ''' </summary>
    Private dthareketler As New DataTable

    ''' <summary>
    ''' Chooses what a pick does: add the row to Result and close with OK, or open it in an editor
    ''' form.
    ''' </summary>
    Private FormDialog As Boolean = False


    ''' <summary>
    ''' Holds the values copied from one selected master row for the caller of a dialog-mode list.
    ''' </summary>
    Public Class IResult
        Public Property Tar As Date
        Public Property FisRefNo As Integer
        Public Property FisTip As Integer
        Public Property Kaynak As Integer
        Public Property KarsiFisRefNo As String
        Public Property MuhFisRefNo As Integer
        Public Property TransferRefNo As Integer
        Public Property CarKod As String
        Public Property CarUnvan As String
        Public Property CarKarsiKod As String
        Public Property CarKarsiUnvan As String

        Public Property Ozkod1 As String
        Public Property Ozkod2 As String
        Public Property Ozkod3 As String

        Public Property Acikla1 As String
        Public Property Acikla2 As String
        Public Property Acikla3 As String

        Public Property EvrakNo1 As String
        Public Property EvrakNo2 As String
        Public Property EvrakNo3 As String
    End Class

    ''' <summary>
    ''' Filled only in dialog mode, one item per successful pick; the caller reads it after the form
    ''' closes with OK.
    ''' </summary>
    Public Result As New List(Of IResult)

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            BaslikGetir()
            ' In a filtered or dialog-mode list the toolbar is hidden, so its buttons cannot be
            ' clicked there.
            If TopRefNo <> 0 Then Bar1.Visible = False
            If FormDialog Then Bar1.Visible = False
            Dim rw As New ObredexCommon.Obredex.Views.Grid(gridViewFisListesi, BarManager1)
            rw.ListeAyar(50, True)

            Dim rw2 As New ObredexCommon.Obredex.Views.Grid(gridViewKalemListesi, BarManager1)
            rw2.ListeAyar(50, True)

            ' Registers both grid views and the splitter under this form's name.
            GridSave.EventObject(gridViewFisListesi, Me.Name)
            GridSave.EventObject(gridViewKalemListesi, Me.Name)
            GridSave.EventObject(splitContainerControl1, Me.Name)

            ' The enum is turned into a table whose ID and NAME columns back this lookup's value
            ' and display members.
            secGCFLAGMuh.DataSource = con.EnumToDatatable(GetType(ObredexCommon.Obredex.Enums.Eta.GcflagMuh))
            secGCFLAGMuh.ValueMember = "ID"
            secGCFLAGMuh.DisplayMember = "NAME"

            ' Liste runs after the grid views are configured and before the user and
            ' operation-type lookups are bound.
            Liste()
            KullaniciGetir()
            IslemTipGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Public Sub BaslikGetir()
        Try

            ' Column captions for the three code and three description fields come from these
            ' titles rather than from the designer.
            Dim bslk As New ObredexCommon.Obredex.Data.Eta.Titles(ObredexCommon.Islemler.Command, ObredexCommon.Obredex.Enums.Moduller.CariModu)
            Dim baslik = bslk.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.Carfisozkodlar)

            colCARFISOZKOD1.Caption = baslik.Saha1
            colCARFISOZKOD2.Caption = baslik.Saha2
            colCARFISOZKOD3.Caption = baslik.Saha3

            baslik = bslk.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.Carfisaciklamalar)

            colCARFISACIKLAMA1.Caption = baslik.Saha1
            colCARFISACIKLAMA2.Caption = baslik.Saha2
            colCARFISACIKLAMA3.Caption = baslik.Saha3


        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Public Sub IslemTipGetir()
        Try
            ' Closes the connection if open, because opening an already open SqlConnection throws;
            ' the same guard precedes every Open in this form.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = Baglan
            ' Each display text joins the number and code, so ISLEMNO 3 with code X shows as
            ' "3-X".
            cmd.CommandText = "select ISLEMNO,CAST(ISLEMNO AS varchar) + '-'+ ISLEMKOD AS ISLEMKOD from " + ObredexCommon.Islemler.MasterName + "..ISLEMTIP
WITH(NOLOCK) ORDER BY ISLEMNO ASC"
            Dim adptr As New SqlClient.SqlDataAdapter(cmd)
            Dim ds As New DataTable
            adptr.Fill(ds)
            secIslemTipi.DataSource = ds
            secIslemTipi.ValueMember = "ISLEMNO"
            secIslemTipi.DisplayMember = "ISLEMKOD"
            If Baglan.State = ConnectionState.Open Then Baglan.Close()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    Public Sub KullaniciGetir()
        Try
            ' Binds to a shared user table instead of querying, so no connection is needed here.
            secKullanici.DataSource = ObredexCommon.Islemler.DtKullanicilar
            secKullanici.ValueMember = "KULKOD"
            secKullanici.DisplayMember = "KULADI"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Public Sub Liste()
        Try
            ' Without the right, the method returns before any query, and the grid keeps whatever
            ' it showed before.
            If Not Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.CariFisListesi, True) Then Exit Sub

            secmodul.DataSource = con.EnumToDatatable(GetType(ObredexCommon.Obredex.Enums.Moduller))
            secmodul.ValueMember = "ID"
            secmodul.DisplayMember = "NAME"

            ' The returned text is appended directly after "WHERE 1=1", so it must be empty or
            ' begin with AND; with an empty string every row passes that part.
            Dim kkod As String = Kisit.ModulKontrol(ObredexCommon.Obredex.Enums.Moduller.CariModu, 2)

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Baglan
            ' The LEFT JOIN keeps rows that have no matching log entry; their four log columns
            ' become '' through ISNULL. If TopRefNo is 42, the filter reads CARFISTOPREFNO=42. If
            ' it is 0, it reads CARFISTOPREFNO=CARFISTOPREFNO, which drops only rows whose column
            ' is NULL. Rows come newest first by CARFISTAR.
            cmd.CommandText = "Select
                                ISNULL(T2.SIRLOGILKKULKOD,'') AS EKLEYEN,
                                ISNULL(T2.SIRLOGILKTAR,'') AS EKLEMETARIHI,
                                ISNULL(T2.SIRLOGSONKULKOD,'') AS GUNCELLEYEN,
                                ISNULL(T2.SIRLOGSONTAR,'') AS GUNCELLEMETARIHI,
                                (SELECT TOP 1 CARFTKOD FROM " + ObredexCommon.Islemler.SirketName + "..CARFISTIP WITH(NOLOCK) WHERE CARFTNO=CARFISTIPI) AS CARFTKOD,*
                                from " + ObredexCommon.Islemler.SirketName + "..CARFIS WITH(NOLOCK)
                                LEFT JOIN " + ObredexCommon.Islemler.SirketName + "..SIRKETLOG T2 WITH(NOLOCK) ON(CARFIS.CARFISREFNO=T2.SIRLOGKYTREFNO AND T2.SIRLOGMODUL='" & ObredexCommon.Obredex.Enums.Moduller.CariModu & "' AND T2.SIRLOGKONU='" & ObredexCommon.Obredex.Enums.CariKonular.Fis & "' AND SIRLOGKYTTIPI='" & ObredexCommon.Obredex.Enums.KyTlog.Kayit & "')
                                WHERE 1=1 " & kkod & " AND CARFISTOPREFNO=" & If(TopRefNo = 0, "CARFISTOPREFNO", TopRefNo.ToString) & " ORDER BY CARFISTAR DESC"
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            ' A new DataTable is bound on every call, so refreshing replaces the rows instead of
            ' adding to them.
            gridControl1.DataSource = dt

            If Baglan.State = ConnectionState.Open Then Baglan.Close()

        Catch ex As Exception
            ' Closes the connection before showing the error, so the next query starts from a
            ' closed state.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridView1_FocusedRowObjectChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowObjectChangedEventArgs) Handles gridViewFisListesi.FocusedRowObjectChanged
        Try

            ' Detail rows are loaded only while the detail grid is visible, which avoids a query
            ' on each focus change when it is hidden.
            If gridControl2.Visible Then

                ' A negative handle means no data row is focused, so the previous detail rows are
                ' left untouched.
                If gridViewFisListesi.FocusedRowHandle < 0 Then Exit Sub

                ' Fill adds to an existing table, so without this clear the lines of earlier rows
                ' would pile up.
                dthareketler.Rows.Clear()

                Dim fisrefno As Integer = gridViewFisListesi.GetFocusedRowCellValue("CARFISREFNO")


                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim cmd As New SqlCommand
                cmd.Connection = Baglan
                ' Detail lines are matched by CARHARREFNO to the focused row's CARFISREFNO and
                ' listed in CARHARSIRANO order.
                cmd.CommandText = "Select * from " + ObredexCommon.Islemler.SirketName + "..CARHAR WITH(NOLOCK) WHERE CARHARREFNO = '" & fisrefno & "' ORDER BY CARHARSIRANO"
                Dim adptr As New SqlDataAdapter(cmd)
                adptr.Fill(dthareketler)
                gridControl2.DataSource = dthareketler
                If Baglan.State = ConnectionState.Open Then Baglan.Close()

            Else
                dthareketler.Rows.Clear()
                gridControl2.DataSource = ""

            End If
        Catch ex As Exception
            ' On any error the detail grid is simply emptied and no message is shown.
            dthareketler.Rows.Clear()
        End Try


    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnyenile.ItemClick
        Try

            Liste()


        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnkapat.ItemClick
        Try

            Me.Close()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Btnyenifis_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnyenifis.ItemClick
        Try
            ' Creating a slip needs the add right; the type picker opens only when the check
            ' passes.
            If Not Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.CariFisKayitEkleme, True) Then Exit Sub

            Dim lstFisTip As New FrmCarFisTipList()
            If lstFisTip.ShowDialog = DialogResult.OK Then
                Dim yeniFis As New FrmCarFis()
                ' The type chosen in the picker comes from the first item of its Result.
                yeniFis.yenicarifis(lstFisTip.Result(0).FisTipNo)
                yeniFis.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Btnduzenle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnduzenle.ItemClick
        Try

            ' Editing reuses the double-click path, so it obeys the same dialog-mode rule.
            GridControl1_DoubleClick(sender, e)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles gridControl1.DoubleClick
        Try
            ' With no data row focused there is nothing to add or open.
            If gridViewFisListesi.FocusedRowHandle < 0 Then Exit Sub
            Dim dr As DataRow = gridViewFisListesi.GetDataRow(gridViewFisListesi.FocusedRowHandle)

            ' Read before the branch and used only by the editor path, as trimmed text.
            Dim FisRefNo = dr("CARFISREFNO").ToString.Trim

            If FormDialog Then
                ' Any DBNull among the non-text columns makes its cast throw before Add runs. In that
                ' case no item is added, the dialog stays open, and only the message is shown.
                Result.Add(New IResult With {.Tar = dr("CARFISTAR"),
                                             .FisRefNo = dr("CARFISREFNO"),
                                             .Kaynak = dr("CARFISKAYNAK"),
                                             .KarsiFisRefNo = dr("CARFISKARREFNO").ToString,
                                             .MuhFisRefNo = dr("CARFISMUHREFNO"),
                                             .TransferRefNo = dr("CARFISTRNREFNO"),
                                             .CarKarsiUnvan = dr("CARFISCARKARSIUNVAN").ToString,
                                             .CarKod = dr("CARFISCARKOD").ToString,
                                             .CarUnvan = dr("CARFISCARUNVAN").ToString,
                                             .FisTip = dr("CARFISTIPI"),
                                             .Ozkod1 = dr("CARFISOZKOD1").ToString,
                                             .Ozkod2 = dr("CARFISOZKOD2").ToString,
                                             .Ozkod3 = dr("CARFISOZKOD3").ToString,
                                             .Acikla1 = dr("CARFISACIKLAMA1").ToString,
                                             .Acikla2 = dr("CARFISACIKLAMA2").ToString,
                                             .Acikla3 = dr("CARFISACIKLAMA3").ToString,
                                             .EvrakNo1 = dr("CARFISEVRAKNO1").ToString,
                                             .EvrakNo2 = dr("CARFISEVRAKNO2").ToString,
                                             .EvrakNo3 = dr("CARFISEVRAKNO3").ToString})


                ' Setting DialogResult closes the modal form, handing Result back to whatever code
                ' called ShowDialog.
                Me.DialogResult = DialogResult.OK

            Else

                Dim yeniFis As New FrmCarFis()

                ' Outside dialog mode the row opens in a new, non-modal editor, so several rows
                ' can be open at the same time.
                yeniFis.EskiCariFis(FisRefNo)

                yeniFis.Show()

            End If

        Catch ex As Exception
            Msg.Hata(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles keys from the grid and from its cell editors, so Enter and Escape work while a cell
    ''' is being edited too.
    ''' </summary>
    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles gridControl1.KeyDown, gridControl1.EditorKeyDown
        Try

            ' Enter follows the same path as a double-click on the focused row.
            If e.KeyCode = Keys.Return Then GridControl1_DoubleClick(sender, e)
            If e.KeyCode = Keys.Escape Then Me.Close()

        Catch ex As Exception

        End Try
    End Sub


#End Region

    Private Sub BarButtonItem1_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            If gridViewFisListesi.FocusedRowHandle < 0 Then Exit Sub
            ' The design list gets the focused row's CARFISREFNO as trimmed text; with no data row
            ' focused, nothing opens.
            Dim dizayn As New ObredexForms.FrmListDizaynTip(ObredexCommon.Obredex.Enums.Design.Moduller.CAR_FIS, gridViewFisListesi.GetFocusedRowCellValue("CARFISREFNO").ToString.Trim, "", "")
            dizayn.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btndisaver_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFisListesiDisaVer.ItemClick
        Try
            Dim Export As New ObredexForms.FrmExport(gridViewFisListesi, "Cari Fiş Listesi")
            Export.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnYeniCari_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniCari.ItemClick
        Try
            ' The new account form opens only for users who have the card-add right.
            If Not Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.CariKartEkleme, True) Then Exit Sub

            Dim frm As New FrmCariKart(ObredexCommon.Obredex.Enums.Moduller.CariModu, FrmCariKart.PotType.Musteri)
            frm.Yeni_carkart()
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnKalemListesiDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKalemListesiDisaVer.ItemClick
        Try
            Dim Export As New ObredexForms.FrmExport(gridViewKalemListesi, "Cari Fiş Kalem Listesi")
            Export.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnEntegreFisDuzenle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEntegreFisDuzenle.ItemClick
        Try
            If gridViewFisListesi.FocusedRowHandle < 0 Then Exit Sub

            ' The cell text is converted to Integer; a text that is not a number throws, and the
            ' error is shown.
            Dim kaynak As Integer = gridViewFisListesi.GetFocusedRowCellValue("CARFISKAYNAK").ToString
            Dim fisrefno As Integer = gridViewFisListesi.GetFocusedRowCellValue("CARFISREFNO").ToString.Trim

            'Entegre Fiş Düzenle
            If kaynak = ObredexCommon.Obredex.Enums.Moduller.CariModu Then
                'Cari Modulunden Cari Faturaya Geçemez.

            ElseIf kaynak = ObredexCommon.Obredex.Enums.Moduller.irsmod Then
                ' Each source form opens only when its module flag in the first Config entry is
                ' set; otherwise the click quietly does nothing.
                If ObredexCommon.Islemler.Config(0).MdlIrsaliye Then
                    Dim frm = New ObredexIrsaliyeForms.FrmIrsaliye()
                    frm.Eski_Entegre(fisrefno, ObredexCommon.Obredex.Enums.Moduller.CariModu)
                    frm.Show()
                End If
            ElseIf kaynak = ObredexCommon.Obredex.Enums.Moduller.fatmod Then
                If ObredexCommon.Islemler.Config(0).MdlFatura Then
                    Dim frm = New ObredexFaturaForms.FrmFatura()
                    frm.Eski_Entegre(fisrefno, ObredexCommon.Obredex.Enums.Moduller.CariModu)
                    frm.Show()
                End If
            ElseIf kaynak = ObredexCommon.Obredex.Enums.Moduller.KasfinMod Then
                If ObredexCommon.Islemler.Config(0).MdlFinansKasa Then
                    Dim frm = New ObredexKasaForms.FrmKasaFis()
                    frm.Eski_Entegre(fisrefno, ObredexCommon.Obredex.Enums.Moduller.CariModu)
                    frm.Show()
                End If
            ElseIf kaynak = ObredexCommon.Obredex.Enums.Moduller.bnkfinmod Then
                If ObredexCommon.Islemler.Config(0).MdlFinansBanka Then
                    Dim frm = New ObredexBankaForms.FrmBankaFis()
                    frm.Eski_Entegre(fisrefno, ObredexCommon.Obredex.Enums.Moduller.CariModu)
                    frm.Show()
                End If
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub gridViewFisListesi_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles gridViewFisListesi.SelectionChanged
        Try
            ' Starts disabled, so any row whose source matches no branch, and any error, leaves
            ' the button off.
            btnEntegreFisDuzenle.Enabled = False

            If gridViewFisListesi.FocusedRowHandle < 0 Then Exit Sub

            Dim kaynak As Integer = gridViewFisListesi.GetFocusedRowCellValue("CARFISKAYNAK").ToString

            ' For each branch, the button follows the matching module flag in the first Config
            ' entry.
            If kaynak = ObredexCommon.Obredex.Enums.Moduller.CariModu Then
                btnEntegreFisDuzenle.Enabled = False
            ElseIf kaynak = ObredexCommon.Obredex.Enums.Moduller.fatmod Then
                If ObredexCommon.Islemler.Config(0).MdlFatura Then
                    btnEntegreFisDuzenle.Enabled = True
                Else
                    btnEntegreFisDuzenle.Enabled = False
                End If
            ElseIf kaynak = ObredexCommon.Obredex.Enums.Moduller.irsmod Then
                If ObredexCommon.Islemler.Config(0).MdlIrsaliye Then
                    btnEntegreFisDuzenle.Enabled = True
                Else
                    btnEntegreFisDuzenle.Enabled = False
                End If
            ElseIf kaynak = ObredexCommon.Obredex.Enums.Moduller.KasfinMod Then
                If ObredexCommon.Islemler.Config(0).MdlFinansKasa Then
                    btnEntegreFisDuzenle.Enabled = True
                Else
                    btnEntegreFisDuzenle.Enabled = False
                End If
            ElseIf kaynak = ObredexCommon.Obredex.Enums.Moduller.bnkfinmod Then
                If ObredexCommon.Islemler.Config(0).MdlFinansBanka Then
                    btnEntegreFisDuzenle.Enabled = True
                Else
                    btnEntegreFisDuzenle.Enabled = False
                End If
            ElseIf kaynak = ObredexCommon.Obredex.Enums.Moduller.cekfinmod Then
                If ObredexCommon.Islemler.Config(0).MdlFinansCekSenet Then
                    btnEntegreFisDuzenle.Enabled = True
                Else
                    btnEntegreFisDuzenle.Enabled = False
                End If
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSeciliCariyeYeniFis_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeciliCariyeYeniFis.ItemClick
        Try
            If Not Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.CariFisKayitEkleme, True) Then Exit Sub

            ' Needs a focused data row, and below, a non-empty account code, before the type
            ' picker opens.
            If gridViewFisListesi.FocusedRowHandle < 0 Then Exit Sub

            Dim CariKod As String = gridViewFisListesi.GetFocusedRowCellValue("CARFISCARKOD").ToString


            If CariKod = "" Then Exit Sub
            Dim frm = New FrmCarFisTipList()
            If frm.ShowDialog = DialogResult.OK Then
                Dim yeniFis As New FrmCarFis()
                yeniFis.yenicarifis(frm.Result(0).FisTipNo)
                ' The new slip gets the chosen type first, and then the focused row's account
                ' code.
                yeniFis.CariGetir(CariKod, False)
                yeniFis.Show()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub gridViewFisListesi_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles gridViewFisListesi.CustomColumnDisplayText

        Try
            ' For each listed date column, NULL, Nothing and any date in year 1900 show as blank.
            ' If a log date column has a date type, SQL Server turns the '' from ISNULL into 1
            ' January 1900, and this check then hides it. A value that CDate cannot convert
            ' throws, and the empty Catch leaves the grid's default text.
            If e.Column.FieldName = "EKLEMETARIHI" Then
                e.DisplayText = If(IsDBNull(e.Value) = True Or e.Value Is Nothing = True, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf e.Column.FieldName = "GUNCELLEMETARIHI" Then
                e.DisplayText = If(IsDBNull(e.Value) = True Or e.Value Is Nothing = True, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf e.Column.FieldName = "CARFISTAR" Then
                e.DisplayText = If(IsDBNull(e.Value) = True Or e.Value Is Nothing = True, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf e.Column.FieldName = "CARFISDOVTAR" Then
                e.DisplayText = If(IsDBNull(e.Value) = True Or e.Value Is Nothing = True, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf e.Column.FieldName = "CARFISHAZTAR" Then
                e.DisplayText = If(IsDBNull(e.Value) = True Or e.Value Is Nothing = True, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf e.Column.FieldName = "CARFISKONTTAR" Then
                e.DisplayText = If(IsDBNull(e.Value) = True Or e.Value Is Nothing = True, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf e.Column.FieldName = "CARFISONAYTAR" Then
                e.DisplayText = If(IsDBNull(e.Value) = True Or e.Value Is Nothing = True, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            ElseIf e.Column.FieldName = "CARFISONAYTAR" Then
                e.DisplayText = If(IsDBNull(e.Value) = True Or e.Value Is Nothing = True, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
