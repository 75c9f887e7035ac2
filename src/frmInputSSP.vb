Imports System.Data.OleDb

Public Class frmInputSSP

    ' ### Input Surat Setoran Pajak (trx_ssp) of the open SPT ###

    ''' <summary>
    ''' "1" SSP PPN, "2" SSP PPnBM, "3" SSP atas kegiatan membangun sendiri.
    ''' </summary>
    Private jnsSSP As String = "1"
    ''' <summary>
    ''' True makes Load fill the fields from the slip idSSP and makes btSimpan_Click build an UPDATE
    ''' SET list instead of INSERT values for ssp.inputSSP.
    ''' </summary>
    Private editMode As Boolean = False
    ''' <summary>
    ''' Key of the edited slip in trx_ssp, read by getSSP and passed on to inputSSP; it stays "-1"
    ''' while a new slip is entered.
    ''' </summary>
    Private idSSP As String = "-1"

    ''' <summary>
    ''' Modal, from frmInduk and frmDaftarSSP. Yes after a slip is saved.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal jenis As String, ByVal isEdit As Boolean, ByVal id As String) As DialogResult
        ' The fields are set before MyBase.ShowDialog because the Load handler, raised while the
        ' form is being shown, reads them to pick the title and to decide whether to fetch a slip.
        jnsSSP = jenis : editMode = isEdit : idSSP = id
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' MDI child, from the SSP menus of frmMain.
    ''' </summary>
    Public Overloads Sub Show(ByVal jenis As String, ByVal isEdit As Boolean, ByVal id As String)
        ' Same order as ShowDialog: the fields must be in place before MyBase.Show raises Load.
        jnsSSP = jenis : editMode = isEdit : idSSP = id
        MyBase.Show()
    End Sub

    Private Sub frmInputSSP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case jnsSSP
            Case "1" : lbJudul.Text = "SSP PPN Yang Telah Dibayar"
            Case "2" : lbJudul.Text = "SSP PPnBM Yang Telah Dibayar"
            ' Any jnsSSP other than "1" or "2" takes the title of the third kind.
            Case Else : lbJudul.Text = "SSP Atas Kegiatan Membangun Sendiri"
        End Select

        If editMode Then
            Me.Text = "Edit Surat Setoran Pajak"
            btSimpan.Text = "&Update"
            Call getSSP()
        Else
            Me.Text = "Input Surat Setoran Pajak"
            btSimpan.Text = "&Simpan"
        End If
    End Sub

    ''' <summary>
    ''' Any opsi other than "info" or "warn", including the default "err", is shown as an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal opsi As String = "err")
        Select Case opsi
            Case "info" : SHOW_INFO(errMsg)
            Case "warn" : SHOW_WARNING(errMsg)
            Case Else : SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub getSSP()
        Try
            ' OleDb binds ? markers by position, so the name given to the parameter plays no part;
            ' the one value bound is idSSP.
            Dim cmd As New OleDbCommand("SELECT kdmap, kd_jns_byr, ntpn, jumbayar, tglsetor FROM trx_ssp WHERE id = ?", V_CONN)
            cmd.Parameters.AddWithValue("@id", idSSP)
            Dim r As OleDbDataReader = cmd.ExecuteReader

            If r.HasRows Then
                ' Only the first row is read; the id is looked up as a single slip.
                r.Read()
                ' Concatenating with "" turns a NULL column into an empty string instead of
                ' failing.
                txtKdMAP.Text = r("kdmap") & ""
                txtKdJnsByr.Text = r("kd_jns_byr") & ""
                txtNTPN.Text = r("ntpn") & ""
                txtJumBayar.Text = FORMAT_RUPIAH(r("jumbayar") & "", False)
                ' The date is assigned as read, without the "" guard; a value the date picker
                ' can't take ends in the Catch below.
                dtTglSetor.Value = r("tglsetor")
            Else
                onError("Missing data on DB (get_ssp).", "err")
            End If
            r.Close()

        Catch ex As Exception
            onError("Failed (get_ssp). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Function valInput() As Boolean
        ' Like "######" needs exactly six characters, each a digit: "411211" passes, while "41121"
        ' and "41121A" are refused.
        If Not txtKdMAP.Text.Trim Like "######" Then
            onError("Kode Akun Pajak harus 6 digit angka.", "warn")
            txtKdMAP.Focus() : txtKdMAP.SelectAll()
            Return False
        End If

        ' Exactly three digits, e.g. "100"; "10" or "1000" is refused.
        If Not txtKdJnsByr.Text.Trim Like "###" Then
            onError("Kode Jenis Setoran harus 3 digit angka.", "warn")
            txtKdJnsByr.Focus() : txtKdJnsByr.SelectAll()
            Return False
        End If

        ' The NTPN must be 16 characters long and hold no character outside 0-9 and A-Z; Or
        ' doesn't short-circuit, so both tests run and either one failing refuses it.
        If txtNTPN.Text.Trim.Length <> 16 Or txtNTPN.Text.Trim Like "*[!0-9A-Z]*" Then
            onError("NTPN harus 16 karakter huruf / angka.", "warn")
            txtNTPN.Focus() : txtNTPN.SelectAll()
            Return False
        End If

        ' The amount is checked in the form PENGHILANG_TITIK returns, which is the same form
        ' btSimpan_Click later writes.
        Dim jml As String = PENGHILANG_TITIK(txtJumBayar.Text.Trim)
        ' OrElse keeps Double.Parse from ever seeing an empty or non-digit string; "000" passes
        ' the first two tests, parses to 0 and is refused.
        If jml = "" OrElse jml Like "*[!0-9]*" OrElse Double.Parse(jml) = 0 Then
            onError("Jumlah Pembayaran harus angka lebih dari 0.", "warn")
            txtJumBayar.Focus() : txtJumBayar.SelectAll()
            Return False
        End If

        Return True
    End Function

    Private Sub btSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSimpan.Click
        ' Validation runs first because the checked texts go into SQL text unchanged.
        If Not valInput() Then Exit Sub

        Try
            Dim cls As New ssp
            Dim errMsg As String = ""
            Dim params1, params2 As String
            Dim kdmap As String = txtKdMAP.Text.Trim
            Dim kdJnsByr As String = txtKdJnsByr.Text.Trim
            Dim ntpn As String = txtNTPN.Text.Trim
            Dim jml As String = PENGHILANG_TITIK(txtJumBayar.Text.Trim)
            ' The date goes into the SQL as dd/MM/yyyy text in quotes.
            Dim tgl As String = dtTglSetor.Value.ToString("dd/MM/yyyy")

            ' inputSSP puts params1 into its SQL as it is: the values of the INSERT, or the SET
            ' list of the UPDATE. The fields are checked above to digits and letters only.
            If editMode Then
                params1 = "kdmap='" & kdmap & "', kd_jns_byr='" & kdJnsByr & "', ntpn='" & ntpn & "', jumbayar=" & jml & ", tglsetor='" & tgl & "'"
            Else
                ' For a new slip the values come in this order: id of the open SPT, SSP kind,
                ' kdmap, kd_jns_byr, ntpn, amount, date. With SPT id 7, kind "1" and amount 500000
                ' it reads 7, 1, '…', '…', '…', 500000, '…'.
                params1 = V_ID_SPT_OPEN & ", " & jnsSSP & ", '" & kdmap & "', '" & kdJnsByr & "', '" & ntpn & "', " & jml & ", '" & tgl & "'"
            End If
            ' params2 finds the slip just written, which inputSSP deletes again when the induk
            ' can't be updated; an edited slip gets its old values back instead.
            params2 = "id_spt=" & V_ID_SPT_OPEN & " AND jns_ssp=" & jnsSSP & " AND ntpn='" & ntpn & "'"

            ' errMsg comes back "0" when nothing was written, and that case is told below as a
            ' plain no-data message.
            If cls.inputSSP(errMsg, editMode, params1, params2, idSSP) Then
                SHOW_INFO("Data berhasil disimpan.")
                ' Modal tells the ShowDialog caller apart from the menu's Show; setting
                ' DialogResult on a modal form closes it and returns Yes.
                If Me.Modal Then
                    Me.DialogResult = Windows.Forms.DialogResult.Yes
                Else
                    ' The menu's form stays open for the next slip.
                    txtKdMAP.Text = "" : txtKdJnsByr.Text = "" : txtNTPN.Text = "" : txtJumBayar.Text = "0"
                    txtKdMAP.Focus()
                End If
            Else
                onError(IIf(errMsg = "0", "Tidak ada data yang tersimpan.", "Save failed (save_ssp). " & errMsg), "err")
            End If

        Catch ex As Exception
            onError("Failed (save_ssp). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Sub btBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBatal.Click
        Me.Close()
    End Sub

#Region "Keypress"

    Private Sub txtKdMAP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKdMAP.KeyPress
        NUMBER_ONLY(e, False)
    End Sub

    Private Sub txtKdJnsByr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKdJnsByr.KeyPress
        NUMBER_ONLY(e, False)
    End Sub

    Private Sub txtJumBayar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJumBayar.KeyPress
        NUMBER_ONLY(e, False)
    End Sub

    Private Sub txtJumBayar_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumBayar.Enter
        ' On entering the box the amount is shown without formatting so it can be typed over;
        ' Leave puts the formatting back.
        txtJumBayar.Text = PENGHILANG_TITIK(txtJumBayar.Text)
        txtJumBayar.SelectAll()
    End Sub

    Private Sub txtJumBayar_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumBayar.Leave
        ' Only numeric text is reformatted; any other text stays as typed, for valInput to refuse.
        If IsNumeric(txtJumBayar.Text) Then txtJumBayar.Text = FORMAT_RUPIAH(txtJumBayar.Text, False)
    End Sub

#End Region

End Class
