Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Namespace ObredexCommon.Obredex.Editors

    ''' <summary>
    ''' Keeps each user's grid and splitter layouts in files under the layout folder: restores the saved layout
    ''' when a view is registered and saves it again when its form closes.
    ''' </summary>
    Public Class SaveRestore
        ''' <summary>
        ''' An empty folder, including one passed as Nothing, makes both EventObject methods do
        ''' nothing, so no layout is restored or saved.
        ''' </summary>
        Private ReadOnly Klasor As String
        Private ReadOnly Kullanici As String

        Public Sub New(layoutPath As String, kulKod As String)
            Klasor = If(layoutPath, "")
            Kullanici = If(kulKod, "")
        End Sub

        ''' <summary>
        ''' The name is user, key and control name joined by "_", with each character the file
        ''' system refuses turned into "_". For example, user "ab", key "frm:1", control "gridView1"
        ''' and ".xml" give "ab_frm_1_gridView1.xml".
        ''' </summary>
        Private Function Dosya(anahtar As String, nesne As String, uzanti As String) As String
            Dim Ad = Kullanici & "_" & anahtar & "_" & nesne & uzanti
            For Each c In Path.GetInvalidFileNameChars()
                Ad = Ad.Replace(c, "_"c)
            Next
            Return Path.Combine(Klasor, Ad)
        End Function

        Public Sub EventObject(view As GridView, anahtar As String)
            If view Is Nothing OrElse Klasor = "" Then Exit Sub
            Dim Yol = Dosya(anahtar, view.Name, ".xml")
            ' The layout is restored at registration, and a missing file keeps the designed
            ' layout.
            If File.Exists(Yol) Then view.RestoreLayoutFromXml(Yol)
            KapanistaKaydet(view.GridControl, Sub()
                                                  ' The folder is created only at save time, so it
                                                  ' does not need to exist beforehand.
                                                  Directory.CreateDirectory(Klasor)
                                                  view.SaveLayoutToXml(Yol)
                                              End Sub)
        End Sub

        Public Sub EventObject(splitter As SplitContainerControl, anahtar As String)
            If splitter Is Nothing OrElse Klasor = "" Then Exit Sub
            Dim Yol = Dosya(anahtar, splitter.Name, ".txt")
            Dim Konum As Integer
            ' A missing file, or text that is not a whole number, leaves the splitter where it was
            ' designed.
            If File.Exists(Yol) AndAlso Integer.TryParse(File.ReadAllText(Yol).Trim, Konum) Then splitter.SplitterPosition = Konum
            KapanistaKaydet(splitter, Sub()
                                          Directory.CreateDirectory(Klasor)
                                          File.WriteAllText(Yol, splitter.SplitterPosition.ToString)
                                      End Sub)
        End Sub

        ''' <summary>Runs kaydet when the control's form closes (or, without a form yet, when its handle goes).</summary>
        Private Shared Sub KapanistaKaydet(kontrol As Control, kaydet As Action)
            If kontrol Is Nothing Then Exit Sub
            ' This flag makes the save run at most once per registration, however often the event
            ' fires.
            Dim Kaydedildi As Boolean = False
            Dim Calistir = Sub()
                               If Kaydedildi Then Exit Sub
                               Kaydedildi = True
                               ' A layout that cannot be written for I/O or permission reasons is
                               ' dropped without a message, and closing goes on.
                               Try
                                   kaydet()
                               Catch ex As IOException
                               Catch ex As UnauthorizedAccessException
                               End Try
                           End Sub
            ' The form is looked up once, at registration. A control that is not yet on a form
            ' saves when its handle is destroyed instead.
            Dim Form = kontrol.FindForm()
            If Form IsNot Nothing Then
                AddHandler Form.FormClosed, Sub(s, e) Calistir()
            Else
                AddHandler kontrol.HandleDestroyed, Sub(s, e) Calistir()
            End If
        End Sub
    End Class

End Namespace
