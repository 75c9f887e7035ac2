' Drives a modal data-entry dialog: the shadowed ShowDialog copies period, revision and edit-mode
' values into labels and fields, then shows the form. Load reads those values to reset the inputs
' and, in edit mode, fill them. The caller's result depends on successInputEdit, not on which
' button closed the form. hasInit stays False while Load fills controls, so other handlers can
' tell setup apart from user edits.
Imports eSPT._1111DM.mdlString
Imports eSPT._1111DM.mdlCommon

Partial Public Class frmInputPK
    Inherits System.Windows.Forms.Form

    Public Shadows Function ShowDialog(ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal rev As String, ByVal isEdit As Boolean, Optional ByVal idEdit As String = "-1") As DialogResult
        Try
            lbBln1.Text = ms1
            lbBln2.Text = ms2
            lbThMasa.Text = msTh
            lbRev.Text = rev
            ' These must be set before MyBase.ShowDialog, because the Load handler runs inside
            ' that call and reads them.
            editMode = isEdit
            idFK = idEdit

            Return MyBase.ShowDialog()
        Catch ex As Exception
            ' On failure the function returns the default value, DialogResult.None.
            onError("Failed to show form.")
        End Try
    End Function
    Private Sub frmInputPk_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Replaces any DialogResult set earlier, so the caller only ever gets Yes or No.
        If successInputEdit Then
            DialogResult = Windows.Forms.DialogResult.Yes
        Else
            DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub
    Private Sub frmInputPk_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hasInit = False
        getJnsTrans()
        emptyForm()

        If editMode = True Then
            initEditForm()
            txtDPP.Focus()
            txtDPP.SelectAll()
        End If

        hasInit = True
    End Sub
    Private Sub btKeluar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        ' Save stays disabled after an error; only info and warning messages re-enable it.
        btnSimpan.Enabled = False
        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
                btnSimpan.Enabled = True
            Case "warn"
                SHOW_WARNING(errMsg)
                btnSimpan.Enabled = True
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub emptyForm(Optional ByVal insertLagi As Boolean = False)
        Dim fk As New faktur
        txtDPP.Text = "0"
        txtPPN.Text = "0"
        txtPPnBM.Text = "0"
        txtPPnBM.ReadOnly = Not V_FG_PPNBB
        txtPPnBM.BackColor = IIf(txtPPnBM.ReadOnly, Color.LightYellow, Color.White)
        txtDok3.Text = ""

        txtDokLain.Text = ""
        dokC0.Text = ""
        dokC1.Text = ""
        dokC2.Text = ""
        dokC3.Text = ""
        dokEks2.Text = ""
        txtNoPEB.Text = ""

        ' With insertLagi True, the transaction type, counterparty and dates are kept for the next
        ' record.
        If insertLagi = False Then
            cbKetEks.SelectedIndex = 0
            txtDok1.Text = "000"
            txtDok2.Text = Mid(lbThMasa.Text, 3, 2)
            txtNPWP.Text = ""
            txtNamaWP.Text = ""
            txtNmWPEks.Text = ""
            ' If MONTH_TO_INT returns 3, this gives "01/03/" followed by the year label.
            dtPEB.Text = "01/" & MONTH_TO_INT(lbBln1.Text, "short").ToString.PadLeft(2, "0") & "/" & lbThMasa.Text
            dtDok.Text = "01/" & MONTH_TO_INT(lbBln1.Text, "short").ToString.PadLeft(2, "0") & "/" & lbThMasa.Text
        End If

        If V_AUTO_NUM = True Then
            txtDok1.ReadOnly = True
            txtDok1.BackColor = Color.LightYellow
            txtDok2.ReadOnly = True
            txtDok2.BackColor = Color.LightYellow
            txtDok3.ReadOnly = True
            txtDok3.BackColor = Color.LightYellow
            ' The checkbox picks the series ("6" or "1") for the next number, padded to eight
            ' characters.
            txtDok3.Text = fk.getFakturNo(IIf(chkTin.Checked, "6", "1")).PadLeft(8, "0")
        End If

        If editMode = False Then
            txtJnsTrans.Focus()
            txtJnsTrans.SelectAll()
        End If
    End Sub

End Class
