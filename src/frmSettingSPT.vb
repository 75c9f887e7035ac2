Imports System.Data.OleDb

Public Class frmSettingSPT

    ''' <summary>
    ''' Set by ShowDialog before Load, which reads it for the title and the button text; btOK_Click
    ''' also reads it to choose between opening and deleting.
    ''' </summary>
    Dim isSetting As Boolean

    ''' <summary>
    ''' True (Setting SPT PPN 1111 DM) opens the chosen SPT: V_ID_SPT_OPEN gets its id and the
    ''' dialog returns OK. False (Hapus SPT) deletes the chosen SPT with its rows.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isSetting As Boolean) As DialogResult
        Me.isSetting = isSetting
        Return MyBase.ShowDialog()
    End Function

    Private Sub frmSettingSPT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = IIf(isSetting, "Setting SPT PPN 1111 DM", "Hapus SPT")
        btOK.Text = IIf(isSetting, "Buka SPT", "Hapus SPT")
        For i As Integer = 1 To 12
            cbMasa1.Items.Add(INT_TO_MONTH(i, "short"))
            cbMasa2.Items.Add(INT_TO_MONTH(i, "short"))
        Next
        ' The current month is chosen; cbMasa2 follows through SelectedIndexChanged.
        cbMasa1.SelectedIndex = Today.Month - 1
        txtTh.Text = Today.ToString("yyyy")
        txtRev.Text = "0"
    End Sub

    Private Sub btExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExit.Click
        Me.Close()
    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        Try
            ' Or tests both conditions: the year must be four characters and the revision filled.
            If txtTh.Text.Trim.Length <> 4 Or txtRev.Text.Trim = "" Then
                SHOW_WARNING("Silahkan isi Tahun Pajak dan Pembetulan.")
                Exit Sub
            End If

            Dim cmd As New OleDbCommand
            ' getIdSPT returns "" when the period and revision have no header; its CInt on year
            ' and revision throws on other text, which the Catch reports.
            Dim idSPT As String = New spt().getIdSPT(cbMasa1.SelectedIndex + 1, cbMasa2.SelectedIndex + 1, txtTh.Text, txtRev.Text)
            cmd.Connection = V_CONN
            If idSPT = "" Then
                SHOW_WARNING("Data SPT tidak ditemukan.")
                Exit Sub
            End If

            If isSetting Then
                ' Opening only sets V_ID_SPT_OPEN, which other forms read as the open SPT, e.g.
                ' frmInputSSP when it writes new slips.
                V_ID_SPT_OPEN = idSPT
            Else
                ' Button2 (No) is the default, so pressing Enter alone never deletes.
                If MessageBox.Show("SPT Masa " & cbMasa1.Text & " s.d " & cbMasa2.Text & " - " & txtTh.Text & " Pembetulan " & txtRev.Text & " akan dihapus." & vbNewLine & "Anda yakin ?", _
                                   "Konfirmasi Hapus", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If

                ' The faktur of the period stay and are no longer posted.
                cmd.CommandText = "UPDATE trx_bukti_potong SET fg_posting = 0 WHERE masa_bln1 = ? AND masa_bln2 = ? AND masa_thn = ? AND rev = ?"
                ' Parameters follow the order of the ? markers.
                cmd.Parameters.AddWithValue("@masa_bln1", cbMasa1.SelectedIndex + 1)
                cmd.Parameters.AddWithValue("@masa_bln2", cbMasa2.SelectedIndex + 1)
                cmd.Parameters.AddWithValue("@masa_thn", CInt(txtTh.Text))
                cmd.Parameters.AddWithValue("@rev", CInt(txtRev.Text))
                cmd.ExecuteNonQuery()

                ' The same command is reused, and its one @id parameter serves all four deletes.
                ' The rows of trx_ssp, trx_induk_lamp and trx_induk_dm go before their
                ' trx_header_spt row.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@id", CInt(idSPT))
                For Each sql As String In New String() {"DELETE FROM trx_ssp WHERE id_spt = ?", "DELETE FROM trx_induk_lamp WHERE id_spt = ?", _
                                                        "DELETE FROM trx_induk_dm WHERE id_spt = ?", "DELETE FROM trx_header_spt WHERE id = ?"}
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()
                Next
                ' Clears the open SPT when it was the one deleted, so no form keeps its id.
                If V_ID_SPT_OPEN = idSPT Then V_ID_SPT_OPEN = Nothing

                SHOW_INFO("SPT berhasil dihapus.")
            End If
            ' OK is returned after either opening or deleting; refused input keeps the dialog
            ' open, and Exit closes it with Cancel.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_ERROR("Failed (setting_spt). Message : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Both month boxes show the same month; setting the same index again raises nothing.
    ''' </summary>
    Private Sub cbMasa1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa1.SelectedIndexChanged
        cbMasa2.SelectedIndex = cbMasa1.SelectedIndex
    End Sub

    Private Sub cbMasa2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa2.SelectedIndexChanged
        cbMasa1.SelectedIndex = cbMasa2.SelectedIndex
    End Sub

    Private Sub txtTh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh.KeyPress, txtRev.KeyPress
        NUMBER_ONLY(e, False)
    End Sub
End Class
