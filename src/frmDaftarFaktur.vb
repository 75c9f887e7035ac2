' Lists invoice records from trx_bukti_potong for one tax period (month range, year and revision)
' and one list type chosen by jnsFktr, where "PK" gives the output tax list and any other value
' gives the returns and cancellations list. Load fills the profile labels and the two filter
' combos, sets the current month and year, then builds the grid through getFaktur. Ticking rows in
' column 0 drives btnEditDeleteEnable, which keeps the id and lock flag of a single ticked row for
' the edit button. New and edit open modal input forms, delete runs SQL directly on V_CONN, and
' each of these ends by reloading the grid. A saved input clears hasPosting, so closing the form
' then offers to post again.
Imports System.Data.OleDb

Public Class frmDaftarFaktur

    ' ### Daftar Pajak Keluaran + Pengembalian BKP / Pembatalan JKP ###

    ' Variable Global
    Private idFktrEdit As String = "-1"
    ''' <summary>
    ''' Lock flag from grid column 13 of the same row; "1" makes btUbah_Click refuse to open the
    ''' edit form.
    ''' </summary>
    Private fgLockedEdit As String = "-1"

    ''' <summary>
    ''' Must be set before Load runs, because Load uses it in the titles and in every query; the
    ''' Show overload below sets it.
    ''' </summary>
    Public jnsFktr As String
    ''' <summary>
    ''' Stays True until a new or edit dialog returns Yes; while False, btKeluar asks whether to
    ''' post again before closing.
    ''' </summary>
    Public hasPosting As Boolean = True

    ''' <summary>
    ''' The value is stored before MyBase.Show because showing the form raises Load, which reads
    ''' jnsFktr.
    ''' </summary>
    Public Overloads Sub Show(ByVal param As String)
        jnsFktr = param  ' PK atau PM
        MyBase.Show()
    End Sub

    ' ############################################################################################

    Private Sub frmPk_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ' ############################################################################################

    Private dtProfil(0) As String

    Private Sub frmPk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim errMsg As String = ""

        ' Any value other than "PK" gives the returns and cancellations title.
        Me.Text = IIf(jnsFktr = "PK", "Daftar Pajak Keluaran", "Daftar Pengembalian BKP Dan Pembatalan JKP")
        lbJudul.Text = IIf(jnsFktr = "PK", "Daftar Pajak Keluaran", "Daftar Pengembalian BKP Dan Pembatalan JKP")

        ' get profil
        If Not getInfo(errMsg) Then
            ' onError disables the controls and Load stops here, so the combos and the grid stay
            ' empty.
            onError(errMsg, "err")
            Exit Sub
        End If

        getJnsTrans()  ' get jenis transaksi
        getJnsDok()    ' get jenis dokumen

        ' Runs after both combos are filled, because defaultValue selects index 0 in each of them.
        Call defaultValue()

        Call getFaktur()  ' get all faktur
    End Sub

    ''' <summary>
    ''' Disables the working controls before showing the message, so after any failure only close
    ''' and help stay usable. Kind "info" and "warn" pick the milder dialogs; any other kind shows
    ''' an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        Call disableButton()
        Select Case kind
            Case "info" : Call SHOW_INFO(errMsg)
            Case "warn" : Call SHOW_WARNING(errMsg)
            Case Else : Call SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        If hasPosting = False Then
            Dim reply As Integer

            ' Yes runs posting and then closes whatever posting returns, No closes without
            ' posting, and Cancel leaves the form open.
            reply = MessageBox.Show("Apakah Anda akan lakukan Posting ulang ?", "Perhatian", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If reply = DialogResult.Yes Then
                If tampilkanPosting() = DialogResult.Yes Then hasPosting = True
                Me.Close()
                Exit Sub

            ElseIf reply = DialogResult.No Then
                Me.Close()
                Exit Sub
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btPosting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPosting.Click
        If tampilkanPosting() = DialogResult.Yes Then hasPosting = True
    End Sub

    ''' <summary>
    ''' Passes the zero-based month indexes plus the year and revision text, and returns the dialog
    ''' result as an integer that callers compare with DialogResult.Yes.
    ''' </summary>
    Private Function tampilkanPosting() As Integer
        Dim j As New frmPosting
        Dim ret As Integer

        ret = j.ShowDialog(cbMsPjk1.SelectedIndex, cbMsPjk2.SelectedIndex, txtThPjk.Text, txtRev.Text)
        j.Dispose()
        j = Nothing

        Return ret
    End Function

    Private Sub btBaru_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBaru.Click
        Try
            Dim fKtr As New faktur
            Dim errMsg As String = ""

            ' Checks run in order and stop at the first failure, putting focus on the field that
            ' needs fixing.
            If cbMsPjk1.SelectedIndex = -1 Then
                Call SHOW_WARNING("Silahkan pilih Masa Pajak 1.")
                cbMsPjk1.Focus() : cbMsPjk1.SelectAll()
                Exit Sub
            ElseIf cbMsPjk2.SelectedIndex = -1 Then
                Call SHOW_WARNING("Silahkan pilih Masa Pajak 2.")
                cbMsPjk2.Focus() : cbMsPjk2.SelectAll()
                Exit Sub
            ElseIf txtThPjk.Text.Trim = "" Or txtThPjk.Text.Length < 4 Then
                Call SHOW_WARNING("Silahkan isi Tahun Pajak.")
                txtThPjk.Focus() : txtThPjk.SelectAll()
                Exit Sub
            ElseIf Double.Parse(txtThPjk.Text) < 2011 Then
                Call SHOW_WARNING("Tahun Pajak harus 2011 keatas.")
                txtThPjk.Focus() : txtThPjk.SelectAll()
                Exit Sub
            ElseIf txtRev.Text.Trim = "" Then
                Call SHOW_WARNING("Silahkan isi Pembetulan.")
                txtRev.Focus() : txtRev.SelectAll()
                Exit Sub
            ElseIf fKtr.adaFakturPembetulan(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, CInt(txtThPjk.Text), CInt(txtRev.Text)) Then
                Call SHOW_WARNING("Sudah ada Faktur pada pembetulan selanjutnya.")
                txtRev.Focus() : txtRev.SelectAll()
                Exit Sub
            End If

            Dim ret As Integer

            If jnsFktr = "PK" Then  ' pajak keluaran
                Dim inputPK As New frmInputPK
                ' False and "-1" ask for a new record; the edit path passes True with the stored
                ' id instead.
                ret = inputPK.ShowDialog(cbMsPjk1.Text, cbMsPjk2.Text, txtThPjk.Text, txtRev.Text, False, "-1")
                inputPK.Dispose()
                inputPK = Nothing
            Else
                Dim inputPM As New frmInputPM
                ret = inputPM.ShowDialog(cbMsPjk1.Text, cbMsPjk2.Text, txtThPjk.Text, txtRev.Text, False, "-1")
                inputPM.Dispose()
                inputPM = Nothing
            End If

            ' A saved record makes the posted data stale, so exiting will offer to post again.
            If ret = DialogResult.Yes Then hasPosting = False

            ' Reloads with no filter, which drops any filter the user had applied.
            Call getFaktur()  ' get all faktur

        Catch ex As Exception
            Call onError("Failed (btn_new). Message : " + ex.Message)
        End Try
    End Sub

    Private Sub btUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUbah.Click
        Try
            If fgLockedEdit = "1" Then
                Call SHOW_INFO("Faktur ini tidak bisa diubah.")
                Exit Sub
            End If

            Dim ret As Integer

            If jnsFktr = "PK" Then  ' pajak keluaran
                Dim inputPK As New frmInputPK
                ' btUbah is only enabled when exactly one row is ticked, so idFktrEdit holds a
                ' real id here.
                ret = inputPK.ShowDialog(cbMsPjk1.Text, cbMsPjk2.Text, txtThPjk.Text, txtRev.Text, True, idFktrEdit)
                inputPK.Dispose()
                inputPK = Nothing
            Else
                Dim inputPM As New frmInputPM
                ret = inputPM.ShowDialog(cbMsPjk1.Text, cbMsPjk2.Text, txtThPjk.Text, txtRev.Text, True, idFktrEdit)
                inputPM.Dispose()
                inputPM = Nothing
            End If

            If ret = DialogResult.Yes Then hasPosting = False

            Call getFaktur()  ' get all faktur

        Catch ex As Exception
            Call onError("Failed (btn_edit). Message : " + ex.Message)
        End Try
    End Sub

    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim pObj As New common

            ' Label mapping: index 0 is the NPWP, 1 the address, 2 the name, 3 the phone and 4 the
            ' KLU.
            If pObj.getInfo(errMsg, dtProfil) Then
                lbNPWP.Text = FORMAT_NPWP(dtProfil(0))  ' npwp
                lbAlamat.Text = dtProfil(1)
                lbNmPKP.Text = dtProfil(2)
                lbKLU.Text = dtProfil(4)
                lbTelp.Text = dtProfil(3)
                Return True
            Else
                ' On failure every label shows "N/A" and False is returned, so Load stops.
                lbNPWP.Text = "N/A"
                lbAlamat.Text = "N/A"
                lbNmPKP.Text = "N/A"
                lbKLU.Text = "N/A"
                lbTelp.Text = "N/A"
                Return False
            End If

        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " + ex.Message
            Return False
        End Try
    End Function

    Private Sub getJnsTrans()
        Try
            ' Items are stored as "id - name" so that btFilterGo can split on "-" to get the id
            ' back. The leading "0 - Semua" item at index 0 means no filter.
            Dim str As String = "SELECT id_transaksi, no_trans, nm_transaksi FROM ref_trans WHERE jns_trans = '" & jnsFktr.ToUpper & "' ORDER BY no_trans"
            Dim cmd As OleDbCommand = New OleDbCommand(str, V_CONN)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()

            cbFJTrans.Items.Clear()

            If reader.HasRows Then
                cbFJTrans.Items.Add("0 - Semua")
                While reader.Read()
                    cbFJTrans.Items.Add(reader("id_transaksi") & " - " & reader("nm_transaksi"))
                End While
                cbFJTrans.SelectedIndex = 0
            Else
                ' An empty reference table counts as an error and disables the controls.
                Call onError("Missing data on DB (get_trans).")
            End If
            reader.Close()

        Catch ex As Exception
            Call onError("Failed (get_trans). Message : " + ex.Message)
        End Try
    End Sub

    Private Sub getJnsDok()
        Try
            ' The lookup table name is built from jnsFktr in lower case, for example ref_fktr_pk.
            ' PK documents are those mapped to transactions 4 and 5, others to 1, 2 and 3. GROUP
            ' BY removes duplicates where one document maps to several transactions.
            Dim str As String = "SELECT mp.id_dok, rf.nama_dokumen FROM map_trans_dok mp, ref_fktr_" + jnsFktr.ToLower + " rf" + _
                                " WHERE mp.id_trans IN " & IIf(jnsFktr = "PK", "(4, 5)", "(1, 2, 3)") & " AND id_dok = id " + _
                                " GROUP BY mp.id_dok, rf.nama_dokumen" + _
                                " ORDER BY id_dok"
            Dim cmd As OleDbCommand = New OleDbCommand(str, V_CONN)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()

            cbFJDok.Items.Clear()

            If reader.HasRows Then
                cbFJDok.Items.Add("0 - Semua")
                While reader.Read()
                    cbFJDok.Items.Add(reader("id_dok") & " - " & reader("nama_dokumen"))
                End While
                cbFJDok.SelectedIndex = 0
            Else
                Call onError("Missing data on DB (get_docs).")
            End If
            reader.Close()

            ' The document filter can only be changed in the PK list.
            cbFJDok.Enabled = IIf(jnsFktr = "PK", True, False)

        Catch ex As Exception
            Call onError("Failed (get_docs). Message : " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' filter is pasted after the fixed conditions exactly as given, so it must start with " AND".
    ''' </summary>
    Private Sub getFaktur(Optional ByVal filter As String = "")
        Dim temp() As String
        Dim str As String = ""
        Dim nmr As Integer = 0

        Try
            ' Resets the buttons first; edit and delete go off because rebuilding the grid clears
            ' every tick.
            Call startButton()

            ' Year and revision are joined into the SQL as bare numbers, so both must be numeric.
            If Not IsNumeric(txtThPjk.Text.Trim()) Or Not IsNumeric(txtRev.Text.Trim()) Then
                Call onError("Tahun Pajak / Pembetulan harus angka.", "info")
                Exit Sub
            End If

            ' At most 1000 rows are returned, and only rows with fg_aktif = 0. Months come from
            ' the combo text through MONTH_TO_INT. Rows are ordered by document date, then by
            ' creation time.
            str = "SELECT TOP 1000 tr.id, tr.nama, tr.npwp, rt.nm_transaksi, rd.nama_dokumen, tr.no_dok, tr.tgl_dok, tr.dpp, tr.ppn, tr.ppnbm, tr.ket," + _
                  " tr.npwp_or_tin, tr.id_trans, tr.fg_locked" + _
                  " FROM trx_bukti_potong tr, ref_trans rt, ref_fktr_" + jnsFktr + " rd" + _
                  " WHERE tr.jns_trans = '" & jnsFktr.ToUpper & "' AND tr.masa_bln1 = " & MONTH_TO_INT(cbMsPjk1.Text, "short") & " AND tr.masa_bln2 = " & MONTH_TO_INT(cbMsPjk2.Text, "short") & _
                  " AND tr.masa_thn = " & txtThPjk.Text.Trim + " AND tr.rev = " & txtRev.Text.Trim + " AND rt.id_transaksi = tr.id_trans AND rd.id = tr.jns_dok" + _
                  " AND fg_aktif = 0 " + filter + _
                  " ORDER BY tr.tgl_dok, tr.date_created"

            Dim cmd As OleDbCommand = New OleDbCommand(str, V_CONN)
            Dim reader As OleDbDataReader = cmd.ExecuteReader()

            dg.Rows.Clear()

            ' Posting stays enabled for a revision above zero even with no rows. For example,
            ' revision "1" with an empty result enables it, while revision "0" with an empty
            ' result disables it.
            If reader.HasRows Or Double.Parse(txtRev.Text) > 0 Then
                While reader.Read()
                    nmr += 1
                    ' Column layout: 0 tick, 1 running number, 12 record id, 13 fg_locked and 14
                    ' empty. Being a String array, the tick starts as "False", which CBool reads
                    ' as False. The NPWP is shown raw when npwp_or_tin is "1" or id_trans is "4";
                    ' otherwise it is formatted.
                    temp = New String() {False, nmr, reader("nama"), IIf(reader("npwp_or_tin") = "1" Or reader("id_trans") = "4", reader("npwp"), FORMAT_NPWP(reader("npwp"))), reader("nm_transaksi"), reader("nama_dokumen"), reader("no_dok"), _
                                         reader("tgl_dok"), FORMAT_RUPIAH(reader("dpp"), False), FORMAT_RUPIAH(reader("ppn"), True), FORMAT_RUPIAH(reader("ppnbm"), True), _
                                         reader("ket"), reader("id"), reader("fg_locked"), Nothing}
                    dg.Rows.Add(temp)
                End While

                btPosting.Enabled = True
            Else
                btPosting.Enabled = False
            End If
            reader.Close()

        Catch ex As Exception
            Call onError("Failed (get_faktur). Message : " + ex.Message)
        End Try
    End Sub

    Private Sub btFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFilter.Click
        ' Opening the panel puts focus on the taxpayer name box, the first field in the Enter-key
        ' chain.
        If pnFilter.Visible = True Then
            pnFilter.Visible = False
        Else
            pnFilter.Visible = True
            txtFWP.Focus() : txtFWP.SelectAll()
        End If
    End Sub

    Private Sub btTampil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTampil.Click
        pnFilter.Visible = False
        ' Clears every filter field before reloading the full list.
        cbFJTrans.SelectedIndex = 0 : cbFJDok.SelectedIndex = 0
        txtFNoDok.Text = "" : txtFTglDok.Text = "" : txtFWP.Text = ""
        Call getFaktur()  ' get all faktur
    End Sub

    Private Sub btFilterGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFilterGo.Click
        Dim str, temp(), temp1() As String
        str = ""

        ' nomor dokumen
        If txtFNoDok.Text.Trim <> "" Then
            ' Text filters are passed through ADD_QUOTE_ON_SQL and matched as substrings.
            str += " AND tr.no_dok LIKE '%" + ADD_QUOTE_ON_SQL(txtFNoDok.Text.Trim) + "%'"
        End If

        ' tanggal dokumen
        If Replace(txtFTglDok.Text.Trim, "/", "").Trim <> "" Then
            If Not IsNumeric(Replace(txtFTglDok.Text.Trim, "/", "").Trim) Then
                MessageBox.Show("Tanggal Dokumen salah.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            ' Reordered into month/day/year inside a # date literal, so "25/03/2013" becomes
            ' #03/25/2013#.
            temp = Split(txtFTglDok.Text.Trim, "/") : str += " AND tr.tgl_dok = #" & temp(1) & "/" & temp(0) & "/" & temp(2) & "#"
        End If

        ' nama wp
        If txtFWP.Text.Trim <> "" Then
            str += " AND tr.nama LIKE '%" + ADD_QUOTE_ON_SQL(txtFWP.Text.Trim) + "%'"
        End If

        ' jenis dokumen
        If cbFJDok.SelectedIndex <> 0 Then
            ' Takes the id before the first "-", so "5 - Name" gives 5. Index 0, "Semua", adds no
            ' condition.
            temp1 = cbFJDok.Text.Split("-") : str += " AND tr.jns_dok = " & temp1(0).Trim
        End If

        ' jenis transaksi
        If cbFJTrans.SelectedIndex <> 0 Then
            temp1 = cbFJTrans.Text.Split("-") : str += " AND tr.id_trans = " & temp1(0).Trim
        End If

        Call getFaktur(str)  ' get all faktur
    End Sub

    Private Sub btnCloseFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseFilter.Click
        pnFilter.Visible = False
    End Sub

    Private Sub defaultValue()
        ' Current month as a zero-based index: "03" becomes 3 and then index 2. Both combos get
        ' the same month.
        cbMsPjk1.SelectedIndex = CInt(CDbl(Date.Now.ToString("MM")) - 1)
        cbMsPjk2.SelectedIndex = CInt(CDbl(Date.Now.ToString("MM")) - 1)
        txtThPjk.Text = Date.Now.ToString("yyyy")
        cbFJTrans.SelectedIndex = 0 : cbFJDok.SelectedIndex = 0
        Call startButton()
    End Sub

    ''' <summary>
    ''' Locks every action and the period fields but leaves close and help usable.
    ''' </summary>
    Private Sub disableButton()
        btTampil.Enabled = False
        btBaru.Enabled = False
        btFilter.Enabled = False
        btUbah.Enabled = False
        btHapus.Enabled = False
        btPosting.Enabled = False
        dg.Enabled = False
        cbMsPjk1.Enabled = False : cbMsPjk2.Enabled = False : txtThPjk.Enabled = False : txtRev.Enabled = False
    End Sub

    Private Sub startButton()
        Dim fKtr As New faktur
        Dim errMsg As String = ""

        ' New is allowed only when adaFakturPembetulan is False for the current period. This reads
        ' CInt of the year and revision text.
        btBaru.Enabled = Not fKtr.adaFakturPembetulan(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, CInt(txtThPjk.Text), CInt(txtRev.Text))
        btTampil.Enabled = True : btFilter.Enabled = True
        btUbah.Enabled = False : btHapus.Enabled = False
    End Sub

    Private Sub dg_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellClick
        ' Header clicks arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 OrElse dg.CurrentRow Is Nothing Then Exit Sub
        dg.Rows(dg.CurrentRow.Index).Selected = True
        ' Each click on a row flips its tick, then the button state is recalculated.
        dg.CurrentRow.Cells(0).Value = IIf(dg.CurrentRow.Cells(0).Value, False, True)
        Call btnEditDeleteEnable()
    End Sub

    ''' <summary>
    ''' Counts ticked rows and stops after the second. One tick enables edit and delete and keeps
    ''' that row's id. Two or more ticks enable delete only and reset the id. When
    ''' adaFakturPembetulan is True, edit and delete stay off as startButton left them.
    ''' </summary>
    Private Sub btnEditDeleteEnable()
        Dim cnt As Integer = 0
        Dim fKtr As New faktur
        Dim errMsg As String = ""
        Dim i As Integer

        Try
            Call startButton()
            If Not fKtr.adaFakturPembetulan(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, CInt(txtThPjk.Text), CInt(txtRev.Text)) Then
                For i = 0 To dg.Rows.Count - 1
                    If CBool(dg.Rows(i).Cells(0).Value) Then
                        ' Keeps the last ticked row seen; when cnt ends at 1, that row is the only
                        ' ticked one.
                        cnt += 1 : idFktrEdit = dg.Rows(i).Cells(12).Value : fgLockedEdit = dg.Rows(i).Cells(13).Value
                        If cnt > 1 Then Exit For
                    End If
                Next

                If cnt = 0 Then
                    btUbah.Enabled = False : btHapus.Enabled = False
                    idFktrEdit = "-1" : fgLockedEdit = "-1"
                ElseIf cnt = 1 Then
                    btUbah.Enabled = True : btHapus.Enabled = True
                Else
                    btUbah.Enabled = False : btHapus.Enabled = True
                    idFktrEdit = "-1" : fgLockedEdit = "-1"
                End If
            End If
        Catch ex As Exception
            Call onError("Failed (btn_edit_delete). Message : " + ex.Message)
        End Try
    End Sub

    Private Sub txtThPjk_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThPjk.KeyPress
        ' NUMBER_ONLY filters the key first; Enter then moves on to the revision box.
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txtRev.Focus() : txtRev.SelectAll()
        End If
    End Sub

    Private Sub txtRev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRev.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            btTampil.Focus()
        End If
    End Sub

    Private Sub txtFTglDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFTglDok.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            btFilterGo.Focus()
        End If
    End Sub

    Private Sub btHapus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btHapus.Click
        ' The default button is No, so pressing Enter does not delete.
        If MessageBox.Show("Anda yakin ?", "Konfirmasi Hapus", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim cnt As Integer = 0, i As Integer
            Try
                Dim cmd As OleDbCommand = New OleDbCommand
                Dim reader As OleDbDataReader
                cmd.Connection = V_CONN

                For i = 0 To dg.Rows.Count - 1
                    If dg.Rows(i).Cells(0).Value Then
                        ' Each ticked row is read again from the database so the lock and edit
                        ' fields are current.
                        cmd.CommandText = "SELECT jns_dok, id_edit, fg_locked, jns_trans, rev FROM trx_bukti_potong WHERE id = " & dg.Rows(i).Cells(12).Value : reader = cmd.ExecuteReader() : reader.Read()
                        ' Locked rows are skipped silently and not counted in the total.
                        If reader("fg_locked") <> "1" Then
                            ' jika pembetulan
                            If (((reader("jns_trans") = "PK" And reader("jns_dok") = "5") Or (reader("jns_trans") = "PM" And reader("jns_dok") = "7" And Double.Parse(reader("rev")) > 0)) And Not IsDBNull(reader("id_edit"))) Then
                                Dim idEdit As String = reader("id_edit")

                                If idEdit <> "" Then
                                    ' The reader is closed before cmd is reused for the update.
                                    reader.Close()
                                    ' flag faktur lama
                                    cmd.CommandText = "UPDATE trx_bukti_potong SET fg_aktif = 0, fg_locked = 0 WHERE id = " & idEdit : cmd.ExecuteNonQuery()
                                End If
                            End If

                            reader.Close()

                            ' hapus faktur
                            cmd.CommandText = "DELETE FROM trx_bukti_potong WHERE id = " & dg.Rows(i).Cells(12).Value
                            ' Adds the rows actually deleted, so the message reports real
                            ' deletions.
                            cnt += cmd.ExecuteNonQuery()
                        End If
                        reader.Close()
                    End If
                Next

                MessageBox.Show(cnt.ToString + " record berhasil dihapus.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                ' Reloading clears the ticks and resets edit and delete.
                Call getFaktur()  ' get all faktur

            Catch ex As Exception : Call onError("Failed (delete_fk). Message : " + ex.Message) : End Try
        End If
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Dim i As Integer
        Try
            For i = 0 To dg.Rows.Count - 1
                ' Ticks or unticks every row, then recalculates the buttons as a manual selection
                ' would.
                dg.Rows(i).Cells(0).Value = chkAll.Checked
            Next
            Call btnEditDeleteEnable()
        Catch ex As Exception : Call onError("Failed (check_all). Message : " + ex.Message) : End Try
    End Sub

    Private Sub cbMsPjk1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMsPjk1.KeyPress
        ' Enter moves on only after a month has been chosen.
        If e.KeyChar = Chr(13) And cbMsPjk1.SelectedIndex <> "-1" Then
            cbMsPjk2.Focus()
            cbMsPjk2.SelectAll()
        End If
    End Sub

    Private Sub cbMsPjk2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMsPjk2.KeyPress
        If e.KeyChar = Chr(13) And cbMsPjk2.SelectedIndex <> "-1" Then
            txtThPjk.Focus()
            txtThPjk.SelectAll()
        End If
    End Sub

    Private Sub dg_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.Sorted
        Dim i As Integer
        For i = 0 To dg.Rows.Count - 1
            ' Renumbers column 1 after sorting so the running numbers follow the new order.
            dg.Rows(i).Cells(1).Value = i + 1
        Next
    End Sub

    Private Sub txtFWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFWP.KeyPress
        ' Enter moves through the filter panel: name, transaction, document, document number,
        ' date, then the show button.
        If e.KeyChar = Chr(13) Then
            cbFJTrans.Focus()
            cbFJTrans.SelectAll()
        End If
    End Sub

    Private Sub cbFJTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbFJTrans.KeyPress
        If e.KeyChar = Chr(13) And cbFJTrans.SelectedIndex <> "-1" Then
            cbFJDok.Focus()
            cbFJDok.SelectAll()
        End If
    End Sub

    Private Sub cbFJDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbFJDok.KeyPress
        If e.KeyChar = Chr(13) And cbFJDok.SelectedIndex <> "-1" Then
            txtFNoDok.Focus()
            txtFNoDok.SelectAll()
        End If
    End Sub

    Private Sub txtFNoDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFNoDok.KeyPress
        If e.KeyChar = Chr(13) Then
            txtFTglDok.Focus()
            txtFTglDok.SelectAll()
        End If
    End Sub

    Private Sub cbMsPjk1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsPjk1.SelectedIndexChanged
        If cbMsPjk1.SelectedIndex <> -1 Then
            ' Keeps both months equal. The other combo's handler then sets this one to the same
            ' index, which raises no further change, so the loop ends. Picking index 5 in one
            ' combo sets the other to 5.
            cbMsPjk2.SelectedIndex = cbMsPjk1.SelectedIndex
        End If
    End Sub

    Private Sub cbMsPjk2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsPjk2.SelectedIndexChanged
        If cbMsPjk2.SelectedIndex <> -1 Then
            ' Mirror of the handler above; choosing the second month also moves the first month to
            ' match.
            cbMsPjk1.SelectedIndex = cbMsPjk2.SelectedIndex
        End If
    End Sub

    ' ############################################################################################

    ' BANTUAN
    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim c As New common
        ' Opens the help through common.openHelp.
        c.openHelp("")
    End Sub

End Class
