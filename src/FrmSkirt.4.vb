Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

End Class
