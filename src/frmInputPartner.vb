' A modal dialog for adding or editing a transaction partner, keyed by either a tax number (NPWP)
' or a passport number. The caller opens it through the ShowDialog overload, which sets the key
' mode, edit mode and key text before the form loads. On Load, the partner-type list is filled
' and, in edit mode, the existing partner is read by that key. Save validates the input, writes it
' through csvPartner and closes the form. FormClosed turns the success flag into the result the
' caller receives.
Imports System.Data.OleDb

Public Class frmInputPartner
    ''' <summary>
    ''' Set only after a successful save, and read by FormClosed to choose between Yes and No.
    ''' </summary>
    Dim inputSukses As Boolean = False
    Dim isInputTin As Boolean
    Dim editMode As Boolean

    ''' <summary>
    ''' These fields and texts must be set before MyBase.ShowDialog, because that call raises Load,
    ''' which reads editMode and the key text box to find the record.
    ''' </summary>
    Public Function ShowDialog(ByVal isTin As Boolean, ByVal npwp As String, ByVal tin As String, Optional ByVal isEdit As Boolean = False) As System.Windows.Forms.DialogResult
        isInputTin = isTin

        If isTin Then
            ' The key box is made editable only when no key is passed in, so an existing key stays
            ' fixed.
            If tin = "" Then txtTin.ReadOnly = False
            txtTin.Visible = True
            txtTin.Text = tin

            txtNPWP.Visible = False

            lbNpwpTin.Text = "Nomor Paspor"
        Else
            If npwp = "" Then txtNPWP.ReadOnly = False
            txtTin.Visible = False

            txtNPWP.Visible = True
            txtNPWP.Text = npwp

            lbNpwpTin.Text = "N.P.W.P"
        End If

        editMode = isEdit

        If editMode Then
            Me.Text = "Edit Data Lawan Transaksi"
            btSimpan.Text = "Update"
        Else
            Me.Text = "Input Data Lawan Transaksi"
            btSimpan.Text = "Simpan"
        End If

        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' A closed form always reports Yes after a successful save. A cancel, or a save that wrote
    ''' nothing, reports No.
    ''' </summary>
    Private Sub frmInputPartner_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If inputSukses Then
            DialogResult = Windows.Forms.DialogResult.Yes
        Else
            DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    Private Sub btSimpan_Click(sender As System.Object, e As System.EventArgs) Handles btSimpan.Click
        If valInput() Then saveToDB()
    End Sub

    Private Function valInput() As Boolean
        If Not isInputTin Then
            Dim com As New common
            Dim npwpNoFormat As String = Replace(Replace(txtNPWP.Text, ".", ""), "-", "")
            If npwpNoFormat.Length <> 15 Then
                onError("Format NPWP salah.", "info")
                txtNPWP.Focus() : txtNPWP.SelectAll()
                Return False
            End If
            If com.cekNPWP(Mid(npwpNoFormat, 1, 9), "", "") = False Then
                onError("Format NPWP salah.", "info")
                txtNPWP.Focus() : txtNPWP.SelectAll()
                Return False
            End If
        Else
            ' Passport numbers are only checked for being non-blank, with no length or format
            ' rule.
            If txtTin.Text.Trim = "" Then
                onError("Nomor Paspor tidak boleh kosong.", "info")
                txtTin.Focus()
                txtTin.SelectAll()
                Return False
            End If
        End If

        If txtNMWP.Text.Trim = "" Then
            onError("Nama Partner tidak boleh kosong.", "info")
            txtNMWP.Focus()
            txtNMWP.SelectAll()
            Return False
        End If

        Return True
    End Function

    Private Sub saveToDB()
        Try
            Dim c_p As New csvPartner
            ' The key is stored without NPWP punctuation, the same form Load uses to look it up.
            ' The flag argument is "1" for a passport key and "0" for an NPWP key, and editMode is
            ' passed through.
            Dim sukses = c_p.insertLawanTransaksi( _
                IIf(isInputTin, txtTin.Text.Trim, Replace(Replace(txtNPWP.Text.Trim, ".", ""), "-", "").Trim), _
                txtNMWP.Text.Trim, txtAlamat.Text.Trim, "", "", _
                IIf(isInputTin, "1", "0"), editMode, "KOSONG", False)

            ' The form closes only when the insert reports success. Otherwise it stays open so the
            ' user can retry.
            If sukses Then
                SHOW_INFO("Data berhasil disimpan.")
                inputSukses = True
                Me.Close()
            Else
                SHOW_WARNING("Tidak ada data yang tersimpan.")
            End If
        Catch ex As Exception
            SHOW_ERROR("Save failed (save_partner). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub getJnsWP()
        Try
            Dim qString As String = "SELECT id, nm_jns_wp FROM ref_jns_wp ORDER BY id"
            Dim qCommand As New OleDbCommand(qString, V_CONN)
            ' Each item is built as "id - name", in id order, and the first item is preselected
            ' when any rows exist.
            Using dataRead As OleDbDataReader = qCommand.ExecuteReader
            cbJnsWP.Items.Clear()
            If dataRead.HasRows Then
                Dim rowCount As Integer = -1
                While dataRead.Read
                    cbJnsWP.Items.Add(dataRead.Item("id") & " - " & dataRead.Item("nm_jns_wp"))
                End While
                cbJnsWP.SelectedIndex = 0
            Else
                onError("Missing data on DB (get_jns_wp).")
            End If
            End Using
        Catch ex As Exception
            onError("Failed (get_jns_wp). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub frmInputPartner_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        getJnsWP()

        If editMode Then
            Try
                Dim qString As String = "SELECT nama_wp_partner, alamat_partner, jenis_wp_partner, kode_faktur_partner FROM ref_partner WHERE npwp_partner = ?"
                Dim qCommand As New OleDbCommand(qString, V_CONN)
                ' OLE DB matches "?" placeholders by position, so the parameter name here is not
                ' used. The key is normalised the same way as in saveToDB.
                qCommand.Parameters.AddWithValue("@npwp_partner", _
                    CStr(IIf(isInputTin, txtTin.Text.Trim, Replace(Replace(txtNPWP.Text.Trim, ".", ""), "-", "").Trim)))
                Using dataRead As OleDbDataReader = qCommand.ExecuteReader
                If dataRead.HasRows Then
                    Dim rowCount As Integer = -1
                    dataRead.Read()
                    txtNMWP.Text = dataRead.Item("nama_wp_partner")
                    txtAlamat.Text = dataRead.Item("alamat_partner")
                    ' The stored type is used directly as a list position. It picks the right item
                    ' only while position n holds the row with id n, for example value 1 selecting
                    ' the second item "1 - ...".
                    cbJnsWP.SelectedIndex = dataRead.Item("jenis_wp_partner").ToString.Trim
                Else
                    onError("Missing data on DB (get_jns_wp).")
                End If
                End Using
            Catch ex As Exception
                onError("Failed (get_jns_wp). Message : " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Any opsi other than "info" or "warn", including the default "err", shows an error box.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal opsi As String = "err")
        Select Case opsi
            Case "info" : SHOW_INFO(errMsg)
            Case "warn" : SHOW_WARNING(errMsg)
            Case Else : SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub txtNPWP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP.KeyPress
        ' Pressing Enter moves focus through the fields in order: key, name, address, then the
        ' save button.
        If e.KeyChar = vbCr Then
            txtNMWP.Focus()
            txtNMWP.SelectAll()
        End If
    End Sub

    Private Sub txtNMWP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNMWP.KeyPress
        If e.KeyChar = vbCr Then
            txtAlamat.Focus()
            txtAlamat.SelectAll()
        End If
    End Sub

    Private Sub txtAlamat_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlamat.KeyPress
        If e.KeyChar = vbCr Then
            btSimpan.Focus()
        End If
    End Sub

    Private Sub cbJnsWP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cbJnsWP.KeyPress
        ' Enter skips to the save button only once a partner type is selected.
        If e.KeyChar = vbCr And cbJnsWP.SelectedIndex <> -1 Then
            btSimpan.Focus()
        End If
    End Sub

    Private Sub txtTin_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTin.KeyPress
        If e.KeyChar = vbCr Then
            txtNMWP.Focus()
            txtNMWP.SelectAll()
        End If
    End Sub

End Class
