''' <summary>
''' The serial numbers that frmInputPK gives the next new invoice when numbering is automatic
''' (faktur.getFakturNo / updateFakturNo): trx_fp_counter row 1 for a buyer with an NPWP, row 6
''' for a buyer with a passport number.
''' </summary>
Public Class frmRefFaktur

    Private Sub frmRefFaktur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fk As New faktur
        txtNoFaktur.Text = fk.getFakturNo("1")
        txtNoPaspor.Text = fk.getFakturNo("6")
    End Sub

    Private Sub btSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSimpan.Click
        Try
            Dim fk As New faktur

            ' Digits only: updateFakturNo writes the value into its SQL as it is.
            If txtNoFaktur.Text.Trim = "" Or txtNoFaktur.Text.Trim Like "*[!0-9]*" Then
                SHOW_WARNING("Nomor Faktur harus angka.")
                txtNoFaktur.Focus() : txtNoFaktur.SelectAll()
                Exit Sub
            ElseIf txtNoPaspor.Text.Trim = "" Or txtNoPaspor.Text.Trim Like "*[!0-9]*" Then
                SHOW_WARNING("Nomor Faktur harus angka.")
                txtNoPaspor.Focus() : txtNoPaspor.SelectAll()
                Exit Sub
            End If

            If fk.updateFakturNo("1", False, CLng(txtNoFaktur.Text.Trim).ToString) And _
               fk.updateFakturNo("6", False, CLng(txtNoPaspor.Text.Trim).ToString) Then
                SHOW_INFO("Data berhasil disimpan.")
                Me.Close()
            Else
                SHOW_ERROR("Failed (update_faktur_counter).")
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (update_faktur_counter). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub txtNoFaktur_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoFaktur.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txtNoPaspor.Focus() : txtNoPaspor.SelectAll()
    End Sub

    Private Sub txtNoPaspor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoPaspor.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then btSimpan.Focus()
    End Sub

End Class
