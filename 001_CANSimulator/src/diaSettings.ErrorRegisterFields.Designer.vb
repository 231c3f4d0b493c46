Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblFault8ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault7ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault6ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault5ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault4ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault3ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault2ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault32ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault31ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault30ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault29ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault28ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault27ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault26ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault25ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault24ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault23ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault22ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault21ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault20ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault19ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault18ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault17ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblFault1ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning32ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning31ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning30ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning29ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning28ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning27ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning26ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning25ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning24ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning23ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning22ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning21ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning20ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning19ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning18ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning17ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning16ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning15ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning14ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning13ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning12ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning11ErrorRegister As System.Windows.Forms.Label
    Friend WithEvents lblWarning10ErrorRegister As System.Windows.Forms.Label

End Class
