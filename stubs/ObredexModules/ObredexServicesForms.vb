' Stand-in for the ERP's after-sales service module (ObredexServicesForms): the service window and the service history list the account card holds.
' Reads: SirketName..TSERVISAKT: SERAKTID, SERAKTSERID, SERAKTTARIH, SERAKTDURUM.
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors
Imports ObredexModules

Namespace ObredexServicesForms

    Public Class FrmService
        Inherits FrmBelge

        Public Sub New()
            MyBase.New("Servis")
        End Sub

        Public Sub Yeni()
            Yaz("Yeni servis kaydı")
        End Sub

        Public Sub CariGetir(CarKod As String)
            Yaz("Cari: " & CarKod)
        End Sub

        Public Sub Eski(SerId As Integer)
            Yaz("Servis kaydı " & SerId)
        End Sub

    End Class

    ''' <summary>The steps (date, state) of one service record.</summary>
    Public Class userListHarPar
        Inherits DevExpress.XtraEditors.XtraUserControl

        Public GridControl1 As New DevExpress.XtraGrid.GridControl
        Public GridView1 As New DevExpress.XtraGrid.Views.Grid.GridView
        Dim Msg As New Messages(Islemler.ApplicationName)

        Public Sub New()
            GridView1.OptionsBehavior.Editable = False
            GridView1.OptionsBehavior.AutoPopulateColumns = False
            GridControl1.MainView = GridView1
            GridView1.GridControl = GridControl1
            GridView1.Columns.AddVisible("SERAKTTARIH", "Tarih")
            GridView1.Columns.AddVisible("SERAKTDURUM", "Durum")
            GridControl1.Dock = DockStyle.Fill
            Controls.Add(GridControl1)
        End Sub

        Public Sub Liste(Tip As Integer, SerId As String)
            Try
                Using Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
                    Baglan.Open()
                    Dim Cmd As New SqlCommand("SELECT SERAKTTARIH, SERAKTDURUM FROM " & Islemler.SirketName & "..TSERVISAKT WITH(NOLOCK) WHERE SERAKTSERID=@SerId ORDER BY SERAKTTARIH", Baglan)
                    Cmd.Parameters.AddWithValue("@SerId", Val(SerId))
                    Dim dt As New DataTable
                    Using da As New SqlDataAdapter(Cmd)
                        da.Fill(dt)
                    End Using
                    GridControl1.DataSource = dt
                End Using
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

    End Class

End Namespace
