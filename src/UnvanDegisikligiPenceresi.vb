' Builds, entirely in code, a fixed-size modal confirmation dialog showing the card code with the
' saved and the new title one above the other. It only sets DialogResult through its two buttons,
' OK to change and Cancel to give up, and leaves acting on that result to the caller. A
' single-column table holds six fixed-height rows, two of which come from UnvanSatiri; Enter,
' Escape and initial focus all point to the cancel button.
Imports DevExpress.XtraEditors

''' <summary>
''' Kart ünvanı değiştirilmeden önce onay ister. Sonucu değerlendirme ve kaydetme
''' yine ana formda, mevcut kayıt akışının içinde sürer.
''' </summary>
Partial Friend Class UnvanDegisikligiPenceresi

    Friend Sub New(kod As String, kayitliUnvan As String, yeniUnvan As String)
        Me.Text = "Ünvan değişikliği"
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.AutoScaleMode = Windows.Forms.AutoScaleMode.Font
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = Windows.Forms.FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        ' The height 246 equals the six row heights (32+28+38+38+38+40 = 214) plus 16 pixels of
        ' padding at top and bottom, so all rows fit exactly; changing a row height means changing
        ' this value too.
        Me.ClientSize = New System.Drawing.Size(500, 246)

        Dim yerlesim As New Windows.Forms.TableLayoutPanel() With {
            .Dock = Windows.Forms.DockStyle.Fill,
            .Padding = New Windows.Forms.Padding(16),
            .ColumnCount = 1,
            .RowCount = 6
        }
        yerlesim.ColumnStyles.Add(New Windows.Forms.ColumnStyle(Windows.Forms.SizeType.Percent, 100.0!))
        Dim satirYukseklikleri As Single() = New Single() {32.0!, 28.0!, 38.0!, 38.0!, 38.0!, 40.0!}
        For Each yukseklik As Single In satirYukseklikleri
            yerlesim.RowStyles.Add(New Windows.Forms.RowStyle(Windows.Forms.SizeType.Absolute, yukseklik))
        Next

        Dim baslik As New LabelControl() With
        {
            .Text = "Kart ünvanını değiştirmek üzeresiniz",
            .Dock = Windows.Forms.DockStyle.Fill
        }
        ' The bold heading font reuses the form's font family so only size and weight differ;
        ' UseFont must be set for the DevExpress appearance to apply it.
        baslik.Appearance.Font = New System.Drawing.Font(Me.Font.FontFamily, 11.0!, System.Drawing.FontStyle.Bold)
        baslik.Appearance.Options.UseFont = True
        yerlesim.Controls.Add(baslik, 0, 0)

        Dim cariKodu As New LabelControl() With
        {
            .Text = "Kart kodu: " & kod,
            .Dock = Windows.Forms.DockStyle.Fill
        }
        ' UseForeColor must be set as well for the gray color to take effect.
        cariKodu.Appearance.ForeColor = System.Drawing.SystemColors.GrayText
        cariKodu.Appearance.Options.UseForeColor = True
        yerlesim.Controls.Add(cariKodu, 0, 1)
        yerlesim.Controls.Add(UnvanSatiri("Kayıtlı ünvan", kayitliUnvan), 0, 2)
        yerlesim.Controls.Add(UnvanSatiri("Yeni ünvan", yeniUnvan), 0, 3)

        Dim bilgi As New LabelControl() With
        {
            .Text = "Geçmiş işlemler bu kartta kalır.",
            .Dock = Windows.Forms.DockStyle.Fill
        }
        bilgi.Appearance.ForeColor = System.Drawing.SystemColors.GrayText
        bilgi.Appearance.Options.UseForeColor = True
        yerlesim.Controls.Add(bilgi, 0, 4)

        Dim yatay As New Windows.Forms.FlowLayoutPanel() With
        {
            .Dock = Windows.Forms.DockStyle.Fill,
            .FlowDirection = Windows.Forms.FlowDirection.RightToLeft
        }
        Dim degistirButon As New SimpleButton() With
        {
            .Text = "Ünvanı değiştir ve kaydet",
            .Size = New System.Drawing.Size(172, 32)
        }
        degistirButon.DialogResult = Windows.Forms.DialogResult.OK
        degistirButon.TabIndex = 1
        Dim vazgecButon As New SimpleButton() With
        {.Text = "Vazgeç", .Size = New System.Drawing.Size(90, 32)}
        vazgecButon.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Cancel gets tab index 0 so keyboard navigation reaches it before the change button.
        vazgecButon.TabIndex = 0
        ' With right-to-left flow the first added control sits at the right edge, so the change
        ' button appears rightmost and cancel to its left.
        yatay.Controls.Add(degistirButon)
        yatay.Controls.Add(vazgecButon)
        yerlesim.Controls.Add(yatay, 0, 5)
        Me.Controls.Add(yerlesim)
        ' Both Enter and Escape close the dialog with Cancel, so confirming takes an explicit
        ' click or activation of the change button.
        Me.AcceptButton = vazgecButon
        Me.CancelButton = vazgecButon

        ' Focus is set once the form is displayed, so the dialog opens with the cancel button
        ' selected.
        AddHandler Me.Shown, Sub() vazgecButon.Select()
    End Sub

    ''' <summary>
    ''' Returns a two-column row with the label in a fixed 105-pixel column and the title in a
    ''' read-only box filling the rest; zero margin lets it fill its cell in the outer table.
    ''' </summary>
    Private Shared Function UnvanSatiri(etiket As String, unvan As String) As Windows.Forms.TableLayoutPanel
        Dim satir As New Windows.Forms.TableLayoutPanel() With
        {
            .Dock = Windows.Forms.DockStyle.Fill,
            .ColumnCount = 2,
            .RowCount = 1,
            .Margin = New Windows.Forms.Padding(0)
        }
        satir.ColumnStyles.Add(New Windows.Forms.ColumnStyle(Windows.Forms.SizeType.Absolute, 105.0!))
        satir.ColumnStyles.Add(New Windows.Forms.ColumnStyle(Windows.Forms.SizeType.Percent, 100.0!))
        satir.Controls.Add(New LabelControl() With
        {
            .Text = etiket,
            .Dock = Windows.Forms.DockStyle.Fill
        }, 0, 0)

        Dim unvanKutusu As New TextEdit() With
        {
            .Text = unvan,
            .Dock = Windows.Forms.DockStyle.Fill,
            .TabStop = False
        }
        ' The tooltip repeats the full title so a long one cut off in the box can still be read.
        unvanKutusu.ToolTip = unvan
        With unvanKutusu.Properties
            .ReadOnly = True
            ' Forces the normal window background on the read-only box; UseBackColor is required
            ' for that color to apply.
            .Appearance.BackColor = System.Drawing.SystemColors.Window
            .Appearance.Options.UseBackColor = True
        End With
        satir.Controls.Add(unvanKutusu, 1, 0)
        Return satir
    End Function
End Class
