Imports eSPT._1111DM.mdlCommon

Public Class frmTambahUser

    ''' <summary>
    ''' Validation runs in a fixed order: the name check through unameOke, then the two password
    ''' boxes compared after trimming, then tambahUname saves the name with the trimmed new
    ''' password. The form closes only when all three succeed; any failure shows a warning and keeps
    ''' the form open for correction.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim cComm As New common

        Dim errMsg As String = ""
        If cComm.unameOke(errMsg, usrName.Text) Then
            ' Because both sides are trimmed, surrounding spaces are ignored here and are also
            ' left out of the saved password, while usrName.Text is passed on untrimmed.
            If pwdBaru.Text.Trim = pwdKonf.Text.Trim Then
                If cComm.tambahUname(usrName.Text, pwdBaru.Text.Trim) Then
                    SHOW_INFO("Username berhasil ditambahkan.")
                    Me.Close()
                Else
                    SHOW_WARNING("Error on update db.")
                End If
            Else
                SHOW_WARNING("Password dan Konfirmasi harus sama.")
            End If
        Else
            SHOW_WARNING("Username sudah terdaftar.")
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Although it is named after pwdLama, this handler handles usrName.KeyPress. With the two
    ''' handlers below, it lets the Enter key (Chr(13)) move focus from name to password to
    ''' confirmation to OK. SelectAll means typing replaces old text.
    ''' </summary>
    Private Sub pwdLama_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles usrName.KeyPress
        If e.KeyChar = Chr(13) Then
            pwdBaru.Focus()
            pwdBaru.SelectAll()
        End If
    End Sub

    Private Sub pwdBaru_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pwdBaru.KeyPress
        If e.KeyChar = Chr(13) Then
            pwdKonf.Focus()
            pwdKonf.SelectAll()
        End If
    End Sub

    Private Sub pwdKonf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pwdKonf.KeyPress
        If e.KeyChar = Chr(13) Then
            ' This only moves focus to OK and does not run OK_Click itself.
            OK.Focus()
        End If
    End Sub

    Private Sub frmTambahUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The name is uppercased, so the comparison ignores case. For any other user the form
        ' closes right after a warning.
        If Not V_U_NAME_LOGIN.ToUpper = "ADMINISTRATOR" Then
            SHOW_WARNING("Hanya ADMINISTRATOR yang dapat menambah user baru.")
            Me.Close()
        End If
    End Sub
End Class
