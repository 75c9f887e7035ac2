Public Class frmInputSSP
    Inherits System.Windows.Forms.Form

    Public Overloads Function ShowDialog(ByVal jenis As String, ByVal isEdit As Boolean, ByVal id As String) As DialogResult
        Return MyBase.ShowDialog()
    End Function

    Public Overloads Sub Show(ByVal jenis As String, ByVal isEdit As Boolean, ByVal id As String)
        MyBase.Show()
    End Sub
End Class
