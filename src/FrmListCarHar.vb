''' <summary>
''' Shows current-account movement rows in a grid, filtered by the user's permission and restriction
''' codes, and lets the user open, pick or create vouchers from them. Load sets up the grid layout
''' and calls Liste, which builds the SQL and fills the grid. When the form is constructed with the
''' dialog flag set, double-click, Enter or the edit button add the focused row's reference number
''' to Result and close with OK. Otherwise the voucher opens in a modal editor. The remaining
''' handlers create new vouchers or account cards, export, refresh, and switch the
''' integrated-voucher button on or off by the row's source module.
''' </summary>
Public Class FrmListCarHar
    ''' <summary>
    ''' Filled only in dialog mode, one entry per confirmed row, so a caller reads the selection
    ''' from Result(0).FisRefNo after DialogResult.OK.
    ''' </summary>
    Public Result As New List(Of IResult)
    ''' <summary>
    ''' When nonzero, Liste restricts the query to this reference number; the constructor sets it to
    ''' 0, which leaves the list unfiltered.
    ''' </summary>
    Dim RefNo As Integer = 0
    ''' <summary>
    ''' Chooses between returning the selection to the caller (True) and opening the voucher editor
    ''' (False) on double-click, Enter and the edit button.
    ''' </summary>
    Dim FormDialog As Boolean = False
    Class IResult
        Public Property FisRefNo As Integer
    End Class
    Dim con As New ObredexCommon.Obredex.Convert
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' Permission and restriction checkers are built from the current user's codes and share the
    ''' application-wide command object that Liste also uses for its query.
    ''' </summary>
    Dim Yetki As New ObredexCommon.Obredex.Yetki.Controls(ObredexCommon.Islemler.KulInfo.KULYETKIKOD, ObredexCommon.Islemler.Command)
    Dim Kisit As New ObredexCommon.Obredex.Kisit.Controls(ObredexCommon.Islemler.KulInfo.KULKISITKOD, ObredexCommon.Islemler.Command)
    Public Sub New(_FormDialog As Boolean)

        ' Bu çağrı tasarımcı için gereklidir.
        InitializeComponent()
        FormDialog = _FormDialog
        RefNo = 0
        ' InitializeComponent() çağrısından sonra herhangi bir başlatma işlemi ekleyin.

    End Sub
    Private Sub FrmListCarFisKalem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Hooks layout save and restore for the grid view, keyed by this form's name and the
            ' user code, before the view settings are applied.
            Dim ug As New ObredexCommon.Obredex.Editors.SaveRestore(ObredexCommon.Islemler.LayoutPath, ObredexCommon.Islemler.KulKod)
            ug.EventObject(GridViewCarFisKalemListesi, Me.Name)

            Dim vGrid As New ObredexCommon.Obredex.Views.Grid(GridViewCarFisKalemListesi, BarManager1)
            vGrid.ListeAyar(50, True)
            ' The grid is filled before the source-module and accounting-flag lookups are bound;
            ' both lookups map the ID column of an enum-derived table to its NAME.
            Liste()
            secKaynak.DataSource = con.EnumToDatatable(GetType(ObredexCommon.Obredex.Enums.Moduller))
            secKaynak.ValueMember = "ID"
            secKaynak.DisplayMember = "NAME"

            secGCFLAGMuh.DataSource = con.EnumToDatatable(GetType(ObredexCommon.Obredex.Enums.Eta.GcflagMuh))
            secGCFLAGMuh.ValueMember = "ID"
            secGCFLAGMuh.DisplayMember = "NAME"
        Catch ex As Exception
            Msg.Hata(ex)
            ' If layout or lookup setup throws, Liste runs again so the grid is still filled after
            ' the error is shown.
            Liste()
        End Try
    End Sub
    Sub Liste()
        Try
            ' Without the movement-list permission the method returns early and the grid keeps
            ' whatever it held before.
            If Yetki.Cari(Obredex.Yetki.Cari.CariHareketler, True) Then
            Else
                Exit Sub
            End If
            ' The restriction text is appended straight after "where 1=1", so it must be empty or
            ' begin with " and ".
            Dim k As String = Kisit.ModulKontrol(Obredex.Enums.Moduller.Cari, Obredex.Enums.ModKisit.kisitturu.Cariler)
            ' For example, RefNo 125 gives " and CARHARREFNO='125'", while 0 adds nothing.
            Dim RefNoKisit As String = If(RefNo = 0, "", " and CARHARREFNO='" & RefNo & "'")

            ' Selects every movement column plus the voucher-type code looked up from the type
            ' number, and casts the return flag and the special-voucher flag to bit for checkbox
            ' display; the left join keeps movements that have no matching voucher header.
            ObredexCommon.Islemler.Command.CommandText = "select *,
(Select CARFTKOD FROM " & ObredexCommon.Islemler.SirketName & "..CARFISTIP WHERE CARFTNO=T1.CARHARTIPI) AS CARHARTIPI2,
cast (T1.CARHARIADEFLAG as bit) as CARHARIADEFLAG2,
cast (T2.CARFISOZELFIS as bit) as CARFISOZELFISBIT
from " & ObredexCommon.Islemler.SirketName & "..CARHAR T1 WITH(NOLOCK)
LEFT JOIN " & ObredexCommon.Islemler.SirketName & "..CARFIS T2 ON(T1.CARHARREFNO=T2.CARFISREFNO)
where 1=1" & k & RefNoKisit
            Obredex.Data.DataFill.View(ObredexCommon.Islemler.Command, GridControl1)
        Catch ex As Exception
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

    Private Sub btnYeniCariFisi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniCariFisi.ItemClick
        Try
            Using frm As New FrmCarFisTipList
                If frm.ShowDialog = DialogResult.OK Then
                    Dim f As New FrmCarFis
                    ' Only the first voucher type chosen in the picker is used to start the new
                    ' voucher.
                    f.yenicarifis(frm.Result(0).FisTipNo)
                    f.Show()
                End If
            End Using
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnYeniCariKarti_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniCariKarti.ItemClick
        Try
            Dim f As New FrmCariKart(Obredex.Enums.Moduller.Cari, FrmCariKart.PotType.Musteri)
            f.Yeni_carkart()
            f.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnDuzenle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuzenle.ItemClick
        Try
            ' The edit button reuses the double-click path, so it follows the same dialog or
            ' editor choice.
            GridControl1_DoubleClick(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' Negative handles, meaning no focused data row, are ignored.
            If GridViewCarFisKalemListesi.FocusedRowHandle >= 0 Then
                Dim row As DataRow = GridViewCarFisKalemListesi.GetDataRow(GridViewCarFisKalemListesi.FocusedRowHandle)
                Dim FisRefNo As Integer = row("CARHARREFNO")
                If FormDialog Then
                    Result.Add(New IResult With {.FisRefNo = FisRefNo})
                    ' Setting DialogResult closes the modal form and hands Result to the caller.
                    DialogResult = DialogResult.OK
                Else
                    Dim f As New FrmCarFis
                    ' The editor loads the existing voucher by the movement's reference number and
                    ' opens modally.
                    f.EskiCariFis(FisRefNo)
                    f.ShowDialog()

                End If

            End If
        Catch ex As Exception
            Msg.Hata(ex.Message)
        End Try
    End Sub

    Private Sub btnEntegreFisDuzenle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEntegreFisDuzenle.ItemClick
        Try
            btnEntegreFisDuzenle.Enabled = False
            If GridViewCarFisKalemListesi.FocusedRowHandle >= 0 Then
                ' The source-module code is read as text and converted to Integer so that it can
                ' be compared with the module enum values below.
                Dim SrcFis As Integer = GridViewCarFisKalemListesi.GetFocusedRowCellValue("CARHARKAYNAK").ToString
                Dim RefNo As Integer = GridViewCarFisKalemListesi.GetFocusedRowCellValue("CARHARREFNO").ToString.Trim
                ' The button is disabled first and ends up enabled only for invoice, waybill,
                ' cash, bank or cheque sources whose module flag is set in the first configuration
                ' entry; account-sourced rows and any other source stay disabled.
                If SrcFis = Obredex.Enums.Moduller.Cari Then
                    btnEntegreFisDuzenle.Enabled = False
                ElseIf SrcFis = Obredex.Enums.Moduller.Faturalar Then
                    If ObredexCommon.Islemler.Config(0).MdlFatura = True Then
                        btnEntegreFisDuzenle.Enabled = True
                    Else
                        btnEntegreFisDuzenle.Enabled = False
                    End If

                ElseIf SrcFis = Obredex.Enums.Moduller.Irsaliyeler Then
                    If ObredexCommon.Islemler.Config(0).MdlIrsaliye = True Then
                        btnEntegreFisDuzenle.Enabled = True
                    Else
                        btnEntegreFisDuzenle.Enabled = False
                    End If
                ElseIf SrcFis = Obredex.Enums.Moduller.FinansKasa Then
                    If ObredexCommon.Islemler.Config(0).MdlFinansKasa = True Then
                        btnEntegreFisDuzenle.Enabled = True
                    Else
                        btnEntegreFisDuzenle.Enabled = False
                    End If
                ElseIf SrcFis = Obredex.Enums.Moduller.FinansBanka Then
                    If ObredexCommon.Islemler.Config(0).MdlFinansBanka = True Then
                        btnEntegreFisDuzenle.Enabled = True
                    Else
                        btnEntegreFisDuzenle.Enabled = False
                    End If
                ElseIf SrcFis = Obredex.Enums.Moduller.FinansCekSenet Then
                    If ObredexCommon.Islemler.Config(0).MdlFinansCekSenet = True Then
                        btnEntegreFisDuzenle.Enabled = True
                    Else
                        btnEntegreFisDuzenle.Enabled = False
                    End If

                End If


            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYenile.ItemClick
        Try
            Liste()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisaVer.ItemClick
        Try
            Dim f As New ObredexForms.FrmExport(GridViewCarFisKalemListesi, "Cari Fiş Kalem Listesi")
            f.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub GridViewCarFisKalemListesi_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridViewCarFisKalemListesi.SelectionChanged
        Try
            If GridViewCarFisKalemListesi.FocusedRowHandle >= 0 Then
                ' Any source other than the account module re-enables the integrated-voucher
                ' button without checking the configuration flags.
                Dim SrcFis As Integer = GridViewCarFisKalemListesi.GetFocusedRowCellValue("CARHARKAYNAK").ToString

                If SrcFis = Obredex.Enums.Moduller.Cari Then
                    btnEntegreFisDuzenle.Enabled = False
                Else
                    btnEntegreFisDuzenle.Enabled = True
                End If
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown
        Try
            ' Enter behaves like a double-click and Escape closes the form.
            If e.KeyCode = Keys.Enter Then
                GridControl1_DoubleClick(sender, e)
            End If
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSeciliCariyeYeniFis_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeciliCariyeYeniFis.ItemClick
        Try
            ' Creating a voucher for the selected account needs its own permission, checked before
            ' any row is read.
            If Yetki.Cari(Obredex.Yetki.Cari.Yeni_Cari_Fis, True) Then
            Else
                Exit Sub
            End If
            If GridViewCarFisKalemListesi.FocusedRowHandle >= 0 Then
                Dim CarKod As String = GridViewCarFisKalemListesi.GetFocusedRowCellValue("CARHARCARKOD").ToString
                ' Rows with an empty account code do nothing.
                If CarKod <> "" Then
                    Dim frm As New FrmCarFisTipList
                    If frm.ShowDialog = DialogResult.OK Then
                        Dim f As New FrmCarFis
                        f.yenicarifis(frm.Result(0).FisTipNo)
                        ' The account is filled in after the new voucher is initialised with the
                        ' chosen type, and the editor then opens modeless.
                        f.CariGetir(CarKod, False)
                        f.Show()
                    End If
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
End Class
