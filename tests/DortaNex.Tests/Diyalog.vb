''' <summary>
''' Answers the message boxes and modal dialogs that a job opens, in the order given, and keeps their texts. An answer is a
''' DialogResult, or an Action(Of Form) that works the dialog itself; with no answer left a dialog gets Yes.
''' Messages.Sor reads Yes as OK.
''' </summary>
Public Class Diyalog
    Implements IDisposable

    Public ReadOnly Metinler As New List(Of String)
    Private ReadOnly Cevaplar As Queue(Of Object)
    Private ReadOnly Gorulen As New HashSet(Of Form)
    Private WithEvents Saat As New Timer With {.Interval = 30}

    Public Sub New(ParamArray cevaplar() As Object)
        Me.Cevaplar = New Queue(Of Object)(cevaplar)
        Saat.Start()
    End Sub

    Private Sub Saat_Tick(sender As Object, e As EventArgs) Handles Saat.Tick
        For Each Pencere In Application.OpenForms.Cast(Of Form).ToList
            If Not Pencere.Modal OrElse Not Pencere.Visible OrElse Not Gorulen.Add(Pencere) Then Continue For
            Dim Alan = Pencere.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Metinler.Add(If(Alan Is Nothing, Pencere.Text, CStr(Alan.GetValue(Pencere))))
            Dim Cevap = If(Cevaplar.Count > 0, Cevaplar.Dequeue, DialogResult.Yes)
            If TypeOf Cevap Is Action(Of Form) Then
                CType(Cevap, Action(Of Form))(Pencere)
            Else
                Pencere.DialogResult = CType(Cevap, DialogResult)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Saat.Stop()
        Saat.Dispose()
    End Sub
End Class
