' Saves one trx_bukti_potong record from the form's controls and keeps the entry fields formatted
' and the keyboard flow moving. inpPk picks the source controls by transaction and document codes.
' It builds an UPDATE through sqlUpdatePk in edit mode, or an insert otherwise, runs it on the
' shared V_CONN, then issues follow-up statements against the record referenced by idPengganti.
' Amount fields are stripped with PENGHILANG_TITIK on Enter or Click and reformatted with
' FORMAT_RUPIAH on Leave, and leaving the DPP field fills in PPN from V_TARIF_PPN. Enter keys
' chain focus from field to field, document number parts are zero-padded on Leave, and leaving the
' reference fields pulls amounts from the referenced record through getDppRefPengganti.
Imports System.Data.OleDb

Partial Public Class frmInputPK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Normalizes an integer given as text before it is concatenated into SQL. Parsing with the
    ''' invariant culture accepts surrounding white space and a leading sign, so " +007 " becomes
    ''' "7" and "-3" stays "-3". Empty, non-numeric or too-large-for-Long text throws
    ''' FormatException or OverflowException, and that exception reaches the caller's catch.
    ''' </summary>
    Private Function sqlInt(ByVal value As String) As String
        Return Long.Parse(value, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Builds the UPDATE for the record whose id is idTrx. It takes the values prepared by inpPk as
    ''' parameters but reads the transaction code, the amounts and the document codes straight from
    ''' the controls. Amounts go in unquoted after PENGHILANG_TITIK, text values go through
    ''' ADD_QUOTE_ON_SQL, and isTin is inserted as given ("1" or "0" from inpPk). Every update
    ''' resets fg_posting to 0 and stamps date_update and user_update.
    ''' </summary>
    Private Function sqlUpdatePk(ByVal idTrx As String, ByVal dtlTrx As String, ByVal dok As String, ByVal tglDok As String, _
                                 ByVal ket As String, ByVal tin As String, ByVal nama As String, ByVal isTin As String, _
                                 ByVal idGanti As String) As String
        ' Extra assignments appended after fg_posting; this stays empty for document codes other
        ' than 2, 4 and 5.
        Dim addSql As String = ""

        'get and set id pembetulan (faktur pengganti oleh faktur revisi)
        If (txtDok.Text = "2" Or txtDok.Text = "4" Or txtDok.Text = "5") Then
            addSql = ", jns_dok2 = " & sqlInt(txtDokC.Text)

            ' Only codes 2 and 5 write jns_dok_pengganti: "2" while txtGantiDok is shown,
            ' otherwise "0". Code 4 gets only jns_dok2.
            If (txtDok.Text = "2" Or txtDok.Text = "5") Then
                addSql &= ", jns_dok_pengganti = " & IIf(txtGantiDok.Visible, "2", "0")
                ' id_edit is written only for code 5 and only when a referenced id exists; a
                ' Nothing idGanti leaves that column untouched.
                If txtDok.Text = "5" And Not idGanti Is Nothing Then
                    addSql &= ", id_edit = " & sqlInt(idGanti)
                End If
            End If

        End If

        ' Every fragment starts with its own comma, so addSql may be empty or hold several
        ' assignments and the statement stays valid as long as the WHERE clause comes last.
        Dim sql As String = "UPDATE trx_bukti_potong tx SET " & _
                                      " id_trans = " & sqlInt(txtJnsTrans.Text) & _
                                      ", id_trans_dtl = " & sqlInt(dtlTrx) & _
                                      ", jns_dok = " & sqlInt(dok) & _
                                      ",  npwp = '" & ADD_QUOTE_ON_SQL(tin.Trim) & "'" & _
                                      ", nama = '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "'" & _
                                      ", no_dok = '" & ADD_QUOTE_ON_SQL(getNoDok(False)).ToUpper & "'" & _
                                      ",  tgl_dok = '" & tglDok & "'" & _
                                      ", dpp = " & PENGHILANG_TITIK(txtDPP.Text) & _
                                      ", ppn = " & PENGHILANG_TITIK(txtPPN.Text) & _
                                      ",  ppnbm = " & PENGHILANG_TITIK(txtPPnBM.Text) & _
                                      ", ket = '" & ADD_QUOTE_ON_SQL(ket) & "'" & _
                                      ", date_update = '" & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & "'" & _
                                      ",  user_update = '" & ADD_QUOTE_ON_SQL(mdlCommon.V_U_NAME_LOGIN) & "'" & _
                                      ", npwp_or_tin = " & isTin & _
                                      ", fg_posting = 0" & _
                                      addSql & _
                                      " WHERE tx.id = " & sqlInt(idTrx)

        Return sql

    End Function

    ''' <summary>
    ''' Saves the form. It chooses the source controls, runs the insert or update, applies follow-up
    ''' changes to the referenced record, advances the automatic invoice number for new entries and
    ''' decides whether the form stays open. Any exception from parsing, SQL building or execution
    ''' ends in the catch; statements already executed before the exception are not undone here.
    ''' </summary>
    Private Sub inpPk()
        Dim sql As String = ""

        ' Exactly one of the three branches below runs, and each one assigns all seven of these.
        Dim dtlTrx, dok, tin, isTin, ket, nama, tglDok As String
        Dim rows As Integer

        Try

            ' fk is used only to advance the invoice number after a new save.
            Dim fk As New faktur
            Dim comm As New OleDbCommand
            comm.Connection = V_CONN

            ' Transaction code 4 reads the export panel, including the detail code from
            ' txtDtlTransEks.
            If txtJnsTrans.Text = "4" Then

                dtlTrx = txtDtlTransEks.Text
                dok = txtDokEks.Text
                tglDok = dtPEB.Text

                ' Index 0 gives "BKP" and 1 gives "BKP TB"; 2 and also -1 (nothing selected) fall
                ' through to "JKP". The same index decides which document fields
                ' cbKetEks_SelectedIndexChanged shows.
                Select Case cbKetEks.SelectedIndex
                    Case 0 : ket = "BKP"
                    Case 1 : ket = "BKP TB"
                    Case Else : ket = "JKP"
                End Select

                ' No tax id is stored on this path, and isTin is "0".
                tin = "" : nama = txtNmWPEks.Text
                isTin = "0"

            ElseIf txtDtlTrans.Text = "10" Then

                ' Detail code 10 uses the same export controls as code 4 for the document, date,
                ' description and name, but takes the detail code from txtDtlTrans.
                dtlTrx = txtDtlTrans.Text

                dok = txtDokEks.Text
                tglDok = dtPEB.Text
                Select Case cbKetEks.SelectedIndex
                    Case 0 : ket = "BKP"
                    Case 1 : ket = "BKP TB"
                    Case Else : ket = "JKP"
                End Select
                tin = "" : nama = txtNmWPEks.Text
                isTin = "0"

            Else
                ' All other cases read the regular document panel; ket stays empty unless the
                ' document code is 2 or 5.
                dtlTrx = txtDtlTrans.Text

                dok = txtDok.Text
                tglDok = dtDok.Text
                ket = ""

                nama = txtNamaWP.Text
                If chkTin.Checked Then
                    tin = txtTin.Text.Trim
                    isTin = "1"
                Else
                    tin = Replace(Replace(txtNPWP.Text.Trim, ".", ""), "-", "").Trim
                    isTin = "0"
                End If

                If (txtDok.Text = "2" Or txtDok.Text = "5") Then 'kalo retur -> Faktur Diretur. kalo z-rated -> Faktur yg Bebas PPN.
                    ' For these codes ket holds the referenced document number built by
                    ' getNoDok(True) instead of free text.
                    ket = getNoDok(True)
                End If

            End If

            ' idFK and idPengganti are form-level state; idPengganti may be Nothing, and
            ' sqlUpdatePk checks for that before writing id_edit.
            If editMode Then
                sql = sqlUpdatePk(idFK, dtlTrx, dok, tglDok, ket, tin, nama, isTin, idPengganti)
            Else
                sql = sqlInsertPk(dtlTrx, dok, tglDok, ket, tin, nama, isTin, idPengganti)
            End If
            comm.CommandText = sql
            rows = comm.ExecuteNonQuery()

            ' Set as soon as the main statement has run, so it stays True even if a follow-up
            ' statement below throws.
            successInputEdit = True

            'update ref pengganti data lama
            If txtDok.Text = "5" And Not idPengganti Is Nothing Then

                ' For code 5 with a referenced record, that record's amounts are zeroed; it stays
                ' active (fg_aktif 1) unless lbRev shows "0". This runs for both inserts and
                ' edits.
                sql = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=" & IIf(lbRev.Text = "0", "0", "1") & " WHERE id=" & sqlInt(idPengganti)
                comm.CommandText = sql
                comm.ExecuteNonQuery()

                ' tglDok is expected as day/month/year: index 1 is the month and index 2 the year,
                ' and fewer than three parts throws into the catch.
                Dim tglPenggantiPajakAsli() As String = Split(tglDok, "/")

                ' Adds the counterpart reference only for a new code-5 save with a non-zero
                ' revision whose document month or year differs from the period in lbBln1 and
                ' lbThMasa. For example, a period month of 3 and a date part "02" compare 3 with 2
                ' and trigger the insert. VB's And and Or evaluate every operand, so both
                ' Double.Parse calls run whenever this line is reached, even in edit mode.
                If lbRev.Text <> "0" And txtDok.Text = "5" And Not editMode And _
                (Double.Parse(MONTH_TO_INT(lbBln1.Text, "short")) <> Double.Parse(tglPenggantiPajakAsli(1)) Or lbThMasa.Text <> tglPenggantiPajakAsli(2)) Then
                    'simpan juga data ref (dok pengganti) untuk lawan transaksinya. untuk pajak keluaran
                    comm.CommandText = sqlInsertPkPengganti(ket, dtlTrx, dok, tglDok, tin, nama, isTin, idPengganti)
                    comm.ExecuteNonQuery()
                End If
            End If

            'update baru & diganti data lama tersebut jika di ganti
            If editMode And Not dokEditAwal = txtDok.Text And dokEditAwal = "5" And Not idPengganti Is Nothing Then
                ' In edit mode, when a record first saved as code 5 (dokEditAwal) is changed to
                ' another code, its referenced record is set to fg_aktif 0.
                sql = "UPDATE trx_bukti_potong SET fg_aktif=0 WHERE id=" & sqlInt(idPengganti)
                comm.CommandText = sql : comm.ExecuteNonQuery()
            End If

            ' Only new saves advance the automatic number, using series "6" when chkTin is checked
            ' and "1" otherwise; these are the same keys chkTin_CheckedChanged passes to
            ' getFakturNo.
            If Not editMode And isFaktur() And V_AUTO_NUM Then
                fk.updateFakturNo(IIf(chkTin.Checked, "6", "1"), True, "")
            End If

            ' New entries ask whether to continue: Yes clears the form through emptyForm(True) for
            ' another entry, and No closes it. Edits always close after the message.
            If Not editMode Then
                If MessageBox.Show("Data berhasil disimpan." & vbNewLine & vbNewLine & "Input lagi ?", "Informasi", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    emptyForm(True)
                Else
                    Me.Close()
                End If
            Else
                MessageBox.Show("Data berhasil disimpan.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Me.Close()
            End If

        Catch ex As Exception
            ' Errors are reported through onError with the tag save_pk, and the form stays open.
            onError("DB command failed (save_pk). Message : " + ex.Message, "err")
        End Try
    End Sub

    ''' <summary>
    ''' Strips the display formatting with PENGHILANG_TITIK so the raw number is edited;
    ''' txtDPP_Leave formats it again.
    ''' </summary>
    Private Sub txtDPP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Enter
        txtDPP.Text = PENGHILANG_TITIK(txtDPP.Text)
        txtDPP.SelectAll()
    End Sub

    ''' <summary>
    ''' NUMBER_ONLY filters the keystroke, and Enter moves on to PPN.
    ''' </summary>
    Private Sub txtDPP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPP.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            txtPPN.Focus() : txtPPN.Select()
        End If
    End Sub

    ''' <summary>
    ''' PPN is filled in only when the text is numeric; otherwise DPP is just reformatted. Export
    ''' cases (code 4 or detail 10) get PPN "0". In other cases a positive DPP on a return document
    ''' is wrapped in parentheses, and PPN is DPP times V_TARIF_PPN percent, floored: DPP 1000005 at
    ''' a rate of 10 gives 100000.5, which is floored to 100000. Errors go to onError as math_ppn.
    ''' </summary>
    Private Sub txtDPP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Leave
        Try
            If IsNumeric(txtDPP.Text) Then

                If txtJnsTrans.Text = "4" Or txtDtlTrans.Text = "10" Then
                    txtPPN.Text = "0"
                Else
                    If txtDok.Text = "2" And CDbl(txtDPP.Text) > 0 Then 'retur
                        txtDPP.Text = "(" & txtDPP.Text & ")"
                    End If
                    If CDbl(txtDPP.Text) = 0 Then
                        txtPPN.Text = 0
                    Else
                        txtPPN.Text = FORMAT_RUPIAH(Math.Floor(CDbl(txtDPP.Text) * V_TARIF_PPN / 100), True)
                    End If
                End If
            End If

            ' FORMAT_RUPIAH is applied last, after any parentheses were added and also when the
            ' text was not numeric.
            txtDPP.Text = FORMAT_RUPIAH(txtDPP.Text, False)

        Catch ex As Exception
            onError("Failed (math_ppn). Message : " & ex.Message, "err")
        End Try
    End Sub

    ''' <summary>
    ''' Blank becomes "0" before CDbl so an empty box is not converted. A positive amount on a
    ''' return document is shown formatted inside parentheses.
    ''' </summary>
    Private Sub txtPPN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPN.Leave
        If txtPPN.Text.Trim = "" Then
            txtPPN.Text = "0"
        End If

        If txtDok.Text = "2" And CDbl(txtPPN.Text) > 0 Then 'retur
            txtPPN.Text = "(" & FORMAT_RUPIAH(txtPPN.Text, True) & ")"
        Else
            txtPPN.Text = FORMAT_RUPIAH(txtPPN.Text, True)
        End If
    End Sub

    Private Sub txtPPN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPPN.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            ' Enter moves on to PPnBM.
            txtPPnBM.Focus() : txtPPnBM.SelectAll()
        End If
    End Sub

    Private Sub txtPPN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPN.Enter
        ' Same stripping as txtDPP_Enter, so PPN is edited as a raw number.
        txtPPN.Text = PENGHILANG_TITIK(txtPPN.Text)
        txtPPN.SelectAll()
    End Sub

    Private Sub txtNPWP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Enter
        txtNPWP.SelectAll()
    End Sub

    Private Sub txtDok1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok1.Enter
        txtDok1.SelectAll()
    End Sub

    Private Sub txtDok2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Enter
        txtDok2.SelectAll()
    End Sub

    Private Sub txtDok3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Enter
        txtDok3.SelectAll()
    End Sub

    Private Sub txtPPnBM_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Enter
        txtPPnBM.Text = PENGHILANG_TITIK(txtPPnBM.Text)
        txtPPnBM.SelectAll()
    End Sub

    ''' <summary>
    ''' Same rules as txtPPN_Leave: blank becomes "0", and a positive amount on a return document is
    ''' shown inside parentheses.
    ''' </summary>
    Private Sub txtPPnBM_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Leave
        If txtPPnBM.Text.Trim = "" Then
            txtPPnBM.Text = "0"
        End If

        If txtDok.Text = "2" And CDbl(txtPPnBM.Text) > 0 Then 'retur
            txtPPnBM.Text = "(" & FORMAT_RUPIAH(txtPPnBM.Text, True) & ")"
        Else
            txtPPnBM.Text = FORMAT_RUPIAH(txtPPnBM.Text, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on the last amount moves focus to the save button.
    ''' </summary>
    Private Sub txtPPnBM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPPnBM.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub txtJnsTrans_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.Enter
        txtJnsTrans.SelectAll()
    End Sub

    Private Sub txtJnsTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.Click
        txtJnsTrans.SelectAll()
    End Sub

    Private Sub txtDtlTrans_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.Enter
        txtDtlTrans.SelectAll()
    End Sub

    Private Sub txtDtlTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.Click
        txtDtlTrans.SelectAll()
    End Sub

    Private Sub txtDok_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.Enter
        txtDok.SelectAll()
    End Sub

    Private Sub txtDok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.Click
        txtDok.SelectAll()
    End Sub

    Private Sub txtDokC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.Enter
        txtDokC.SelectAll()
    End Sub

    Private Sub txtDokC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.Click
        txtDokC.SelectAll()
    End Sub

    Private Sub txtNPWP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Click
        txtNPWP.SelectAll()
    End Sub

    Private Sub txtDok1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok1.Click
        txtDok1.SelectAll()
    End Sub

    ''' <summary>
    ''' Shared by txtDok2 and txtDok0, so it selects through sender instead of naming a control.
    ''' </summary>
    Private Sub txtDok2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Click, txtDok0.Click
        DirectCast(sender, TextBoxBase).SelectAll()
    End Sub

    Private Sub txtDok3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Click
        txtDok3.SelectAll()
    End Sub

    ''' <summary>
    ''' A click on an already focused box raises no Enter event, so clicking an amount field strips
    ''' its formatting just as entering it does.
    ''' </summary>
    Private Sub txtDPP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Click
        txtDPP.Text = PENGHILANG_TITIK(txtDPP.Text)
        txtDPP.SelectAll()
    End Sub

    Private Sub txtPPN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPN.Click
        txtPPN.Text = PENGHILANG_TITIK(txtPPN.Text)
        txtPPN.SelectAll()
    End Sub

    Private Sub txtPPnBM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Click
        txtPPnBM.Text = PENGHILANG_TITIK(txtPPnBM.Text)
        txtPPnBM.SelectAll()
    End Sub

    ''' <summary>
    ''' Pads the last document-number part to eight digits, e.g. "45" becomes "00000045"; longer
    ''' text is left as it is.
    ''' </summary>
    Private Sub txtDok3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Leave
        txtDok3.Text = txtDok3.Text.PadLeft(8, "0")
    End Sub

    Private Sub txtDok2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Leave
        ' Two digits: "7" becomes "07".
        txtDok2.Text = txtDok2.Text.PadLeft(2, "0")
    End Sub

    Private Sub txtDok1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok1.Leave
        ' Three digits: "7" becomes "007".
        txtDok1.Text = txtDok1.Text.PadLeft(3, "0")
    End Sub

    ''' <summary>
    ''' Switches between NPWP and txtTin entry, relabels lbNoTrx and clears the id and name so a
    ''' value typed for one kind is not kept for the other. With V_AUTO_NUM, the next number of
    ''' series "6" or "1" is loaded into txtDok3, padded to eight digits.
    ''' </summary>
    Private Sub chkTin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTin.CheckedChanged
        txtTin.Visible = chkTin.Checked
        txtNPWP.Visible = Not chkTin.Checked
        lbNoTrx.Text = IIf(chkTin.Checked, "No. Paspor Lawan Trx.", "N.P.W.P Lawan Trx.")
        txtNPWP.Text = "" : txtTin.Text = "" : txtNamaWP.Text = ""

        Dim fk As New faktur
        If V_AUTO_NUM Then
            txtDok3.Text = fk.getFakturNo(IIf(chkTin.Checked, "6", "1")).PadLeft(8, "0")
        End If
    End Sub

    ''' <summary>
    ''' On Enter, focus skips the name field unless the NPWP text equals the literal compared below;
    ''' in that case it goes to txtNamaWP.
    ''' </summary>
    Private Sub txtNPWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            If txtNPWP.Text <> "00.000.000.0-000.000" Then
                ' The next stop is txtDokLain when it is visible, otherwise txtDok1;
                ' txtNamaWP_KeyPress and txtTin_KeyPress follow the same rule.
                If txtDokLain.Visible Then
                    txtDokLain.Focus() : txtDokLain.SelectAll()
                Else
                    txtDok1.Focus() : txtDok1.SelectAll()
                End If
                Exit Sub
            End If

            txtNamaWP.Focus() : txtNamaWP.SelectAll()
        End If
    End Sub

    Private Sub txtNamaWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNamaWP.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            If txtDokLain.Visible Then
                txtDokLain.Focus() : txtDokLain.SelectAll()
            Else
                txtDok1.Focus() : txtDok1.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to whichever id field chkTin currently shows.
    ''' </summary>
    Private Sub chkTin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkTin.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            If chkTin.Checked Then
                txtTin.Focus() : txtTin.SelectAll()
            Else
                txtNPWP.Focus() : txtNPWP.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtTin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTin.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            If txtDokLain.Visible Then
                txtDokLain.Focus() : txtDokLain.SelectAll()
            Else
                txtDok1.Focus() : txtDok1.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtDok1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok1.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            txtDok2.Focus() : txtDok2.SelectAll()
        End If
    End Sub

    Private Sub txtDok2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok2.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            txtDok3.Focus() : txtDok3.SelectAll()
        End If
    End Sub

    Private Sub txtDok3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok3.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            ' Enter continues to the reference number in dokC0 when it is enabled, otherwise to
            ' the document date.
            If dokC0.Enabled Then
                dokC0.Focus() : dokC0.SelectAll()
            Else
                dtDok.Focus() : dtDok.Select()
            End If
        End If
    End Sub

    Private Sub txtDokLain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDokLain.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            ' Enter goes to the first of these: dokC0 when it is enabled and visible, txtGantiDok
            ' when it is visible, else the document date.
            If dokC0.Enabled And dokC0.Visible Then
                dokC0.Focus() : dokC0.SelectAll()
            ElseIf txtGantiDok.Visible Then
                txtGantiDok.Focus() : txtGantiDok.SelectAll()
            Else
                dtDok.Focus() : dtDok.Select()
            End If
        End If
    End Sub

    Private Sub txtGantiDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGantiDok.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            dtDok.Focus() : dtDok.Select()
        End If
    End Sub

    Private Sub dtDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDok.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            txtDPP.Focus() : txtDPP.Select()
        End If
    End Sub

    Private Sub txtNmWPEks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNmWPEks.KeyPress
        If e.KeyChar = Chr(13) Then
            cbKetEks.Focus() : cbKetEks.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' With nothing selected, focus stays here. Index 0 continues to txtNoPEB and other indexes to
    ''' dokEks2, matching the fields cbKetEks_SelectedIndexChanged shows.
    ''' </summary>
    Private Sub cbKetEks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbKetEks.KeyPress
        If e.KeyChar = Chr(13) Then
            If cbKetEks.SelectedIndex = -1 Then Exit Sub

            If cbKetEks.SelectedIndex = "0" Then 'Persetujuan Ekspor

                txtNoPEB.Focus() : txtNoPEB.SelectAll()

            Else 'Pemberitahuan Ekspor

                dokEks2.Focus() : dokEks2.SelectAll()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by txtNoPEB and dokEks1; both lead to the export date.
    ''' </summary>
    Private Sub txtNoPEB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoPEB.KeyPress, dokEks1.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            dtPEB.Focus() : dtPEB.Select()
        End If
    End Sub

    Private Sub dtPEB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtPEB.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            txtDPP.Focus() : txtDPP.Select()
        End If
    End Sub

    Private Sub cbDtlTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDtlTrans.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            ' Enter without a selection keeps focus on the combo; cbDok and cbDokC below do the
            ' same.
            If cbDtlTrans.SelectedIndex = -1 Then Exit Sub
            txtDok.Focus() : txtDok.SelectAll()
        End If
    End Sub

    Private Sub cbDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDok.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            If cbDok.SelectedIndex = -1 Then Exit Sub
            txtNPWP.Focus() : txtNPWP.SelectAll()
        End If
    End Sub

    Private Sub cbDokC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDokC.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            If cbDokC.SelectedIndex = -1 Then Exit Sub
            txtNPWP.Focus() : txtNPWP.SelectAll()
        End If
    End Sub

    Private Sub cbJnsTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbJnsTrans.KeyPress
        If e.KeyChar = Chr(13) Then 'enter
            If cbJnsTrans.SelectedIndex = -1 Then Exit Sub
            ' With pnTrans1 visible, the export name field follows; otherwise the detail code
            ' follows.
            If pnTrans1.Visible Then
                txtNmWPEks.Focus() : txtNmWPEks.SelectAll()
            Else
                txtDtlTrans.Focus() : txtDtlTrans.SelectAll()
            End If
        End If
    End Sub

    Private Sub dokC0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dokC0.Click
        dokC0.SelectAll()
    End Sub

    Private Sub dokC0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC0.Enter
        dokC0.SelectAll()
    End Sub

    ''' <summary>
    ''' dokC0 to dokC3 hold the referenced number in parts padded to 3, 3, 2 and 8 digits on Leave,
    ''' and Enter walks through them to the document date.
    ''' </summary>
    Private Sub dokC0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC0.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            dokC1.Focus() : dokC1.SelectAll()
        End If
    End Sub

    Private Sub dokC0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC0.Leave
        dokC0.Text = dokC0.Text.PadLeft(3, "0")
    End Sub

    Private Sub dokC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dokC1.Click
        dokC1.SelectAll()
    End Sub

    Private Sub dokC1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC1.Enter
        dokC1.SelectAll()
    End Sub

    Private Sub dokC1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC1.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            dokC2.Focus() : dokC2.SelectAll()
        End If
    End Sub

    Private Sub dokC1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC1.Leave
        dokC1.Text = dokC1.Text.PadLeft(3, "0")
    End Sub

    Private Sub dokC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dokC2.Click
        dokC2.SelectAll()
    End Sub

    Private Sub dokC2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC2.Enter
        dokC2.SelectAll()
    End Sub

    Private Sub dokC2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC2.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            dokC3.Focus() : dokC3.SelectAll()
        End If
    End Sub

    Private Sub dokC2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC2.Leave
        dokC2.Text = dokC2.Text.PadLeft(2, "0")
    End Sub

    Private Sub dokC3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dokC3.Click
        dokC3.SelectAll()
    End Sub

    Private Sub dokC3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC3.Enter
        dokC3.SelectAll()
    End Sub

    Private Sub dokC3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC3.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(13) Then 'enter
            dtDok.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After the last part is padded, the referenced record is looked up at once, so leaving this
    ''' field can overwrite the amounts already typed.
    ''' </summary>
    Private Sub dokC3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC3.Leave
        dokC3.Text = dokC3.Text.PadLeft(8, "0")
        getDppRefPengganti()
    End Sub

    ''' <summary>
    ''' Finds the referenced record by the number from getNoDok(True) and the current transaction
    ''' code, and copies its DPP, PPN and PPnBM into the form, taking the first row if several
    ''' match. If none is found, the user is told and all three amounts are set to 0. Errors,
    ''' including a transaction code that sqlInt rejects, are shown through SHOW_ERROR.
    ''' </summary>
    Private Sub getDppRefPengganti()
        Try
            Dim dateRef As String() = Split(dtDok.Text, "/")
            Dim sql As String = "SELECT dpp, ppn, ppnbm FROM trx_bukti_potong WHERE " & _
            "no_dok = '" & ADD_QUOTE_ON_SQL(getNoDok(True)) & "' AND " & _
            "id_trans = " & sqlInt(txtJnsTrans.Text)

            Dim comm As New OleDb.OleDbCommand(sql, mdlCommon.V_CONN)
            ' Using closes the reader even when reading or formatting a column throws.
            Using rd As OleDbDataReader = comm.ExecuteReader()

            If rd.HasRows Then
                rd.Read()
                txtDPP.Text = FORMAT_RUPIAH(rd("dpp"), False)
                txtPPN.Text = FORMAT_RUPIAH(rd("ppn"), False)
                txtPPnBM.Text = FORMAT_RUPIAH(rd("ppnbm"), False)
            Else 'fake pengganti
                SHOW_INFO("Faktur Pengganti / Faktur yang Diretur Tidak Ditemukan.")
                txtDPP.Text = 0
                txtPPN.Text = 0
                txtPPnBM.Text = 0
            End If
            End Using
        Catch ex As Exception
            mdlCommon.SHOW_ERROR("Failed (get_ref_pengganti). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub cbKetEks_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbKetEks.SelectedIndexChanged
        ' Index 0 shows the single txtNoPEB box. Indexes 1 and 2 hide it and show the two-part
        ' dokEks1/dokEks2 with the prefix "EBKP" or "EJKP". Index -1 leaves the layout unchanged.
        Select Case cbKetEks.SelectedIndex
            Case 0
                txtNoPEB.Visible = True
                dokEks1.Visible = False
                dokEks2.Visible = False
                Label26.Text = "Persetujuan Ekspor"
            Case 1
                txtNoPEB.Visible = False
                dokEks1.Visible = True : dokEks1.Text = "EBKP"
                dokEks2.Visible = True
                Label26.Text = "Pemberitahuan Ekspor"
            Case 2
                txtNoPEB.Visible = False
                dokEks1.Visible = True : dokEks1.Text = "EJKP"
                dokEks2.Visible = True
                Label26.Text = "Pemberitahuan Ekspor"
        End Select
    End Sub

    Private Sub dokEks2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokEks2.KeyPress
        ' Digits only; Enter jumps to the export date.
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then dtPEB.Focus()
    End Sub

    Private Sub txtGantiDok_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGantiDok.Leave
        ' Leaving the replacement number field also reloads the amounts from the referenced
        ' record.
        getDppRefPengganti()
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        ' Opens help through a new common instance.
        Dim helper As New common : helper.openHelp("")
    End Sub

End Class
