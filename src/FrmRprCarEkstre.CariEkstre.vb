' Builds a per-account statement for current accounts. CariEkstreGetir turns the checked module,
' transaction-kind and slip-type lists, the card status boxes and the user boxes into extra SQL
' filters. It runs one query that returns, for each account, a carried-forward row, the detail
' rows in the date range and a closing total row. It then adds running local and foreign-currency
' balances in memory and drops accounts whose closing balance sign is not selected. The other
' handlers set the shared Bekle flag when a criterion changes, so closing asks for confirmation,
' and they toggle the export and print buttons or check and clear whole lists.
Imports ObredexCommon
Imports ObredexCommon.Islemler
Imports ObredexCommon.FisHelper
Imports ObredexComponents
Imports ObredexForms
Imports ObredexFaturaForms
Imports ObredexMuhasebeForms
Imports ObredexCrmForms
Imports ObredexOrderForms
Imports ObredexStokForms
Imports ObredexBankaForms
Imports ObredexKasaForms
Imports ObredexServicesForms

Partial Public Class FrmRprCarEkstre
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Cari Ekstre"
    ''' <summary>
    ''' Builds the extra WHERE text, runs the statement query, binds the result to GridControl1,
    ''' fills BAKIYE and DOVBAKIYE row by row, filters accounts by closing-balance sign, and finally
    ''' switches to the report and detail tabs.
    ''' </summary>
    Sub CariEkstreGetir()
        ' Collects the Value of every checked module item into an IN list, e.g. checked values 1
        ' and 3 give " AND CARHARKAYNAK IN (1,3) " once the trailing comma is cut.
        Dim SatirWhere As String = " AND CARHARKAYNAK IN ("
        Dim SayacSatir As Integer = 0
        For i = 0 To chkModuller.ItemCount - 1
            If chkModuller.GetItemChecked(i) Then
                SatirWhere += CType(chkModuller.Items(i), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString + ","
                SayacSatir += 1
            End If
        Next
        ' With nothing checked the condition becomes 1=0, so the query returns no rows instead of
        ' producing an empty IN (), which would be a syntax error.
        If SayacSatir = 0 Then
            SatirWhere = " AND 1=0 "
        Else
            If SatirWhere.EndsWith(",") Then SatirWhere = SatirWhere.Substring(0, SatirWhere.Length - 1)
            SatirWhere += ") "
        End If


        ' The counter is reused for the next list, so it must be reset here, or a checked module
        ' would count as a checked transaction kind.
        SayacSatir = 0
        SatirWhere += " AND CARHARISTIPNO IN ("
        For i = 0 To CheckedListBoxIslemCinsi.ItemCount - 1
            If CheckedListBoxIslemCinsi.GetItemChecked(i) Then
                SatirWhere += CType(CheckedListBoxIslemCinsi.Items(i), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString + ","
                SayacSatir += 1
            End If
        Next
        ' The same empty-list rule applies here. The whole string is replaced, so earlier clauses
        ' are dropped, but 1=0 still yields no rows.
        If SayacSatir = 0 Then
            SatirWhere = " AND 1=0 "
        Else
            If SatirWhere.EndsWith(",") Then SatirWhere = SatirWhere.Substring(0, SatirWhere.Length - 1)
            SatirWhere += ") "
        End If
        SayacSatir = 0
        ' The third list filters by slip type and follows the same pattern: comma-joined values,
        ' trailing comma trimmed, 1=0 when none is checked.
        SatirWhere += " AND CARHARTIPI IN ("
        For i = 0 To CheckedListBoxFisTipleri.ItemCount - 1
            If CheckedListBoxFisTipleri.GetItemChecked(i) Then
                SatirWhere += CType(CheckedListBoxFisTipleri.Items(i), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString + ","
                SayacSatir += 1
            End If
        Next
        If SayacSatir = 0 Then
            SatirWhere = " AND 1=0 "
        Else
            If SatirWhere.EndsWith(",") Then SatirWhere = SatirWhere.Substring(0, SatirWhere.Length - 1)
            SatirWhere += ") "
        End If
        ' Card status filter: both boxes give flags 0, 1 and 2; only the non-working box gives 0;
        ' only the working box gives 1 and 2. With neither checked, no CARCALFLAG condition is
        ' added.
        If (chkCalisanKartlar.Checked And chkCalismayanKartlar.Checked) Then
            SatirWhere += " AND CARCALFLAG IN (0,1,2) "
        ElseIf (chkCalisanKartlar.Checked = False And chkCalismayanKartlar.Checked) Then
            SatirWhere += " AND CARCALFLAG IN (0) "
        ElseIf (chkCalisanKartlar.Checked And chkCalismayanKartlar.Checked = False) Then
            SatirWhere += " AND CARCALFLAG IN (1,2) "
        End If
        ' The user filters compare against the SIRKETLOG columns from the LEFT JOIN, so when a
        ' filter is set, rows without a matching log entry drop out.
        If txtEkleyen.Text <> "" Then
            SatirWhere &= " AND SIRLOGILKKULKOD=@PEKLEYEN "
        End If

        If txtGuncelleyen.Text <> "" Then
            SatirWhere &= " AND SIRLOGSONKULKOD=@PGUNCELLEYEN "
        End If
        ' The restriction text from Kisit.ModulKontrol is appended verbatim after SatirWhere
        ' inside the EKSTRE CTE's WHERE.
        Dim KisitKosulu As String = Kisit.ModulKontrol(Obredex.Enums.Moduller.Cari, 1)
        tabKriterler.Focus()

        ' The shared connection is closed first if already open, so Open never fails on an open
        ' connection.
        If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Baglan.Open()
        Dim mySqlCommand As New SqlClient.SqlCommand
        mySqlCommand.Connection = Baglan
        ' The EKSTRE CTE joins movements, cards and slips and numbers each account's movements by
        ' date, KAYONC and reference, giving the ID column. Three UNION ALL parts follow: a
        ' carried-forward row with ID 0, the detail rows with their numbered IDs, and a total row
        ' with ID 9999999999. Ordering by account and ID therefore puts each account's
        ' carried-forward row first and its total last. A date whose year is 1900 is treated as an
        ' open bound, and an empty code parameter turns each BETWEEN into a match on the column
        ' itself.
        mySqlCommand.CommandText = "
DECLARE
@CARKOD VARCHAR(40),@CARKOD2 VARCHAR(40),
@OZKOD1 VARCHAR(40),@OZKOD21 VARCHAR(40),
@OZKOD2 VARCHAR(40),@OZKOD22 VARCHAR(40),
@OZKOD3 VARCHAR(40),@OZKOD23 VARCHAR(40),
@OZKOD4 VARCHAR(40),@OZKOD24 VARCHAR(40),
@OZKOD5 VARCHAR(40),@OZKOD25 VARCHAR(40),
@ILKTAR DATETIME,@SONTAR DATETIME
SET @CARKOD=@PCARKOD
SET @CARKOD2=@PCARKOD2
SET @OZKOD1=@POZKOD1
SET @OZKOD21=@POZKOD21
SET @OZKOD2=@POZKOD2
SET @OZKOD22=@POZKOD22
SET @OZKOD3=@POZKOD3
SET @OZKOD23=@POZKOD23
SET @OZKOD4=@POZKOD4
SET @OZKOD24=@POZKOD24
SET @OZKOD5=@POZKOD5
SET @OZKOD25=@POZKOD25
SET @ILKTAR='" & If(txtIlkTar.EditValue Is Nothing, "", CDate(txtIlkTar.EditValue).ToString("yyyyMMdd")) & "'
SET @SONTAR='" & If(txtSonTar.EditValue Is Nothing, "", CDate(txtSonTar.EditValue).ToString("yyyyMMdd")) & "';

WITH EKSTRE AS (
select ROW_NUMBER() OVER(PARTITION by CARHARCARKOD ORDER BY CARHARCARKOD,CARHARTAR,CARHARKAYONC,CARHARREFNO) AS ID,
* 
FROM 
    " & Islemler.SirketName & "..CARHAR WITH(NOLOCK)
    INNER JOIN " & Islemler.SirketName & "..CARKART WITH(NOLOCK) ON CARKOD=CARHARCARKOD
    INNER JOIN " & Islemler.SirketName & "..CARFIS WITH(NOLOCK) ON CARFISREFNO=CARHARREFNO
    LEFT JOIN " & Islemler.SirketName & "..SIRKETLOG  WITH(NOLOCK)
        ON CARFISREFNO=SIRLOGKYTREFNO 
        AND SIRLOGMODUL='" & Obredex.Enums.Moduller.Cari & "' 
        AND SIRLOGKYTTIPI='" & Obredex.Enums.LogKytTipi.CariFish & "' 
        AND SIRLOGKONU='" & Obredex.Enums.LogKonu.Ekleme & "'
WHERE
(CARHARCARKOD BETWEEN CASE WHEN ISNULL(@CARKOD,'')='' THEN CARHARCARKOD ELSE @CARKOD END AND CASE WHEN ISNULL(@CARKOD2,'')='' THEN CARHARCARKOD ELSE @CARKOD2 END) AND
(CAROZKOD1 BETWEEN CASE WHEN ISNULL(@OZKOD1,'')='' THEN CAROZKOD1 ELSE @OZKOD1 END AND CASE WHEN ISNULL(@OZKOD21,'')='' THEN CAROZKOD1 ELSE @OZKOD21 END) AND
(CAROZKOD2 BETWEEN CASE WHEN ISNULL(@OZKOD2,'')='' THEN CAROZKOD2 ELSE @OZKOD2 END AND CASE WHEN ISNULL(@OZKOD22,'')='' THEN CAROZKOD2 ELSE @OZKOD22 END) AND
(CAROZKOD3 BETWEEN CASE WHEN ISNULL(@OZKOD3,'')='' THEN CAROZKOD3 ELSE @OZKOD3 END AND CASE WHEN ISNULL(@OZKOD23,'')='' THEN CAROZKOD3 ELSE @OZKOD23 END) AND
(CAROZKOD4 BETWEEN CASE WHEN ISNULL(@OZKOD4,'')='' THEN CAROZKOD4 ELSE @OZKOD4 END AND CASE WHEN ISNULL(@OZKOD24,'')='' THEN CAROZKOD4 ELSE @OZKOD24 END) AND
(CAROZKOD5 BETWEEN CASE WHEN ISNULL(@OZKOD5,'')='' THEN CAROZKOD5 ELSE @OZKOD5 END AND CASE WHEN ISNULL(@OZKOD25,'')='' THEN CAROZKOD5 ELSE @OZKOD25 END)
" & SatirWhere & KisitKosulu & "
)

SELECT
* FROM (
SELECT ID,TARIH,
CASE WHEN MAX(BORC)>=0 THEN MAX(BORC) ELSE MAX(BORC)*-1 END BORCTUTAR,
CASE WHEN MAX(ALACAK)>=0 THEN MAX(ALACAK) ELSE MAX(ALACAK)*-1 END ALACAKTUTAR,
CASE WHEN MAX(DOVBORC)>=0 THEN MAX(DOVBORC) ELSE MAX(DOVBORC)*-1 END DOVBORCTUTAR,
CASE WHEN MAX(DOVALACAK)>=0 THEN MAX(DOVALACAK) ELSE MAX(DOVALACAK)*-1 END DOVALACAKTUTAR,
CARHARCARKOD, CARHARCARUNVAN,@ILKTAR AS CARHARTAR,CARHARKAYONC,0 AS CARHARREFNO,
0 AS CARHARTIPI,'' CARHAREVRAKNO,'' CARHARACIKLAMA,'' CARHARACIKLAMA1,'' CARHARACIKLAMA2,'' CARHARACIKLAMA3,
'' CARHAROZKOD,'' CARHARVADETAR,'' CARHARMASMER,'' CARHARDOVKOD,0 AS CARHARKAYNAK,'' CARHARISTIPNO,'' CARHARISTIPKOD,
'' CARFISOZKOD1,'' CARFISOZKOD2,'' CARFISOZKOD3,
'' CARFISACIKLAMA1,'' CARFISACIKLAMA2,'' CARFISACIKLAMA3,'' CARFISEVRAKNO1,'' CARFISEVRAKNO2,'' CARFISEVRAKNO3,'' SIRLOGILKKULKOD,'' SIRLOGILKTAR,'' SIRLOGSONKULKOD,'' SIRLOGSONTAR,
0 AS CARHARDOVKUR,'' CARHARDOVTUR,0 AS CARHARDOVTUTAR

FROM (
SELECT  0 AS ID,'Nakli Yekun' AS TARIH,0 AS CARHARKAYONC,CARHARCARKOD,CARUNVAN CARHARCARUNVAN,
ISNULL((SELECT  SUM(CARHARTUTAR)  D FROM EKSTRE S WHERE S.CARHARCARKOD=F.CARHARCARKOD AND S.CARHARGCFLAG=1 AND S.CARHARTAR<CASE YEAR(@ILKTAR) WHEN 1900 THEN S.CARHARTAR ELSE @ILKTAR END ),0) BORC,
ISNULL((SELECT  SUM(CARHARTUTAR)  D FROM EKSTRE S WHERE S.CARHARCARKOD=F.CARHARCARKOD AND S.CARHARGCFLAG=2 AND S.CARHARTAR<CASE YEAR(@ILKTAR) WHEN 1900 THEN S.CARHARTAR ELSE @ILKTAR END ),0) ALACAK,
ISNULL((SELECT  SUM(CARHARDOVTUTAR)  D FROM EKSTRE S WHERE S.CARHARCARKOD=F.CARHARCARKOD AND S.CARHARGCFLAG=1 AND S.CARHARTAR<CASE YEAR(@ILKTAR) WHEN 1900 THEN S.CARHARTAR ELSE @ILKTAR END ),0) DOVBORC,
ISNULL((SELECT  SUM(CARHARDOVTUTAR)  D FROM EKSTRE S WHERE S.CARHARCARKOD=F.CARHARCARKOD AND S.CARHARGCFLAG=2 AND S.CARHARTAR<CASE YEAR(@ILKTAR) WHEN 1900 THEN S.CARHARTAR ELSE @ILKTAR END ),0) DOVALACAK
FROM EKSTRE F GROUP BY F.CARHARCARKOD,F.CARUNVAN,CARHARGCFLAG)SS GROUP BY ID,TARIH,CARHARCARKOD,CARHARCARUNVAN,CARHARKAYONC

UNION ALL

SELECT ID, CONVERT(VARCHAR(10),CARHARTAR,104) AS TARIH,
CASE WHEN CARHARGCFLAG=1 THEN CARHARTUTAR ELSE 0 END BORCTUTAR,
CASE WHEN CARHARGCFLAG=2 THEN CARHARTUTAR ELSE 0 END ALACAKTUTAR,
CASE WHEN CARHARGCFLAG=1 THEN CARHARDOVTUTAR ELSE 0 END DOVBORCTUTAR,
CASE WHEN CARHARGCFLAG=2 THEN CARHARDOVTUTAR ELSE 0 END DOVALACAKTUTAR,
CARHARCARKOD,CARUNVAN CARHARCARUNVAN,CARHARTAR,CARHARKAYONC,CARHARREFNO,CARHARTIPI,CARHAREVRAKNO,CARHARACIKLAMA,CARHARACIKLAMA1,CARHARACIKLAMA2,CARHARACIKLAMA3,
CARHAROZKOD,CASE WHEN YEAR(CARHARVADETAR)=1900 then '' else CONVERT(VARCHAR(10),CARHARVADETAR,104) end CARHARVADETAR,
CARHARMASMER,CARHARDOVKOD,CARHARKAYNAK,CARHARISTIPNO,CARHARISTIPKOD,CARFISOZKOD1,CARFISOZKOD2,CARFISOZKOD3,
CARFISACIKLAMA1,CARFISACIKLAMA2,CARFISACIKLAMA3,CARFISEVRAKNO1,CARFISEVRAKNO2,CARFISEVRAKNO3,SIRLOGILKKULKOD,SIRLOGILKTAR,SIRLOGSONKULKOD,SIRLOGSONTAR,
CARHARDOVKUR,CARHARDOVTUR,CARHARDOVTUTAR

FROM EKSTRE LIST
WHERE (CAST(CARHARTAR AS DATE) BETWEEN CASE YEAR(@ILKTAR) WHEN 1900 THEN CARHARTAR ELSE @ILKTAR END AND CASE YEAR(@SONTAR)  WHEN 1900 THEN CARHARTAR ELSE @SONTAR END)

UNION ALL

SELECT ID,TARIH,
CASE WHEN MAX(BORC)>=0 THEN MAX(BORC) ELSE MAX(BORC) *-1 END BORCTUTAR,
CASE WHEN MAX(ALACAK)>=0 THEN MAX(ALACAK) ELSE MAX(ALACAK)*-1 END ALACAKTUTAR,
CASE WHEN MAX(DOVBORC)>=0 THEN MAX(DOVBORC) ELSE MAX(DOVBORC) *-1 END DOVBORCTUTAR,
CASE WHEN MAX(DOVALACAK)>=0 THEN MAX(DOVALACAK) ELSE MAX(DOVALACAK)*-1 END DOVALACAKTUTAR,


CARHARCARKOD,CARHARCARUNVAN,@ILKTAR AS CARHARTAR,CARHARKAYONC,0 AS CARHARREFNO,
0 AS CARHARTIPI,'' CARHAREVRAKNO,'' CARHARACIKLAMA,'' CARHARACIKLAMA1,'' CARHARACIKLAMA2,'' CARHARACIKLAMA3,
'' CARHAROZKOD,'' CARHARVADETAR,'' CARHARMASMER,'' CARHARDOVKOD,0 AS CARHARKAYNAK ,'' CARHARISTIPNO,'' CARHARISTIPKOD,
'' CARFISOZKOD1,'' CARFISOZKOD2,'' CARFISOZKOD3,
'' CARFISACIKLAMA1,'' CARFISACIKLAMA2,'' CARFISACIKLAMA3,'' CARFISEVRAKNO1,'' CARFISEVRAKNO2,'' CARFISEVRAKNO3,'' SIRLOGILKKULKOD,'' SIRLOGILKTAR,'' SIRLOGSONKULKOD,'' SIRLOGSONTAR
,0 AS CARHARDOVKUR,'' CARHARDOVTUR,0 AS CARHARDOVTUTAR
 FROM (
SELECT  9999999999 AS ID,'Toplam' AS TARIH,99 AS CARHARKAYONC,CARHARCARKOD,CARUNVAN CARHARCARUNVAN,
ISNULL((SELECT SUM(CARHARTUTAR) D FROM EKSTRE S WHERE S.CARHARCARKOD=F.CARHARCARKOD AND S.CARHARGCFLAG=1 AND S.CARHARTAR<=CASE YEAR(@SONTAR) WHEN 1900 THEN S.CARHARTAR ELSE @SONTAR END ),0) as BORC,
ISNULL((SELECT SUM(CARHARTUTAR) D FROM EKSTRE S WHERE S.CARHARCARKOD=F.CARHARCARKOD AND S.CARHARGCFLAG=2 AND S.CARHARTAR<=CASE YEAR(@SONTAR) WHEN 1900 THEN S.CARHARTAR ELSE @SONTAR END ),0) AS ALACAK,
ISNULL((SELECT SUM(CARHARDOVTUTAR) D FROM EKSTRE S WHERE S.CARHARCARKOD=F.CARHARCARKOD AND S.CARHARGCFLAG=1 AND S.CARHARTAR<=CASE YEAR(@SONTAR) WHEN 1900 THEN S.CARHARTAR ELSE @SONTAR END ),0) AS DOVBORC,
ISNULL((SELECT SUM(CARHARDOVTUTAR) D FROM EKSTRE S WHERE S.CARHARCARKOD=F.CARHARCARKOD AND S.CARHARGCFLAG=2 AND S.CARHARTAR<=CASE YEAR(@SONTAR) WHEN 1900 THEN S.CARHARTAR ELSE @SONTAR END ),0) AS DOVALACAK
FROM EKSTRE F GROUP BY F.CARHARCARKOD,F.CARUNVAN,CARHARGCFLAG)SS GROUP BY ID,TARIH,CARHARCARKOD,CARHARCARUNVAN,CARHARKAYONC
  )MM ORDER BY CARHARCARKOD,ID,CARHARTAR,CARHARKAYONC"
        ' Trimmed text goes in as parameters. An empty box leaves its side of the range open
        ' through the ISNULL(...,'')='' checks in the query.
        mySqlCommand.Parameters.AddWithValue("@PCARKOD", txtCarKod.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@PCARKOD2", txtCarKod2.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@POZKOD1", txtOzelKod11.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@POZKOD21", txtOzelKod21.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@POZKOD2", txtOzelKod12.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@POZKOD22", txtOzelKod22.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@POZKOD3", txtOzelKod13.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@POZKOD23", txtOzelKod23.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@POZKOD4", txtOzelKod14.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@POZKOD24", txtOzelKod24.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@POZKOD5", txtOzelKod15.Text.Trim)
        mySqlCommand.Parameters.AddWithValue("@POZKOD25", txtOzelKod25.Text.Trim)
        ' These two parameters are always added, but the query uses them only when the matching
        ' clause was appended above.
        mySqlCommand.Parameters.AddWithValue("@PEKLEYEN", txtEkleyen.Text)
        mySqlCommand.Parameters.AddWithValue("@PGUNCELLEYEN", txtGuncelleyen.Text)


        ' Fill runs the whole query into a new table that becomes the grid source.
        Dim mySqlDataAdapter As New SqlClient.SqlDataAdapter(mySqlCommand)
        Dim MyDataTable As New DataTable
        mySqlDataAdapter.Fill(MyDataTable)
        GridControl1.DataSource = MyDataTable
        ' The balance columns exist only in memory and are computed below, not by the query.
        MyDataTable.Columns.Add("BAKIYE", GetType(Decimal))
        MyDataTable.Columns.Add("DOVBAKIYE", GetType(Decimal))

        ' The grid's row count gates the balance loop, so an empty result skips it.
        If GridViewDetay.RowCount <> 0 Then
            Dim newTarih As String = ""
            ' Rows arrive ordered so that each account block starts with its carried-forward row.
            ' A detail row therefore always has a previous row in the same account to read its
            ' balance from.
            For s As Integer = 0 To MyDataTable.Rows.Count - 1
                newTarih = MyDataTable(s)("TARIH".Trim)
                Dim BORCTUTAR As Decimal = MyDataTable(s)("BORCTUTAR")
                Dim ALACAKTUTAR As Decimal = MyDataTable(s)("ALACAKTUTAR")
                Dim DOVBORCTUTAR As Decimal = MyDataTable(s)("DOVBORCTUTAR")
                Dim DOVALACAKTUTAR As Decimal = MyDataTable(s)("DOVALACAKTUTAR")
                ' Carried-forward and total rows take their own net amount rather than a running
                ' sum. A total row nets every movement up to the end date, independent of the rows
                ' above it.
                If newTarih = "Toplam" Or newTarih = "Nakli Yekun" Then
                    MyDataTable(s)("BAKIYE") = BORCTUTAR - ALACAKTUTAR
                    MyDataTable(s)("DOVBAKIYE") = DOVBORCTUTAR - DOVALACAKTUTAR
                Else
                    ' Running balance example: a carried-forward row with 500 debit and 200 credit
                    ' gives 300. A next row with 100 debit gives 400, and then 50 credit gives
                    ' 350. DOVBAKIYE follows the same steps with the foreign-currency amounts.
                    Dim selectTotal As Decimal = MyDataTable(s - 1)("BAKIYE")
                    MyDataTable(s)("BAKIYE") = (BORCTUTAR - ALACAKTUTAR) + selectTotal

                    Dim selectTotal1 As Decimal = MyDataTable(s - 1)("DOVBAKIYE")
                    MyDataTable(s)("DOVBAKIYE") = (DOVBORCTUTAR - DOVALACAKTUTAR) + selectTotal1
                End If


            Next
        End If

        ' The balance boxes keep the accounts whose closing balance is a debit, a credit or zero.
        For Each Toplam In MyDataTable.Select("TARIH='Toplam'")
            ' Each account has one total row, and its BAKIYE sign picks which box decides whether
            ' the account stays.
            Dim Bakiye As Decimal = Toplam("BAKIYE"), Kod = Toplam("CARHARCARKOD")
            ' Example: a balance of 150 is kept only when chkBorcBakiyesi is checked, -80 needs
            ' chkAlacakBakiyesi, and 0 needs chkBakiyesizler.
            If Not If(Bakiye > 0, chkBorcBakiyesi.Checked, If(Bakiye < 0, chkAlacakBakiyesi.Checked, chkBakiyesizler.Checked)) Then
                ' Every row of the rejected account is removed, including its carried-forward and
                ' detail rows. Select() returns an array, so removing rows does not disturb this
                ' loop.
                For Each Satir In MyDataTable.Select().Where(Function(r) r("CARHARCARKOD").Equals(Kod))
                    MyDataTable.Rows.Remove(Satir)
                Next
            End If
        Next

        ' Moves the user from the criteria tab to the report's detail page after loading.
        XtraTabControl1.SelectedTabPage = tabRapor
        XtraTabControl2.SelectedTabPage = tabDetay
    End Sub


    ''' <summary>
    ''' Opens the export dialog on the detail grid view with the report title. Any error is shown
    ''' through Msg.Hata.
    ''' </summary>
    Private Sub btnDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisaVer.ItemClick
        Try
            Dim ExportAc = New ObredexForms.FrmExport(GridViewDetay, "Cari Ekstre")
            ExportAc.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Export and print are disabled when returning to the criteria tab. On any other tab they are
    ''' enabled only if the grid has rows; otherwise they keep their current state.
    ''' </summary>
    Private Sub XtraTabControl1_SelectedPageChanging(sender As Object, e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles XtraTabControl1.SelectedPageChanging
        Try
            Select Case e.Page.Name
                Case tabKriterler.Name ' Kriterlere Dön
                    btnDisaVer.Enabled = False
                    btnYazdir.Enabled = False

                Case Else
                    If GridViewDetay.RowCount > 0 Then
                        btnDisaVer.Enabled = True
                        btnYazdir.Enabled = True
                    End If

            End Select
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' When Bekle is set, closing asks the user first, and the form stays open unless the answer is
    ''' OK. Without Bekle, it closes directly.
    ''' </summary>
    Private Sub FrmRprCarEkstre_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Bekle Then
                If Msg.Sor(Msg.AskClose, True) = DialogResult.OK Then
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
    ''' Any edit to a code, title, date or user box sets Bekle, so a later close asks for
    ''' confirmation.
    ''' </summary>
    Private Sub txtOzelKod15_TextChanged(sender As Object, e As EventArgs) Handles txtOzelKod15.TextChanged, txtOzelKod14.TextChanged,
          txtOzelKod13.TextChanged, txtOzelKod12.TextChanged, txtOzelKod11.TextChanged, txtOzelKod21.TextChanged, txtOzelKod22.TextChanged,
        txtOzelKod23.TextChanged, txtOzelKod24.TextChanged, txtOzelKod25.TextChanged, txtCarKod.TextChanged, txtCarKod2.TextChanged, txtCarUnvan.TextChanged,
          txtCarUnvan2.TextChanged, txtIlkTar.TextChanged, txtSonTar.TextChanged, txtEkleyen.TextChanged, txtGuncelleyen.TextChanged
        Try
            Bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checking or unchecking an item in any of the three filter lists also sets Bekle.
    ''' </summary>
    Private Sub CheckedListBoxFisTipleri_CheckMemberChanged(sender As Object, e As EventArgs) Handles CheckedListBoxFisTipleri.ItemCheck, chkModuller.ItemCheck, CheckedListBoxIslemCinsi.ItemCheck
        Try
            Bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Card status and balance option boxes; any change marks the form as changed.
    ''' </summary>
    Private Sub chkBakiyesizler_CheckedChanged(sender As Object, e As EventArgs) Handles chkCalisanKartlar.CheckedChanged, chkCalismayanKartlar.CheckedChanged,
            chkBakiyesizler.CheckedChanged, chkBorcBakiyesi.CheckedChanged, chkAlacakBakiyesi.CheckedChanged
        Try
            Bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves both buttons and branches on the item Tag, checking or clearing every
    ''' slip-type item. Each change fires ItemCheck, which sets Bekle.
    ''' </summary>
    Private Sub btnFisTipiTumIsaretle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFisTipiTumKaldir.ItemClick, btnFisTipiTumIsaretle.ItemClick
        Try
            If e.Item.Tag = "FisTipiIsaretle" Then
                For i = 0 To CheckedListBoxFisTipleri.Items.Count - 1
                    CheckedListBoxFisTipleri.SetItemChecked(i, True)
                Next
            ElseIf e.Item.Tag = "FisTipiKaldir" Then
                For i = 0 To CheckedListBoxFisTipleri.Items.Count - 1
                    CheckedListBoxFisTipleri.SetItemChecked(i, False)
                Next
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the slip-type handler, but on the transaction-kind list with its own Tag values.
    ''' </summary>
    Private Sub btnIslemTipiTumIsaretle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnIslemTipiTumKaldir.ItemClick, btnIslemTipiTumIsaretle.ItemClick
        Try
            If e.Item.Tag = "IslemCinsiIsaretle" Then
                For i = 0 To CheckedListBoxIslemCinsi.Items.Count - 1
                    CheckedListBoxIslemCinsi.SetItemChecked(i, True)
                Next
            ElseIf e.Item.Tag = "IslemCinsiKaldir" Then
                For i = 0 To CheckedListBoxIslemCinsi.Items.Count - 1
                    CheckedListBoxIslemCinsi.SetItemChecked(i, False)
                Next
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region

End Class
