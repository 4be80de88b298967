' Shows who created and who last changed one record, and when, by reading its row from the
' company's SIRKETLOG table. The constructor stores the module, record code and reference number.
' The Load handler calls Getir, which filters on those three keys, and binds the returned list to
' the HTML content control.
Imports DevExpress.XtraEditors
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors

Public Class FrmKayitBilgi

    Dim Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New Messages(Islemler.ApplicationName)

    Dim Modul As Obredex.Enums.Moduller = Nothing
    Dim RefNo As Integer
    Dim KytKodu As String

    Public Sub New(_Mdl As Obredex.Enums.Moduller, _Refno As Integer, _KytKodu As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Modul = _Mdl
        RefNo = _Refno
        KytKodu = _KytKodu
    End Sub

    Private Sub FrmKayitBilgi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Datalar As List(Of KayitBilgisi) = Getir()

            HtmlContentControl1.DataContext = Datalar
        Catch ex As Exception

        End Try
    End Sub

    Function Getir() As List(Of KayitBilgisi)
        Try
            Dim Datalar As New List(Of KayitBilgisi)

            ' Closing first lets Open succeed even if the connection was left open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim Cmd As New SqlClient.SqlCommand
            Cmd.Connection = Baglan
            Cmd.CommandText = "SELECT * FROM " & Islemler.SirketName & "..SIRKETLOG WITH(NOLOCK) WHERE SIRLOGMODUL=@Modul AND SIRLOGKYTKODU=@KytKodu AND SIRLOGKYTREFNO=@RefNo"
            ' The module enum is sent as its integer value in text, so a member worth 3 is sent as
            ' "3"; RefNo is sent as text the same way.
            Cmd.Parameters.AddWithValue("@Modul", CStr(CInt(Modul)))
            ' A Nothing record code becomes an empty string, so the parameter always has a value.
            Cmd.Parameters.AddWithValue("@KytKodu", If(KytKodu, ""))
            Cmd.Parameters.AddWithValue("@RefNo", CStr(RefNo))
            Dim Rd As SqlClient.SqlDataReader = Cmd.ExecuteReader
            ' Only the first matching row is used, so the list holds one item or none.
            If Rd.Read = True Then
                Datalar.Add(New KayitBilgisi With {.Ekleyen = Rd("SIRLOGILKKULKOD").ToString,
                                                   .Guncelleyen = Rd("SIRLOGSONKULKOD").ToString,
                                                   .EklemeTarih = Rd("SIRLOGILKTAR").ToString,
                                                   .GuncellemeTarih = Rd("SIRLOGSONTAR").ToString,
                                                   .EkleyenIcon = My.Resources.Resources.Refresh48,
                                                   .GuncelleyenIcon = My.Resources.Resources.sonkodgetir16
                                                  })
                Rd.Close()
            Else
                Rd.Close()
            End If

            Return Datalar
        Catch ex As Exception
            ' After showing the error the function returns Nothing, and Load binds that.
            Msg.Hata(ex)
        Finally
            Baglan.Close()
        End Try
    End Function

    ''' <summary>
    ''' Item bound to the HTML template; the dates stay as text and are not parsed.
    ''' </summary>
    Public Class KayitBilgisi
        Public Property Ekleyen As String
        Public Property Guncelleyen As String
        Public Property EklemeTarih As String
        Public Property GuncellemeTarih As String

        Public Property EkleyenFoto As String
        Public Property GuncelleyenFoto As String

        Public Property EkleyenIcon As Image
        Public Property GuncelleyenIcon As Image

    End Class

End Class
