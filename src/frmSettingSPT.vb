Public Class frmSettingSPT
    Inherits System.Windows.Forms.Form

    Public Overloads Function ShowDialog(ByVal isSetting As Boolean) As DialogResult
        Return MyBase.ShowDialog()
    End Function
End Class
