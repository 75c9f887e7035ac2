''' <summary>
''' Shows in a grid the partners that csvPartner.getLawanTransaksi reads, and opens
''' frmInputPartnerDetail to add a partner with an NPWP or with a passport number, or to change the
''' current row. getPartner rebuilds the grid from scratch at Load and again after each detail
''' dialog closes, so the list shows what the dialog saved without any state kept here. Each row
''' holds a running number, the shown number, name, address, postal code, phone and kind. It then
''' holds the stored number and its npwp_or_tin flag for btUbah_Click. Ubah is enabled only while
''' the grid has rows.
''' </summary>
Public Class frmListPartner

    ' ### Referensi Lawan Transaksi (ref_partner) ###

    Private Sub frmListPartner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call getPartner()
    End Sub

    Private Sub getPartner()
        Dim errMsg As String = ""
        Dim dt As New DataTable
        Dim cp As New csvPartner

        Try
            ' Cleared first, so a failed read leaves an empty grid and btUbah disabled.
            dg.Rows.Clear()
            If Not cp.getLawanTransaksi(errMsg, dt) Then
                SHOW_ERROR(errMsg)
            Else
                For i As Integer = 0 To dt.Rows.Count - 1
                    With dt.Rows(i)
                        ' Index 7 holds the stored number and index 8 npwp_or_tin (0 NPWP, 1
                        ' passport), which btUbah_Click reads.
                        dg.Rows.Add(i + 1, IIf(.Item("npwp_or_tin") & "" = "1", .Item("npwp_partner") & "", FORMAT_NPWP(.Item("npwp_partner") & "")), _
                                    .Item("nama_wp_partner") & "", .Item("alamat_partner") & "", .Item("kode_pos_partner") & "", .Item("telepon_partner") & "", _
                                    IIf(.Item("npwp_or_tin") & "" = "1", "Turis Asing", "Wajib Pajak"), .Item("npwp_partner") & "", .Item("npwp_or_tin") & "")
                    End With
                Next
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (get_partner). Message : " & ex.Message)
        End Try

        btUbah.Enabled = dg.Rows.Count > 0
    End Sub

    Private Sub tambah(ByVal isTin As Boolean)
        Dim f As New frmInputPartnerDetail
        ' Empty numbers and False open the dialog for a new partner of the kind isTin gives.
        f.ShowDialog(isTin, "", "", False)
        f.Dispose()

        Call getPartner()
    End Sub

    Private Sub btTambahNPWP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTambahNPWP.Click
        tambah(False)
    End Sub

    Private Sub btTambahPaspor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTambahPaspor.Click
        tambah(True)
    End Sub

    Private Sub btUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUbah.Click
        ' With no current row, as in an empty grid, there is nothing to edit.
        If dg.CurrentRow Is Nothing Then Exit Sub

        Dim nomor As String = dg.CurrentRow.Cells(7).Value & ""
        Dim f As New frmInputPartnerDetail
        ' frmInputPartnerDetail takes the NPWP as formatted (xx.xxx.xxx.x-xxx.xxx) and the passport
        ' number as stored.
        If dg.CurrentRow.Cells(8).Value & "" = "1" Then
            f.ShowDialog(True, "", nomor, True)
        Else
            f.ShowDialog(False, FORMAT_NPWP(nomor), "", True)
        End If
        f.Dispose()

        Call getPartner()
    End Sub

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim c As New common
        c.openHelp("")
    End Sub

End Class
