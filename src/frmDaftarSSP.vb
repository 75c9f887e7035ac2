Public Class frmDaftarSSP
    Inherits System.Windows.Forms.Form

End Class
