Imports System.Data.OleDb

''' <summary>
''' Lists the SSP payments of the SPT in V_ID_SPT_OPEN and lets the user change or delete one.
''' Loading fills the grid through getSSP. Change opens frmInputSSP for the selected row. Delete
''' removes the trx_ssp row and then has ssp.updateSSPInduk recompute the induk. Both actions end by
''' reloading the grid, so row numbers and button states follow the table.
''' </summary>
Public Class frmDaftarSSP

    ' ### Daftar Surat Setoran Pajak of the open SPT ###

    Private Sub frmDaftarSSP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call getSSP()
    End Sub

    Private Sub getSSP()
        Dim nmr As Integer = 0

        Try
            ' Rows are grouped by SSP type and then by payment date, so the running number nmr
            ' follows that order.
            Dim cmd As New OleDbCommand("SELECT id, jns_ssp, kdmap, kd_jns_byr, ntpn, jumbayar, tglsetor FROM trx_ssp WHERE id_spt = ? ORDER BY jns_ssp, tglsetor", V_CONN)
            cmd.Parameters.AddWithValue("@id_spt", V_ID_SPT_OPEN)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()

            dg.Rows.Clear()
            While reader.Read()
                nmr += 1
                ' Index 7 holds the hidden id and index 8 the hidden jns_ssp, which change and
                ' delete read.
                dg.Rows.Add(nmr, namaJenis(reader("jns_ssp") & ""), reader("kdmap"), reader("kd_jns_byr"), reader("ntpn"), _
                            FORMAT_RUPIAH(reader("jumbayar") & "", False), Format(reader("tglsetor"), "dd/MM/yyyy"), reader("id"), reader("jns_ssp"))
            End While
            reader.Close()

        Catch ex As Exception
            SHOW_ERROR("Failed (get_ssp). Message : " & ex.Message)
        End Try

        ' nmr counts the rows read before any failure, so an error after some rows still leaves
        ' change and delete enabled.
        btUbah.Enabled = nmr > 0 : btHapus.Enabled = nmr > 0
    End Sub

    ''' <summary>
    ''' Codes "1" and "2" have their own names; any other code, including an empty one, is shown as
    ''' the self-built type.
    ''' </summary>
    Private Function namaJenis(ByVal jns As String) As String
        Select Case jns
            Case "1" : Return "SSP PPN"
            Case "2" : Return "SSP PPnBM"
            Case Else : Return "SSP Membangun Sendiri"
        End Select
    End Function

    Private Sub btUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUbah.Click
        If dg.CurrentRow Is Nothing Then Exit Sub

        ' frmInputSSP saves through ssp.inputSSP, which updates the induk.
        Dim f As New frmInputSSP
        ' The hidden jns_ssp and id cells are passed with True as the change flag, where new SSPs
        ' from frmInduk pass False and "-1".
        f.ShowDialog(dg.CurrentRow.Cells(8).Value & "", True, dg.CurrentRow.Cells(7).Value & "")
        f.Dispose()

        Call getSSP()
    End Sub

    Private Sub btHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHapus.Click
        If dg.CurrentRow Is Nothing Then Exit Sub

        If MessageBox.Show("Anda yakin ?", "Konfirmasi Hapus", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim errMsg As String = ""
                Dim cls As New ssp
                Dim cmd As New OleDbCommand("DELETE FROM trx_ssp WHERE id = ?", V_CONN)
                cmd.Parameters.AddWithValue("@id", dg.CurrentRow.Cells(7).Value)
                ' The row is deleted before updateSSPInduk runs, so the induk is recomputed from
                ' the remaining SSPs; if that update fails, the delete still stands.
                cmd.ExecuteNonQuery()

                If cls.updateSSPInduk(errMsg, V_ID_SPT_OPEN) Then
                    SHOW_INFO("Data berhasil dihapus.")
                Else
                    SHOW_ERROR("Failed (update_induk). " & errMsg)
                End If

            Catch ex As Exception
                SHOW_ERROR("Failed (delete_ssp). Message : " & ex.Message)
            End Try

            Call getSSP()
        End If
    End Sub

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim c As New common
        c.openHelp("")
    End Sub

End Class
