' Reads: SirketName..SIRKETLOG: SIRLOGMODUL, SIRLOGKYTKODU, SIRLOGKYTREFNO, SIRLOGILKKULKOD, SIRLOGILKTAR, SIRLOGSONKULKOD, SIRLOGSONTAR.
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors

Namespace ObredexForms

    ''' <summary>
    ''' Record info: who added the record and when, who changed it last and when, from the company log.
    ''' A record is found by module and code, and by reference number when one is given.
    ''' </summary>
    Public Class FrmKayitBilgi
        Inherits DevExpress.XtraEditors.XtraForm

        Dim Msg As New Messages(Islemler.ApplicationName)
        Dim lblBilgi As New DevExpress.XtraEditors.LabelControl
        ReadOnly Modul As Obredex.Enums.Moduller
        ReadOnly RefNo As Integer
        ReadOnly KytKodu As String

        Public Sub New(_Mdl As Obredex.Enums.Moduller, _Refno As Integer, _KytKodu As String)
            Modul = _Mdl
            RefNo = _Refno
            KytKodu = If(_KytKodu, "")
            Text = "Kayıt Bilgisi"
            Size = New Size(420, 200)
            StartPosition = FormStartPosition.CenterScreen
            lblBilgi.AutoSize = False
            lblBilgi.Dock = DockStyle.Fill
            lblBilgi.Padding = New Padding(12)
            Controls.Add(lblBilgi)
        End Sub

        Private Sub FrmKayitBilgi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Try
                Using Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
                    Baglan.Open()
                    Dim Cmd As New SqlCommand("SELECT SIRLOGILKKULKOD, SIRLOGILKTAR, SIRLOGSONKULKOD, SIRLOGSONTAR FROM " & Islemler.SirketName & "..SIRKETLOG WITH(NOLOCK) WHERE SIRLOGMODUL=@Modul AND SIRLOGKYTKODU=@KytKodu" &
                                              If(RefNo <> 0, " AND SIRLOGKYTREFNO=@RefNo", "") & " ORDER BY SIRLOGILKTAR", Baglan)
                    Cmd.Parameters.AddWithValue("@Modul", CStr(CInt(Modul)))
                    Cmd.Parameters.AddWithValue("@KytKodu", KytKodu)
                    Cmd.Parameters.AddWithValue("@RefNo", CStr(RefNo))
                    Dim Baslik = "Kayıt: " & KytKodu & If(RefNo <> 0, " / " & RefNo, "") & vbCrLf & vbCrLf
                    Using Rd = Cmd.ExecuteReader
                        If Rd.Read Then
                            lblBilgi.Text = Baslik &
                                "Ekleyen: " & KullaniciAdi(Rd("SIRLOGILKKULKOD").ToString) & "   Tarih: " & Rd("SIRLOGILKTAR").ToString & vbCrLf &
                                "Güncelleyen: " & KullaniciAdi(Rd("SIRLOGSONKULKOD").ToString) & "   Tarih: " & Rd("SIRLOGSONTAR").ToString
                        Else
                            lblBilgi.Text = Baslik & "Kayıt bilgisi bulunamadı ..."
                        End If
                    End Using
                End Using
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        ''' <summary>The user's name from the loaded user list; the code itself when it is not there.</summary>
        Private Function KullaniciAdi(kod As String) As String
            For Each r As DataRow In Islemler.DtKullanicilar.Rows
                If r("KULKOD").ToString = kod Then Return kod & " - " & r("KULADI").ToString.Trim
            Next
            Return kod
        End Function

    End Class

End Namespace
