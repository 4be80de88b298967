' Fills the account card form's activity, document and other tabs from the database when the user
' opens them. Each loader closes and reopens the shared Baglan connection, runs its query, binds
' the resulting DataTable to a grid or lookup, and closes the connection again. The tab-change
' handler calls the matching loader every time a page is selected, so each visit re-queries the
' data. The card code typed in txtsatkod is the key that filters both the activities and the
' documents.
Imports System.Data.SqlClient
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex.Enums

Partial Public Class FrmCariKart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Does nothing when the card code is blank, so the activity grid keeps whatever it showed
    ''' before.
    ''' </summary>
    Public Sub AktiviteGetir()
        If txtsatkod.Text.Trim <> "" Then
            ' Closing first means Open never runs on a connection that a previous call left open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Baglan

            ' The innermost UNION ALL joins TEKAKT to the TEKAKTILG assignments of the user or the
            ' user's department, with one branch per module. Quote modules drop activities whose
            ' latest status is Kazanıldı or Kaybedildi. The Musteri_Adayi branch needs an existing
            ' SATKART row and excludes Oluşturuldu and Nitelikli statuses. The Servis branch needs
            ' a nonzero reference number. The middle SELECT derives a type label, the party name
            ' and CARKOD per module, a count of TEKAKTACIK comments, and address fields from
            ' address item 1. The outer filter keeps rows whose derived CARKOD equals the card
            ' code.
            cmd.CommandText = "SELECT * FROM (SELECT distinct case
when TEKAKTMODUL=" & Moduller.Teklif & " then 'Teklif'
when TEKAKTMODUL=" & Moduller.ObredexTeklif & " then 'Obredex Teklif'
when TEKAKTMODUL=" & Moduller.Servis_Teklifi & " then 'Servis Teklif'
when TEKAKTMODUL=" & Moduller.Musteri_Adayi & " THEN 'Müşteri Adayı'
when TEKAKTMODUL=" & Moduller.SatinalmaTeklifi & " THEN 'Satınalma Teklifi'
when TEKAKTMODUL=" & Moduller.Servis & " THEN 'Servis'
when TEKAKTMODUL=" & Moduller.Musteriler & " THEN 'Müşteri' else '' end as 'AKTTIP',
CASE WHEN TEKAKTMODUL=" & Moduller.Musteriler & " THEN (SELECT CARUNVAN FROM CARKART WHERE CARKOD=TEKAKTKOD) 
WHEN TEKAKTMODUL=" & Moduller.Musteri_Adayi & " AND ISNULL(TEKAKTREFNO,0)<>0 THEN (SELECT TOP 1 SATUNVAN FROM SATKART WHERE SATKOD=(SELECT SATTEKFISCARKOD  FROM SATTEKFIS WHERE SATTEKFISID=TEKAKTREFNO))
WHEN TEKAKTMODUL=" & Moduller.ObredexTeklif & " THEN (SELECT TEKFISCARUNVAN FROM TMACTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
WHEN TEKAKTMODUL=" & Moduller.Teklif & " THEN (SELECT TEKFISCARUNVAN FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
WHEN TEKAKTMODUL=" & Moduller.Servis_Teklifi & " THEN (SELECT TEKFISCARUNVAN FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
WHEN TEKAKTMODUL=" & Moduller.Musteri_Adayi & " AND ISNULL(TEKAKTREFNO,0)=0 THEN (SELECT TOP 1 SATUNVAN FROM SATKART WHERE SATKOD=TEKAKTKOD)
WHEN TEKAKTMODUL=" & Moduller.Servis & " THEN (SELECT CARUNVAN FROM CARKART WHERE CARKOD=(SELECT SERCARKOD  FROM TSERVIS WHERE SERID=TEKAKTREFNO))
        ELSE NULL 
    END AS CARUNVAN,
	CASE 
    WHEN TEKAKTMODUL = " & Moduller.Musteriler & " 
        THEN (SELECT CARKOD FROM CARKART WHERE CARKOD = TEKAKTKOD)

    WHEN TEKAKTMODUL = " & Moduller.Musteri_Adayi & " 
         AND ISNULL(TEKAKTREFNO,0)<>0 
        THEN (SELECT TOP 1 SATKOD FROM SATKART WHERE SATKOD = 
                 (SELECT SATTEKFISCARKOD FROM SATTEKFIS WHERE SATTEKFISID = TEKAKTREFNO))

    WHEN TEKAKTMODUL = " & Moduller.ObredexTeklif & " 
        THEN (SELECT TEKFISCARKOD FROM TMACTEKFIS WITH(NOLOCK) WHERE TEKFISID = TEKAKTREFNO)

    WHEN TEKAKTMODUL = " & Moduller.Teklif & " 
        THEN (SELECT TEKFISCARKOD FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID = TEKAKTREFNO)

    WHEN TEKAKTMODUL = " & Moduller.Servis_Teklifi & " 
        THEN (SELECT TEKFISCARKOD FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID = TEKAKTREFNO)

    WHEN TEKAKTMODUL = " & Moduller.Musteri_Adayi & " 
         AND ISNULL(TEKAKTREFNO,0)=0 
        THEN (SELECT TOP 1 SATKOD FROM SATKART WHERE SATKOD = TEKAKTKOD)

    WHEN TEKAKTMODUL = " & Moduller.Servis & " 
        THEN (SELECT SERCARKOD FROM TSERVIS WHERE SERID = TEKAKTREFNO)

    ELSE NULL
END AS CARKOD,


(select COUNT(*) from TEKAKTACIK F WHERE F.TEKACIKKOD=TEKAKTKOD AND F.TEKACIKREFNO=TEKAKTREFNO AND F.TEKACIKSIRANO=TEKAKTSIRANO) AS YORUM,

    -- Yeni adres bilgileri
    (SELECT ADRIL FROM ADRESLER 
     WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRIL,
    (SELECT ADRULKE FROM ADRESLER 
     WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRULKE,
    (SELECT ADRILCE FROM ADRESLER 
     WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRILCE,
* FROM 

(select * FROM TEKAKT INNER JOIN 

(select TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO from TEKAKTILG WHERE  (TEKAKTILGSATKOD like @KULKOD OR (SELECT KULDEPARTMAN FROM " & MasterName & "..TKULDETAY WHERE 1=" & ObredexCommon.Obredex.Params.ParamList.CRM.GDepartmanAktiviteGor & " AND KULKOD COLLATE Turkish_CI_AS=TEKAKTILGSATKOD)=@KULDEPARTMAN) AND 
(SELECT TOP 1 TEKAKTDURUMU FROM TEKAKT WHERE TEKAKTREFNO=TEKAKTILGREFNO  AND TEKAKTSIRANO=(SELECT MAX(TEKAKTSIRANO) FROM TEKAKT WHERE TEKAKTSIRANO=TEKAKTILGSIRANO AND TEKAKTKOD=TEKAKTILGKOD AND TEKAKTMODUL=TEKAKTILGMODUL AND TEKAKTREFNO=TEKAKTILGREFNO)) NOT IN ('Kazanıldı','Kaybedildi'))SS
ON SS.TEKAKTILGREFNO=TEKAKTREFNO AND SS.TEKAKTILGSIRANO=TEKAKTSIRANO WHERE  TEKAKTMODUL IN (" & Moduller.Teklif & "," & Moduller.SatinalmaTeklifi & "," & Moduller.Servis_Teklifi & "," & Moduller.ObredexTeklif & ") 
UNION ALL

SELECT * FROM TEKAKT INNER JOIN 
(SELECT TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO FROM TEKAKTILG WHERE (TEKAKTILGSATKOD LIKE @KULKOD OR (SELECT KULDEPARTMAN FROM " & MasterName & "..TKULDETAY WHERE 1=" & ObredexCommon.Obredex.Params.ParamList.CRM.GDepartmanAktiviteGor & " AND KULKOD COLLATE Turkish_CI_AS=TEKAKTILGSATKOD)=@KULDEPARTMAN) AND TEKAKTILGKOD<>'')SS
ON TEKAKTKOD=SS.TEKAKTILGKOD AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=" & Moduller.Musteri_Adayi & " 
AND ISNULL((SELECT SATKOD FROM SATKART WHERE SATKOD =TEKAKTKOD),'')<>''  AND (TEKAKTDURUMU NOT LIKE '%Oluşturuldu%' and TEKAKTDURUMU NOT LIKE '%Nitelikli%')
UNION ALL
SELECT * FROM TEKAKT INNER JOIN 
(SELECT TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO FROM TEKAKTILG WHERE (TEKAKTILGSATKOD LIKE @KULKOD OR (SELECT KULDEPARTMAN FROM " & MasterName & "..TKULDETAY WHERE 1=" & ObredexCommon.Obredex.Params.ParamList.CRM.GDepartmanAktiviteGor & " AND KULKOD COLLATE Turkish_CI_AS=TEKAKTILGSATKOD)=@KULDEPARTMAN) AND TEKAKTILGREFNO<>0)SS
ON TEKAKTREFNO=SS.TEKAKTILGREFNO AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=" & Moduller.Servis & " 
UNION ALL
SELECT * FROM TEKAKT INNER JOIN 
(SELECT TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO FROM TEKAKTILG WHERE (TEKAKTILGSATKOD LIKE @KULKOD OR (SELECT KULDEPARTMAN FROM " & MasterName & "..TKULDETAY WHERE 1=" & ObredexCommon.Obredex.Params.ParamList.CRM.GDepartmanAktiviteGor & " AND KULKOD COLLATE Turkish_CI_AS=TEKAKTILGSATKOD)=@KULDEPARTMAN) AND TEKAKTILGKOD<>'')SS
ON TEKAKTKOD=SS.TEKAKTILGKOD AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=" & Moduller.Musteriler & " )A)X WHERE X.CARKOD = @CARKOD  AND X.TEKAKTDURUMU NOT LIKE '%Oluşturuldu%' AND  X.TEKAKTDURUMU NOT LIKE '%Güncellendi%'"
            ' When KULACIKLAMA1 is "1", the value "%" makes the LIKE match every sales code, so
            ' the user sees everyone's activities. Otherwise LIKE compares with the user's own
            ' code, as text, and has no wildcard.
            cmd.Parameters.AddWithValue("@KULKOD", If(KulInfo.KULACIKLAMA1 = "1", "%", CStr(KulKod)))
            ' The department subquery only returns a row when the GDepartmanAktiviteGor parameter
            ' is 1, because it is built into the WHERE as "1=value". With any other value the
            ' comparison is NULL, so only the @KULKOD match selects rows. A Nothing department
            ' becomes an empty string, so the parameter always has a value.
            cmd.Parameters.AddWithValue("@KULDEPARTMAN", If(KulDepartman, ""))
            ' The card code is matched against the derived CARKOD column, not against TEKAKTKOD,
            ' so it finds rows whose party is reached through a quote or service reference.
            cmd.Parameters.AddWithValue("@CARKOD", txtsatkod.Text.Trim)
            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            ' The grid is bound to a new DataTable on each call, so rows from a previous card are
            ' replaced.
            GridControl6.DataSource = dt


            ' If the query throws before this point, the connection stays open here. The tab
            ' handler's Catch closes it.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()

        End If
    End Sub
    ''' <summary>
    ''' Loads the document types defined for the current module into the type lookup, sorted by
    ''' name, and the card's documents into the list.
    ''' </summary>
    Public Sub DokumanGetir()
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Baglan
            ' The card code is read once so that the document query uses the same trimmed value.
            Dim kartKodu As String = txtsatkod.Text.Trim

            ' The types are filtered by the form's modul value and sorted by DOKTIPADI, so the
            ' lookup lists them alphabetically.
            cmd.CommandText = "select * from " & MasterName & "..DOKUMANTIP WHERE DOKTIPMODUL='" & modul & "' ORDER BY DOKTIPADI"
            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            txtdoktip.Properties.DataSource = dt
            ' The lookup stores DOKTIPID as its value and shows DOKTIPADI to the user.
            txtdoktip.Properties.ValueMember = "DOKTIPID"
            txtdoktip.Properties.DisplayMember = "DOKTIPADI"

            ' The documents attached to this card, for the list below the form.
            cmd.CommandText = "SELECT * FROM " & MasterName & "..DOKUMAN WHERE DOKMODUL=@MODUL AND DOKKOD1=@KOD ORDER BY DOKID"
            ' The adapter keeps cmd as its select command, so changing CommandText and adding
            ' these parameters makes the next Fill run the document query.
            cmd.Parameters.AddWithValue("@MODUL", CInt(modul))
            cmd.Parameters.AddWithValue("@KOD", kartKodu)
            Dim dtListe As New DataTable
            ' A separate DataTable is used so that the type lookup keeps its own data source.
            da.Fill(dtListe)
            GridControl2.DataSource = dtListe

            If Baglan.State = ConnectionState.Open Then Baglan.Close()


        Catch ex As Exception
            ' Any failure while opening, querying or binding is reported through Msg.Hata, and no
            ' grid is updated after the failing step.
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each tab's data loads on demand when the page becomes selected, not when the form opens.
    ''' </summary>
    Private Sub XtraTabControl1_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        Try
            ' Pages are matched by their Name, so renaming a tab page control changes which loader
            ' runs. tabGenelBilgiler deliberately has an empty case and loads nothing.
            Select Case e.Page.Name.ToString
                Case tabAktivite.Name
                    AktiviteGetir()
                Case tabDetay.Name
                    HesapDokumuGetir()
                Case tabGenelBilgiler.Name
                Case tabDokuman.Name
                    DokumanGetir()
                Case tabTeknikNotlar.Name
                    TeknikNotGetir()
            End Select
        Catch ex As Exception
            ' A loader that throws may leave the connection open, so it is closed here before the
            ' error is shown.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub
End Class
