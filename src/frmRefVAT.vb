Public Class frmRefVAT
    Inherits System.Windows.Forms.Form

End Class
