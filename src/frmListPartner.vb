Public Class frmListPartner
    Inherits System.Windows.Forms.Form

End Class
