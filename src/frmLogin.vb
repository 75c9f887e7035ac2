''' <summary>
''' Login on the connected database through F_LOGIN. DialogResult OK: logged in with a profile;
''' Yes: the password is right but there is no profile yet (frmMain then opens frmProfile);
''' Cancel (Batal): not logged in. A refused login is told and the form stays open.
''' </summary>
Public Class frmLogin

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        If usrName.Text.Trim = "" Then
            SHOW_WARNING("Username belum diisi.")
            usrName.Focus()
            Exit Sub
        End If
        If pwd.Text = "" Then
            SHOW_WARNING("Password belum diisi.")
            pwd.Focus()
            Exit Sub
        End If

        Dim retMsg As String = ""
        Dim errMsg As String = ""
        If F_LOGIN(usrName.Text.Trim, pwd.Text, retMsg, errMsg) Then
            Me.DialogResult = DialogResult.OK
        ElseIf retMsg = "ProfileNull" Then
            Me.DialogResult = DialogResult.Yes
        ElseIf errMsg <> "0" Then
            SHOW_ERROR(errMsg)
        Else
            SHOW_WARNING(retMsg)
            pwd.Focus()
            pwd.SelectAll()
        End If
    End Sub
End Class
