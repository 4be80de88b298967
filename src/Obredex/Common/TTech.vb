' Deletes from DNSIRKET: SATKART (SATKOD), ADRESLER (ADRMODUL, ADRKOD1), KIMLIKLER (KIMMODUL, KIMKOD),
' MUHKONTROL (MUHKONTMODUL, MUHKONTKOD), RESIMLER (RESIMMODUL, RESIMKOD), CARDETAY (CARDETKOD),
' SIRKETLOG (SIRLOGMODUL, SIRLOGKONU, SIRLOGKYTKODU), inside the caller's transaction.
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Enums

Namespace ObredexCommon.Obredex.Data.TTech.Manage

    ''' <summary>Writes of the purchasing side's prospect cards, with the caller's command and transaction.</summary>
    Public Class ManegeSatinalma
        Private ReadOnly Komut As SqlCommand

        Public Sub New(komut As SqlCommand, masterName As String, kulKod As Integer, baglanti As Object)
            Me.Komut = komut
        End Sub

        ''' <summary>Deletes the prospect card and everything kept for it.</summary>
        Public Sub DeletePotansiyel(kod As String)
            Dim S = Islemler.SirketName & ".."
            If Komut.Connection.State = ConnectionState.Closed Then Komut.Connection.Open()
            For Each Metin In {"DELETE FROM " & S & "SATKART WHERE SATKOD=@KOD",
                             "DELETE FROM " & S & "ADRESLER WHERE ADRMODUL=@MODUL AND ADRKOD1=@KOD",
                             "DELETE FROM " & S & "KIMLIKLER WHERE KIMMODUL=@MODUL AND KIMKOD=@KOD",
                             "DELETE FROM " & S & "MUHKONTROL WHERE MUHKONTMODUL=@MODUL AND MUHKONTKOD=@KOD",
                             "DELETE FROM " & S & "RESIMLER WHERE RESIMMODUL=@MODUL AND RESIMKOD=@KOD",
                             "DELETE FROM " & S & "CARDETAY WHERE CARDETKOD=@KOD",
                             "DELETE FROM " & S & "SIRKETLOG WHERE SIRLOGMODUL=@MODUL AND SIRLOGKONU=@KONU AND SIRLOGKYTKODU=@KOD"}
                Using Sorgu As New SqlCommand(Metin, Komut.Connection, Komut.Transaction)
                    Sorgu.Parameters.AddWithValue("@KOD", kod)
                    Sorgu.Parameters.AddWithValue("@MODUL", CInt(Moduller.Potansiyel))
                    Sorgu.Parameters.AddWithValue("@KONU", CInt(Enums.Eta.SirlogKonu.KartTanimi))
                    Sorgu.ExecuteNonQuery()
                End Using
            Next
        End Sub
    End Class

End Namespace
