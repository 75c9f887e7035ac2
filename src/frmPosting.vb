''' <summary>
''' A dialog that takes a range of two months, a year and a revision number, fetches "PK" and "PM"
''' counts for them from spt.cekFaktur, and posts them through spt.postingFaktur. Callers can use
''' the ShowDialog overload to preset the fields; it raises shortCut, which the Load handler reads
''' to decide between those values and the defaults. Any change to a month, the year or the revision
''' reruns getPkPm, which refreshes both counts and enables or disables the posting button. On
''' close, the form reports Yes if a posting succeeded while it was open and No otherwise.
''' </summary>
Public Class frmPosting

    Dim inpMS1, inpMS2, inpTH, inpREV As String
    Dim shortCut As Boolean = False
    Dim transNo As Boolean = True
    Dim successPosting As Boolean = False

    ''' <summary>
    ''' Must be called instead of the plain ShowDialog for the preset values to apply, because they
    ''' are stored before the form loads. ms1 and ms2 end up as combo SelectedIndex values, so they
    ''' are zero-based positions: "0" selects the first month.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal rev As String) As DialogResult
        inpMS1 = ms1
        inpMS2 = ms2
        inpTH = msTh
        inpREV = rev
        shortCut = True
        Return MyBase.ShowDialog()
    End Function

    Private Sub btExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExit.Click
        Me.Close()
    End Sub

    Private Sub frmPosting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' successPosting is never set back to False, so one successful posting gives Yes even if a
        ' later attempt fails.
        If successPosting Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    Private Sub frmPosting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            cbMasa1.Items.Clear()
            For i As Integer = 1 To 12
                cbMasa1.Items.Add(INT_TO_MONTH(i, "short"))
            Next

            cbMasa2.Items.Clear()
            For i As Integer = 1 To 12
                cbMasa2.Items.Add(INT_TO_MONTH(i, "short"))
            Next

            ' Setting the revision text and the SelectedIndex values fires the TextChanged and
            ' SelectedIndexChanged handlers, so getPkPm already runs during load.
            If Not shortCut Then
                txtTh.Text = Today.ToString("yyyy")
                txtRev.Text = 0
                cbMasa1.SelectedIndex = 0
                cbMasa2.SelectedIndex = 0
            Else
                txtTh.Text = inpTH
                txtRev.Text = inpREV
                cbMasa1.SelectedIndex = inpMS1
                cbMasa2.SelectedIndex = inpMS2
            End If
        Catch ex As Exception
            onError("Failed (load_form). Message : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every kind, including "info", disables the posting button; callers that need it enabled
    ''' again must re-enable it after this call.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btPosting.Enabled = False
        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub getPkPm(ByVal ms1 As String, ByVal ms2 As String, ByVal th As String, ByVal rev As String)
        Try
            Dim objSPT As New spt
            Dim msgHasil As String = ""

            btPosting.Enabled = True

            ' msgHasil is passed to both calls, so after them it holds whatever the second call
            ' left in it.
            lbJumPK.Text = objSPT.cekFaktur(msgHasil, ms1, ms2, th, rev, "PK", "-1", "-1", "-1")
            lbJumPM.Text = objSPT.cekFaktur(msgHasil, ms1, ms2, th, rev, "PM", "-1", "-1", "-1")

            ' The two label texts are joined as strings before conversion, so "3" and "0" give
            ' "30". For non-negative whole counts the result is positive whenever either count is
            ' nonzero. A revision above 0 enables posting even when both counts are zero.
            btPosting.Enabled = IIf(CDbl(lbJumPK.Text + lbJumPM.Text) > 0 Or Double.Parse(txtRev.Text) > 0, True, False)

        Catch ex As Exception
            onError("Failed (get_pkpm). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub cbMasa1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa1.SelectedIndexChanged
        getPkPm(MONTH_TO_INT(cbMasa1.Text, "short"), MONTH_TO_INT(cbMasa2.Text, "short"), txtTh.Text, txtRev.Text)
        ' The counts are refreshed before the other combo is synced. Setting cbMasa2 fires its own
        ' handler, which refreshes again with matching months, and its copy back to cbMasa1 does
        ' not change the index.
        If cbMasa1.SelectedIndex <> -1 Then cbMasa2.SelectedIndex = cbMasa1.SelectedIndex
    End Sub

    Private Sub cbMasa2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa2.SelectedIndexChanged
        getPkPm(MONTH_TO_INT(cbMasa1.Text, "short"), MONTH_TO_INT(cbMasa2.Text, "short"), txtTh.Text, txtRev.Text)
        If cbMasa2.SelectedIndex <> -1 Then cbMasa1.SelectedIndex = cbMasa2.SelectedIndex
    End Sub

    Private Sub txtTh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTh.Leave, txtRev.Leave
        getPkPm(MONTH_TO_INT(cbMasa1.Text, "short"), MONTH_TO_INT(cbMasa2.Text, "short"), txtTh.Text, txtRev.Text)
    End Sub

    Private Sub btPosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPosting.Click
        Try
            ' Disabled first to block a second click while posting runs. Re-enabling comes after
            ' onError, since onError disables the button again.
            btPosting.Enabled = False

            Dim objSPT As New spt
            Dim msgHasil As String = ""

            If objSPT.postingFaktur(msgHasil, MONTH_TO_INT(cbMasa1.Text, "short"), MONTH_TO_INT(cbMasa2.Text, "short"), txtTh.Text, txtRev.Text, False) Then
                onError(msgHasil, "info")
                btPosting.Enabled = True
                successPosting = True
            Else
                onError(msgHasil)
            End If
        Catch ex As Exception
            onError("Failed (posting_click). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub txtTh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh.KeyPress
        ' Enter moves on to the revision only once the year has exactly four characters.
        NUMBER_ONLY(e, False)
        If e.KeyChar = ChrW(Keys.Enter) And txtTh.Text.Length = 4 Then
            txtRev.Focus()
            txtRev.SelectAll()
        End If
    End Sub

    Private Sub txtRev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRev.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = ChrW(Keys.Enter) And txtRev.Text.Trim <> "" Then
            btPosting.Focus()
        End If
    End Sub

    Private Sub cbMasa1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasa1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) And cbMasa1.SelectedIndex <> -1 Then
            cbMasa2.Focus()
            cbMasa2.SelectAll()
        End If
    End Sub

    Private Sub cbMasa2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasa2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) And cbMasa1.SelectedIndex <> -1 Then
            txtTh.Focus()
            txtTh.SelectAll()
        End If
    End Sub

    Private Sub txtRev_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRev.TextChanged
        ' An empty revision is skipped, because Double.Parse in getPkPm would throw and show an
        ' error while the field is being retyped.
        If txtRev.Text.Trim <> "" Then getPkPm(MONTH_TO_INT(cbMasa1.Text, "short"), MONTH_TO_INT(cbMasa2.Text, "short"), txtTh.Text, txtRev.Text)
    End Sub
End Class
