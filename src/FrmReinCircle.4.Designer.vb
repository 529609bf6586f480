Partial Class FrmReinCircle
    Inherits System.Windows.Forms.Form

End Class
