Public Class frmDbChoose
    Inherits System.Windows.Forms.Form

End Class
