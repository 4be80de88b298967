' Stand-in for the ERP's document forms: the shared plain window of the module stand-ins, which shows what it was asked to open.
Namespace ObredexModules

    ''' <summary>A plain window whose label lists what the caller asked it to open.</summary>
    Public Class FrmBelge
        Inherits DevExpress.XtraEditors.XtraForm

        Private ReadOnly lblBelge As New DevExpress.XtraEditors.LabelControl
        Private ReadOnly Satirlar As New List(Of String)

        Public Sub New(baslik As String)
            Text = baslik
            Name = Me.GetType.Name
            Size = New Size(520, 260)
            StartPosition = FormStartPosition.CenterScreen
            lblBelge.AutoSize = False
            lblBelge.Dock = DockStyle.Fill
            lblBelge.Padding = New Padding(12)
            Controls.Add(lblBelge)
        End Sub

        ''' <summary>Adds one line to the label.</summary>
        Protected Sub Yaz(satir As String)
            Satirlar.Add(satir)
            lblBelge.Text = String.Join(vbCrLf, Satirlar)
        End Sub

        ''' <summary>The module's number and name, as the label shows it.</summary>
        Protected Shared Function ModulAdi(modul As ObredexCommon.Obredex.Enums.Moduller) As String
            Return CInt(modul) & " - " & modul.ToString
        End Function

    End Class

End Namespace
