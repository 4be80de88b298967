' Loads a stored CARFIS voucher and its CARHAR lines into the form, and keeps the form's layout
' and totals in step with it. EskiCariFis reads the header and lines over the shared connection
' Baglan. It then resolves the voucher type through ManageFisTip into TipFis and TipGenel, and
' only after that calls GizleGoster and the layout restore, which both read those fields.
' CariAltToplam sums the grid lines into a two-row totals table. The cell-change handler sets
' bekle and passes edits to yantopla unless yanbekle is set.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Data.Eta.Manage
Imports ObredexForms
Imports ObredexCommon.Obredex.Data.Eta.Models
Partial Public Class FrmCarFis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills the whole form from the voucher with reference RefNo. If no header row matches, it
    ''' shows a message and returns without loading lines, type data or totals. Any error in the
    ''' outer block closes Baglan and is reported through Msg.Hata.
    ''' </summary>
    Public Sub EskiCariFis(ByVal RefNo As Integer)
        Try
            ' When the permission check returns False, the method leaves before touching the
            ' connection or any control.
            If Yetki.Cari(ObredexCommon.Obredex.Yetki.Cari.EskiCariFis, True) = False Then Exit Sub
            ' An open connection is closed first, so Open never runs on a connection that is
            ' already open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim kmut As SqlCommand = New SqlCommand
            kmut.Connection = Baglan
            kmut.CommandText = "select TOP 1 * from " + ObredexCommon.Islemler.SirketName + "..CARFIS WITH(NOLOCK) WHERE CARFISREFNO=@RefNo"
            kmut.Parameters.AddWithValue("@RefNo", RefNo.ToString())
            Dim ayraccmdreader As SqlDataReader = kmut.ExecuteReader

            If ayraccmdreader.Read = True Then

                txtcarfisrefno.Text = RefNo.ToString()

                ' The string is converted implicitly to Integer, so a non-numeric type value
                ' throws and ends up in the outer Catch. TfVal is kept because ManageFisTip needs
                ' it further down.
                Dim TfVal As Integer = ayraccmdreader("CARFISTIPI").ToString()
                txtCarFisTipi.Text = TfVal
                txtcarfiskaynak.EditValue = ayraccmdreader("CARFISKAYNAK").ToString().Trim()
                txtcarfissevno.Text = ayraccmdreader("CARFISSEVNO").ToString().Trim()
                ' CDate parses the text with the current culture's date rules.
                txtcarfistar.EditValue = CDate(ayraccmdreader("CARFISTAR").ToString().Trim())
                txtcarfisevrakno1.Text = ayraccmdreader("CARFISEVRAKNO1").ToString().Trim()
                txtcarfisevrakno2.Text = ayraccmdreader("CARFISEVRAKNO2").ToString().Trim()
                txtcarfisevrakno3.Text = ayraccmdreader("CARFISEVRAKNO3").ToString().Trim()
                txtcarfiscarkod.Text = ayraccmdreader("CARFISCARKOD").ToString().Trim()
                txtcarfiscarunvan.Text = ayraccmdreader("CARFISCARUNVAN").ToString().Trim()
                txtcarfiscarkarsikod.Text = ayraccmdreader("CARFISCARKARSIKOD").ToString().Trim()
                txtcarfiscarkarsiunvan.Text = ayraccmdreader("CARFISCARKARSIUNVAN").ToString().Trim()
                txtcarfishazkod.Text = ayraccmdreader("CARFISHAZKOD").ToString().Trim()
                txtcarfiskontkod.Text = ayraccmdreader("CARFISKONTKOD").ToString().Trim()
                txtcarfisonaykod.Text = ayraccmdreader("CARFISONAYKOD").ToString().Trim()
                txtcarfishaznot.Text = ayraccmdreader("CARFISHAZNOT").ToString().Trim()
                txtcarfiskontnot.Text = ayraccmdreader("CARFISKONTNOT").ToString().Trim()
                txtcarfisonaynot.Text = ayraccmdreader("CARFISONAYNOT").ToString().Trim()
                ' A stored year of 1900 is shown as an empty editor instead of a date. The same
                ' rule applies to the other three dates below.
                txtcarfishaztar.EditValue = If(CDate(ayraccmdreader("CARFISHAZTAR").ToString().Trim()).Year = 1900, String.Empty, CDate(ayraccmdreader("CARFISHAZTAR").ToString().Trim()))
                txtcarfiskonttar.EditValue = If(CDate(ayraccmdreader("CARFISKONTTAR").ToString().Trim()).Year = 1900, String.Empty, CDate(ayraccmdreader("CARFISKONTTAR").ToString().Trim()))
                txtcarfisonaytar.EditValue = If(CDate(ayraccmdreader("CARFISONAYTAR").ToString().Trim()).Year = 1900, String.Empty, CDate(ayraccmdreader("CARFISONAYTAR").ToString().Trim()))
                txtcarfismasmer.Text = ayraccmdreader("CARFISMASMER").ToString().Trim()
                txtcarfisisykod.Text = ayraccmdreader("CARFISISYKOD").ToString().Trim()
                txtcarfisdovkod.Text = ayraccmdreader("CARFISDOVKOD").ToString().Trim()
                txtcarfisdovtur.Text = ayraccmdreader("CARFISDOVTUR").ToString().Trim()
                txtcarfisdovkur.EditValue = CDec(ayraccmdreader("CARFISDOVKUR").ToString().Trim())
                txtcarfisozkod1.Text = ayraccmdreader("CARFISOZKOD1").ToString().Trim()
                txtcarfisozkod2.Text = ayraccmdreader("CARFISOZKOD2").ToString().Trim()
                txtcarfisozkod3.Text = ayraccmdreader("CARFISOZKOD3").ToString().Trim()
                txtcarfisaciklama1.Text = ayraccmdreader("CARFISACIKLAMA1").ToString().Trim()
                txtcarfisaciklama2.Text = ayraccmdreader("CARFISACIKLAMA2").ToString().Trim()
                txtcarfisaciklama3.Text = ayraccmdreader("CARFISACIKLAMA3").ToString().Trim()
                txtcarfiskarrefno.Text = ayraccmdreader("CARFISKARREFNO").ToString().Trim()
                txtcarfismuhrefno.Text = ayraccmdreader("CARFISMUHREFNO").ToString().Trim()
                txtcarfistrnrefno.Text = ayraccmdreader("CARFISTRNREFNO").ToString().Trim()
                txtcarfisdovtar.Text = If(CDate(ayraccmdreader("CARFISDOVTAR").ToString().Trim()).Year = 1900, String.Empty, CDate(ayraccmdreader("CARFISDOVTAR").ToString().Trim()))
                btnSil.Enabled = True
                btnYazdir.Enabled = True
                ' The date may not change, so the buttons that need a stored voucher follow the ref no. here.
                txtcarfistar_TextChanged(txtcarfistar, EventArgs.Empty)
                ' The reader must be closed before the adapter reuses the command, because a
                ' connection without MARS allows only one open reader.
                ayraccmdreader.Close()

                ' The line query still binds @RefNo from the header query, because the parameters
                ' are not cleared until after Fill. The amount is split by CARHARGCFLAG. Flag '1'
                ' with CARHARTUTAR 250 gives BORC 250 and ALACAK 0, flag '2' gives the reverse,
                ' and any other flag gives 0 in both.
                kmut.CommandText = "Select  CASE WHEN CARHARGCFLAG = '1' THEN CARHARTUTAR ELSE 0 END AS CARHARBORC,
		CASE WHEN CARHARGCFLAG = '2' THEN CARHARTUTAR ELSE 0 END AS CARHARALACAK,
        CAST(CARHARODENDI AS BIT) AS CARHARODENDI2,
        CAST(CARHARCSKENDI AS BIT) AS CARHARCSKENDI2,
        CAST(CARHARIADEFLAG AS BIT) AS CARHARIADEFLAG2, * from " + ObredexCommon.Islemler.SirketName + "..CARHAR WITH(NOLOCK) WHERE CARHARREFNO = @RefNo ORDER BY CARHARSIRANO"

                Dim dta1 As New SqlDataAdapter(kmut)
                Dim dttara1 As New DataTable
                dta1.Fill(dttara1)
                GridControl1.DataSource = dttara1
                ' The loop runs for i = 0 to 100 inclusive, which appends 101 blank rows to the
                ' grid after the loaded lines.
                For i As Integer = 0 To 100
                    Me.GridViewCariFisKalem.AddNewRow()
                Next

                kmut.Parameters.Clear()
                ' The command is handed over with an empty parameter list. TipFis and TipGenel
                ' must be set here before the title, GizleGoster and the layout key read them.
                Dim tipClass = New ManageFisTip(kmut, TfVal, Moduller.Cari, ObredexCommon.Islemler.MasterName)
                TipFis = tipClass.ParamFisTip.Cari
                TipGenel = tipClass.ParamFisTip.CariGenel

                Text = "Cari Fiş (" & TipFis.CARFTKOD.ToString & ")(" & txtcarfisrefno.Text.Trim & ")"
                Try
                    ' Starts at 0, so a source with no match, or a cari type that is not
                    ' counter-cari, shows 0.
                    Dim varKarsiRef As Integer = 0
                    lblKarsiRefTxt.Text = "Kaynak Ref. No"
                    ' With the Cari source, the counter reference is the stored CARFISKARREFNO, but only
                    ' for a cari-to-cari type. Every other type shows 0.
                    If txtcarfiskaynak.EditValue = Moduller.Cari Then
                        lblKarsiRefTxt.Text = "Karşı Ref. No"
                        If (TipGenel.CARGENFTKARSI = 1) Then
                            varKarsiRef = txtcarfiskarrefno.Text
                        Else
                            varKarsiRef = 0
                        End If

                    Else
                        ' The parameter list was emptied above, so @RefNo is added again, this
                        ' time from the reference text box.
                        kmut.Parameters.Clear()
                        kmut.Parameters.AddWithValue("@RefNo", txtcarfisrefno.Text.Trim)
                        Select Case txtcarfiskaynak.EditValue 'FATURA KAYNAKLI İSE .
                            Case Moduller.Fat
                                kmut.CommandText = "SELECT TOP 1 FATFISREFNO AS REFNO FROM " + ObredexCommon.Islemler.SirketName + "..FATFIS WITH(NOLOCK) WHERE FATFISCARREFNO=@RefNo"
                                ayraccmdreader = kmut.ExecuteReader
                            Case Moduller.Irs
                                kmut.CommandText = "SELECT TOP 1 IRSFISREFNO AS REFNO FROM " + ObredexCommon.Islemler.SirketName + "..IRSFIS WITH(NOLOCK) WHERE IRSFISCARREFNO=@RefNo"
                                ayraccmdreader = kmut.ExecuteReader
                            Case Moduller.Ban
                                ' Bank and cash vouchers are not linked by this voucher's own
                                ' reference. They are found through its CARFISTOPREFNO, looked up
                                ' in a subquery.
                                kmut.CommandText = "SELECT TOP 1 BANFISREFNO AS REFNO FROM " + ObredexCommon.Islemler.SirketName + "..BANKAFIS WITH(NOLOCK) WHERE BANFISTOPCARREFNO=(SELECT TOP 1 CARFISTOPREFNO FROM " + ObredexCommon.Islemler.SirketName + "..CARFIS WHERE CARFISREFNO=@RefNo)"
                                ayraccmdreader = kmut.ExecuteReader
                            Case Moduller.Kas
                                kmut.CommandText = "SELECT TOP 1 KASFISREFNO AS REFNO FROM " + ObredexCommon.Islemler.SirketName + "..KASAFIS WITH(NOLOCK) WHERE KASFISTOPCARREFNO=(SELECT TOP 1 CARFISTOPREFNO FROM " + ObredexCommon.Islemler.SirketName + "..CARFIS WHERE CARFISREFNO=@RefNo)"
                                ayraccmdreader = kmut.ExecuteReader

                        End Select
                        ' If the source matches none of the four cases, ayraccmdreader is still
                        ' the header reader closed earlier. IsClosed then skips the read and
                        ' varKarsiRef stays 0.
                        If Not ayraccmdreader.IsClosed AndAlso ayraccmdreader.Read Then
                            varKarsiRef = ayraccmdreader("REFNO").ToString
                            ayraccmdreader.Close()
                        Else
                            ayraccmdreader.Close()
                        End If
                    End If
                    ' Any exception in this inner block is caught without a message. The field
                    ' then keeps the value loaded from CARFISKARREFNO, and loading carries on.
                    txtcarfiskarrefno.Text = varKarsiRef

                Catch ex As Exception

                End Try

            Else
                ayraccmdreader.Close()

                Msg.Mesaj("Fiş Listede Bulunamadı ...", True)

                Exit Sub
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            ' Totals, the layout and visibility are handled only after the connection is closed
            ' and the type fields are set.
            GridViewCariFisKalem.FocusedRowHandle = 0
            CariAltToplam()
            Dim layout As New ObredexCommon.Obredex.Editors.SaveRestore(ObredexCommon.Islemler.LayoutPath, ObredexCommon.Islemler.KulKod)
            ' The layout key combines the form name with CARFTNO, so each voucher type number
            ' saves and restores its own grid layout.
            layout.EventObject(GridViewCariFisKalem, Me.Name & TipFis.CARFTNO)
            GizleGoster()
            UserCariBakiye1.Getir(txtcarfiscarkod.Text.Trim())
            ' Whatever the loading steps did to bekle, it ends False after a successful load.
            bekle = False
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three special-code editors. The clicked editor's Tag goes to the
    ''' picker, and the first selected OzKod is written back into that same editor. Closing the
    ''' dialog without OK leaves the text unchanged.
    ''' </summary>
    Private Sub Txtcarfisozkod1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtcarfisozkod1.ButtonClick, txtcarfisozkod2.ButtonClick, txtcarfisozkod3.ButtonClick
        Try

            Dim frmCari As New FrmListOzkod(TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Tag, Moduller.Cari)

            If frmCari.ShowDialog = DialogResult.OK Then
                TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Text = frmCari.Result(0).OzKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Needs TipGenel to be set. A counter-cari type shows both account codes in the header and
    ''' hides the per-line account columns. A type with CARGENFTNO and CARGENFTKAYONC both 1 does
    ''' the opposite. Every other type shows only the main account.
    ''' </summary>
    Private Sub GizleGoster()
        Try
            ' This branch does not touch the title labels and boxes, so they keep whatever
            ' visibility they already had.
            If TipGenel.CARGENFTKARSI = 1 Then 'Cari Karşı Cari İse
                lblcarkod.Visible = True
                txtcarfiscarkod.Visible = True

                lblkarcarkod.Visible = True
                txtcarfiscarkarsikod.Visible = True

                colCARHARCARKOD.Visible = False
                colCARHARCARUNVAN.Visible = False
                ' Removing the columns from the customization form also stops the user from
                ' bringing them back through the column chooser.
                colCARHARCARKOD.OptionsColumn.ShowInCustomizationForm = False
                colCARHARCARUNVAN.OptionsColumn.ShowInCustomizationForm = False
            Else
                If TipGenel.CARGENFTNO = 1 And TipGenel.CARGENFTKAYONC = 1 Then 'Hareketler İçin Tek Cari Secilecekse
                    lblcarkod.Visible = False
                    txtcarfiscarkod.Visible = False
                    lblcarunvan.Visible = False
                    txtcarfiscarunvan.Visible = False

                    lblkarcarkod.Visible = False
                    txtcarfiscarkarsikod.Visible = False
                    lblkarcarunvan.Visible = False
                    txtcarfiscarkarsiunvan.Visible = False

                    colCARHARCARKOD.Visible = True
                    colCARHARCARUNVAN.Visible = True
                    colCARHARCARKOD.OptionsColumn.ShowInCustomizationForm = True
                    colCARHARCARUNVAN.OptionsColumn.ShowInCustomizationForm = True
                Else 'Cari Karşı Cari değilse.
                    lblcarkod.Visible = True
                    txtcarfiscarkod.Visible = True
                    lblcarunvan.Visible = True
                    txtcarfiscarunvan.Visible = True

                    lblkarcarkod.Visible = False
                    txtcarfiscarkarsikod.Visible = False
                    lblkarcarunvan.Visible = False
                    txtcarfiscarkarsiunvan.Visible = False

                    colCARHARCARKOD.Visible = False
                    colCARHARCARKOD.OptionsColumn.ShowInCustomizationForm = False
                    colCARHARCARUNVAN.Visible = False
                    colCARHARCARUNVAN.OptionsColumn.ShowInCustomizationForm = False
                End If

            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every cell change sets bekle. yantopla runs only while yanbekle is False.
    ''' </summary>
    Private Sub GridView1_CellValueChanged(sender As System.Object, e As CellValueChangedEventArgs) Handles GridViewCariFisKalem.CellValueChanged
        Try
            bekle = True
            If yanbekle = False Then
                yantopla(e)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds dttoplam from the grid rows on every call and binds it to GridControl3. It adds one
    ''' TL row and one currency row, each holding a debit total and a credit total.
    ''' </summary>
    Public Sub CariAltToplam()
        Try
            Dim BorToplam As Decimal = 0
            Dim AlaToplam As Decimal = 0
            Dim BorDovToplam As Decimal = 0
            Dim AlaDovToplam As Decimal = 0

            For x As Integer = 0 To (Me.GridViewCariFisKalem.DataRowCount) - 1
                ' An empty cell, such as a DBNull value whose ToString gives "", counts as 0. Text
                ' that is not numeric makes CDec throw, and the error goes to Msg.Hata.
                Dim Bor As Decimal = If(GridViewCariFisKalem.GetRowCellValue(x, "CARHARBORC").ToString = "", 0, CDec(GridViewCariFisKalem.GetRowCellValue(x, "CARHARBORC").ToString))
                Dim Alacak As Decimal = If(GridViewCariFisKalem.GetRowCellValue(x, "CARHARALACAK").ToString = "", 0, CDec(GridViewCariFisKalem.GetRowCellValue(x, "CARHARALACAK").ToString))
                Dim DovTutar As Decimal = If(GridViewCariFisKalem.GetRowCellValue(x, "CARHARDOVTUTAR").ToString = "", 0, CDec(GridViewCariFisKalem.GetRowCellValue(x, "CARHARDOVTUTAR").ToString))

                BorToplam = System.Decimal.Add(BorToplam, Bor)
                AlaToplam = System.Decimal.Add(AlaToplam, Alacak)
                ' The currency amount goes to the debit side only when the line has a nonzero
                ' debit. Otherwise it goes to the credit side. For example, a line with BORC 100
                ' and DOVTUTAR 3 adds 3 to BorDovToplam. A line with BORC 0, ALACAK 50 and
                ' DOVTUTAR 2 adds 2 to AlaDovToplam.
                If Bor <> 0 Then
                    BorDovToplam = System.Decimal.Add(BorDovToplam, DovTutar)
                Else
                    AlaDovToplam = System.Decimal.Add(AlaDovToplam, DovTutar)
                End If


            Next

            dttoplam.Rows.Clear()
            ' Totals are stored as text formatted for the current culture: two decimals for TL and
            ' four for the currency row. For example, 1234.5 becomes "1,234.50" under en-US.
            Dim rowt1() As Object = {"TL", BorToplam.ToString("n2"), AlaToplam.ToString("n2")}
            Dim rowt2() As Object = {"Döviz", BorDovToplam.ToString("n4"), AlaDovToplam.ToString("n4")}
            dttoplam.Rows.Add(rowt1)
            dttoplam.Rows.Add(rowt2)
            GridControl3.DataSource = dttoplam
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
