Imports System.Data.OleDb

Public Class frmPickWP

    ''' <summary>
    ''' Set by ShowDialog before Load; it picks the npwp_or_tin value searched and the header of the
    ''' number column.
    ''' </summary>
    Private isInputTin As Boolean

    ''' <summary>
    ''' Lists the partners of ref_partner with a passport number (isTin True) or an NPWP, narrowed
    ''' to the names that contain name. OK hands the chosen number on in V_NPWP_LOOKUP, as stored
    ''' (the NPWP as its 15 digits); Batal gives Cancel.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isTin As Boolean, ByVal name As String) As DialogResult
        isInputTin = isTin
        txtCari.Text = name
        Return MyBase.ShowDialog()
    End Function

    Private Sub frmPickWP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        npwp.HeaderText = IIf(isInputTin, "Nomor Paspor", "N.P.W.P")
        getPartner()
    End Sub

    Private Sub getPartner()
        Try
            Dim cmd As New OleDbCommand("SELECT npwp_partner, nama_wp_partner, alamat_partner FROM ref_partner" & _
                                        " WHERE npwp_or_tin = ? AND nama_wp_partner LIKE ? ORDER BY nama_wp_partner", V_CONN)
            ' npwp_or_tin 1 marks a passport number, 0 an NPWP.
            cmd.Parameters.AddWithValue("@npwp_or_tin", IIf(isInputTin, 1, 0))
            ' The search text is wrapped in % so any name containing it matches; an empty box
            ' lists every partner of that kind, ordered by name.
            cmd.Parameters.AddWithValue("@nama_wp_partner", "%" & txtCari.Text.Trim & "%")
            Dim dr As OleDbDataReader = cmd.ExecuteReader

            dg.Rows.Clear()
            While dr.Read
                ' The first cell shows the number (an NPWP formatted), and the last keeps it as
                ' stored for the hand-off on OK.
                dg.Rows.Add(IIf(isInputTin, dr("npwp_partner") & "", FORMAT_NPWP(dr("npwp_partner") & "")), _
                            dr("nama_wp_partner") & "", dr("alamat_partner") & "", dr("npwp_partner") & "")
            End While
            dr.Close()
        Catch ex As Exception
            SHOW_ERROR("Failed (get_partner). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub btCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCari.Click
        getPartner()
    End Sub

    Private Sub txtCari_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCari.KeyPress
        ' Enter (character 13) runs the search and moves focus to the grid, so a row can be chosen
        ' with the keys.
        If e.KeyChar = Chr(13) Then
            getPartner()
            dg.Focus()
        End If
    End Sub

    Private Sub btPilih_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPilih.Click
        If dg.CurrentRow Is Nothing Then
            SHOW_WARNING("Silahkan pilih Lawan Transaksi.")
            Exit Sub
        End If
        ' The caller reads V_NPWP_LOOKUP after the dialog returns OK.
        V_NPWP_LOOKUP = dg.CurrentRow.Cells("kode").Value
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub dg_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellDoubleClick
        ' RowIndex is -1 on the header row, and a double click there selects nothing.
        If e.RowIndex >= 0 Then btPilih.PerformClick()
    End Sub

End Class
