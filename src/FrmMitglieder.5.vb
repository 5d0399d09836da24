Partial Class FrmMitglieder
    Inherits System.Windows.Forms.Form

    'Windows Form-Designer benötigt.

End Class
