Public Class frmKdKPP
    Inherits System.Windows.Forms.Form

    Public Overloads Function ShowDialog(ByVal npwp As String, ByVal nppkp As String) As DialogResult
        Return MyBase.ShowDialog()
    End Function
End Class
