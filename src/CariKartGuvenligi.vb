''' <summary>
''' Builds the next free customer card code and confirms title changes before saving. SonrakiKod
''' adds one to the run of digits at the end of a code and keeps its width unless every digit is 9.
''' SonrakiBosKod repeats that step until the supplied lookup reports a code as free. Titles are
''' compared ordinally after trimming, and a modal window asks the user to approve any change,
''' returning True only on OK.
''' </summary>
Friend NotInheritable Class CariKartGuvenligi

    Private Sub New()
    End Sub

    Friend Shared Function SonrakiKod(kod As String) As String
        kod = If(kod, "").Trim()

        Dim rakamBaslangici As Integer = kod.Length
        ' Only ASCII digits count; for "AB099" the scan stops with rakamBaslangici at 2.
        While rakamBaslangici > 0 AndAlso kod(rakamBaslangici - 1) >= "0"c AndAlso kod(rakamBaslangici - 1) <= "9"c
            rakamBaslangici -= 1
        End While

        ' Null, empty and non-digit-ending codes all throw here.
        If rakamBaslangici = kod.Length Then
            Throw New InvalidOperationException("Son kullanılan kod sayıyla bitmiyor. Yeni kart kodunu elle giriniz.")
        End If

        Dim son As Char() = kod.Substring(rakamBaslangici).ToCharArray()
        For i As Integer = son.Length - 1 To 0 Step -1
            If son(i) <> "9"c Then
                son(i) = ChrW(AscW(son(i)) + 1)
                Return kod.Substring(0, rakamBaslangici) & New String(son)
            End If
            son(i) = "0"c
        Next

        ' Reached only when every digit was 9: "X99" becomes "X" & "1" & "00", giving "X100".
        Return kod.Substring(0, rakamBaslangici) & "1" & New String(son)
    End Function

    Friend Shared Function SonrakiBosKod(sonKod As String, kullaniliyor As Func(Of String, Boolean)) As String
        Dim kod As String = SonrakiKod(sonKod)
        ' Returns only once the lookup gives False for a code.
        While kullaniliyor(kod)
            kod = SonrakiKod(kod)
        End While
        Return kod
    End Function

    Friend Shared Function UnvanDegisti(kayitliUnvan As String, yeniUnvan As String) As Boolean
        Return Not String.Equals((If(kayitliUnvan, "")).Trim(), (If(yeniUnvan, "")).Trim(), StringComparison.Ordinal)
    End Function

    Friend Shared Function UnvanDegisikliginiOnayla(sahip As Windows.Forms.IWin32Window,
                                                    kod As String,
                                                    kayitliUnvan As String,
                                                    yeniUnvan As String) As Boolean
        Using pencere As New UnvanDegisikligiPenceresi(kod, kayitliUnvan, yeniUnvan)
            Return pencere.ShowDialog(sahip) = DialogResult.OK
        End Using
    End Function

End Class
