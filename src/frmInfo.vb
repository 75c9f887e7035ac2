Public Class frmInfo
    Inherits System.Windows.Forms.Form

End Class
