Public Class frmPostingNull
    Inherits System.Windows.Forms.Form

End Class
