''' <summary>
''' Tools > Informasi Aplikasi: the program's name, version and copyright, and the database
''' file in use.
''' </summary>
Public Class frmInfo

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbNama.Text = My.Application.Info.ProductName
        lbVersi.Text = "Versi " & My.Application.Info.Version.ToString & " Update : " & V_TGL_COMPILE
        lbHakCipta.Text = My.Application.Info.Copyright
        lbDbFile.Text = IIf(V_DB_FILE = "", "-", V_DB_FILE)
    End Sub
End Class
