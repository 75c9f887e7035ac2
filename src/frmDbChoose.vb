''' <summary>
''' Program > Koneksi Database: the user picks the database file, which is opened with
''' F_CONNECT_DB. The dialog returns OK only when connected; frmMain then shows frmLogin.
''' </summary>
Public Class frmDbChoose

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtDbFile.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtDbFile.Text.Trim = "" Then
            SHOW_WARNING("Pilih file database terlebih dahulu.")
            txtDbFile.Focus()
            Exit Sub
        End If

        Dim errMsg As String = ""
        V_DB_FILE = txtDbFile.Text.Trim
        If F_CONNECT_DB(errMsg) Then
            Me.DialogResult = DialogResult.OK
        Else
            SHOW_ERROR(errMsg)
            txtDbFile.Focus()
            txtDbFile.SelectAll()
        End If
    End Sub
End Class
