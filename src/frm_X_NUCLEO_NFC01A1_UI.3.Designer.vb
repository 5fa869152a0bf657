Partial Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

End Class
