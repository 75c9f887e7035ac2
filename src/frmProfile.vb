' Edits a single taxpayer profile stored in the ref_profile table through a Windows form. On load,
' loadProfile copies the first row into the controls and sets isFirstInsert, then
' disableEnableInput locks or unlocks the inputs; when there is no row, every input starts open.
' btnUbah unlocks editing. btnSimpan or the exit prompt runs valPrf and, only if it passes,
' savePrfToDb, which issues an INSERT while isFirstInsert is True and an UPDATE after that. The
' three Boolean fields carry state between handlers, and the KeyPress handlers move focus along a
' fixed Enter-key order.
Imports System.Data.OleDb

Public Class frmProfile

    ''' <summary>
    ''' True while the inputs are unlocked; disableEnableInput sets it, and btnKeluar_Click reads it
    ''' to decide whether to ask about unsaved changes.
    ''' </summary>
    Private isEditMode As Boolean = False
    ''' <summary>
    ''' Becomes True only after a save wrote rows and F_LOGIN succeeded; FormClosed turns it into
    ''' the form's DialogResult.
    ''' </summary>
    Private sudahSimpan As Boolean = False
    ''' <summary>
    ''' Chooses INSERT (True) or UPDATE (False) in savePrfToDb and unlocks NPWP and NPKP. It starts
    ''' True, so it stays True if loadProfile fails before reading.
    ''' </summary>
    Private isFirstInsert As Boolean = True

    Private Sub frmProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' loadProfile returns False only on an exception. A table with no row still returns True,
        ' with isFirstInsert True, and disableEnableInput then opens every input anyway.
        If loadProfile() = True Then
            disableEnableInput(False)
        Else
            ' On a failed load, disableEdit keeps btnUbah disabled. Because isFirstInsert is still
            ' True, the inputs themselves are enabled.
            disableEnableInput(False, True)
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first row that SELECT * returns. Any further rows are ignored, and columns
    ''' that are not shown here are never read.
    ''' </summary>
    Private Function loadProfile() As Boolean
        Dim dr As OleDbDataReader = Nothing
        Try
            Dim command As OleDbCommand = New OleDbCommand
            command.Connection = V_CONN
            command.CommandText = "SELECT * FROM ref_profile"
            dr = command.ExecuteReader()

            ' With no row, every control keeps its designer value and the form is treated as a
            ' first insert.
            If dr.HasRows = True Then
                dr.Read()
                txtNPWP.Text = dr("npwp").ToString
                txtNMWP.Text = dr("nama_wp_profile").ToString
                txtAlamat.Text = dr("alamat").ToString
                txtNPKP.Text = dr("nppkp").ToString
                txtTelp.Text = dr("telepon").ToString
                txtHP.Text = dr("no_hp").ToString
                txtFax.Text = dr("nofax").ToString
                txtKdPos.Text = dr("kode_pos").ToString
                txtKota.Text = dr("kota_wp").ToString
                txtTglPengukuhan.Text = dr("tgl_pengukuhan").ToString
                txtKLU.Text = dr("klu").ToString
                txtUsaha.Text = dr("merek_usaha").ToString
                txtTh1.Text = dr("th1").ToString
                txtTh2.Text = dr("th2").ToString
                ' An empty or NULL flag column leaves the selection as it was.
                If dr("flagku").ToString.Trim <> "" Then cmbUshTtu.SelectedIndex = CInt(dr("flagku").ToString)
                ' CInt throws on non-numeric text. The Catch block then reports the error and
                ' returns False, even though some fields above were already filled.
                If dr("flagfaktur").ToString.Trim <> "" Then txtPenomoran.SelectedIndex = CInt(dr("flagfaktur").ToString)
                txtNmTTD.Text = dr("nmpemimpin").ToString
                txtJabTTD.Text = dr("jabpemimpin").ToString
                txtNmKuasa.Text = dr("nmpjspt").ToString
                txtJabKuasa.Text = dr("jabpjspt").ToString
                ' Any value other than "0" or "1", including NULL, leaves the checkbox as it was.
                If dr("flagppnbm").ToString = "0" Then
                    chkPPnBM.Checked = False
                ElseIf dr("flagppnbm").ToString = "1" Then
                    chkPPnBM.Checked = True
                End If
                ' Setting Checked fires cbPU_CheckedChanged or cbKU_CheckedChanged, which also
                ' switches between the free-text usaha box and the combo. For example, flagpuku
                ' "1" shows cmbUshTtu.
                If dr("flagpuku").ToString = "0" Then
                    cbPU.Checked = True
                    cbKU.Checked = False
                ElseIf dr("flagpuku").ToString = "1" Then
                    cbPU.Checked = False
                    cbKU.Checked = True
                End If

                isFirstInsert = False
            Else
                isFirstInsert = True
            End If
            ' The reader is closed on both the success path and the error path before returning.
            dr.Close()
            Return True
        Catch ex As Exception
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
            MessageBox.Show("DB command failed (load_profile). Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' boleh is the requested editable state. disableEdit only affects btnUbah. A first insert
    ''' overrides boleh to True, so an empty profile can never be locked.
    ''' </summary>
    Private Sub disableEnableInput(ByVal boleh As Boolean, Optional ByVal disableEdit As Boolean = False)
        If isFirstInsert = True Then
            boleh = True
        End If

        ' For example, with isFirstInsert True and a call of (False), boleh becomes True.
        ' isEditMode is then True, btnSimpan is enabled, and NPWP and NPKP are unlocked.
        isEditMode = boleh

        ' This value is replaced by the final assignment below, which sets btnUbah from
        ' disableEdit alone.
        btnUbah.Enabled = (Not boleh)
        btnSimpan.Enabled = boleh

        ' NPWP and NPKP can be edited only before the first row exists. After that they stay
        ' disabled, which also makes valPrf skip their checks.
        If boleh = True And isFirstInsert = True Then
            txtNPWP.Enabled = boleh
        Else
            txtNPWP.Enabled = False
        End If
        txtNMWP.Enabled = boleh
        txtAlamat.Enabled = boleh
        If boleh = True And isFirstInsert = True Then
            txtNPKP.Enabled = boleh
        Else
            txtNPKP.Enabled = False
        End If
        txtTelp.Enabled = boleh
        txtHP.Enabled = boleh
        txtFax.Enabled = boleh
        txtKdPos.Enabled = boleh
        txtKota.Enabled = boleh
        txtTglPengukuhan.Enabled = boleh
        txtKLU.Enabled = boleh
        txtUsaha.Enabled = boleh
        txtTh1.Enabled = boleh
        txtTh2.Enabled = boleh
        txtPenomoran.Enabled = boleh
        txtNmTTD.Enabled = boleh
        txtJabTTD.Enabled = boleh
        txtNmKuasa.Enabled = boleh
        txtJabKuasa.Enabled = boleh
        chkPPnBM.Enabled = boleh
        cbKU.Enabled = boleh
        cbPU.Enabled = boleh
        cmbUshTtu.Enabled = boleh

        ' Calls without disableEdit leave btnUbah enabled, even while editing is already unlocked.
        btnUbah.Enabled = Not disableEdit

    End Sub


    Private Sub btnUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUbah.Click
        disableEnableInput(True)
        ' When the NPWP text equals the literal compared here, focus goes to NPWP first; otherwise
        ' it goes to the name. The second tab starts at the signer name.
        If TabPage1.Focus = True Then
            If txtNPWP.Text.Trim = "...-." Then
                txtNPWP.Focus()
                txtNPWP.SelectAll()
            Else
                txtNMWP.Focus()
                txtNMWP.SelectAll()
            End If
        Else
            txtNmTTD.Focus()
            txtNmTTD.SelectAll()
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        simpenDtPrf()
    End Sub

    Private Sub simpenDtPrf()
        ' Nothing is written unless every check in valPrf passes.
        If valPrf() = True Then savePrfToDb()
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure. It shows the message,
    ''' focuses that control and returns False, so the order decides which error the user sees
    ''' first.
    ''' </summary>
    Private Function valPrf() As Boolean
        Dim comn As New common
        Dim flag As Integer
        Dim val_prf_npwp, val_prf_nmwp, val_prf_npkp, val_prf_alamat, val_prf_telepon, val_prf_kota, val_prf_usaha, val_prf_klu, val_prf_nmpemimpin, val_prf_jbptmpmpn, val_prf_th1, val_prf_th2 As String
        ' NPWP is checked only while its box is enabled, which is only during a first insert.
        If txtNPWP.Enabled = True Then
            val_prf_npwp = txtNPWP.Text
            If comn.cekNPWP(Mid(Replace(Replace(txtNPWP.Text, ".", ""), "-", ""), 1, 9), "", "") = False Then
                MessageBox.Show("NPWP salah.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtNPWP.Focus()
                txtNPWP.SelectAll()
                Return False
            End If
            ' The raw text must be exactly 20 characters and all digits once the separators are
            ' removed. The sample above has 20 characters and 15 digits, so it passes.
            If val_prf_npwp.Length <> 20 Or val_prf_npwp.ToString.Trim = "" Or IsNumeric(Replace(Replace(val_prf_npwp.Trim, ".", ""), "-", "")) = False Then
                MessageBox.Show("NPWP salah.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtNPWP.Focus()
                txtNPWP.SelectAll()
                Return False
            End If
            val_prf_npwp = Nothing
        End If
        val_prf_nmwp = txtNMWP.Text
        If val_prf_nmwp.ToString.Trim = "" Then
            MessageBox.Show("Kolom Nama WP belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNMWP.Focus()
            txtNMWP.SelectAll()
            Return False
        End If
        val_prf_nmwp = Nothing
        ' The NPKP number goes through the same two checks as NPWP, under the same enabled-only
        ' condition.
        If txtNPKP.Enabled = True Then
            val_prf_npkp = txtNPKP.Text
            If comn.cekNPWP(Mid(Replace(Replace(txtNPKP.Text, ".", ""), "-", ""), 1, 9), "", "") = False Then
                MessageBox.Show("Nomor Pengukuhan Pengusaha Kena Pajak salah.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtNPKP.Focus()
                txtNPKP.SelectAll()
                Return False
            End If
            If val_prf_npkp.ToString.Trim = "" Or val_prf_npkp.Length <> 20 Or IsNumeric(Replace(Replace(val_prf_npkp.Trim, ".", ""), "-", "")) = False Then
                MessageBox.Show("Nomor Pengukuhan Pengusaha Kena Pajak salah.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtNPKP.Focus()
                txtNPKP.SelectAll()
                Return False
            End If
            val_prf_npkp = Nothing
        End If
        val_prf_alamat = txtAlamat.Text
        If val_prf_alamat.ToString.Trim = "" Then
            MessageBox.Show("Kolom Alamat belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtAlamat.Focus()
            txtAlamat.SelectAll()
            Return False
        End If
        val_prf_alamat = Nothing
        val_prf_telepon = txtTelp.Text
        If val_prf_telepon.ToString.Trim = "" Then
            MessageBox.Show("Kolom Telepon belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTelp.Focus()
            txtTelp.SelectAll()
            Return False
        End If
        val_prf_telepon = Nothing
        val_prf_kota = txtKota.Text
        If val_prf_kota.ToString.Trim = "" Then
            MessageBox.Show("Kolom Kota belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtKota.Focus()
            txtKota.SelectAll()
            Return False
        End If
        val_prf_kota = Nothing
        ' One of the two PKP types must be chosen. cbPU maps to flag 0 and cbKU to flag 1, the
        ' same coding that savePrfToDb stores in flagpuku.
        If cbPU.Checked = False And cbKU.Checked = False Then
            MessageBox.Show("Pilih Jenis PKP.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cbPU.Focus()
            Return False
        Else
            If cbPU.Checked Then
                flag = 0
            Else
                flag = 1
            End If
        End If
        ' The free-text usaha field is required only for the cbPU type. The cbKU type takes its
        ' name from cmbUshTtu when saving.
        If flag = 0 Then
            val_prf_usaha = txtUsaha.Text
            If val_prf_usaha.ToString.Trim = "" Then
                MessageBox.Show("Kolom Usaha belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtUsaha.Focus()
                txtUsaha.SelectAll()
                Return False
            End If
            val_prf_usaha = Nothing
        End If
        val_prf_klu = txtKLU.Text
        ' KLU must be non-empty and numeric after trimming.
        If val_prf_klu.ToString.Trim = "" Or IsNumeric(val_prf_klu.Trim) = False Then
            MessageBox.Show("Kolom KLU belum diisi / harus angka.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtKLU.Focus()
            txtKLU.SelectAll()
            Return False
        End If
        val_prf_klu = Nothing
        val_prf_nmpemimpin = txtNmTTD.Text
        If val_prf_nmpemimpin.ToString.Trim = "" Then
            MessageBox.Show("Kolom Nama Penanda Tangan  belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNmTTD.Focus()
            txtNmTTD.SelectAll()
            Return False
        End If
        val_prf_nmpemimpin = Nothing
        val_prf_jbptmpmpn = txtJabTTD.Text
        If val_prf_jbptmpmpn.ToString.Trim = "" Then
            MessageBox.Show("Kolom Jabatan Penanda Tangan belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtJabTTD.Focus()
            txtJabTTD.SelectAll()
            Return False
        End If
        val_prf_jbptmpmpn = Nothing
        'validasi Tahun Pembukuan
        val_prf_th1 = txtTh1.Text
        If val_prf_th1.ToString.Trim = "" Then
            MessageBox.Show("Kolom Tahun Buku 1 belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTh1.Focus()
            txtTh1.SelectAll()
            Return False
        ElseIf Not IsNumeric(val_prf_th1.ToString.Trim) OrElse Not (Double.Parse(val_prf_th1.ToString.Trim) > 0 And Double.Parse(val_prf_th1.ToString.Trim) < 13) Then
            MessageBox.Show("Kolom Tahun Buku 1 Harus Diisi 1 s.d. 12.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTh1.Focus()
            txtTh1.SelectAll()
            Return False
        End If
        val_prf_th1 = Nothing
        val_prf_th2 = txtTh2.Text
        If val_prf_th2.ToString.Trim = "" Then
            MessageBox.Show("Kolom Tahun Buku 2 belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTh2.Focus()
            txtTh2.SelectAll()
            Return False
        ElseIf Not IsNumeric(val_prf_th2.ToString.Trim) OrElse Not (Double.Parse(val_prf_th2.ToString.Trim) > 0 And Double.Parse(val_prf_th2.ToString.Trim) < 13) Then
            MessageBox.Show("Kolom Tahun Buku 2 Harus Diisi 1 s.d. 12.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTh2.Focus()
            txtTh2.SelectAll()
            Return False
        End If
        val_prf_th2 = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Assumes valPrf has already passed. Double.Parse on the year fields relies on that and would
    ''' throw otherwise, landing in the Catch block.
    ''' </summary>
    Private Sub savePrfToDb()
        Dim command As OleDbCommand
        Dim sql As String = ""

        Dim varI, varJ As Integer


        ' Converts the checkboxes to the 0/1 flags that loadProfile reads back. cbPU gives
        ' flagpuku 0 and cbKU gives 1.
        If chkPPnBM.Checked Then
            varI = 1
        Else
            varI = 0
        End If

        If cbPU.Checked = True Then
            varJ = 0
        Else
            varJ = 1
        End If


        Dim namaUsaha As String
        ' For the cbKU type, the stored business name is a fixed text chosen by the combo index.
        ' Index 0 picks the first text, and any other index, including -1, picks the second.
        If varJ = 0 Then
            namaUsaha = txtUsaha.Text
        ElseIf cmbUshTtu.SelectedIndex = "0" Then
            namaUsaha = "Penyerahan Kendaraan Bermotor Bekas Secara Eceran"
        Else
            namaUsaha = "Penyerahan Emas Perhiasan Secara Eceran"
        End If
        ' Defaults the numbering choice to its first entry, so flagfaktur is never stored as -1.
        If txtPenomoran.SelectedIndex = -1 Then txtPenomoran.SelectedIndex = 0

        Try
            command = New OleDbCommand
            command.Connection = V_CONN
            ' NPWP and NPKP are stored as bare digits. loadProfile puts that stored text back into
            ' the boxes unchanged.
            Dim npwp As String = Replace(Replace(txtNPWP.Text.Trim, ".", ""), "-", "")
            Dim nppkp As String = Replace(Replace(txtNPKP.Text.Trim, ".", ""), "-", "")
            Dim th1 As Double = Double.Parse(txtTh1.Text.Trim)
            Dim th2 As Double = Double.Parse(txtTh2.Text.Trim)
            ' Both the created and the updated timestamps are stored as this formatted text, not
            ' as a date value.
            Dim waktu As String = Date.Now.ToString("dd/MM/yyyy HH:mm:ss")
            ' The first save creates the row. Both the user and the time are written to the
            ' created and the updated columns alike.
            If isFirstInsert = True Then
                sql = "INSERT INTO ref_profile (npwp, nppkp, nama_wp_profile, tgl_pengukuhan, alamat, kode_pos," &
                      " telepon, merek_usaha, klu, nmpjspt, nmpemimpin, kota_wp, nofax, jabpemimpin, jabpjspt," &
                      " flagppnbm, th1, th2, flagfaktur, flagpuku, user_created, date_created, user_update, date_update, no_hp, flagku)" &
                      " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                ' OleDb binds parameters by position, not by name. This AddWithValue order must
                ' match the column order of the INSERT; for example, no_hp is the 25th placeholder
                ' here.
                command.Parameters.AddWithValue("@npwp", npwp)
                command.Parameters.AddWithValue("@nppkp", nppkp)
                command.Parameters.AddWithValue("@nama_wp_profile", txtNMWP.Text.Trim)
                command.Parameters.AddWithValue("@tgl_pengukuhan", txtTglPengukuhan.Text.Trim)
                command.Parameters.AddWithValue("@alamat", txtAlamat.Text.Trim)
                command.Parameters.AddWithValue("@kode_pos", txtKdPos.Text.Trim)
                command.Parameters.AddWithValue("@telepon", txtTelp.Text.Trim)
                command.Parameters.AddWithValue("@merek_usaha", namaUsaha)
                command.Parameters.AddWithValue("@klu", txtKLU.Text.Trim)
                command.Parameters.AddWithValue("@nmpjspt", txtNmKuasa.Text.Trim)
                command.Parameters.AddWithValue("@nmpemimpin", txtNmTTD.Text.Trim)
                command.Parameters.AddWithValue("@kota_wp", txtKota.Text.Trim)
                command.Parameters.AddWithValue("@nofax", txtFax.Text.Trim)
                command.Parameters.AddWithValue("@jabpemimpin", txtJabTTD.Text.Trim)
                command.Parameters.AddWithValue("@jabpjspt", txtJabKuasa.Text.Trim)
                command.Parameters.AddWithValue("@flagppnbm", varI)
                command.Parameters.AddWithValue("@th1", th1)
                command.Parameters.AddWithValue("@th2", th2)
                command.Parameters.AddWithValue("@flagfaktur", txtPenomoran.SelectedIndex)
                command.Parameters.AddWithValue("@flagpuku", varJ)
                command.Parameters.AddWithValue("@user_created", V_U_NAME_LOGIN)
                command.Parameters.AddWithValue("@date_created", waktu)
                command.Parameters.AddWithValue("@user_update", V_U_NAME_LOGIN)
                command.Parameters.AddWithValue("@date_update", waktu)
                command.Parameters.AddWithValue("@no_hp", txtHP.Text.Trim)
                command.Parameters.AddWithValue("@flagku", cmbUshTtu.SelectedIndex)
            Else
                ' The UPDATE has no WHERE clause, so it sets these columns on every row in
                ' ref_profile.
                sql = "UPDATE ref_profile SET npwp = ?, nppkp = ?, nama_wp_profile = ?," &
                      " tgl_pengukuhan = ?, alamat = ?," &
                      " kode_pos = ?, telepon = ?, no_hp = ?," &
                      " merek_usaha = ?, klu = ?," &
                      " nmpjspt = ?, nmpemimpin = ?, kota_wp = ?, nofax = ?, jabpemimpin = ?, jabpjspt = ?," &
                      " flagppnbm = ?, th1 = ?, th2 = ?, flagfaktur = ?, flagpuku = ?, flagku = ?" &
                      ", user_update = ?, date_update = ?"
                ' The order here follows the UPDATE text, which differs from the INSERT: no_hp
                ' comes right after telepon, and flagku comes before the update user and time.
                command.Parameters.AddWithValue("@npwp", npwp)
                command.Parameters.AddWithValue("@nppkp", nppkp)
                command.Parameters.AddWithValue("@nama_wp_profile", txtNMWP.Text.Trim)
                command.Parameters.AddWithValue("@tgl_pengukuhan", txtTglPengukuhan.Text.Trim)
                command.Parameters.AddWithValue("@alamat", txtAlamat.Text.Trim)
                command.Parameters.AddWithValue("@kode_pos", txtKdPos.Text.Trim)
                command.Parameters.AddWithValue("@telepon", txtTelp.Text.Trim)
                command.Parameters.AddWithValue("@no_hp", txtHP.Text.Trim)
                command.Parameters.AddWithValue("@merek_usaha", namaUsaha)
                command.Parameters.AddWithValue("@klu", txtKLU.Text.Trim)
                command.Parameters.AddWithValue("@nmpjspt", txtNmKuasa.Text.Trim)
                command.Parameters.AddWithValue("@nmpemimpin", txtNmTTD.Text.Trim)
                command.Parameters.AddWithValue("@kota_wp", txtKota.Text.Trim)
                command.Parameters.AddWithValue("@nofax", txtFax.Text.Trim)
                command.Parameters.AddWithValue("@jabpemimpin", txtJabTTD.Text.Trim)
                command.Parameters.AddWithValue("@jabpjspt", txtJabKuasa.Text.Trim)
                command.Parameters.AddWithValue("@flagppnbm", varI)
                command.Parameters.AddWithValue("@th1", th1)
                command.Parameters.AddWithValue("@th2", th2)
                command.Parameters.AddWithValue("@flagfaktur", txtPenomoran.SelectedIndex)
                command.Parameters.AddWithValue("@flagpuku", varJ)
                command.Parameters.AddWithValue("@flagku", cmbUshTtu.SelectedIndex)
                command.Parameters.AddWithValue("@user_update", V_U_NAME_LOGIN)
                command.Parameters.AddWithValue("@date_update", waktu)
            End If

            command.CommandText = sql

            ' A count of zero, for example an UPDATE on an empty table, shows the warning. In that
            ' case the inputs stay unlocked and isFirstInsert is unchanged.
            Dim rows As Integer = command.ExecuteNonQuery
            If rows > 0 Then
                ' Later saves from this form now run the UPDATE, and NPWP and NPKP are locked.
                isFirstInsert = False
                disableEnableInput(False)
                Dim errMsg As String = ""
                Dim sessNo As String = ""
                ' The success message and sudahSimpan both depend on this F_LOGIN call succeeding.
                ' If it fails, the data is already written, but SHOW_ERROR shows errMsg instead.
                If F_LOGIN(V_U_NAME_LOGIN, "", sessNo, errMsg, True) = True Then
                    MessageBox.Show("Data berhasil disimpan.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    sudahSimpan = True
                Else
                    SHOW_ERROR(errMsg)
                End If
            Else
                MessageBox.Show("Tidak ada data yang tersimpan.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            ' On any exception, including a Double.Parse failure, no state is changed and the
            ' inputs stay as they were.
            MessageBox.Show("DB command failed (save_profile). Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKeluar.Click
        ' When the inputs are locked, the form closes at once. Otherwise Yes saves but keeps the
        ' form open, No closes without saving, and Cancel does nothing.
        If isEditMode = False Then
            Me.Close()
        Else
            Dim result As Integer = MessageBox.Show("Simpan perubahan data ?", "Konfirmasi", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then
                simpenDtPrf()
            ElseIf result = DialogResult.No Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets DialogResult to Yes only when a save succeeded during this session, and to No
    ''' otherwise.
    ''' </summary>
    Private Sub frmProfile_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If sudahSimpan = True Then
            Me.DialogResult = DialogResult.Yes
        Else
            Me.DialogResult = DialogResult.No
        End If
    End Sub
    ''' <summary>
    ''' Together with cbKU_CheckedChanged, this keeps at most one type checked. Unchecking either
    ''' box does nothing, so both can end up clear, and valPrf catches that case.
    ''' </summary>
    Private Sub cbPU_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPU.CheckedChanged
        If cbPU.Checked = True Then
            cbKU.Checked = False
            txtUsaha.Visible = True
            cmbUshTtu.Visible = False
        End If
    End Sub

    Private Sub cbKU_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKU.CheckedChanged
        If cbKU.Checked = True Then
            cbPU.Checked = False
            txtUsaha.Visible = False
            cmbUshTtu.Visible = True
        End If
    End Sub

    Private Sub txtNMWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNMWP.KeyPress
        ' Enter skips NPKP when it is locked, because only first inserts can edit it.
        If e.KeyChar = Chr(Keys.Enter) Then
            If txtNPKP.Enabled = True Then
                txtNPKP.Focus()
                txtNPKP.SelectAll()
            Else
                txtAlamat.Focus()
                txtAlamat.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtNPKP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPKP.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtAlamat.Focus()
            txtAlamat.SelectAll()
        End If
    End Sub

    Private Sub txtAlamat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlamat.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtKdPos.Focus()
            txtKdPos.SelectAll()
        End If
    End Sub

    Private Sub txtKdPos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKdPos.KeyPress
        ' NUMBER_ONLY runs before the Enter check, so its handling of the key comes first.
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            txtTelp.Focus()
            txtTelp.SelectAll()
        End If
    End Sub

    Private Sub txtTelp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelp.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            txtHP.Focus()
            txtHP.SelectAll()
        End If
    End Sub
    Private Sub txtHP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHP.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            txtFax.Focus()
            txtFax.SelectAll()
        End If
    End Sub

    Private Sub txtFax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFax.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            txtKota.Focus()
            txtKota.SelectAll()
        End If
    End Sub

    Private Sub txtKota_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKota.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtTglPengukuhan.Focus()
            txtTglPengukuhan.SelectAll()
        End If
    End Sub

    Private Sub txtTglPengukuhan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTglPengukuhan.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtUsaha.Focus()
            txtUsaha.SelectAll()
        End If
    End Sub


    Private Sub txtUsaha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsaha.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtKLU.Focus()
            txtKLU.SelectAll()
        End If
    End Sub

    Private Sub txtKLU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKLU.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            txtTh1.Focus()
            txtTh1.SelectAll()
        End If
    End Sub

    Private Sub chkPPnBM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkPPnBM.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub txtNmTTD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNmTTD.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtJabTTD.Focus()
            txtJabTTD.SelectAll()
        End If
    End Sub

    Private Sub txtJabTTD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJabTTD.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtNmKuasa.Focus()
            txtNmKuasa.SelectAll()
        End If
    End Sub

    Private Sub txtNmKuasa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNmKuasa.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtJabKuasa.Focus()
            txtJabKuasa.SelectAll()
        End If
    End Sub

    Private Sub txtJabKuasa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJabKuasa.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            btnSimpan.Focus()
        End If
    End Sub
    Private Sub txtPenomoran_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPenomoran.KeyPress
        ' Enter moves on only after a numbering option has been chosen.
        If e.KeyChar = Chr(Keys.Enter) And txtPenomoran.SelectedIndex <> -1 Then
            chkPPnBM.Focus()
        End If
    End Sub
    Private Sub txtTh1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh1.KeyPress
        NUMBER_ONLY(e, False)
        ' An empty box becomes "0" and is selected, so Double.Parse below never sees empty text,
        ' and the next digit typed replaces the zero.
        If txtTh1.Text.Trim = "" Then
            txtTh1.Text = "0"
            txtTh1.SelectAll()
        End If
        ' KeyPress fires before the key is applied, so the test uses the text already typed. For
        ' example, "5" followed by Enter moves on, while "0" or "13" stays put.
        If e.KeyChar = Chr(Keys.Enter) And Double.Parse(txtTh1.Text) > 0 And _
           Double.Parse(txtTh1.Text) < 13 Then
            txtTh2.Focus()
            txtTh2.SelectAll()
        End If
    End Sub
    Private Sub txtTh2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh2.KeyPress
        NUMBER_ONLY(e, False)
        ' Uses the same empty-to-"0" step and 1-to-12 gate as txtTh1.
        If txtTh2.Text.Trim = "" Then
            txtTh2.Text = "0"
            txtTh2.SelectAll()
        End If
        If e.KeyChar = Chr(Keys.Enter) And Double.Parse(txtTh2.Text) > 0 And _
            Double.Parse(txtTh2.Text) < 13 Then
            txtPenomoran.Focus()
            txtPenomoran.SelectAll()
        End If
    End Sub
    Private Sub btnKpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKpp.Click
        ' Works only once a profile row exists. The other form gets both numbers, and afterwards
        ' the profile is reloaded and relocked so any change made there is shown.
        If isFirstInsert = False Then
            Dim Frm As New frmKdKPP
            Frm.ShowDialog(txtNPWP.Text, txtNPKP.Text)
            If Not Frm Is Nothing Then
                Frm.Dispose()
                Frm = Nothing
            End If
            loadProfile()
            disableEnableInput(False)
        End If
    End Sub

    Private Sub txtNPWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter moves to the name only while NPKP is enabled, which means during a first
            ' insert, when NPWP itself is editable.
            If txtNPKP.Enabled = True Then
                txtNMWP.Focus()
                txtNMWP.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates when focus leaves the NPWP box. On failure focus is pulled back; on success the
    ''' NPWP text is copied into NPKP, replacing any earlier NPKP entry.
    ''' </summary>
    Private Sub txtNPWP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Leave
        Dim comn As New common
        If comn.cekNPWP(Mid(Replace(Replace(txtNPWP.Text, ".", ""), "-", ""), 1, 9), "", "") = False Then
            MessageBox.Show("NPWP salah.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNPWP.Focus()
            txtNPWP.SelectAll()
        Else
            txtNPKP.Text = txtNPWP.Text
        End If
    End Sub
End Class
