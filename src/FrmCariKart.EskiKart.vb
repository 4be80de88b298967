' Loads an existing account card, looked up by its code, into this form, either as a
' customer/supplier card (the Cari module, CARKART table and CAR-prefixed columns) or as a
' prospective card (the Crm module, SATKART table and SAT-prefixed columns). After a
' read-permission check, every query runs on the shared Baglan connection and Komut command. One
' @carkod parameter is added once and reused while CommandText is swapped from query to query. The
' main row must exist before any follow-up query runs: identity number, payment settings, logo,
' supplier list, first-sample flag and addresses. Each reader is closed before the next
' ExecuteReader on the same connection, and the final cleanup closes the connection and resets the
' tabs and flags.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.DirectoryServices.ActiveDirectory
Imports DevExpress.CodeParser
Imports System.Security
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.TemplatedControlDrawing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraExport.Helpers
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.Charts.Native
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.Utils.Extensions
Imports DevExpress.Pdf.ContentGeneration
Imports DevExpress.Office.History
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Menu
Imports System.Net.Mail
Imports System.Diagnostics.CodeAnalysis
Imports System.Drawing.Printing
Imports DortaNex.CariKart.MyClasses
Imports ObredexCommon
Imports ObredexCommon.Formlar
Imports ObredexCommon.Mesajlar
Imports ObredexCommon.Obredex.Data
Imports ObredexComponents
Imports ObredexComponents.Gridler

Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' carkod is the card's key, matched against CARKOD in the Cari module or SATKOD in the Crm
    ''' module; any other module value skips every query and only runs the cleanup at the end.
    ''' </summary>
    Sub Eski_carkart(carkod As String)

        Try
            ' Cari cards need the card-read permission and Crm cards need the prospective-card
            ' read permission; a failed check returns before any connection is opened.
            If modul = Obredex.Enums.Moduller.Cari Then
                If Not Yetki.Cari(Obredex.Yetki.Cari.KartOkuma, True) Then Return
            ElseIf modul = Obredex.Enums.Moduller.Crm Then
                If Not Yetki.Cari(Obredex.Yetki.Cari.PotansiyelKartOkuma, True) Then Return
            End If

            ' These three hold the address numbers read from the main row as trimmed text.
            Dim caradresno As String = ""
            Dim caryazismaadresno As String = ""
            Dim caririsaliyeadresno As String = ""

            Dim dt As New DataTable

            If modul = Obredex.Enums.Moduller.Cari Then

                ' The connection is closed first if already open, so Open never runs on an open
                ' connection.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim selectcommand As New SqlCommand("select * FROM " & Islemler.SirketName & "..CARKART WHERE CARKOD=@carkod", Baglan)
                selectcommand.Parameters.AddWithValue("@carkod", carkod)
                dt = DataFill.Datatable(selectcommand)

                ' The whole card row found by this first query becomes the address grid's data
                ' source; the row is read again below through a reader for the individual fields.
                GridViewAdresler.GridControl.DataSource = dt

            ElseIf modul = Obredex.Enums.Moduller.Crm Then

                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Komut.Connection = Baglan
                Dim selectcommand As New SqlCommand("select * FROM " & Islemler.SirketName & "..SATKART WHERE SATKOD=@carkod", Baglan)
                selectcommand.Parameters.AddWithValue("@carkod", carkod)
                dt = DataFill.Datatable(selectcommand)

                GridViewAdresler.GridControl.DataSource = dt

            End If

            ' Both branches reset the connection the same way and differ only in table and key
            ' column; WITH(NOLOCK) lets the read proceed without waiting on row locks.
            If modul = Obredex.Enums.Moduller.Cari Then
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Komut.Connection = Baglan
                Komut.CommandText = "select * FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE CARKOD=@carkod"
            ElseIf modul = Obredex.Enums.Moduller.Crm Then
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Komut.Connection = Baglan
                Komut.CommandText = "select * FROM " & Islemler.SirketName & "..SATKART WITH(NOLOCK) WHERE SATKOD=@carkod"
            End If

            ' Komut is shared, so its old parameters are dropped; the single @carkod added here
            ' stays on the command and is reused by every later query in this method.
            Komut.Parameters.Clear()
            Komut.Parameters.AddWithValue("@carkod", carkod)
            Dim dr As SqlDataReader = Komut.ExecuteReader
            ' Fields are filled only when a row with this code exists; otherwise execution skips
            ' to the cleanup below and the form keeps its current contents.
            If dr.Read = True Then
                If modul = Obredex.Enums.Moduller.Cari Then
                    ' Cari mode marks the card as an existing customer card, clears Potkart and
                    ' locks the code box so the loaded key can't be edited.
                    txtdurum.Text = "Eski Cari Kartı"
                    Me.Text = "Cari Kartı"
                    Potkart = False
                    txtsatkod.Properties.ReadOnly = True

                    txtsatkod.Text = dr("CARKOD").ToString.Trim
                    txtsatunvan.Text = dr("CARUNVAN").ToString.Trim
                    txtsatunvan2.Text = dr("CARUNVAN2").ToString.Trim
                    txtsatunvan3.Text = dr("CARUNVAN3").ToString.Trim
                    txtsatyetkili.Text = dr("CARYETKILI").ToString.Trim
                    txtsatyetkili2.Text = dr("CARYETKILI2").ToString.Trim
                    txtsatyetkili3.Text = dr("CARYETKILI3").ToString.Trim
                    txtsatozkod1.Text = dr("CAROZKOD1").ToString.Trim
                    txtsatozkod2.Text = dr("CAROZKOD2").ToString.Trim
                    txtsatozkod3.Text = dr("CAROZKOD3").ToString.Trim
                    txtsatozkod4.Text = dr("CAROZKOD4").ToString.Trim
                    txtsatozkod5.Text = dr("CAROZKOD5").ToString.Trim
                    txtsataciklama1.Text = dr("CARACIK1").ToString.Trim
                    txtsataciklama2.Text = dr("CARACIK2").ToString.Trim
                    txtsataciklama3.Text = dr("CARACIK3").ToString.Trim
                    txtsataciklama4.Text = dr("CARACIK4").ToString.Trim
                    txtsataciklama5.Text = dr("CARACIK5").ToString.Trim
                    txtsatvergidaire.Text = dr("CARVERDAIRE").ToString.Trim
                    txtsatvergino.Text = dr("CARVERHESNO").ToString.Trim
                    txtsatsevno.Text = dr("CARSEVNO").ToString.Trim
                    txtOzelKartNo.Text = dr("CAROZELKARTNO").ToString.Trim
                    txtsatasgrupkodu.Text = dr("CARGRUPKODU").ToString.Trim
                    txtcarsektorgrupkodu.Text = dr("CARSEKTORKODU").ToString.Trim
                    txtcarbolgegrupkodu.Text = dr("CARBOLGEKODU").ToString.Trim
                    txtcargrup.Text = dr("CARGRUPKOD").ToString.Trim
                    txtekchar1.Text = dr("CAREKCHAR1").ToString.Trim
                    txtmuhkodu.Text = dr("CARMUHKODU").ToString.Trim
                    caryazismaadresno = dr("CARYAZADRNO").ToString.Trim
                    caradresno = dr("CARFATADRNO").ToString.Trim
                    caririsaliyeadresno = dr("CARIRSADRNO").ToString.Trim

                    ' CDbl then CStr re-renders the limit without fixed decimals. A stored 1500.00
                    ' shows as 1500, unlike the two-decimal "n2" amounts below. Parsing uses the
                    ' current culture, the same one ToString produced.
                    txtsatkredilimit.Text = CStr(CDbl(dr("CARKREDILIMIT").ToString.Trim))
                    txtsatrisklimit.Text = CStr(CDbl(dr("CARRISKLIMIT").ToString.Trim))

                    ' Amounts go through CDec on the raw column value and are shown with two
                    ' decimals in the current culture, e.g. 1234.5 becomes "1,234.50" under en-US;
                    ' a NULL value raises an exception that the outer Catch reports.
                    txtteminat.Text = CDec(dr("CARTEMINATTUT")).ToString("n2")
                    txtsatuyari.Text = dr("CARUYARI").ToString.Trim
                    ' Only a stored 1 checks the blacklist box; 0 or any other number leaves it
                    ' unchecked.
                    chksatkaraliste.Checked = CInt(dr("CARKARALISTEFLAG")) = 1
                    txtsatkarauyari.Text = dr("CARKARALISTEACK").ToString.Trim
                    ' The flag is mapped to text: 0 gives "İzin Verme", 1 gives "İzin Ver", and
                    ' any other value, such as 2, gives "Uyar".
                    txtpotcalflag.Text = If(CInt(dr("CARCALFLAG")) = 0, "İzin Verme", If(CInt(dr("CARCALFLAG")) = 1, "İzin Ver", "Uyar"))
                    txtborc.Text = CDec(dr("CARBORCTOP")).ToString("n2")
                    txtalacak.Text = CDec(dr("CARALACAKTOP")).ToString("n2")
                    txtbakiye.Text = CDec(dr("CARBAKIYE")).ToString("n2")
                    ' These editors receive the raw column values rather than trimmed strings, so
                    ' the lookup editors match on the stored value and its type.
                    txtcaryazisma.EditValue = dr("CARYAZADRNO")
                    txtcarfatura.EditValue = dr("CARFATADRNO")
                    txtcarirs.EditValue = dr("CARIRSADRNO")

                    txtSatIskYuz.Text = CDec(dr("CARISKYUZ")).ToString("n2")
                    txtSatAlisFiyNo.Text = dr("CARSTKALISFIYNO").ToString.Trim
                    txtSatSatisFiyNo.Text = dr("CARSTKSATISFIYNO").ToString.Trim
                    txtSatFiyListesi.Text = dr("CARLISFIYNO").ToString.Trim
                    txtSatDovKod.Text = dr("CARDOVKOD1").ToString.Trim
                    txtSatDovTur.Text = dr("CARDOVTUR1").ToString.Trim

                    ' Company type, application type, scenario, period type and sending method are
                    ' also bound from raw values; these e-document fields are set only in this
                    ' Cari branch.
                    txtFirmaTipi.EditValue = dr("CAREKINT2")
                    txtUygulamaTipi.EditValue = dr("CAREFATFLAG")
                    txtSenaryoTipi.EditValue = dr("CAREFATSENARYO")
                    txtFatEPosta.Text = dr("CAREFATEMAIL").ToString.Trim
                    ' A date whose year is 1900 is shown as empty: a stored 1900-01-01 gives "",
                    ' while 2021-03-15 stays a date. CObj gives both If branches the common type
                    ' Object.
                    txtEFatGecTar.EditValue = If(CDate(dr("CAREKDATE1").ToString.Trim).Year = 1900, "", CObj(CDate(dr("CAREKDATE1").ToString.Trim)))
                    txtIrsEPosta.Text = dr("CAREKCHAR2").ToString.Trim
                    txtEIrsGecTar.EditValue = If(CDate(dr("CAREKDATE2").ToString.Trim).Year = 1900, "", CObj(CDate(dr("CAREKDATE2").ToString.Trim)))
                    txtEFatDonemTip.EditValue = dr("CAREFATDONEMTIP")
                    txtGonderimSekli.EditValue = dr("CAREKINT1")

                    txtodemegun.EditValue = dr("CARMUAFGUN")
                    ' The reader has to be closed before the next ExecuteReader on this
                    ' connection; the Crm check right after it is false in this branch.
                    dr.Close()
                End If

                If modul = Obredex.Enums.Moduller.Crm Then
                    ' The status label follows _PotType; a value other than Musteri or Tedarikci
                    ' leaves txtdurum unchanged.
                    If _PotType = PotType.Musteri Then
                        txtdurum.Text = "Eski Potansiyel Müşteri Adayı"
                    ElseIf _PotType = PotType.Tedarikci Then
                        txtdurum.Text = "Eski Potansiyel Tedarikçi Adayı"
                    End If
                    ' Crm mode sets Potkart, locks the code box and enables the delete button,
                    ' which this method does not touch in the Cari branch.
                    Potkart = True
                    txtsatkod.Properties.ReadOnly = True
                    btnSil.Enabled = True

                    txtsatkod.Text = dr("SATKOD").ToString.Trim
                    txtsatunvan.Text = dr("SATUNVAN").ToString.Trim
                    txtsatunvan2.Text = dr("SATUNVAN2").ToString.Trim
                    txtsatunvan3.Text = dr("SATUNVAN3").ToString.Trim
                    txtsatyetkili.Text = dr("SATYETKILI").ToString.Trim
                    txtsatyetkili2.Text = dr("SATYETKILI2").ToString.Trim
                    txtsatyetkili3.Text = dr("SATYETKILI3").ToString.Trim
                    txtsatozkod1.Text = dr("SATOZKOD1").ToString.Trim
                    txtsatozkod2.Text = dr("SATOZKOD2").ToString.Trim
                    txtsatozkod3.Text = dr("SATOZKOD3").ToString.Trim
                    txtsatozkod4.Text = dr("SATOZKOD4").ToString.Trim
                    txtsatozkod5.Text = dr("SATOZKOD5").ToString.Trim
                    txtsataciklama1.Text = dr("SATACIK1").ToString.Trim
                    txtsataciklama2.Text = dr("SATACIK2").ToString.Trim
                    txtsataciklama3.Text = dr("SATACIK3").ToString.Trim
                    txtsataciklama4.Text = dr("SATACIK4").ToString.Trim
                    txtsataciklama5.Text = dr("SATACIK5").ToString.Trim
                    txtsatvergidaire.Text = dr("SATVERDAIRE").ToString.Trim
                    txtsatvergino.Text = dr("SATVERHESNO").ToString.Trim
                    txtsatsevno.Text = dr("SATSEVNO").ToString.Trim
                    txtOzelKartNo.Text = dr("SATOZELKARTNO").ToString.Trim
                    txtsatasgrupkodu.Text = dr("SATGRUPKODU").ToString.Trim
                    txtcarsektorgrupkodu.Text = dr("SATSEKTORKODU").ToString.Trim
                    txtcarbolgegrupkodu.Text = dr("SATBOLGEKODU").ToString.Trim
                    txtcargrup.Text = dr("SATGRUPKOD").ToString.Trim
                    txtekchar1.Text = dr("SATEKCHAR1").ToString.Trim
                    txtmuhkodu.Text = dr("SATMUHKODU").ToString.Trim
                    caryazismaadresno = dr("SATYAZADRNO").ToString.Trim
                    caradresno = dr("SATFATADRNO").ToString.Trim
                    caririsaliyeadresno = dr("SATIRSADRNO").ToString.Trim

                    ' The same CDbl-then-CStr rendering as the Cari limits applies, so stored
                    ' trailing zero decimals are not shown.
                    txtsatkredilimit.Text = CStr(CDbl(dr("SATKREDILIMIT").ToString.Trim))
                    txtsatrisklimit.Text = CStr(CDbl(dr("SATRISKLIMIT").ToString.Trim))

                    txtteminat.Text = CDec(dr("SATTEMINATTUT")).ToString("n2")
                    txtsatuyari.Text = dr("SATUYARI").ToString.Trim
                    chksatkaraliste.Checked = CInt(dr("SATKARALISTEFLAG")) = 1
                    txtsatkarauyari.Text = dr("SATKARALISTEACK").ToString.Trim
                    txtpotcalflag.Text = If(CInt(dr("SATCALFLAG")) = 0, "İzin Verme", If(CInt(dr("SATCALFLAG")) = 1, "İzin Ver", "Uyar"))

                    txtborc.Text = CDec(dr("SATBORCTOP")).ToString("n2")
                    txtalacak.Text = CDec(dr("SATALACAKTOP")).ToString("n2")
                    txtbakiye.Text = CDec(dr("SATBAKIYE")).ToString("n2")
                    txtcaryazisma.EditValue = dr("SATYAZADRNO")
                    txtcarfatura.EditValue = dr("SATFATADRNO")
                    txtcarirs.EditValue = dr("SATIRSADRNO")


                    txtSatIskYuz.Text = CDec(dr("SATISKYUZ")).ToString("n2")
                    txtSatAlisFiyNo.Text = dr("SATSTKALISFIYNO").ToString.Trim
                    txtSatSatisFiyNo.Text = dr("SATSTKSATISFIYNO").ToString.Trim
                    txtSatFiyListesi.Text = dr("SATLISFIYNO").ToString.Trim
                    txtSatDovKod.Text = dr("SATDOVKOD1").ToString.Trim
                    txtSatDovTur.Text = dr("SATDOVTUR1").ToString.Trim
                    ' Unlike the Cari branch, no e-invoice or e-dispatch fields are assigned here,
                    ' so those editors keep whatever values they held before.
                    txtFirmaTipi.EditValue = dr("SATEKINT2")
                    txtodemegun.EditValue = dr("SATMUAFGUN")
                    dr.Close()
                End If

                ' From here on both modules share the same queries, told apart by modul, which
                ' goes into the SQL text as a number, while the code still comes from the @carkod
                ' parameter. TOP 1 takes the first identity number, and a missing row clears the
                ' box.
                Komut.CommandText = "SELECT TOP 1 KIMMERNISNO FROM " & Islemler.SirketName & "..KIMLIKLER WHERE KIMMODUL='" & modul & "' AND KIMKONU=1 and KIMKOD=@carkod"
                dr = Komut.ExecuteReader
                If dr.Read Then
                    txtsattcno.Text = dr("KIMMERNISNO").ToString.Trim
                    dr.Close()
                Else
                    txtsattcno.Text = ""
                    dr.Close()
                End If

                ' The payment-method text is the MUHKONTROL row with ITEMNO 2 and ISLEM 7 for this
                ' card; if none exists, the box is blanked.
                Komut.CommandText = "select TOP 1 MUHKONTSTR FROM " & Islemler.SirketName & "..MUHKONTROL WHERE MUHKONTMODUL='" & modul & "' AND MUHKONTKONU=1 AND MUHKONTTIP=1 AND MUHKONTITEMNO=2 AND MUHKONTISLEM=7 AND MUHKONTKOD=@carkod"
                dr = Komut.ExecuteReader
                If dr.Read Then
                    txtodemesekli.Text = dr("MUHKONTSTR").ToString.Trim
                    dr.Close()
                Else
                    txtodemesekli.Text = ""
                    dr.Close()
                End If
                dr.Close()

                ' Delivery uses ITEMNO 3 of the same setting group and falls back to 0 when no row
                ' exists.
                Komut.CommandText = "select TOP 1 MUHKONTINT FROM " & Islemler.SirketName & "..MUHKONTROL WHERE MUHKONTMODUL='" & modul & "' AND MUHKONTKONU=1 AND MUHKONTTIP=1 AND MUHKONTITEMNO=3 AND MUHKONTISLEM=7 AND MUHKONTKOD=@carkod"
                dr = Komut.ExecuteReader
                If dr.Read Then
                    txtteslimat.EditValue = dr("MUHKONTINT").ToString.Trim
                    dr.Close()
                Else
                    txtteslimat.EditValue = 0
                    dr.Close()
                End If

                ' Each ISLEM 1 row marks one allowed payment option, and its MUHKONTITEMNO is the
                ' 1-based position in the checklist. The adapter reuses Komut, so it uses the same
                ' connection and @carkod.
                Komut.CommandText = "select MUHKONTITEMNO,MUHKONTINT from " & Islemler.SirketName & "..MUHKONTROL WHERE MUHKONTMODUL='" & modul & "' AND MUHKONTKOD=@carkod AND MUHKONTISLEM=1"
                Dim da As New SqlDataAdapter(Komut)
                Dim dt1 As New DataTable
                da.Fill(dt1)

                ' Every item is cleared first so checks from a previously loaded card don't carry
                ' over; zero rows therefore leaves all items unchecked.
                chkodemesekli.UnCheckAll()
                ' Exactly five rows checks every item at once.
                If dt1.Rows.Count = 5 Then
                    chkodemesekli.CheckAll()
                ElseIf dt1.Rows.Count = 0 Then

                Else

                    ' Otherwise each item number is converted to a 0-based index, e.g. rows with
                    ' ITEMNO 2 and 4 check indexes 1 and 3.
                    For i As Integer = 0 To dt1.Rows.Count - 1
                        Dim itemno As Integer = CInt(dt1.Rows(i)("MUHKONTITEMNO").ToString.Trim)
                        chkodemesekli.SetItemChecked(itemno - 1, True)
                    Next
                End If

                ' The payment note comes from ITEMNO 4; Nothing empties the editor when no row
                ' exists.
                Komut.CommandText = "select TOP 1 MUHKONTSTR FROM " & Islemler.SirketName & "..MUHKONTROL WHERE MUHKONTMODUL='" & modul & "' AND MUHKONTKONU=1 AND MUHKONTTIP=1 AND MUHKONTITEMNO=4 AND MUHKONTISLEM=7 AND MUHKONTKOD=@carkod"
                dr = Komut.ExecuteReader
                If dr.Read Then
                    txtodemenotu.EditValue = dr("MUHKONTSTR").ToString.Trim
                    dr.Close()
                Else
                    txtodemenotu.EditValue = Nothing
                    dr.Close()
                End If

                Dim RESIM As Byte()
                Dim resimm As Image
                ' The logo is loaded in its own Try, so bad or unreadable image bytes fall back to
                ' the placeholder picture instead of aborting the whole card load.
                Try
                    Komut.CommandText = "SELECT TOP 1 RESIMDETAY FROM " & Islemler.SirketName & "..RESIMLER WHERE RESIMMODUL='" & modul & "' AND RESIMKONU=1 AND RESIMTIP=1 AND RESIMKOD=@carkod AND RESIMITEMNO=1"
                    dr = Komut.ExecuteReader
                    If dr.Read Then
                        RESIM = CType(dr("RESIMDETAY"), Byte())
                        ' Image.FromStream needs its stream to stay open for the image's lifetime,
                        ' so the MemoryStream is deliberately not disposed here.
                        Dim mstream As New MemoryStream(RESIM)
                        resimm = Image.FromStream(mstream)
                        txtlogo.Image = resimm
                        dr.Close()
                    Else
                        txtlogo.Image = My.Resources.Resources.ResimYok
                        dr.Close()
                    End If
                Catch ex As Exception
                    txtlogo.Image = My.Resources.Resources.ResimYok
                    dr.Close()
                End Try

                ' Supplier rows linked to this card are loaded in STKTEDSIRANO order and bound to
                ' the supplier grid.
                Komut.CommandText = "SELECT * from " & Islemler.SirketName & "..STKTEDARIK WHERE STKTEDCARKOD=@carkod ORDER BY STKTEDSIRANO"
                Dim Tedarikadptr As New SqlDataAdapter(Komut)
                Dim Tedarikdtbl As New DataTable
                Tedarikadptr.Fill(Tedarikdtbl)
                gridTedarik.DataSource = Tedarikdtbl

                ' TOP 1 means the loop body runs at most once. The checkbox is reset first and is
                ' set only when that row's GENKONU is 1 and its GENINT is exactly "1".
                Komut.CommandText = "SELECT TOP 1 * FROM " & Islemler.SirketName & "..TCARGENEL WITH(NOLOCK) WHERE GENCARKOD=@carkod"
                dr = Komut.ExecuteReader
                chkIlkNumuneKontrolu.Checked = False
                Do While dr.Read
                    If 1 = CInt(dr("GENKONU").ToString) Then
                        chkIlkNumuneKontrolu.Checked = If(dr("GENINT").ToString = "1", True, False)
                    End If
                Loop
                dr.Close()
                ' The loop runs for 0 through 10, so 11 blank new rows are appended to the
                ' supplier view, and focus is then moved to its first row.
                For i As Integer = 0 To 10
                    gridViewTedarik.AddNewRow()
                Next
                gridViewTedarik.FocusedRowHandle = 0


                ' One output row is produced per BASLIKTAN heading with BASKONU 41, in BASITEMNO
                ' order. The heading list always uses the Cari module number, even for Crm cards.
                ' Each column is a correlated subquery taking the first ADRESLER match on code,
                ' item number and the current modul, so a heading with no stored address yields a
                ' row of NULLs.
                Komut.CommandText = "declare @kod VARCHAR(MAX)
                    set @kod=@carkod
                    SELECT BASKOD AS 'BASLIK',
                    (SELECT top 1 ADRTIP FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'ADRTIP',
                    (SELECT top 1 ADRYETKILI FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Yetkili',
                    (SELECT top 1 ADRADRES1 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Adres 1',
                    (SELECT top 1 ADRADRES2 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Adres 2',
                    (SELECT top 1 ADRADRES3 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Adres 3',
                    (SELECT top 1 ADRPOSTAKOD FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Posta Kodu',
                    (SELECT top 1 ADRULKE FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Ülke',
                    (SELECT top 1 ADRIL FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'İl',
                    (SELECT top 1 ADRILCE FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'İlçe',
                    (SELECT top 1 ADRTEL1 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Telefon 1',
                    (SELECT top 1 ADRTEL2 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Telefon 2',
                    (SELECT top 1 ADRTEL3 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Telefon 3',
                    (SELECT top 1 ADRFAX1 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Fax 1',
                    (SELECT top 1 ADRFAX2 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Fax 2',
                    (SELECT top 1 ADRFAX3 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Fax 3',
                    (SELECT top 1 ADREMAIL1 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'E-Mail 1',
                    (SELECT top 1 ADREMAIL2 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'E-Mail 2',
                    (SELECT top 1 ADREMAIL3 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'E-Mail 3',
                    (SELECT top 1 ADRURL1 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Web 1',
                    (SELECT top 1 ADRURL2 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Web 2',
                    (SELECT top 1 ADRURL3 FROM " & ISLEMLER.SirketName & "..ADRESLER WITH(NOLOCK) WHERE  ADRKOD1=@KOD AND ADRITEMNO=BASITEMNO AND ADRMODUL='" & modul & "') As 'Web 3'
                    FROM " & Islemler.SirketName & "..BASLIKTAN WHERE BASLIKTAN.BASMODUL='" & Obredex.Enums.Moduller.Cari & "'AND BASLIKTAN.BASKONU=41 ORDER BY BASITEMNO"
                ' The address table is bound to GridControl1 as a fresh DataTable on every load.
                Dim adaptr As New SqlDataAdapter(Komut)
                Dim dtbl As New DataTable
                adaptr.Fill(dtbl)
                GridControl1.DataSource = dtbl

            End If

            ' Cleanup runs only after a successful load; clearing Parameters keeps the @carkod
            ' added above from reaching the next user of the shared Komut.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Komut.Parameters.Clear()
            ' The form always reopens on the contact tab and the account-statement tab, whatever
            ' was selected before.
            Me.XtraTabControl1.SelectedTabPage = Me.tabIletisim
            Me.XtraTabControl2.SelectedTabPage = Me.tabHesapDokumu
            ' imagechange is reset after the logo assignment above, and Bekle is cleared last; if
            ' an exception occurs, both keep their earlier values.
            imagechange = False
            txtsatkod.Focus()
            Bekle = False

        Catch ex As Exception
            ' Any failure, such as a conversion error on a NULL column, ends here, and the
            ' remaining loading steps and the cleanup above are skipped.
            Msg.Hata(ex)
        End Try

    End Sub

End Class
