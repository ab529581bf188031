Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

End Class
