' Reads DNSIRKET..TTANTESLIMAT (TESLIMID, TESLIMATACIKLAMA).
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Namespace ObredexCommon.Obredex.Data.PrileZo.Repository

    ''' <summary>Fills (or refills) a lookup with the delivery types: value TESLIMID, text TESLIMATACIKLAMA.</summary>
    Public Class TeslimatTip
        ''' <summary>
        ''' All the work happens in the constructor, and the object keeps nothing. The constructor
        ''' opens the connection if it is closed and leaves it open for the caller.
        ''' </summary>
        Public Sub New(komut As SqlCommand, editor As LookUpEdit)
            If komut.Connection.State = ConnectionState.Closed Then komut.Connection.Open()
            Using Sorgu As New SqlCommand("SELECT TESLIMID, TESLIMATACIKLAMA FROM " & Islemler.SirketName & "..TTANTESLIMAT WITH(NOLOCK) ORDER BY TESLIMATACIKLAMA", komut.Connection, komut.Transaction)
                Dim Tablo As New DataTable
                Using Oku As New SqlDataAdapter(Sorgu)
                    Oku.Fill(Tablo)
                End Using
                ' Assigning a new DataTable replaces the lookup's earlier rows, which is how a
                ' second call refills it. The rows stay in text order, as the query sorts them.
                editor.Properties.DataSource = Tablo
                editor.Properties.ValueMember = "TESLIMID"
                editor.Properties.DisplayMember = "TESLIMATACIKLAMA"
            End Using
        End Sub
    End Class

End Namespace
