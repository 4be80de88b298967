Partial Class UnvanDegisikligiPenceresi
    Inherits DevExpress.XtraEditors.XtraForm

End Class
