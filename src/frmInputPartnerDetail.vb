' Shows a modal dialog for entering or editing a transaction partner, keyed either by an NPWP
' split over two text boxes or by a passport number. Callers must use the overloaded ShowDialog,
' which sets the key fields and the edit flag before the form loads. The Load handler then fills
' the taxpayer-type list and, in edit mode, reads the stored partner by that key. Saving validates
' the input and hands it to csvPartner; a successful save makes the FormClosed handler return Yes,
' and anything else returns No.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Exception

Public Class frmInputPartnerDetail

    ''' <summary>
    ''' Set only after a successful save, and read in FormClosed to choose the dialog result.
    ''' </summary>
    Private inputSukses As Boolean = False
    ''' <summary>
    ''' True when the partner is keyed by passport number rather than NPWP; it selects the visible
    ''' fields, the validation branch and the type flag sent on save.
    ''' </summary>
    Private isInputTin As Boolean
    Private editMode As Boolean
    ''' <summary>
    ''' NPWP as passed in, kept as the prior key so an edit can find the existing record even if the
    ''' NPWP boxes are changed.
    ''' </summary>
    Private npwpOld As String

    ''' <summary>
    ''' Must be used instead of the base ShowDialog, because the Load handler reads isInputTin,
    ''' editMode and the key text boxes set here. A key box is made editable only when the key
    ''' passed in is empty.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isTin As Boolean, ByVal npwp As String, ByVal tin As String, Optional ByVal isEdit As Boolean = False) As DialogResult

        isInputTin = isTin

        If (isTin) Then
            If (tin = "") Then
                txtTin.ReadOnly = False
            End If
            txtTin.Visible = True
            txtTin.Text = tin
            txtNPWP1.Visible = False
            txtNPWP2.Visible = False
            lbNpwpTin.Text = "Nomor Paspor"
        Else
            If (npwp = "") Then
                txtNPWP1.ReadOnly = False
            End If
            txtTin.Visible = False
            txtNPWP1.Visible = True
            txtNPWP2.Visible = True
            npwpOld = npwp
            ' Characters 1–12 go to the first box and 14–20 to the second, so character 13 is
            ' skipped; a 20-character value fills both boxes.
            txtNPWP1.Text = Mid(npwp, 1, 12)
            txtNPWP2.Text = Mid(npwp, 14, 7)

            lbNpwpTin.Text = "N.P.W.P"
        End If

        editMode = isEdit

        If (editMode) Then
            Me.Text = "Edit Data Lawan Transaksi"
            btSimpan.Text = "Update"
        Else
            Me.Text = "Input Data Lawan Transaksi"
            btSimpan.Text = "Simpan"
        End If

        Return MyBase.ShowDialog()

    End Function

    Private Sub frmInputPartner_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Runs on every close, including the one from saveToDB, so the caller gets Yes only when
        ' inputSukses was set.
        If (inputSukses) Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes    'data berhasil disimpan
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No    'data gagal disimpan
        End If

    End Sub

    Private Sub btSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSimpan.Click

        If (valInput()) Then
            saveToDB()
        End If

    End Sub

    ''' <summary>
    ''' Checks the key first, then the name; on the first failure it shows a message, selects the
    ''' offending box and returns False.
    ''' </summary>
    Private Function valInput() As Boolean

        If Not (isInputTin) Then

            Dim cm As New common

            Dim npwpTemp As String = Replace(Replace(txtNPWP1.Text & txtNPWP2.Text, ".", ""), "-", "")

            'validasi untuk NPWP
            If (npwpTemp.Length <> 15) Then
                onError("Format NPWP salah.", "info")
                txtNPWP1.Focus()
                txtNPWP1.SelectAll()
                Return False
            End If

            ' Only the first nine digits of the stripped NPWP are passed to the check.
            If (Not cm.cekNPWP(Mid(npwpTemp, 1, 9), "", "")) Then
                onError("Format NPWP salah.", "info")
                txtNPWP1.Focus()
                txtNPWP1.SelectAll()
                Return False
            End If

        Else

            'validasi untuk non-NPWP
            If (txtTin.Text.Trim() = "") Then
                onError("Nomor Paspor tidak boleh kosong.", "info")
                txtTin.Focus()
                txtTin.SelectAll()
                Return False
            End If

        End If


        If (txtNMWP.Text.Trim() = "") Then
            onError("Nama Partner tidak boleh kosong.", "info")
            txtNMWP.Focus()
            txtNMWP.SelectAll()
            Return False
        End If

        Return True

    End Function

    Private Sub saveToDB()

        Try

            Dim cp As New csvPartner
            Dim sukses As Boolean

            ' Type flag "1" marks a passport partner and "0" an NPWP one; the passport branch
            ' passes the current passport number both as the key and as the prior key.
            If (isInputTin) Then
                sukses = cp.insertLawanTransaksi(txtTin.Text.Trim(), txtNMWP.Text.Trim(), txtAlamat.Text.Trim(), txtKdPos.Text.Trim(), txtTelp.Text.Trim(), "1", editMode, txtTin.Text.Trim(), False)
            Else
                ' Same stripping as in valInput, so the key is saved without punctuation.
                Dim npwp As String = Replace(Replace(txtNPWP1.Text & txtNPWP2.Text, ".", ""), "-", "")
                ' The prior key is npwpOld without dots and dashes, which lets an update target
                ' the record that was opened.
                sukses = cp.insertLawanTransaksi(npwp, txtNMWP.Text.Trim(), txtAlamat.Text.Trim(), txtKdPos.Text.Trim(), txtTelp.Text.Trim(), "0", editMode, Replace(Replace(npwpOld, ".", ""), "-", ""), False)
            End If

            If (sukses) Then
                SHOW_INFO("Data berhasil disimpan.")
                inputSukses = True
                ' Closing after setting inputSukses makes FormClosed return Yes.
                Me.Close()
            Else
                ' The form stays open so the user can correct the data and retry.
                SHOW_WARNING("Tidak ada data yang tersimpan.")
            End If

        Catch ex As Exception
            SHOW_ERROR("Save failed (save_partner). Message : " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Refills the taxpayer-type combo with one "id - name" item per row in id order and selects
    ''' the first; an empty table is reported as an error.
    ''' </summary>
    Private Sub getJnsWP()

        Try
            Dim SQL As String = "SELECT id, nm_jns_wp FROM ref_jns_wp ORDER BY id"
            Dim cmd As OleDbCommand = New OleDbCommand(SQL, V_CONN)
            Using r As OleDbDataReader = cmd.ExecuteReader

            cbJnsWP.Items.Clear()
            If (r.HasRows) Then

                Dim count As Integer = -1
                
                While (r.Read)
                    cbJnsWP.Items.Add(r("id") & " - " & r("nm_jns_wp"))
                End While

                cbJnsWP.SelectedIndex = 0
            Else
                onError("Missing data on DB (get_jns_wp).", "err")
            End If
            End Using

        Catch ex As Exception
            onError("Failed (get_jns_wp). Message : " & ex.Message, "err")
        End Try

    End Sub

    Private Sub frmInputPartner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The list is filled before the edit lookup so that the stored type can be selected in it.
        getJnsWP()

        If (editMode) Then
            Try
                Dim SQL As String = "SELECT nama_wp_partner, alamat_partner, jenis_wp_partner, kode_faktur_partner, kode_pos_partner, telepon_partner" & _
                        " FROM ref_partner WHERE npwp_partner = ?"

                Dim cmd As OleDbCommand = New OleDbCommand(SQL, V_CONN)
                ' The key comes from the boxes ShowDialog filled: the trimmed passport number, or
                ' both NPWP parts joined without dots and dashes.
                cmd.Parameters.AddWithValue("@npwp_partner", _
                        IIf(isInputTin, txtTin.Text.Trim(), Replace(Replace(txtNPWP1.Text.Trim() & txtNPWP2.Text.Trim(), ".", ""), "-", "").Trim()))
                Using r As OleDbDataReader = cmd.ExecuteReader

                If (r.HasRows) Then

                    Dim count As Integer = -1

                    ' Only the first matching row is used.
                    r.Read()

                    txtNMWP.Text = r("nama_wp_partner")
                    txtAlamat.Text = r("alamat_partner")
                    cbJnsWP.SelectedIndex = r("jenis_wp_partner").ToString.Trim()
                    txtKdPos.Text = r("kode_pos_partner")
                    txtTelp.Text = r("telepon_partner")

                Else
                    onError("Missing data on DB (get_jns_wp).", "err")
                End If
                End Using

            Catch ex As Exception
                onError("Failed (get_jns_wp). Message : " & ex.Message, "err")
            End Try

        End If


    End Sub

    ''' <summary>
    ''' "info" and "warn" map to their own message boxes; any other value, including the default
    ''' "err", shows an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal opsi As String = "err")
        Select Case opsi
            Case "info" : SHOW_INFO(errMsg)
            Case "warn" : SHOW_WARNING(errMsg)
            Case Else : SHOW_ERROR(errMsg)
        End Select

    End Sub

#Region "Keypress"

    ''' <summary>
    ''' Enter moves focus along the entry order: key field, name, address, postal code, phone, then
    ''' the save button.
    ''' </summary>
    Private Sub txtNPWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP1.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            txtNMWP.Focus()
            txtNMWP.SelectAll()
        End If
    End Sub

    Private Sub txtNMWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNMWP.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            txtAlamat.Focus()
            txtAlamat.SelectAll()
        End If
    End Sub

    Private Sub txtAlamat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlamat.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            txtKdPos.Focus()
            txtKdPos.SelectAll()
        End If
    End Sub


    Private Sub cbJnsWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbJnsWP.KeyPress
        ' Enter moves on to saving only when a type is selected.
        If e.KeyChar = Chr(Keys.Return) And cbJnsWP.SelectedIndex <> -1 Then
            btSimpan.Focus()
        End If
    End Sub

    Private Sub txtTin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTin.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            txtNMWP.Focus()
            txtNMWP.SelectAll()
        End If
    End Sub


    Private Sub txtKdPos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKdPos.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            txtTelp.Focus()
            txtTelp.SelectAll()
        End If
    End Sub

    Private Sub txtTelp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelp.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            btSimpan.Focus()
        End If
    End Sub

#End Region

End Class
