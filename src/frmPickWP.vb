Public Class frmPickWP
    Inherits System.Windows.Forms.Form

    Public Overloads Function ShowDialog(ByVal isTin As Boolean, ByVal name As String) As DialogResult
        Return MyBase.ShowDialog()
    End Function
End Class
