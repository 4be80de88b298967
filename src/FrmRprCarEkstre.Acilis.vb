' Sets up an account statement report form: it builds pivot fields that mirror the detail grid's
' columns, fills the lookup editors from database queries, from a module enum and from a shared
' user table, and resolves account codes typed or picked into code and title boxes. The
' constructor needs InitializeComponent first, because the loop reads GridViewDetay's designer
' columns before IslemTipGetir and KullaniciGetir fill their editors. Every query method shares
' the one Baglan connection, closing it if it is open and then reopening it. Load then sets the
' field captions, and GridControl1's data source is copied to the pivot whenever it changes.
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Views
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Data.Eta
Imports ObredexCommon.Obredex.Kisit
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPivotGrid
Imports ObredexComponents
Imports ObredexComponents.GridRowspanHelper
Imports ObredexComponents.Bgrid
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.Utils.Svg
Imports ObredexCommon.Obredex.Data.Eta.Titles
Partial Public Class FrmRprCarEkstre

    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Declared WithEvents so the Handles txtCarKod clauses below can bind to it.
    ''' </summary>
    Public WithEvents txtCarKod As DevExpress.XtraEditors.ButtonEdit

    Public Sub New()

        InitializeComponent()

        Dim col As DevExpress.XtraGrid.Columns.GridColumn


        For Each col In GridViewDetay.Columns
            'Pivot Grid Kolonları Oluşturuluyor
            Dim pCol As New PivotGridField
            ' Each pivot field copies a grid column's position, name, caption and bound field, so
            ' the pivot reads the same data columns as GridViewDetay; a hidden grid column has a
            ' VisibleIndex of -1, and that value is copied to AreaIndex as is.
            pCol.AreaIndex = col.VisibleIndex
            pCol.Name = col.Name
            pCol.Caption = col.Caption
            pCol.FieldName = col.FieldName
            Pivot.Fields.Add(pCol)
        Next

        ' Layout handling for GridViewDetay uses the layout path and user code from Islemler, with
        ' the form's Name passed as the identifier.
        Dim Ayr As Obredex.Editors.SaveRestore = New Obredex.Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
        Dim gr As Obredex.Views.Grid = New Obredex.Views.Grid(GridViewDetay, BarManager1)
        Ayr.EventObject(GridViewDetay, Me.Name)
        gr.ListeAyar(50, True)
        ' The module selector is bound to a table built from the Moduller enum, whose columns are
        ' ID for the value and NAME for the display.
        Me.secKaynakModul.DataSource = con.EnumToDatatable(GetType(ObredexCommon.Obredex.Enums.Moduller))
        Me.secKaynakModul.ValueMember = "ID"
        Me.secKaynakModul.DisplayMember = "NAME"

        IslemTipGetir()
        KullaniciGetir()


    End Sub

    ''' <summary>
    ''' VB runs these field initializers before the constructor body, so Baglan, Msg and con already
    ''' exist when New calls IslemTipGetir and KullaniciGetir.
    ''' </summary>
    Dim Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Dim con As New Obredex.Convert
    Dim Kisit As New Obredex.Kisit.Controls(Islemler.KulInfo.KULKISITKOD, Islemler.Command)
    ''' <summary>
    ''' Public flag; TekCariGetir sets it to False once its query completes, but not when an
    ''' exception is thrown.
    ''' </summary>
    Public Bekle As Boolean = False

    Public Sub FrmRprCarEkstre_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Try
            BaslikGetir()
            KullaniciGetir()

            ' CARİ HAREKET BAŞLIKLARI 
            Dim getData As Obredex.Data.Eta.Titles = New Obredex.Data.Eta.Titles(Islemler.Command, Moduller.CARIKART)
            ' Saha1 to Saha5 of the response become the captions of the first five special-code
            ' labels; the request is then repeated for the second label group.
            Dim response As Obredex.Data.Eta.Titles.IResult = getData.Islem(Obredex.Data.Eta.Titles.Type.CariOzetAndKartOzbilgi)
            Me.lblOzkod1.Text = response.Saha1
            Me.lblOzkod2.Text = response.Saha2
            Me.lblOzkod3.Text = response.Saha3
            Me.lblOzkod4.Text = response.Saha4
            Me.lblOzkod5.Text = response.Saha5

            'DİGER ALAN BAŞILKLARİ 
            response = getData.Islem(Obredex.Data.Eta.Titles.Type.CariOzetAndKartOzbilgi)
            Me.lblOzkod21.Text = response.Saha1
            Me.lblOzkod22.Text = response.Saha2
            Me.lblOzkod23.Text = response.Saha3
            Me.lblOzkod24.Text = response.Saha4
            Me.lblOzkod25.Text = response.Saha5


        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Sub KullaniciGetir()
        Try
            ' Binds to the shared Islemler.DtKullanicilar table; both New and Load call this,
            ' which rebinds the same source.
            Me.secKullanici.DataSource = Islemler.DtKullanicilar
            Me.secKullanici.ValueMember = "KULKOD"
            Me.secKullanici.DisplayMember = "KULADI"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#Region "Cari Kod"
    Private Sub txtCarKod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCarKod.KeyDown

        Try
            ' Ctrl with the numeric keypad plus copies the first range (code, title, special codes
            ' 11 to 15) into the second range (code 2, title 2, special codes 21 to 25).
            If e.KeyCode = Keys.Add And e.Control = True Then
                Me.txtCarKod2.Text = Me.txtCarKod.Text
                Me.txtCarUnvan2.Text = Me.txtCarUnvan.Text

                Me.txtOzelKod21.Text = Me.txtOzelKod11.Text
                Me.txtOzelKod22.Text = Me.txtOzelKod12.Text
                Me.txtOzelKod23.Text = Me.txtOzelKod13.Text
                Me.txtOzelKod24.Text = Me.txtOzelKod14.Text
                Me.txtOzelKod25.Text = Me.txtOzelKod15.Text
            End If


            ' Enter looks up the exact typed code; on a match both boxes are overwritten with the
            ' stored CARKOD and CARUNVAN, otherwise what was typed stays unchanged.
            If e.KeyCode = Keys.Return Then
                Try
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim Komut As New SqlClient.SqlCommand
                    Komut.Connection = Baglan
                    Komut.CommandText = "SELECT CARKOD,CARUNVAN FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD"
                    Komut.Parameters.AddWithValue("@CARKOD", Me.txtCarKod.Text)
                    Dim Dr As SqlClient.SqlDataReader
                    Dr = Komut.ExecuteReader
                    If Dr.Read = True Then
                        Me.txtCarKod.Text = Dr.Item("CARKOD")
                        Me.txtCarUnvan.Text = Dr.Item("CARUNVAN")
                        Dr.Close()
                    Else
                        Dr.Close()
                    End If
                Catch ex As Exception
                    Msg.Hata(ex)
                End Try
            End If

        Catch ex As Exception

        End Try

    End Sub

    Sub TekCariGetir(ByVal carikodu As String)

        'Cari Kod Secimi
        Try

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlClient.SqlCommand
            Komut.Connection = Baglan
            Komut.CommandText = "SELECT TOP 1 CARKOD,CARUNVAN FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD"
            ' A Nothing code is sent as DBNull, and CARKOD=NULL matches no row, so the boxes are
            ' left as they were.
            Komut.Parameters.AddWithValue("@CARKOD", If(carikodu, CObj(DBNull.Value)))
            Dim Dr As SqlClient.SqlDataReader
            Dr = Komut.ExecuteReader
            If Dr.Read = True Then
                Me.txtCarKod.Text = Dr.Item("CARKOD")
                Me.txtCarUnvan.Text = Dr.Item("CARUNVAN")

                ' Unlike the Enter lookup, a match here fills both the first and the second code
                ' and title boxes.
                Me.txtCarKod2.Text = Dr.Item("CARKOD")
                Me.txtCarUnvan2.Text = Dr.Item("CARUNVAN")

                Dr.Close()
            Else
                Dr.Close()
            End If
            Bekle = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

#End Region


    Private Sub GridControl1_DataSourceChanged(sender As Object, e As EventArgs) Handles GridControl1.DataSourceChanged
        Try
            ' Keeps the pivot on the same data source as the grid, so both views show the same
            ' rows.
            Pivot.DataSource = GridControl1.DataSource
        Catch ex As Exception
        End Try
    End Sub


    Sub IslemTipGetir()


        '''ISLEM TIPLERI
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlClient.SqlCommand
            Komut.Connection = Baglan
            Komut.CommandText = ""
            ' The display text joins the number and the code, so ISLEMNO 3 with ISLEMKOD 'X' shows
            ' as "3-X".
            Komut.CommandText = "select ISLEMNO,CAST(ISLEMNO AS varchar) + '-'+ ISLEMKOD AS ISLEMKOD from " & Islemler.MasterName & "..ISLEMTIP WITH(NOLOCK) ORDER BY ISLEMNO ASC"
            Dim da As New SqlClient.SqlDataAdapter(Komut)
            Dim dt As New DataTable
            da.Fill(dt)

            For i As Integer = 0 To dt.Rows.Count - 1
                ' Each item takes ISLEMNO as its value and the joined text as its caption, and
                ' starts checked and enabled.
                Me.CheckedListBoxIslemCinsi.Items.Add(dt(i)("ISLEMNO"), dt(i)("ISLEMKOD"), CheckState.Checked, True)
            Next

            ' The same table also feeds the operation-type selector, so both editors list
            ' identical rows.
            Me.secIslemTipi.DataSource = dt
            Me.secIslemTipi.ValueMember = "ISLEMNO"
            Me.secIslemTipi.DisplayMember = "ISLEMKOD"


            ' The adapter still holds Komut as its select command, so changing CommandText makes
            ' the next Fill run this fiche-type query; it keeps rows whose module equals CARIKART
            ' and whose CARFTONAY is 1.
            Komut.CommandText = "select CARFTKOD,CAST(CARFTNO AS varchar) + '-'+ CARFTKOD AS CARFTKOD2,
CARFTNO from " & Islemler.SirketName & "..CARFISTIP WHERE 1=1 AND CARFTMODUL='" & Moduller.CARIKART & "' AND CARFTONAY=1 ORDER BY CARFTNO ASC"
            Dim dt2 As New DataTable
            da.Fill(dt2)

            For k As Integer = 0 To dt2.Rows.Count - 1
                Me.CheckedListBoxFisTipleri.Items.Add(dt2(k)("CARFTNO"), dt2(k)("CARFTKOD2"), CheckState.Checked, True)
            Next
            Me.secFisTipi.DataSource = dt2
            Me.secFisTipi.ValueMember = "CARFTNO"
            Me.secFisTipi.DisplayMember = "CARFTKOD2"

            ' The adapter found the connection already open and left it open, so it is closed here
            ' after both fills.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub txtCarKod_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtCarKod.ButtonClick

        Try
            Dim frm As New FrmListCarKart(True)
            If frm.ShowDialog = DialogResult.OK Then
                ' Only the first selected row of the dialog's Result is used, and only when the
                ' dialog returns OK.
                Me.txtCarKod.Text = frm.Result(0).CarKod
                Me.txtCarUnvan.Text = frm.Result(0).Unvan1
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub


    Private Sub txtCarKod2_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtCarKod2.ButtonClick

        Try
            Dim frm As New FrmListCarKart(True)
            If frm.ShowDialog = DialogResult.OK Then
                ' Same picker as the first code box, but it fills only the second code and title.
                Me.txtCarKod2.Text = frm.Result(0).CarKod
                Me.txtCarUnvan2.Text = frm.Result(0).Unvan1
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
End Class
