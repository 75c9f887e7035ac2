Imports System.Data.OleDb

''' <summary>
''' The lowest PPN of a VAT refund invoice (an invoice to a passport holder), which frmInputPK and
''' the invoice import check against V_VAT_REFUND. It is kept in ref_tarif.tarif_vat, where
''' common.getTarifVAT reads it at login.
''' </summary>
Public Class frmRefVAT

    Private Sub frmRefVAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim c As New common
            ' If the limit can't be read, Save is disabled, so the form never writes a value it
            ' didn't load.
            txtVAT.Text = FORMAT_RUPIAH(c.getTarifVAT(), False)
        Catch ex As Exception
            btSimpan.Enabled = False
            SHOW_ERROR("Failed (get_tarif_vat). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub btSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSimpan.Click
        Try
            Dim nilai As String = PENGHILANG_TITIK(txtVAT.Text.Trim)

            ' Empty or non-digit text is refused before Double.Parse, which then only sees digits.
            If nilai = "" Or nilai Like "*[!0-9]*" Then
                SHOW_WARNING("Batasan VAT Refund harus angka.")
                txtVAT.Focus() : txtVAT.SelectAll()
                Exit Sub
            End If

            ' There is no WHERE, so every row of ref_tarif gets the value.
            Dim cmd As New OleDbCommand("UPDATE ref_tarif SET tarif_vat = ?", V_CONN)
            cmd.Parameters.AddWithValue("@tarif_vat", Double.Parse(nilai))
            If cmd.ExecuteNonQuery() > 0 Then
                ' The in-memory limit is updated too, so checks against V_VAT_REFUND use the new
                ' value at once.
                V_VAT_REFUND = Double.Parse(nilai)
                SHOW_INFO("Data berhasil disimpan.")
                Me.Close()
            Else
                ' Zero rows changed means ref_tarif has no row.
                SHOW_ERROR("Missing data on DB (update_tarif_vat).")
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (update_tarif_vat). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub txtVAT_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.Enter
        ' Entering the box shows the bare number to edit; Leave formats it again.
        txtVAT.Text = PENGHILANG_TITIK(txtVAT.Text)
        txtVAT.SelectAll()
    End Sub

    Private Sub txtVAT_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.Leave
        ' An empty box becomes "0" so FORMAT_RUPIAH always gets a number.
        If txtVAT.Text.Trim = "" Then txtVAT.Text = "0"
        txtVAT.Text = FORMAT_RUPIAH(txtVAT.Text, False)
    End Sub

    Private Sub txtVAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVAT.KeyPress
        NUMBER_ONLY(e, False)
        ' Enter moves focus to Save rather than saving.
        If e.KeyChar = Chr(13) Then btSimpan.Focus()
    End Sub

End Class
