Public Class frmRefFaktur
    Inherits System.Windows.Forms.Form

End Class
