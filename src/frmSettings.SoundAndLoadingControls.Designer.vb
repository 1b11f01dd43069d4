Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblLoadingDayabaseMessage As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents btnHelpSounds As System.Windows.Forms.Button
End Class
