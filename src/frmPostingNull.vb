''' <summary>
''' SPT Tanpa Rincian Faktur: makes the SPT of a period that has no invoices; its induk is then
''' filled in frmInduk.
''' </summary>
Public Class frmPostingNull

    Private Sub frmPostingNull_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Month n sits at index n-1 in both boxes, so SelectedIndex + 1 is the month number.
        For i As Integer = 1 To 12
            cbMasa1.Items.Add(INT_TO_MONTH(i, "short"))
            cbMasa2.Items.Add(INT_TO_MONTH(i, "short"))
        Next
        ' January is chosen; cbMasa2 follows through SelectedIndexChanged.
        cbMasa1.SelectedIndex = 0
        txtTh.Text = Today.ToString("yyyy")
        txtRev.Text = "0"
    End Sub

    Private Sub btExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExit.Click
        Me.Close()
    End Sub

    Private Sub btPosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPosting.Click
        Try
            ' Or tests both conditions: the year must be four characters and the revision filled.
            If txtTh.Text.Trim.Length <> 4 Or txtRev.Text.Trim = "" Then
                SHOW_WARNING("Silahkan isi Tahun Pajak dan Pembetulan.")
                Exit Sub
            End If

            Dim objSPT As New spt
            Dim msgHasil As String = ""
            ' True makes postingFaktur refuse a period that has invoices or already has its SPT;
            ' msgHasil holds either the success text or the reason.
            If objSPT.postingFaktur(msgHasil, cbMasa1.SelectedIndex + 1, cbMasa2.SelectedIndex + 1, txtTh.Text, txtRev.Text, True) Then
                SHOW_INFO(msgHasil)
            Else
                SHOW_ERROR(msgHasil)
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (posting_null). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub cbMasa1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa1.SelectedIndexChanged
        ' The two handlers keep both months equal, so the SPT made here covers one month.
        cbMasa2.SelectedIndex = cbMasa1.SelectedIndex
    End Sub

    Private Sub cbMasa2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa2.SelectedIndexChanged
        cbMasa1.SelectedIndex = cbMasa2.SelectedIndex
    End Sub

    Private Sub txtTh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh.KeyPress, txtRev.KeyPress
        NUMBER_ONLY(e, False)
    End Sub
End Class
