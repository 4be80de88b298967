' Reads DNMASTER..TKISIT (KISITKOD, KISITMODUL, KISITALAN, KISITDEGER): the CARKART column values a restriction
' group may work with. The fragment it builds filters CARKART, or CARFIS/CARHAR through CARKART.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports ObredexCommon.Obredex.Enums

Namespace ObredexCommon.Obredex.Kisit

    ''' <summary>The record restrictions of the logged-in user's restriction group (KULKISITKOD).</summary>
    Public Class Controls
        Private ReadOnly KisitKod As String
        Private ReadOnly Komut As SqlCommand

        Public Sub New(kisitKod As String, komut As SqlCommand)
            Me.KisitKod = If(kisitKod, "")
            Me.Komut = komut
        End Sub

        ''' <summary>
        ''' "" when the group restricts nothing in the module, else " AND ..." to put after a WHERE: on card
        ''' columns (Kartlar), on CARFISCARKOD (Fisler) or on CARHARCARKOD (Cariler).
        ''' </summary>
        Public Function ModulKontrol(modul As Moduller, tur As ModKisit.kisitturu) As String
            If KisitKod = "" OrElse Komut Is Nothing Then Return ""
            Dim Satirlar As New DataTable
            If Komut.Connection.State = ConnectionState.Closed Then Komut.Connection.Open()
            Using Sorgu As New SqlCommand("SELECT KISITALAN, KISITDEGER FROM " & Islemler.MasterName & "..TKISIT WITH(NOLOCK) WHERE KISITKOD=@KOD AND KISITMODUL=@MODUL ORDER BY KISITALAN", Komut.Connection, Komut.Transaction)
                Sorgu.Parameters.AddWithValue("@KOD", KisitKod)
                Sorgu.Parameters.AddWithValue("@MODUL", CInt(modul))
                Using Oku As New SqlDataAdapter(Sorgu)
                    Oku.Fill(Satirlar)
                End Using
            End Using

            ' One IN list per column; the column names must be plain names, the values are quoted.
            Dim Kosullar As New List(Of String)
            For Each Grup In Satirlar.Rows.Cast(Of DataRow).GroupBy(Function(r) r("KISITALAN").ToString.Trim.ToUpperInvariant)
                If Not Regex.IsMatch(Grup.Key, "^[A-Z][A-Z0-9_]*$") Then Continue For
                Dim Degerler = Grup.Select(Function(r) "'" & r("KISITDEGER").ToString.Trim.Replace("'", "''") & "'")
                Kosullar.Add(Grup.Key & " IN (" & String.Join(",", Degerler) & ")")
            Next
            If Kosullar.Count = 0 Then Return ""

            Dim Kosul = String.Join(" AND ", Kosullar)
            Select Case tur
                Case ModKisit.kisitturu.Fisler
                    Return " AND CARFISCARKOD IN (SELECT CARKOD FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE " & Kosul & ")"
                Case ModKisit.kisitturu.Cariler
                    Return " AND CARHARCARKOD IN (SELECT CARKOD FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE " & Kosul & ")"
                Case Else
                    Return " AND " & Kosul
            End Select
        End Function
    End Class

End Namespace
