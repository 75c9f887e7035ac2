Imports System.Data.OleDb

''' <summary>
''' Opened from frmProfile (Ubah KPP) with the profile's NPWP and NPPKP as shown there. The first
''' 9 digits stay; the KPP code (digits 10-12) and the branch code (13-15) of each can be changed.
''' Saving updates ref_profile; frmProfile reloads the profile afterwards.
''' </summary>
Public Class frmKdKPP

    ''' <summary>
    ''' The first nine digits of the NPWP as passed in; the saved number always starts with them.
    ''' </summary>
    Private npwp9 As String
    Private nppkp9 As String

    Public Overloads Function ShowDialog(ByVal npwp As String, ByVal nppkp As String) As DialogResult
        npwp = Replace(Replace(Replace(npwp, ".", ""), "-", ""), ",", "").Trim
        nppkp = Replace(Replace(Replace(nppkp, ".", ""), "-", ""), ",", "").Trim
        npwp9 = Mid(npwp, 1, 9)
        nppkp9 = Mid(nppkp, 1, 9)
        ' Six zeros make a 15-digit number for FORMAT_NPWP; only the first 13 characters of the
        ' result are shown.
        lbNPWP.Text = Mid(FORMAT_NPWP(npwp9 & "000000"), 1, 13)
        lbNPPKP.Text = Mid(FORMAT_NPWP(nppkp9 & "000000"), 1, 13)
        txtKppNPWP.Text = Mid(npwp, 10, 3)
        txtCabNPWP.Text = Mid(npwp, 13, 3)
        txtKppNPPKP.Text = Mid(nppkp, 10, 3)
        txtCabNPPKP.Text = Mid(nppkp, 13, 3)
        Return MyBase.ShowDialog()
    End Function

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Dim comn As New common
        ' Or evaluates every test, so empty codes are refused as well as ones that cekNPWP
        ' rejects.
        If Not comn.cekNPWP(npwp9, txtKppNPWP.Text.Trim, txtCabNPWP.Text.Trim) Or _
           txtKppNPWP.Text.Trim = "" Or txtCabNPWP.Text.Trim = "" Then
            SHOW_WARNING("Kode KPP / Kode Cabang NPWP salah.")
            txtKppNPWP.Focus()
            txtKppNPWP.SelectAll()
            Exit Sub
        End If
        If Not comn.cekNPWP(nppkp9, txtKppNPPKP.Text.Trim, txtCabNPPKP.Text.Trim) Or _
           txtKppNPPKP.Text.Trim = "" Or txtCabNPPKP.Text.Trim = "" Then
            SHOW_WARNING("Kode KPP / Kode Cabang NPPKP salah.")
            txtKppNPPKP.Focus()
            txtKppNPPKP.SelectAll()
            Exit Sub
        End If

        Try
            Dim npwp As String = npwp9 & txtKppNPWP.Text.Trim & txtCabNPWP.Text.Trim
            Dim nppkp As String = nppkp9 & txtKppNPPKP.Text.Trim & txtCabNPPKP.Text.Trim
            ' The UPDATE has no WHERE, so it writes every row of ref_profile.
            Dim cmd As New OleDbCommand("UPDATE ref_profile SET npwp = ?, nppkp = ?, user_update = ?, date_update = ?", V_CONN)
            cmd.Parameters.AddWithValue("@npwp", npwp)
            cmd.Parameters.AddWithValue("@nppkp", nppkp)
            cmd.Parameters.AddWithValue("@user_update", V_U_NAME_LOGIN)
            cmd.Parameters.AddWithValue("@date_update", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
            If cmd.ExecuteNonQuery() > 0 Then
                ' Only V_NPWP is refreshed in memory; OK closes the dialog so frmProfile can
                ' reload.
                V_NPWP = npwp
                SHOW_INFO("Data berhasil disimpan.")
                Me.DialogResult = DialogResult.OK
            Else
                SHOW_WARNING("Tidak ada data yang tersimpan.")
            End If
        Catch ex As Exception
            SHOW_ERROR("DB command failed (save_kd_kpp). Message : " & ex.Message)
        End Try
    End Sub
End Class
