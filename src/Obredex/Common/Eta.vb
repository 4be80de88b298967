' Reads and writes DNSIRKET..SIRKETLOG (SIRLOGMODUL, SIRLOGKONU, SIRLOGKYTTIPI, SIRLOGKYTKODU, SIRLOGKYTREFNO,
' SIRLOGILKKULKOD, SIRLOGILKTAR, SIRLOGSONKULKOD, SIRLOGSONTAR) and DNSIRKET..LOCKTABLE (LOCKMODUL, LOCKDEGER);
' reads DNSIRKET..BASLIKTAN (BASMODUL, BASKONU, BASITEMNO, BASKOD).
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports ObredexCommon.Obredex.Enums

Namespace ObredexCommon.Obredex.Data.Eta

    ''' <summary>Company-wide records written with the caller's command (and so inside its transaction).</summary>
    Public Class Genel
        Private ReadOnly Komut As SqlCommand

        Public Sub New(komut As SqlCommand)
            Me.Komut = komut
        End Sub

        Private Function YeniKomut(sql As String) As SqlCommand
            If Komut.Connection.State = ConnectionState.Closed Then Komut.Connection.Open()
            Return New SqlCommand(sql, Komut.Connection, Komut.Transaction)
        End Function

        ''' <summary>
        ''' Records who saved a record and when: the first save fills the ILK columns, every save the SON ones.
        ''' A card is known by its code (refNo 0), a voucher by its refNo (kod "").
        ''' </summary>
        Public Sub SetSirketLog(modul As Moduller, kulKod As Integer, refNo As Integer, kod As String, kytTipi As Integer, konu As Integer)
            Dim Simdi = Now
            Using Sorgu = YeniKomut("UPDATE " & Islemler.SirketName & "..SIRKETLOG SET SIRLOGSONKULKOD=@KUL, SIRLOGSONTAR=@TAR WHERE SIRLOGMODUL=@MODUL AND SIRLOGKONU=@KONU AND SIRLOGKYTTIPI=@TIP AND SIRLOGKYTKODU=@KOD AND SIRLOGKYTREFNO=@REFNO")
                Sorgu.Parameters.AddWithValue("@KUL", kulKod)
                Sorgu.Parameters.AddWithValue("@TAR", Simdi)
                Sorgu.Parameters.AddWithValue("@MODUL", CInt(modul))
                Sorgu.Parameters.AddWithValue("@KONU", konu)
                Sorgu.Parameters.AddWithValue("@TIP", kytTipi)
                Sorgu.Parameters.AddWithValue("@KOD", If(kod, ""))
                Sorgu.Parameters.AddWithValue("@REFNO", refNo)
                If Sorgu.ExecuteNonQuery() > 0 Then Exit Sub
                Sorgu.CommandText = "INSERT INTO " & Islemler.SirketName & "..SIRKETLOG (SIRLOGMODUL, SIRLOGKONU, SIRLOGKYTTIPI, SIRLOGKYTKODU, SIRLOGKYTREFNO, SIRLOGILKKULKOD, SIRLOGILKTAR, SIRLOGSONKULKOD, SIRLOGSONTAR) VALUES (@MODUL, @KONU, @TIP, @KOD, @REFNO, @KUL, @TAR, @KUL, @TAR)"
                Sorgu.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>Takes the module's lock row (LOCKDEGER 1); other savers of the module wait until the transaction ends.</summary>
        Public Sub GetLockTable(modul As Moduller)
            Using Sorgu = YeniKomut("UPDATE " & Islemler.SirketName & "..LOCKTABLE SET LOCKDEGER=1 WHERE LOCKMODUL=@MODUL")
                Sorgu.Parameters.AddWithValue("@MODUL", CInt(modul))
                If Sorgu.ExecuteNonQuery() > 0 Then Exit Sub
                Sorgu.CommandText = "INSERT INTO " & Islemler.SirketName & "..LOCKTABLE (LOCKMODUL, LOCKDEGER) VALUES (@MODUL, 1)"
                Sorgu.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>Gives the module's lock row back (LOCKDEGER 0).</summary>
        Public Sub SetLockTable(modul As Moduller)
            Using Sorgu = YeniKomut("UPDATE " & Islemler.SirketName & "..LOCKTABLE SET LOCKDEGER=0 WHERE LOCKMODUL=@MODUL")
                Sorgu.Parameters.AddWithValue("@MODUL", CInt(modul))
                Sorgu.ExecuteNonQuery()
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' The captions a company gives a module's special code and description fields (BASLIKTAN; BASKONU 1 card
    ''' special codes, 2 card descriptions, 3 voucher special codes, 4 voucher descriptions).
    ''' </summary>
    Public Class Titles
        Public Enum Type
            OzelKod
            CariOzelKod
            BaslikOzKod
            HesapOzkodlar
            CariOzetAndKartOzbilgi
            Aciklama
            CariAcikla
            BaslikAciklama
            Ozkod
            FisOzKodlar
            Carfisozkodlar
            Acik
            FisAciklamalar
            Carfisaciklamalar
        End Enum

        Public Class IResult
            Public Property Saha1 As String = ""
            Public Property Saha2 As String = ""
            Public Property Saha3 As String = ""
            Public Property Saha4 As String = ""
            Public Property Saha5 As String = ""
        End Class

        Private ReadOnly Komut As SqlCommand
        Private ReadOnly Modul As Moduller

        Public Sub New(komut As SqlCommand, modul As Moduller)
            Me.Komut = komut
            Me.Modul = modul
        End Sub

        Public Function Islem(tur As Type) As IResult
            Dim Konu As Integer
            Dim Varsayilan As String
            Select Case tur
                Case Type.OzelKod, Type.CariOzelKod, Type.BaslikOzKod, Type.HesapOzkodlar, Type.CariOzetAndKartOzbilgi
                    Konu = 1 : Varsayilan = "Özel Kod "
                Case Type.Aciklama, Type.CariAcikla, Type.BaslikAciklama
                    Konu = 2 : Varsayilan = "Açıklama "
                Case Type.Ozkod, Type.FisOzKodlar, Type.Carfisozkodlar
                    Konu = 3 : Varsayilan = "Özel Kod "
                Case Else
                    Konu = 4 : Varsayilan = "Açıklama "
            End Select

            Dim Sahalar(4) As String
            For i = 0 To 4
                Sahalar(i) = Varsayilan & (i + 1)
            Next
            If Komut.Connection.State = ConnectionState.Closed Then Komut.Connection.Open()
            Using Sorgu As New SqlCommand("SELECT BASITEMNO, BASKOD FROM " & Islemler.SirketName & "..BASLIKTAN WITH(NOLOCK) WHERE BASMODUL=@MODUL AND BASKONU=@KONU", Komut.Connection, Komut.Transaction)
                Sorgu.Parameters.AddWithValue("@MODUL", CInt(Modul))
                Sorgu.Parameters.AddWithValue("@KONU", Konu)
                Using Oku = Sorgu.ExecuteReader()
                    While Oku.Read()
                        Dim No = CInt(Oku("BASITEMNO"))
                        If No >= 1 AndAlso No <= 5 AndAlso Oku("BASKOD").ToString.Trim <> "" Then Sahalar(No - 1) = Oku("BASKOD").ToString.Trim
                    End While
                End Using
            End Using
            Return New IResult With {.Saha1 = Sahalar(0), .Saha2 = Sahalar(1), .Saha3 = Sahalar(2), .Saha4 = Sahalar(3), .Saha5 = Sahalar(4)}
        End Function
    End Class

End Namespace

Namespace ObredexCommon.Obredex.Data.Eta.Repository

    ''' <summary>Fills a lookup with the values of an enum (ID, NAME).</summary>
    Public MustInherit Class EnumListesi
        Protected Sub New(editor As LookUpEdit, tur As System.Type)
            editor.Properties.DataSource = New Convert().EnumToDatatable(tur)
            editor.Properties.ValueMember = "ID"
            editor.Properties.DisplayMember = "NAME"
        End Sub
    End Class

    Public Class MusteriTipi
        Inherits EnumListesi
        Public Sub New(editor As LookUpEdit)
            MyBase.New(editor, GetType(Enums.Eta.MusteriTipi))
        End Sub
    End Class

    Public Class UygulamaTipi
        Inherits EnumListesi
        Public Sub New(editor As LookUpEdit)
            MyBase.New(editor, GetType(Enums.Eta.UygulamaTipi))
        End Sub
    End Class

    Public Class SenaryoTipi
        Inherits EnumListesi
        Public Sub New(editor As LookUpEdit)
            MyBase.New(editor, GetType(Enums.Eta.SenaryoTipi))
        End Sub
    End Class

    Public Class DigerDonem
        Inherits EnumListesi
        Public Sub New(editor As LookUpEdit)
            MyBase.New(editor, GetType(Enums.Eta.DigerDonem))
        End Sub
    End Class

    Public Class GonderiSekliTipi
        Inherits EnumListesi
        Public Sub New(editor As LookUpEdit)
            MyBase.New(editor, GetType(Enums.Eta.GonderiSekliTipi))
        End Sub
    End Class

    ''' <summary>
    ''' Region lists (countries, provinces, districts) of the master database's BOLGEADRES for a connection. The
    ''' card builds one and asks it for nothing; the pickers read the regions themselves.
    ''' </summary>
    Public Class BolgeDoldur
        Public Sub New(baglanti As SqlConnection, masterName As String, ulke As String, il As String)
        End Sub
    End Class

End Namespace
