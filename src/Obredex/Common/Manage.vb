' Writes, inside the caller's transaction (the caller's SqlCommand carries it), DNSIRKET tables:
'   CARKART (all model columns; CARBORCTOP, CARALACAKTOP, CARBAKIYE recomputed from CARHAR),
'   ADRESLER (ADRMODUL, ADRKONU, ADRTIP, ADRKOD1, ADRKOD2, ADRITEMNO, ADRYETKILI, ADRADRES1-3, ADRPOSTAKOD,
'     ADRULKE, ADRIL, ADRILCE, ADRTEL1-3, ADRFAX1-3, ADREMAIL1-3, ADRURL1-3),
'   KIMLIKLER (KIMMODUL, KIMKONU, KIMKOD, KIMITEMNO, KIMMERNISNO), TCARGENEL (GENCARKOD, GENKONU, GENINT),
'   CARFIS (every CARFIS column; CARFISREFNO is the identity), CARHAR (every CARHAR column),
'   SIRKETLOG (through Genel.SetSirketLog), and on deletes MUHKONTROL (MUHKONTMODUL, MUHKONTKOD),
'   RESIMLER (RESIMMODUL, RESIMKOD), STKTEDARIK (STKTEDCARKOD), CARDETAY (CARDETKOD), CARMIZDEGER (CARKOD).
' Reads CARFISTIP (CARFTNO, CARFTKOD, CARFTKARFTNO, CARFTMUHGRUP, CARFTMUHFTNO, CARGENFTNO, CARGENFTKARSI,
'   CARGENFTKAYONC, CARGENFTMUH).
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Data.Eta.Models

Namespace ObredexCommon.Obredex.Data.Eta.Manage

    ''' <summary>The numbers a saved voucher got.</summary>
    Public Class IResult
        ''' <summary>
        ''' The document number the voucher was saved with; when the model's CARFISEVRAKNO1 was
        ''' empty, this is the one SiradakiEvrakNo gave it.
        ''' </summary>
        Public Property EvrakNo As String = ""
        ''' <summary>
        ''' The CARFISREFNO of the written header: the new identity for a new voucher, or the given
        ''' number for an existing one.
        ''' </summary>
        Public Property RefNo As Integer
        ''' <summary>
        ''' The CARFISREFNO of the counter voucher written with it, or 0 when none was written.
        ''' </summary>
        Public Property KarRefNo As Integer
        ''' <summary>
        ''' Copied unchanged from the voucher's CARFISMUHREFNO, since InsertCariFis writes no
        ''' accounting voucher.
        ''' </summary>
        Public Property MuhRefNo As Integer
    End Class

    ''' <summary>Writes account cards and vouchers with the caller's command, inside its transaction; commits nothing.</summary>
    Public Class ManageCari
        ''' <summary>
        ''' Only the connection and transaction of this command are used. Each statement runs in its
        ''' own SqlCommand from Sorgu, so the caller's command text and parameters stay as they
        ''' were.
        ''' </summary>
        Private ReadOnly Komut As SqlCommand
        ''' <summary>
        ''' Written into every SIRKETLOG entry made by InsertCari and FisYaz.
        ''' </summary>
        Private ReadOnly KulKod As Integer

        Public Sub New(komut As SqlCommand, masterName As String, kulKod As Integer)
            Me.Komut = komut
            Me.KulKod = kulKod
        End Sub

        ''' <summary>
        ''' Read on every use, so a change to Islemler.SirketName affects the next statement. With
        ''' SirketName "FIRMA", the table CARKART is addressed as "FIRMA..CARKART".
        ''' </summary>
        Private Shared ReadOnly Property S As String
            Get
                Return Islemler.SirketName & ".."
            End Get
        End Property

        ''' <summary>A command on the caller's connection and transaction; p holds parameter name/value pairs.</summary>
        Private Function Sorgu(sql As String, ParamArray p() As Object) As SqlCommand
            ' A closed connection is opened here; an open one is used as it is, together with its
            ' transaction.
            If Komut.Connection.State = ConnectionState.Closed Then Komut.Connection.Open()
            Dim Yeni As New SqlCommand(sql, Komut.Connection, Komut.Transaction)
            ' Reads name/value pairs two at a time. With five items, i takes 0 and 2, so the fifth
            ' item, a name without a value, is not added.
            For i = 0 To p.Length - 2 Step 2
                Yeni.Parameters.AddWithValue(CStr(p(i)), Deger(p(i + 1)))
            Next
            Return Yeni
        End Function

        Private Function Calistir(sql As String, ParamArray p() As Object) As Integer
            Using Yeni = Sorgu(sql, p)
                Return Yeni.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' Nothing is sent as an empty string. An enum is sent as its Integer value, so
        ''' Moduller.Cari reaches SQL as CInt(Moduller.Cari).
        ''' </summary>
        Private Shared Function Deger(d As Object) As Object
            If d Is Nothing Then Return ""
            If TypeOf d Is [Enum] Then Return CInt(d)
            Return d
        End Function

        ''' <summary>The model's column values by property name, without the lists and the names in haric.</summary>
        Private Shared Function Alanlar(model As Object, ParamArray haric() As String) As Dictionary(Of String, Object)
            ' The keys become column names in Ekle and Guncelle, so every property left in the
            ' result must match a column of the target table.
            Dim Sonuc As New Dictionary(Of String, Object)
            For Each p In model.GetType().GetProperties()
                ' Properties starting with LIST, and CARHARLIST, hold child rows rather than
                ' columns. haric drops more names, such as CARFISREFNO, so that the identity
                ' column is never written.
                If p.Name.StartsWith("LIST") OrElse p.Name = "CARHARLIST" OrElse haric.Contains(p.Name) Then Continue For
                Sonuc(p.Name) = p.GetValue(model)
            Next
            Return Sonuc
        End Function

        Private Function Ekle(tablo As String, alanlar As Dictionary(Of String, Object), Optional sonra As String = "") As SqlCommand
            ' sonra is appended after the VALUES list in the same batch; FisYaz uses it to select
            ' SCOPE_IDENTITY.
            Dim Sql = "INSERT INTO " & S & tablo & " (" & String.Join(", ", alanlar.Keys) & ") VALUES (" & String.Join(", ", alanlar.Keys.Select(Function(k) "@" & k)) & ")" & sonra
            ' Each key becomes the pair "@KEY", value, flattened into the ParamArray form that
            ' Sorgu expects.
            Return Sorgu(Sql, alanlar.SelectMany(Function(a) New Object() {"@" & a.Key, a.Value}).ToArray())
        End Function

        Private Function Guncelle(tablo As String, alanlar As Dictionary(Of String, Object), anahtar As String, deger As Object) As Integer
            ' Every column in alanlar is set, and the row is chosen by anahtar=@ANAHTAR. Callers
            ' read a returned 0 as "no such row".
            Dim Sql = "UPDATE " & S & tablo & " SET " & String.Join(", ", alanlar.Keys.Select(Function(k) k & "=@" & k)) & " WHERE " & anahtar & "=@ANAHTAR"
            ' @ANAHTAR is added after the column pairs, so a column with the same name as the key
            ' still gets its own parameter.
            Using Yeni = Sorgu(Sql, alanlar.SelectMany(Function(a) New Object() {"@" & a.Key, a.Value}).Concat({"@ANAHTAR", deger}).ToArray())
                Return Yeni.ExecuteNonQuery()
            End Using
        End Function

#Region "Genel özellikler"
        Public Sub DeleteGenelOzellikler(kod As String)
            ' InsertGenelOzellikler only inserts, so replacing an account's general properties
            ' needs this delete beforehand.
            Calistir("DELETE FROM " & S & "TCARGENEL WHERE GENCARKOD=@KOD", "@KOD", kod)
        End Sub

        Public Sub InsertGenelOzellikler(liste As List(Of ModelCariGrup.TCARGENEL))
            For Each g In liste
                Using Yeni = Ekle("TCARGENEL", Alanlar(g))
                    Yeni.ExecuteNonQuery()
                End Using
            Next
        End Sub
#End Region

#Region "Kart"
        ''' <summary>
        ''' Saves each card: updates the card if its code exists, else adds it; replaces its given addresses and
        ''' identity rows (same module, code and item); logs the save.
        ''' </summary>
        Public Sub InsertCari(kartlar As List(Of ModelCariGrup.CARKART))
            ' One Genel is shared by the log entries of all cards in the list.
            Dim Log As New Genel(Komut)
            For Each k In kartlar
                Dim Kart = Alanlar(k)
                ' The card is updated first. A row count of 0 means the code is new, so the same
                ' column set is inserted instead; for example, a CARKOD absent from CARKART falls
                ' through to Ekle.
                If Guncelle("CARKART", Kart, "CARKOD", k.CARKOD) = 0 Then
                    Using Yeni = Ekle("CARKART", Kart)
                        Yeni.ExecuteNonQuery()
                    End Using
                End If
                ' Only the addresses in the model are replaced, each matched by module, code and
                ' item number. The card's other addresses stay.
                For Each a In k.LISTADRESLER
                    Calistir("DELETE FROM " & S & "ADRESLER WHERE ADRMODUL=@MODUL AND ADRKOD1=@KOD AND ADRITEMNO=@ITEMNO",
                             "@MODUL", a.ADRMODUL, "@KOD", a.ADRKOD1, "@ITEMNO", a.ADRITEMNO)
                    Using Yeni = Ekle("ADRESLER", Alanlar(a))
                        Yeni.ExecuteNonQuery()
                    End Using
                Next
                ' Identity rows are replaced the same way, with KIMKONU also part of the match.
                For Each m In k.LISTKIMLIKLER
                    Calistir("DELETE FROM " & S & "KIMLIKLER WHERE KIMMODUL=@MODUL AND KIMKOD=@KOD AND KIMKONU=@KONU AND KIMITEMNO=@ITEMNO",
                             "@MODUL", m.KIMMODUL, "@KOD", m.KIMKOD, "@KONU", m.KIMKONU, "@ITEMNO", m.KIMITEMNO)
                    Using Yeni = Ekle("KIMLIKLER", Alanlar(m))
                        Yeni.ExecuteNonQuery()
                    End Using
                Next
                ' The log is keyed by the card code with reference number 0. DeleteCari later
                ' removes these entries by code.
                Log.SetSirketLog(Moduller.Cari, KulKod, 0, k.CARKOD, Enums.Eta.SirlogKytTipi.kayit, Enums.Eta.SirlogKonu.KartTanimi)
            Next
        End Sub

        ''' <summary>
        ''' Deletes the account card and everything kept for it. A card with movements is kept: then, when mesaj,
        ''' the user is told, and the result is False.
        ''' </summary>
        Public Function DeleteCari(kod As String, mesaj As Boolean) As Boolean
            ' The movement check comes before any delete, so a card with movements leaves every
            ' table untouched.
            Using Say = Sorgu("SELECT COUNT(*) FROM " & S & "CARHAR WHERE CARHARCARKOD=@KOD", "@KOD", kod)
                If CInt(Say.ExecuteScalar()) > 0 Then
                    If mesaj Then Call New Editors.Messages(Islemler.ApplicationName).Mesaj("Hareket Görmüş Cari Kartı Silinemez (" & kod & ") ...", True)
                    Return False
                End If
            End Using
            ' The module number selects the card's rows in the shared tables that are keyed by
            ' module: ADRESLER, KIMLIKLER, MUHKONTROL, RESIMLER and SIRKETLOG.
            Dim Modul = CInt(Moduller.Cari)
            Calistir("DELETE FROM " & S & "CARKART WHERE CARKOD=@KOD", "@KOD", kod)
            Calistir("DELETE FROM " & S & "ADRESLER WHERE ADRMODUL=@MODUL AND ADRKOD1=@KOD", "@MODUL", Modul, "@KOD", kod)
            Calistir("DELETE FROM " & S & "KIMLIKLER WHERE KIMMODUL=@MODUL AND KIMKOD=@KOD", "@MODUL", Modul, "@KOD", kod)
            Calistir("DELETE FROM " & S & "MUHKONTROL WHERE MUHKONTMODUL=@MODUL AND MUHKONTKOD=@KOD", "@MODUL", Modul, "@KOD", kod)
            Calistir("DELETE FROM " & S & "RESIMLER WHERE RESIMMODUL=@MODUL AND RESIMKOD=@KOD", "@MODUL", Modul, "@KOD", kod)
            Calistir("DELETE FROM " & S & "TCARGENEL WHERE GENCARKOD=@KOD", "@KOD", kod)
            Calistir("DELETE FROM " & S & "STKTEDARIK WHERE STKTEDCARKOD=@KOD", "@KOD", kod)
            Calistir("DELETE FROM " & S & "CARDETAY WHERE CARDETKOD=@KOD", "@KOD", kod)
            Calistir("DELETE FROM " & S & "CARMIZDEGER WHERE CARKOD=@KOD", "@KOD", kod)
            ' Only the card-definition log of this code is removed. Voucher logs, which are keyed
            ' by reference number, stay.
            Calistir("DELETE FROM " & S & "SIRKETLOG WHERE SIRLOGMODUL=@MODUL AND SIRLOGKONU=@KONU AND SIRLOGKYTKODU=@KOD",
                     "@MODUL", Modul, "@KONU", CInt(Enums.Eta.SirlogKonu.KartTanimi), "@KOD", kod)
            Return True
        End Function
#End Region

#Region "Fiş"
        ''' <summary>
        ''' Saves each voucher with its lines: a new one (CARFISREFNO 0) gets its reference number, and an empty
        ''' document number gets the type's next one; an existing one keeps its number and has its lines replaced.
        ''' Lines without an account take the header's. When the type keeps counter entries, a counter voucher
        ''' with the sides swapped is written for the lines with a counter account. The accounts' totals and the
        ''' log follow. Accounting vouchers are not written here (MuhRefNo stays as given).
        ''' </summary>
        Public Function InsertCariFis(fisler As List(Of ModelCariGrup.CARFIS)) As List(Of IResult)
            Dim Sonuclar As New List(Of IResult)
            ' Collects every account whose movements change, old or new, so each account's totals
            ' are recomputed only once, after all vouchers are written.
            Dim Hesaplar As New HashSet(Of String)
            For Each f In fisler
                ' The type's settings are read for each voucher. For an unknown type, ManageFisTip
                ' leaves its newly created Cari and CariGenel in place.
                Dim Tip = New ManageFisTip(Komut, f.CARFISTIPI, Moduller.Cari, "").ParamFisTip
                For Each h In f.CARHARLIST
                    ' The lines are changed in place, so the caller's models carry the filled
                    ' account codes afterwards.
                    If h.CARHARCARKOD.Trim = "" Then h.CARHARCARKOD = f.CARFISCARKOD : h.CARHARCARUNVAN = f.CARFISCARUNVAN
                    If h.CARHARCARKARSIKOD.Trim = "" Then h.CARHARCARKARSIKOD = f.CARFISCARKARSIKOD : h.CARHARCARKARSIUNVAN = f.CARFISCARKARSIUNVAN
                Next
                ' The number is given before the write. For example, if the type's last number is
                ' "A000041", this voucher gets "A000042".
                If f.CARFISEVRAKNO1.Trim = "" Then f.CARFISEVRAKNO1 = SiradakiEvrakNo(f.CARFISTIPI)

                Dim KarRefNo As Integer = 0
                If f.CARFISREFNO > 0 Then
                    ' The old lines and the old counter voucher go; their accounts are recomputed too.
                    Dim EskiKar = FisKarsiRefNo(f.CARFISREFNO)
                    FisSatirlariniSil(f.CARFISREFNO, Hesaplar)
                    ' The old counter voucher is deleted only when it points back to this voucher,
                    ' so a voucher linked elsewhere is never removed.
                    If EskiKar > 0 AndAlso FisKarsiRefNo(EskiKar) = f.CARFISREFNO Then FisSil(EskiKar, Hesaplar)
                End If
                ' For an existing voucher FisYaz updates the header; for a new one it inserts it.
                ' In both cases it writes all lines fresh.
                Dim RefNo = FisYaz(f, f.CARHARLIST, Tip.CariGenel.CARGENFTKAYONC)

                ' When CARGENFTKARSI is 1, the type keeps counter entries.
                If Tip.CariGenel.CARGENFTKARSI = 1 Then
                    ' Only lines with a counter account get a counter line, with the account and
                    ' side swapped by KarsiSatir.
                    Dim Karsilar = f.CARHARLIST.Where(Function(h) h.CARHARCARKARSIKOD.Trim <> "").Select(Function(h) KarsiSatir(h)).ToList()
                    If Karsilar.Count > 0 Then
                        Dim Karsi = New ModelCariGrup.CARFIS
                        ' Copies every non-list header property into the counter voucher, which is
                        ' then changed below.
                        For Each a In Alanlar(f)
                            GetType(ModelCariGrup.CARFIS).GetProperty(a.Key).SetValue(Karsi, a.Value)
                        Next
                        ' Zero makes FisYaz insert the counter voucher as a new row with its own
                        ' identity.
                        Karsi.CARFISREFNO = 0
                        ' The counter voucher uses the type's counter type when CARFTKARFTNO is
                        ' positive; otherwise it keeps the same type.
                        Karsi.CARFISTIPI = If(Tip.Cari.CARFTKARFTNO > 0, Tip.Cari.CARFTKARFTNO, f.CARFISTIPI)
                        Karsi.CARFISKAYNAK = Moduller.Cari
                        Karsi.CARFISCARKOD = f.CARFISCARKARSIKOD : Karsi.CARFISCARUNVAN = f.CARFISCARKARSIUNVAN
                        Karsi.CARFISCARKARSIKOD = f.CARFISCARKOD : Karsi.CARFISCARKARSIUNVAN = f.CARFISCARUNVAN
                        ' The counter voucher points to the original here, and the original is
                        ' made to point back below. Both DeleteCariFis and a later save rely on
                        ' this mutual link.
                        Karsi.CARFISKARREFNO = RefNo
                        KarRefNo = FisYaz(Karsi, Karsilar, Tip.CariGenel.CARGENFTKAYONC)
                        Karsilar.ForEach(Sub(h) Hesaplar.Add(h.CARHARCARKOD))
                        Calistir("UPDATE " & S & "CARFIS SET CARFISKARREFNO=@KAR WHERE CARFISREFNO=@REFNO", "@KAR", KarRefNo, "@REFNO", RefNo)
                    End If
                End If
                ' The header was written with the model's CARFISKARREFNO. This clears any stale
                ' link when no counter voucher was written, for example when the type keeps none
                ' or no line has a counter account.
                If KarRefNo = 0 Then Calistir("UPDATE " & S & "CARFIS SET CARFISKARREFNO=0 WHERE CARFISREFNO=@REFNO", "@REFNO", RefNo)

                f.CARHARLIST.ForEach(Sub(h) Hesaplar.Add(h.CARHARCARKOD))
                Sonuclar.Add(New IResult With {.EvrakNo = f.CARFISEVRAKNO1, .RefNo = RefNo, .KarRefNo = KarRefNo, .MuhRefNo = f.CARFISMUHREFNO})
            Next
            ' Totals are recomputed after all vouchers, on the caller's transaction.
            For Each Kod In Hesaplar
                BakiyeGuncelle(Kod)
            Next
            Return Sonuclar
        End Function

        ''' <summary>Deletes the voucher, its lines, its log and its counter voucher, and recomputes the accounts' totals.</summary>
        Public Sub DeleteCariFis(refNo As String)
            ' A refNo that is not numeric makes CInt throw before anything is read.
            Dim No = CInt(refNo)
            Using Var = Sorgu("SELECT COUNT(*) FROM " & S & "CARFIS WHERE CARFISREFNO=@REFNO", "@REFNO", No)
                ' A missing voucher throws before anything is deleted.
                If CInt(Var.ExecuteScalar()) = 0 Then Throw New InvalidOperationException("Silinecek Fiş Bulunamadı (" & refNo & ") ...")
            End Using
            Dim Hesaplar As New HashSet(Of String)
            Dim Kar = FisKarsiRefNo(No)
            FisSil(No, Hesaplar)
            ' The counter voucher is removed only when it links back to No, the same check
            ' InsertCariFis makes.
            If Kar > 0 AndAlso FisKarsiRefNo(Kar) = No Then FisSil(Kar, Hesaplar)
            For Each Kod In Hesaplar
                BakiyeGuncelle(Kod)
            Next
        End Sub

        ''' <summary>Writes the header (new: insert, existing: update) and the lines; returns the reference number.</summary>
        Private Function FisYaz(f As ModelCariGrup.CARFIS, satirlar As List(Of ModelCariGrup.CARHAR), kayOnc As Integer) As Integer
            ' The totals below come from the lines and replace any totals given in the model.
            Dim Baslik = Alanlar(f, "CARFISREFNO")
            ' For example, debit lines of 100 and 50 and a credit line of 150 give CARFISBORCTOP
            ' 150 and CARFISALACAKTOP 150. Lines with neither side count in no total.
            Baslik("CARFISBORCTOP") = satirlar.Where(Function(h) h.CARHARGCFLAG = Enums.Eta.GcflagMuh.Borc).Sum(Function(h) h.CARHARTUTAR)
            Baslik("CARFISALACAKTOP") = satirlar.Where(Function(h) h.CARHARGCFLAG = Enums.Eta.GcflagMuh.Alacak).Sum(Function(h) h.CARHARTUTAR)
            Baslik("CARFISDOVBORCTOP") = satirlar.Where(Function(h) h.CARHARGCFLAG = Enums.Eta.GcflagMuh.Borc).Sum(Function(h) h.CARHARDOVTUTAR)
            Baslik("CARFISDOVALACAKTOP") = satirlar.Where(Function(h) h.CARHARGCFLAG = Enums.Eta.GcflagMuh.Alacak).Sum(Function(h) h.CARHARDOVTUTAR)
            Dim RefNo = f.CARFISREFNO
            If RefNo > 0 Then
                ' When the given reference number no longer exists, this throws; statements
                ' already run stay in the caller's transaction.
                If Guncelle("CARFIS", Baslik, "CARFISREFNO", RefNo) = 0 Then Throw New InvalidOperationException("Fiş Bulunamadı (" & RefNo & ") ...")
            Else
                ' SCOPE_IDENTITY is read in the same batch, so it returns the identity of this
                ' insert.
                Using Yeni = Ekle("CARFIS", Baslik, "; SELECT CAST(SCOPE_IDENTITY() AS int)")
                    RefNo = CInt(Yeni.ExecuteScalar())
                End Using
            End If

            ' Line numbers restart at 1 in list order on every write, so a rewritten voucher is
            ' renumbered.
            Dim SiraNo = 0
            For Each h In satirlar
                SiraNo += 1
                Dim Satir = Alanlar(h)
                Satir("CARHARREFNO") = RefNo
                Satir("CARHARSIRANO") = SiraNo
                ' Type, source, date and order come from the header and override the line's own
                ' values.
                Satir("CARHARTIPI") = f.CARFISTIPI
                Satir("CARHARKAYNAK") = f.CARFISKAYNAK
                Satir("CARHARTAR") = f.CARFISTAR
                Satir("CARHARKAYONC") = kayOnc
                If h.CARHAREVRAKNO.Trim = "" Then Satir("CARHAREVRAKNO") = f.CARFISEVRAKNO1
                ' An empty description is derived from the header's document number, so "000042"
                ' gives "000042 NO LU EVRAK.İLE".
                If h.CARHARACIKLAMA.Trim = "" Then Satir("CARHARACIKLAMA") = f.CARFISEVRAKNO1 & " NO LU EVRAK.İLE"
                Using Yeni = Ekle("CARHAR", Satir)
                    Yeni.ExecuteNonQuery()
                End Using
            Next
            ' Each header write is logged, so a counter voucher gets its own log entry.
            Call New Genel(Komut).SetSirketLog(Moduller.Cari, KulKod, RefNo, "", KyTlog.Kayit, CariKonular.Fis)
            Return RefNo
        End Function

        ''' <summary>The line of the counter voucher: the counter account's side of h.</summary>
        Private Shared Function KarsiSatir(h As ModelCariGrup.CARHAR) As ModelCariGrup.CARHAR
            Dim Karsi As New ModelCariGrup.CARHAR
            ' Copies every property, including CARHARREFNO and CARHARSIRANO, which FisYaz then
            ' overwrites.
            For Each p In GetType(ModelCariGrup.CARHAR).GetProperties()
                p.SetValue(Karsi, p.GetValue(h))
            Next
            Karsi.CARHARCARKOD = h.CARHARCARKARSIKOD : Karsi.CARHARCARUNVAN = h.CARHARCARKARSIUNVAN
            Karsi.CARHARCARKARSIKOD = h.CARHARCARKOD : Karsi.CARHARCARKARSIUNVAN = h.CARHARCARUNVAN
            ' Borc becomes Alacak, and any other side becomes Borc.
            Karsi.CARHARGCFLAG = If(h.CARHARGCFLAG = Enums.Eta.GcflagMuh.Borc, Enums.Eta.GcflagMuh.Alacak, Enums.Eta.GcflagMuh.Borc)
            Return Karsi
        End Function

        Private Function FisKarsiRefNo(refNo As Integer) As Integer
            Using Oku = Sorgu("SELECT CARFISKARREFNO FROM " & S & "CARFIS WHERE CARFISREFNO=@REFNO", "@REFNO", refNo)
                Dim Sonuc = Oku.ExecuteScalar()
                ' A missing row or a NULL value gives 0, which callers treat as "no counter
                ' voucher".
                Return If(Sonuc Is Nothing OrElse IsDBNull(Sonuc), 0, CInt(Sonuc))
            End Using
        End Function

        Private Sub FisSatirlariniSil(refNo As Integer, hesaplar As HashSet(Of String))
            ' The accounts are read before the delete, so their totals can still be recomputed
            ' after the lines are gone.
            Using Oku = Sorgu("SELECT DISTINCT CARHARCARKOD FROM " & S & "CARHAR WHERE CARHARREFNO=@REFNO", "@REFNO", refNo)
                Using Okuyucu = Oku.ExecuteReader()
                    While Okuyucu.Read()
                        hesaplar.Add(Okuyucu(0).ToString)
                    End While
                End Using
            End Using
            Calistir("DELETE FROM " & S & "CARHAR WHERE CARHARREFNO=@REFNO", "@REFNO", refNo)
        End Sub

        Private Sub FisSil(refNo As Integer, hesaplar As HashSet(Of String))
            ' The lines go first, so their accounts are collected before the header row is
            ' removed.
            FisSatirlariniSil(refNo, hesaplar)
            Calistir("DELETE FROM " & S & "CARFIS WHERE CARFISREFNO=@REFNO", "@REFNO", refNo)
            Calistir("DELETE FROM " & S & "SIRKETLOG WHERE SIRLOGMODUL=@MODUL AND SIRLOGKONU=@KONU AND SIRLOGKYTREFNO=@REFNO",
                     "@MODUL", CInt(Moduller.Cari), "@KONU", CInt(CariKonular.Fis), "@REFNO", refNo)
        End Sub

        ''' <summary>The type's last document number plus one, keeping its width ("000041" gives "000042"); "000001" first.</summary>
        Private Function SiradakiEvrakNo(tip As Integer) As String
            Dim Son As String = ""
            ' Takes the number of the type's latest voucher (highest reference number) that has a
            ' non-empty number. UPDLOCK holds that row for the rest of the caller's transaction.
            Using Oku = Sorgu("SELECT TOP 1 CARFISEVRAKNO1 FROM " & S & "CARFIS WITH(UPDLOCK) WHERE CARFISTIPI=@TIP AND CARFISEVRAKNO1<>'' ORDER BY CARFISREFNO DESC", "@TIP", tip)
                Dim Sonuc = Oku.ExecuteScalar()
                If Sonuc IsNot Nothing AndAlso Not IsDBNull(Sonuc) Then Son = Sonuc.ToString.Trim
            End Using
            ' Only the trailing digits are counted up, and any prefix is kept.
            Dim Rakamlar = Text.RegularExpressions.Regex.Match(Son, "\d+$").Value
            ' When the last number has no trailing digits, such as "ABC", or there is none, the
            ' result is "000001", without a prefix.
            If Rakamlar = "" Then Return "000001"
            ' The width is kept by zero padding, but grows when the count needs it: "999" gives
            ' "1000".
            Dim Sonraki = (Decimal.Parse(Rakamlar) + 1).ToString().PadLeft(Rakamlar.Length, "0"c)
            Return Son.Substring(0, Son.Length - Rakamlar.Length) & Sonraki
        End Function

        ''' <summary>Debit, credit and balance of the account from its movements (private vouchers left out).</summary>
        Private Sub BakiyeGuncelle(kod As String)
            ' CARHARGCFLAG 1 is debit and 2 is credit; the balance adds debit and subtracts every
            ' other flag. For example, 300 of debit and 120 of credit give CARBORCTOP 300,
            ' CARALACAKTOP 120 and CARBAKIYE 180. An account with no movements gets 0 for all
            ' three.
            Calistir("UPDATE " & S & "CARKART SET " &
                     "CARBORCTOP=ISNULL((SELECT SUM(CARHARTUTAR) FROM " & S & "CARHAR WHERE CARHARCARKOD=@KOD AND CARHARGCFLAG=1 AND CARHAROZELFIS=0),0), " &
                     "CARALACAKTOP=ISNULL((SELECT SUM(CARHARTUTAR) FROM " & S & "CARHAR WHERE CARHARCARKOD=@KOD AND CARHARGCFLAG=2 AND CARHAROZELFIS=0),0), " &
                     "CARBAKIYE=ISNULL((SELECT SUM(CASE WHEN CARHARGCFLAG=1 THEN CARHARTUTAR ELSE -CARHARTUTAR END) FROM " & S & "CARHAR WHERE CARHARCARKOD=@KOD AND CARHAROZELFIS=0),0) " &
                     "WHERE CARKOD=@KOD", "@KOD", kod)
        End Sub
#End Region
    End Class

    ''' <summary>A voucher type's settings, read from CARFISTIP.</summary>
    Public Class ManageFisTip
        Public Class Parametreler
            Public Property Cari As New MdlFisTip.Cari
            Public Property CariGenel As New MdlFisTip.CariGenel
        End Class

        ''' <summary>
        ''' Starts with newly created Cari and CariGenel objects, and keeps them when the type
        ''' number is not found.
        ''' </summary>
        Public ReadOnly Property ParamFisTip As New Parametreler

        Public Sub New(komut As SqlCommand, fisTipNo As Integer, modul As Moduller, masterName As String)
            If komut.Connection.State = ConnectionState.Closed Then komut.Connection.Open()
            Using Sorgu As New SqlCommand("SELECT * FROM " & Islemler.SirketName & "..CARFISTIP WITH(NOLOCK) WHERE CARFTNO=@NO", komut.Connection, komut.Transaction)
                Sorgu.Parameters.AddWithValue("@NO", fisTipNo)
                Using Oku = Sorgu.ExecuteReader()
                    ' An unknown type number leaves ParamFisTip as it was created.
                    If Not Oku.Read() Then Exit Sub
                    ' CInt on a NULL column throws, so every numeric column read here must hold a
                    ' value.
                    ParamFisTip.Cari = New MdlFisTip.Cari With {
                        .CARFTNO = CInt(Oku("CARFTNO")), .CARFTKOD = Oku("CARFTKOD").ToString, .CARFTKARFTNO = CInt(Oku("CARFTKARFTNO")),
                        .CARFTMUHGRUP = Oku("CARFTMUHGRUP").ToString, .CARFTMUHFTNO = CInt(Oku("CARFTMUHFTNO"))}
                    ParamFisTip.CariGenel = New MdlFisTip.CariGenel With {
                        .CARGENFTNO = CInt(Oku("CARGENFTNO")), .CARGENFTKARSI = CInt(Oku("CARGENFTKARSI")),
                        .CARGENFTKAYONC = CInt(Oku("CARGENFTKAYONC")), .CARGENFTMUH = CInt(Oku("CARGENFTMUH"))}
                End Using
            End Using
        End Sub
    End Class

End Namespace
