' Sets up a DevExpress form for entering new CARHAR line rows and resets it for a given fiş type.
' The constructor loads the ISLEMTIP lookup from the MasterName database, binds the source lookup
' to the Moduller enum and shapes the dttoplam table. The Load handler applies saved grid layouts.
' yenicarifis clears every header field to defaults and binds an empty, schema-only CARHAR table
' with 101 blank rows. It then loads TipFis and TipGenel, which drive the title and the layout
' key. Every query opens the shared Baglan connection and closes it again afterwards.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Params
Imports ObredexCommon.Obredex.Data
Imports ObredexCommon.Obredex.Database
Imports ObredexCommon.Obredex.Data.Eta
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports ObredexCommon.Obredex.Yetki
Imports ObredexCommon.Obredex.Kisit
Imports ObredexCommon.Obredex.Views
Imports ObredexCommon.Obredex.Convert
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports ObredexCommon.Obredex.Yonlendirme

Partial Public Class FrmCarFis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reset to False at the end of yenicarifis once the blank form is ready.
    ''' </summary>
    Dim bekle As Boolean = False

    ''' <summary>
    ''' Form-level adapter used by the constructor; yenicarifis declares its own local da that hides
    ''' this one.
    ''' </summary>
    Dim da As New SqlDataAdapter
    ''' <summary>
    ''' Gets its DOVKOD, BORC and ALACAK columns in the constructor; no rows are added in this code.
    ''' </summary>
    Dim dttoplam As New DataTable
    ''' <summary>
    ''' Own connection built from Command's connection string, so it is opened and closed here
    ''' independently of Command.
    ''' </summary>
    Dim Baglan As New SqlConnection(Command.Connection.ConnectionString)
    Dim Msg As New Messages(ApplicationName)
    Dim Yetki As New ObredexCommon.Obredex.Yetki.Controls(KulInfo.KULYETKIKOD, Command)
    Dim Kisit As New ObredexCommon.Obredex.Kisit.Controls(KulInfo.KULKISITKOD, Command)
    Dim UserCariBakiye As New ObredexComponents.userCariBakiye

    ''' <summary>
    ''' Returns what Kisit.ModulKontrol gives for Moduller.Cari with argument 1.
    ''' </summary>
    Private Function CariKartSorguKisit() As String
        Return Kisit.ModulKontrol(Moduller.Cari, 1)
    End Function

    Dim yanbekle As Boolean = False
    ''' <summary>
    ''' Runs once per form instance, before Load; any exception is shown through Msg.Hata and not
    ''' rethrown, so the form is still created.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()

            Dim grid As New ObredexCommon.Obredex.Views.Grid(GridViewCariFisKalem)
            grid.EditSettings()

            ' SqlConnection.Open throws if the connection is already open, so it is closed first.
            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim cmds As New SqlCommand
            cmds.Connection = Baglan
            ' The CAST is needed because int + varchar in SQL Server converts the text to int and
            ' fails; ISLEMNO 5 with ISLEMKOD 'ABC' shows as '5-ABC'. NOLOCK reads without shared
            ' locks.
            cmds.CommandText = "select ISLEMNO,CAST(ISLEMNO AS varchar) + '-'+ ISLEMKOD AS ISLEMKOD from " & MasterName & "..ISLEMTIP WITH(NOLOCK) ORDER BY ISLEMNO"
            da.SelectCommand = cmds
            Dim dtis As New DataTable
            da.Fill(dtis)
            secislemtip.DataSource = dtis
            secislemtip.ValueMember = "ISLEMNO"
            secislemtip.DisplayMember = "ISLEMKOD"



            ' The enum is turned into a table whose ID and NAME columns back the value and display
            ' members below.
            txtcarfiskaynak.Properties.DataSource = New ObredexCommon.Obredex.Convert().EnumToDatatable(GetType(Moduller))

            txtcarfiskaynak.Properties.ValueMember = "ID"
            txtcarfiskaynak.Properties.DisplayMember = "NAME"

            dttoplam.Columns.Add("DOVKOD", GetType(String))
            dttoplam.Columns.Add("BORC", GetType(Decimal))
            dttoplam.Columns.Add("ALACAK", GetType(Decimal))
            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub FrmCarFis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            BaslikGetir()

            btnSeciliCari.Enabled = False

            XtraTabControl1.SelectedTabPage = tabFisBilgileri
            txtcarfiscarkod.Focus()

            ' Layouts are stored per LayoutPath and user; the line grid key adds TipFis.CARFTNO,
            ' so form name FrmCarFis with CARFTNO 12 saves under FrmCarFis12 and each fiş type
            ' keeps its own layout.
            Dim save As New SaveRestore(LayoutPath, KulKod)
            save.EventObject(UserCariBakiye1.GridViewCariBakiye, MyBase.Name)
            save.EventObject(GridViewCariFisKalem, MyBase.Name & TipFis.CARFTNO)

            Dim ayar As New ObredexCommon.Obredex.Views.Grid(UserCariBakiye1.GridViewCariBakiye)
            ayar.ListeAyar(50, False)

            Dim gridfis As New ObredexCommon.Obredex.Views.Grid(GridViewCariFisKalem)
            gridfis.VeriListeAyar(50)

            Dim grid As New ObredexCommon.Obredex.Views.Grid(GridViewCariAltToplam)
            grid.ListeAyar(0, False)

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridViewCariFisKalem_CustomColumnDisplayText(
    ByVal sender As System.Object,
    ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) _
    Handles GridViewCariFisKalem.CustomColumnDisplayText
        Try
            ' Blanks CARHARVADETAR when it is null or has year 1900, so a date such as 1900-01-01
            ' shows as empty; any conversion error is swallowed and the default text stays.
            If e.Column.FieldName = "CARHARVADETAR" Then
                e.DisplayText = If((IsDBNull(e.Value) Or e.Value Is Nothing), "", If(CDate(e.Value).Year = 1900, "", e.Value))
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Prepares the form for a new fiş of type fistipno. It clears the header, rebinds an empty
    ''' line grid and then loads the type settings. Those settings have to be in place before the
    ''' title, layout key and GizleGoster use TipFis.
    ''' </summary>
    Sub yenicarifis(ByVal fistipno As Integer)


        Try

            txtCarFisTipi.Text = fistipno.ToString.Trim
            XtraTabControl1.SelectedTabPage = tabFisBilgileri
            txtcarfistar.Focus()

            ' Nothing is saved yet, so delete and print stay off.
            btnSil.Enabled = False
            btnYazdir.Enabled = False

            txtcarfisisykod.Text = Ozellikler.IsyeriKodu
            txtcarfistar.EditValue = CalismaTarihi

            txtcarfisevrakno1.Text = ""
            txtcarfisevrakno2.Text = ""
            txtcarfisevrakno3.Text = ""

            txtcarfiscarkod.Text = ""
            txtcarfiscarunvan.Text = ""

            txtcarfiscarkarsikod.Text = ""
            txtcarfiscarkarsiunvan.Text = ""

            ' Special codes and descriptions start from the ParamList.Cari defaults instead of
            ' blank.
            txtcarfisozkod1.Text = ParamList.Cari.KFisOzelKodOnDegerOzelKod1
            txtcarfisozkod2.Text = ParamList.Cari.KFisOzelKodOnDegerOzelKod2
            txtcarfisozkod3.Text = ParamList.Cari.KFisOzelKodOnDegerOzelKod3


            txtcarfisaciklama1.Text = ParamList.Cari.KFisAciklamaOnDegerAciklama1
            txtcarfisaciklama2.Text = ParamList.Cari.KFisAciklamaOnDegerAciklama2
            txtcarfisaciklama3.Text = ParamList.Cari.KFisAciklamaOnDegerAciklama3

            txtcarfismasmer.Text = ""

            txtcarfishazkod.Text = ""
            txtcarfishaztar.EditValue = Nothing
            txtcarfishaznot.Text = ""

            txtcarfiskontkod.Text = ""
            txtcarfiskonttar.EditValue = Nothing
            txtcarfiskontnot.Text = ""

            txtcarfisonaykod.Text = ""
            txtcarfisonaytar.EditValue = Nothing
            txtcarfisonaynot.Text = ""

            txtcarfisdovtar.EditValue = Nothing
            txtcarfisdovkur.Text = ""
            txtcarfisdovkod.Text = ""
            txtcarfiskartdovtop.Text = ""
            txtcarfisdovtur.Text = ""

            ' Reference numbers restart at "0" rather than empty text.
            txtcarfisrefno.Text = "0"
            txtcarfistrntar.EditValue = Nothing
            txtcarfiskarrefno.Text = "0"
            txtcarfistrnrefno.Text = "0"
            txtcarfismuhrefno.Text = "0"
            txtcarfistrntipi.Checked = False

            txtcarfissevno.Text = KulSevNo.ToString.Trim
            txtcarfiskaynak.EditValue = Moduller.Cari


            ' Called after the account code was cleared above, so the balance panel reloads for an
            ' empty code.
            UserCariBakiye1.Getir(txtcarfiscarkod.Text.Trim)

            GridControl3.DataSource = ""

            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            ' WHERE 1=0 returns no rows but gives the full CARHAR schema. It adds zero
            ' NUMERIC(28,2) CARHARBORC/CARHARALACAK columns and Boolean copies (suffix 2) of the
            ' three flag columns.
            cmd.CommandText = "select *,CAST(0 AS NUMERIC(28,2)) CARHARBORC," & vbNewLine &
             "CAST(0 AS NUMERIC(28,2)) CARHARALACAK," & vbNewLine &
             "CAST(CARHARODENDI AS BIT) AS CARHARODENDI2, CAST(CARHARCSKENDI AS BIT) AS CARHARCSKENDI2," & vbNewLine &
             "CAST(CARHARIADEFLAG AS BIT) AS CARHARIADEFLAG2 from " & SirketName & "..CARHAR WITH(NOLOCK) WHERE 1=0"

            Dim da As New SqlClient.SqlDataAdapter(cmd)
            Dim dt As New DataTable

            da.Fill(dt)
            GridControl1.DataSource = dt

            ' 0 To 100 is inclusive, so 101 blank rows are added.
            For i As Integer = 0 To 100
                GridViewCariFisKalem.AddNewRow()
            Next
            GridViewCariFisKalem.FocusedRowHandle = 0

            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            txtcarfistar.Focus()

            ' This reuses cmd after the connection was closed above.
            Dim fistip As New Manage.ManageFisTip(cmd, fistipno, Moduller.Cari, MasterName)
            TipFis = fistip.ParamFisTip.Cari
            TipGenel = fistip.ParamFisTip.CariGenel


            txtcarfistar.Focus()
            ' For a CARFTKOD of TAH the caption becomes "Cari Fiş (TAH)".
            MyBase.Text = "Cari Fiş (" & TipFis.CARFTKOD.ToString & ")"

            Dim save As New SaveRestore(LayoutPath, KulKod)
            ' Registered again because TipFis now matches fistipno, while the key set in Load used
            ' the earlier TipFis.
            save.EventObject(GridViewCariFisKalem, MyBase.Name & TipFis.CARFTNO)

            GizleGoster()
            bekle = False


        Catch ex As Exception
            ' Closes the connection on failure, since the normal close above may not have been
            ' reached.
            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try



    End Sub

End Class
