Imports System.Data.OleDb

''' <summary>
''' Tools > Username > Ganti Password: changes the password of the logged-in user
''' (V_U_NAME_LOGIN) in ref_user after the old one is confirmed.
''' </summary>
Public Class frmPassword

    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click
        Try
            ' Reads the stored password of the logged-in user; the parameter is bound by position.
            Dim cmd As New OleDbCommand("SELECT upwd FROM ref_user WHERE uname = ?", V_CONN)
            cmd.Parameters.AddWithValue("@uname", V_U_NAME_LOGIN)
            Dim dr As OleDbDataReader = cmd.ExecuteReader()
            ' Stays Nothing when the user has no row, which the test below treats as a wrong old
            ' password.
            Dim pwdDb As String = Nothing
            If dr.HasRows Then
                dr.Read()
                pwdDb = dr("upwd").ToString
            End If
            dr.Close()

            ' Compared the way F_LOGIN compares it.
            If pwdDb Is Nothing Or pwdDb <> ADD_QUOTE_ON_SQL(pwdLama.Text) Then
                SHOW_WARNING("Password lama tidak sesuai.")
                pwdLama.Focus()
                pwdLama.SelectAll()
            ElseIf pwdBaru.Text.Trim = "" Then
                SHOW_WARNING("Password baru belum diisi.")
                pwdBaru.Focus()
            ElseIf pwdBaru.Text.Trim <> pwdKonf.Text.Trim Then
                SHOW_WARNING("Password dan Konfirmasi harus sama.")
                pwdKonf.Focus()
                pwdKonf.SelectAll()
            Else
                cmd = New OleDbCommand("UPDATE ref_user SET upwd = ? WHERE uname = ?", V_CONN)
                cmd.Parameters.AddWithValue("@upwd", ADD_QUOTE_ON_SQL(pwdBaru.Text.Trim))
                cmd.Parameters.AddWithValue("@uname", V_U_NAME_LOGIN)
                ' When no row is changed, the form stays open with a warning.
                If cmd.ExecuteNonQuery() > 0 Then
                    SHOW_INFO("Password berhasil diubah.")
                    Me.Close()
                Else
                    SHOW_WARNING("Error on update db.")
                End If
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (ganti_password). Message : " & ex.Message)
        End Try
    End Sub
End Class
