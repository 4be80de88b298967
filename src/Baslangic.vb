Imports System.Configuration
Imports ObredexCommon

''' <summary>
''' The module's start: reads App.config, opens the shared connection, loads the user into Islemler and
''' opens the main window. The licensed modules (Islemler.Config) are left as they are: none is granted.
''' </summary>
Public Module Baslangic
    Public Sub Main()
        Application.EnableVisualStyles()
        Try
            OturumAc()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Islemler.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        Application.Run(New FrmAnaMenu)
    End Sub

    ''' <summary>
    ''' Logs the user of App.config in through Islemler.Giris.
    ''' </summary>
    Public Sub OturumAc()
        Dim Baglanti = ConfigurationManager.ConnectionStrings("Sirket").ConnectionString
        Dim LayoutPath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), ConfigurationManager.AppSettings("LayoutFolder"))
        IO.Directory.CreateDirectory(LayoutPath)
        Islemler.Giris(Baglanti, New SqlClient.SqlConnectionStringBuilder(Baglanti).InitialCatalog, ConfigurationManager.AppSettings("MasterName"),
                       CInt(ConfigurationManager.AppSettings("KulKod")), LayoutPath)
    End Sub
End Module
