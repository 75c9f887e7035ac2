' Validates the entry form for a PK tax document and builds the SQL text that stores it in
' trx_bukti_potong. valInpPk walks the form's controls in a fixed order. The first failed rule
' shows a warning, moves focus to the offending control and returns False, and any exception
' inside it is reported through onError and also yields False. Validation calls a faktur instance
' for date rules, duplicate numbers and return amounts, and sets idPengganti. The three builders
' read the same controls and getNoDok(False), run numeric pieces through sqlNum and quoted text
' through ADD_QUOTE_ON_SQL, and return a statement string without executing it.
Partial Public Class frmInputPK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every check passes. isFPS enables the duplicate-number check near the
    ''' end, and noDok is the number compared with getNoDok(True) and looked up by noDokPKExist.
    ''' </summary>
    Private Function valInpPk(ByVal isFPS As Boolean, ByVal noDok As String) As Boolean
        Dim splArr() As String
        Dim msg As String = ""
        ' Six slots, 0 to 5. Slots 0 to 3 get the period months, year and revision before
        ' noDokPKExist is called, and slot 4 is copied to idPengganti afterwards.
        Dim vPK(5) As String
        Dim vMsg As String = ""
        Try
            ' One faktur instance serves the validasiTglPK, noDokPKExist and getValNR calls below.
            Dim fakt As New faktur
            ' The transaction type picks the rule set. "4" runs the export checks, and "5" runs
            ' either the export checks or the document checks. Any other value goes straight to
            ' the shared checks after this If.
            If txtJnsTrans.Text.Trim = "" Then
                SHOW_WARNING("Pilih Jenis Transaksi.")
                txtJnsTrans.Focus()
                txtJnsTrans.SelectAll()
                Return False
            ElseIf txtJnsTrans.Text = "4" Then
                'ekspor
                If txtNmWPEks.Text.Trim = "" Then
                    SHOW_WARNING("Nama WP tidak boleh kosong.")
                    txtNmWPEks.Focus()
                    txtNmWPEks.SelectAll()
                    Return False
                ElseIf cbKetEks.SelectedIndex = -1 Then
                    SHOW_WARNING("Pilih Jenis Transaksi Ekspor.")
                    cbKetEks.Focus()
                    cbKetEks.SelectAll()
                    Return False
                ElseIf txtNoPEB.Text.Trim = "" And cbKetEks.SelectedIndex = 0 Then
                    SHOW_WARNING("Nomor PEB tidak boleh kosong.")
                    txtNoPEB.Focus()
                    txtNoPEB.SelectAll()
                    Return False
                ElseIf dokEks2.Text.Trim = "" And cbKetEks.SelectedIndex <> 0 Then
                    SHOW_WARNING("Nomor PEB tidak boleh kosong.")
                    dokEks2.Focus()
                    dokEks2.SelectAll()
                    Return False
                ElseIf dtPEB.Text.Trim = "" Then
                    SHOW_WARNING("Tanggal PEB tidak boleh kosong.")
                    dtPEB.Focus()
                    Return False
                Else
                    ' The PEB date is split on "/" as day/month/year. Index 2 must equal lbThMasa
                    ' and index 1 must lie between the months in lbBln1 and lbBln2. For example, a
                    ' month part of 2 passes a period from month 1 to month 3, while 4 fails. Or
                    ' does not short-circuit, so all three parses run, and a malformed date throws
                    ' into the catch.
                    splArr = Split(dtPEB.Text.Trim, "/")
                    If Double.Parse(splArr(2)) <> Double.Parse(lbThMasa.Text) Or _
                        Double.Parse(splArr(1)) < Double.Parse(MONTH_TO_INT(lbBln1.Text, "short")) Or _
                        Double.Parse(splArr(1)) > Double.Parse(MONTH_TO_INT(lbBln2.Text, "short")) Then
                        SHOW_WARNING("Bulan dan Tahun pada Tanggal PEB harus sama dengan masa pelaporan.")
                        dtPEB.Focus()
                        Return False
                    End If
                End If
            ElseIf txtJnsTrans.Text = "5" Then
                ' Detail "10" under transaction type 5 reuses the type-4 export checks and skips
                ' the document checks in the Else branch.
                If txtDtlTrans.Text.Trim = "10" Then
                    If txtNmWPEks.Text.Trim = "" Then
                        SHOW_WARNING("Nama WP tidak boleh kosong.")
                        txtNmWPEks.Focus()
                        txtNmWPEks.SelectAll()
                        Return False
                    ElseIf cbKetEks.SelectedIndex = -1 Then
                        SHOW_WARNING("Pilih Jenis Transaksi Ekspor.")
                        cbKetEks.Focus()
                        cbKetEks.SelectAll()
                        Return False
                    ElseIf txtNoPEB.Text.Trim = "" And cbKetEks.SelectedIndex = 0 Then
                        SHOW_WARNING("Nomor PEB tidak boleh kosong.")
                        txtNoPEB.Focus()
                        txtNoPEB.SelectAll()
                        Return False
                    ElseIf dokEks2.Text.Trim = "" And cbKetEks.SelectedIndex <> 0 Then
                        SHOW_WARNING("Nomor PEB tidak boleh kosong.")
                        dokEks2.Focus()
                        dokEks2.SelectAll()
                        Return False
                    ElseIf dtPEB.Text.Trim = "" Then
                        SHOW_WARNING("Tanggal PEB tidak boleh kosong.")
                        dtPEB.Focus()
                        Return False
                    Else
                        splArr = Split(dtPEB.Text.Trim, "/")
                        If Double.Parse(splArr(2)) <> Double.Parse(lbThMasa.Text) Or _
                            Double.Parse(splArr(1)) < Double.Parse(MONTH_TO_INT(lbBln1.Text, "short")) Or _
                            Double.Parse(splArr(1)) > Double.Parse(MONTH_TO_INT(lbBln2.Text, "short")) Then
                            SHOW_WARNING("Bulan dan Tahun pada Tanggal PEB harus sama dengan masa pelaporan.")
                            dtPEB.Focus()
                            Return False
                        End If
                    End If
                Else
                    ' The detail transaction, the document type and, for document types "4" and
                    ' "5", the cancelled/replaced document kind are required in that order before
                    ' the counterparty is checked.
                    If txtDtlTrans.Text.Trim = "" Then
                        SHOW_WARNING("Pilih Detail Transaksi.")
                        txtDtlTrans.Focus()
                        txtDtlTrans.SelectAll()
                        Return False
                    ElseIf txtDok.Text.Trim = "" Then
                        SHOW_WARNING("Pilih Dokumen Transaksi.")
                        txtDok.Focus()
                        txtDok.SelectAll()
                        Return False
                    ElseIf (txtDok.Text = "4" Or txtDok.Text = "5") And txtDokC.Text.Trim = "" Then
                        SHOW_WARNING("Pilih Dokumen Batal/Pengganti.")
                        txtDokC.Focus()
                        txtDokC.SelectAll()
                        Return False
                    ElseIf txtNamaWP.Text.Trim = "" Then
                        ' With a blank name, an unchecked TIN box fails unless txtNPWP equals the
                        ' exact literal tested here, and a checked TIN box always fails. An
                        ' unchecked box with that literal falls through to the next checks.
                        If chkTin.Checked = False And txtNPWP.Text <> "00.000.000.0-000.000" Then
                            SHOW_WARNING("Lawan Transaksi tidak terdaftar.")
                            txtNPWP.Focus()
                            txtNPWP.SelectAll()
                            Return False
                        ElseIf chkTin.Checked = True Then
                            SHOW_WARNING("Lawan Transaksi tidak terdaftar.")
                            txtTin.Focus()
                            txtTin.SelectAll()
                            Return False
                        End If
                    End If

                    ' txtDok1 visibility selects the numbering mode: a three-part tax invoice
                    ' number, or the free text in txtDokLain.
                    If txtDok1.Visible Then
                        'faktur pajak'
                        Dim st As String = lbThMasa.Text
                        ' The first two characters of the period year are prefixed to the digits
                        ' in txtDok2 to form a full invoice year, which is then compared with the
                        ' period year as a number.
                        Dim thFak As String = Mid(st, 1, 2)
                        If txtDok1.Text.Trim = "" Or txtDok2.Text.Trim = "" Or txtDok3.Text.Trim = "" Then
                            SHOW_WARNING("Nomor Dokumen salah.")
                            txtDok1.Focus()
                            txtDok1.SelectAll()
                            Return False
                        ElseIf Double.Parse(thFak & txtDok2.Text) > Double.Parse(st) Then
                            ' An invoice year above the period year passes only for a replacement
                            ' document (txtDok "5") in a revision greater than 0.
                            If Double.Parse(lbRev.Text) <= 0 Or Not txtDok.Text = "5" Then
                                SHOW_WARNING("Digit Tahun Faktur tidak boleh lebih besar dari tahun pelaporan.")
                                txtDok2.Focus()
                                txtDok2.SelectAll()
                                Return False
                            End If
                        ElseIf Double.Parse(st) - Double.Parse(thFak & txtDok2.Text) > 1 Then
                            SHOW_WARNING("Digit Tahun Faktur tidak boleh lebih dari 1 tahun pelaporan.")
                            txtDok2.Focus()
                            txtDok2.SelectAll()
                            Return False
                        ElseIf Double.Parse(txtDok3.Text.Trim) = 0 Then
                            SHOW_WARNING("Nomor seri Faktur tidak boleh 0.")
                            txtDok3.Focus()
                            txtDok3.SelectAll()
                            Return False
                        End If
                    Else
                        'other doc'
                        If txtDokLain.Text.Trim = "" Then
                            SHOW_WARNING("Nomor Dokumen tidak boleh kosong.")
                            txtDokLain.Focus()
                            txtDokLain.SelectAll()
                            Return False
                        End If
                    End If

                    If dtDok.Text.Trim = "" Then
                        SHOW_WARNING("Tanggal Dokumen tidak boleh kosong.")
                        dtDok.Focus()
                        Return False
                    Else
                        splArr = Split(dtDok.Text.Trim, "/")
                        ' validasiTglPK judges the document date against the period months, year,
                        ' document type and revision, and writes its message to vMsg. On False
                        ' that message is shown as is.
                        If Not fakt.validasiTglPK(vMsg, dtDok.Text, MONTH_TO_INT(lbBln1.Text, "short"), _
                                                MONTH_TO_INT(lbBln2.Text, "short"), _
                                                lbThMasa.Text, txtDok.Text, lbRev.Text) Then
                            SHOW_WARNING(vMsg)
                            dtDok.Focus()
                            Return False
                        ElseIf vMsg = C_TGL_PK_MUNDUR Then
                            Dim dl As Integer = MessageBox.Show("Tanggal Dokumen (" & dtDok.Text & ") tidak sesuai dengan Masa Pajak" & vbCrLf & "Anda yakin akan menyimpan dokumen ini ?", _
                                                                "Konfirmasi", MessageBoxButtons.OKCancel, _
                                                                MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                            If dl = 2 Then
                                dtDok.Focus()
                                Return False
                            End If
                        End If
                    End If

                    ' A replacement document (type "5") is allowed only when the period starts and
                    ' ends in the same month.
                    If txtDok.Text = "5" And lbBln1.Text <> lbBln2.Text Then
                        SHOW_WARNING("Pilihan Dokumen Pengganti hanya dapat dipilih untuk Bulan Masa1 = Bulan Masa2.")
                        Return False
                    End If

                    If txtDok.Text = "2" Or txtDok.Text = "5" Then
                        ' Types 2 and 5 both refer to another document, so the new number must
                        ' differ from what getNoDok(True) returns. Focus goes to dokC0 when
                        ' txtDokC is "1", otherwise to txtGantiDok.
                        If noDok = getNoDok(True) Then
                            SHOW_WARNING("Nomor Dokumen Pengganti/Retur tidak boleh sama dengan Dokumen Yang Diganti/retur.")
                            If txtDokC.Text = "1" Then
                                dokC0.Focus()
                                dokC0.SelectAll()
                            Else
                                txtGantiDok.Focus()
                                txtGantiDok.SelectAll()
                            End If
                            Return False
                        Else
                            vPK(0) = MONTH_TO_INT(lbBln1.Text, "short")
                            vPK(1) = MONTH_TO_INT(lbBln2.Text, "short")
                            vPK(2) = lbThMasa.Text
                            vPK(3) = lbRev.Text
                            ' And does not short-circuit, so noDokPKExist runs for type 2 as well
                            ' as 5. Its result matters only for type 5 with txtDokC "1", and even
                            ' then a missing document is rejected only when dokC2 is 11 or more.
                            If txtDok.Text = "5" And txtDokC.Text = "1" And _
                                Not fakt.noDokPKExist(vPK, getNoDok(True), Not txtGantiDok.Visible, True, "-1", False) Then
                                If Double.Parse(dokC2.Text) >= 11 Then
                                    SHOW_WARNING("Nomor Dokumen yang diganti/retur tidak terdaftar.")
                                    dokC0.Focus()
                                    dokC0.SelectAll()
                                    Return False
                                End If
                            End If
                            ' Assigned on every pass through this branch, whether or not the
                            ' lookup above found the document.
                            idPengganti = vPK(4)
                            ' getValNR is called, and the three amounts are parsed, only for
                            ' document type 2 with txtDokC "1". A non-numeric amount then throws
                            ' and ends in the catch block.
                            If txtDok.Text = "2" AndAlso txtDokC.Text = "1" AndAlso _
                                Not fakt.getValNR(vMsg, getNoDok(True), "PK", Double.Parse(PENGHILANG_TITIK(txtDPP.Text)), _
                                                  Double.Parse(PENGHILANG_TITIK(txtPPN.Text)), _
                                                  Double.Parse(PENGHILANG_TITIK(txtPPnBM.Text))) Then
                                If Double.Parse(dokC2.Text) >= 11 Then
                                    SHOW_WARNING(vMsg)
                                    dokC0.Focus()
                                    dokC0.SelectAll()
                                    Return False
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' The fifth argument is "06" for transaction type 5 with the TIN box checked,
            ' otherwise "-1". The last is True in edit mode when noDok from its ninth character on
            ' matches noDokAwal from its ninth on, as with two numbers differing only in the first
            ' eight characters. And evaluates noDokPKExist even when isFPS is False.
            If isFPS And fakt.noDokPKExist(vPK, noDok, isFPS, False, IIf(txtJnsTrans.Text = "5" And chkTin.Checked, "06", "-1"), CBool(IIf(editMode And Mid(noDok, 9, Len(noDok)) = Mid(noDokAwal, 9, Len(noDokAwal)), True, False))) Then
                SHOW_WARNING("Nomor Seri Faktur sudah pernah direkam.")
                txtDok3.Focus()
                txtDok3.SelectAll()
                Return False
            End If

            ' And binds tighter than Or, so the type-4 exemption covers only a DPP of exactly "0".
            ' A blank or "(0)" DPP enters the block for every document type.
            If txtDok.Text <> "4" And txtDPP.Text.Trim = "0" Or _
                txtDPP.Text.Trim = "" Or txtDPP.Text.Trim = "(0)" Then
                ' For a replacement with dokC0 shown, a zero DPP is rejected only when dokC2 is 11
                ' or more. Otherwise it is accepted.
                If txtDok.Text = "5" And dokC0.Visible Then
                    If Double.Parse(dokC2.Text) >= 11 Then
                        SHOW_WARNING("DPP tidak boleh kosong / nol.")
                        txtDPP.Focus()
                        txtDPP.SelectAll()
                        Return False
                    End If
                Else
                    SHOW_WARNING("DPP tidak boleh kosong / nol.")
                    txtDPP.Focus()
                    txtDPP.SelectAll()
                    Return False
                End If
            End If

            ' Entries with the TIN box checked need PPN of at least V_VAT_REFUND. A blank PPN is
            ' left to the empty-PPN check.
            If chkTin.Checked AndAlso txtPPN.Text.Trim <> "" AndAlso Double.Parse(PENGHILANG_TITIK(txtPPN.Text)) < V_VAT_REFUND Then
                SHOW_WARNING("PPN untuk VAT Refund minimal Rp. " & FORMAT_RUPIAH(V_VAT_REFUND, False))
                txtPPN.Focus()
                txtPPN.SelectAll()
                Return False
            ElseIf txtPPN.Text.Trim = "" Then
                SHOW_WARNING("PPN tidak boleh kosong.")
                txtPPN.Focus()
                txtPPN.SelectAll()
                Return False
            ElseIf txtPPnBM.Text.Trim = "" Then
                SHOW_WARNING("PPnBM tidak boleh kosong.")
                txtPPnBM.Focus()
                txtPPnBM.SelectAll()
                Return False
            End If

            Return True
        Catch ex As Exception
            ' Any exception raised above, such as a failed Double.Parse on a control's text, is
            ' logged through onError and counts as a failed validation.
            onError("Failed (validating). Message : " & ex.Message, "err")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds an INSERT for a replacement row with zero DPP, PPN and PPnBM and revision 0. Both
    ''' period months and the year come from dtDok rather than the period labels, so a dtDok month
    ''' part of 7 writes 7 to masa_bln1 and masa_bln2.
    ''' </summary>
    Private Function sqlInsertPkPengganti(ByVal ket As String, ByVal dtlTrx As String, ByVal dok As String, _
                                          ByVal tglDok As String, ByVal tin As String, ByVal nama As String, _
                                          ByVal isTin As String, ByVal idGanti As String) As String
        Dim splArr() As String
        ' The split is read as day/month/year. Text with fewer than three parts throws when
        ' indexed below.
        splArr = Split(dtDok.Text, "/")
        Dim sql As String = ""
        sql &= "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, " & _
                "id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, " & _
                "ket, date_created, user_created, date_update, user_update, npwp_or_tin, " & _
                "jns_dok2, jns_dok_pengganti, fg_posting) " & _
                "VALUES (" & Double.Parse(splArr(1)) & ", " & Double.Parse(splArr(1)) & ", " & _
                Double.Parse(splArr(2)) & ", 0, 'PK', " & sqlNum(txtJnsTrans.Text) & ", " & sqlNum(dtlTrx) & _
                ", " & sqlNum(dok) & ", '" & ADD_QUOTE_ON_SQL(tin.Trim) & "', '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', " & _
                "'" & ADD_QUOTE_ON_SQL(getNoDok(False)).ToUpper & "', '" & ADD_QUOTE_ON_SQL(tglDok) & "', 0, " & _
                "0, 0, '" & ADD_QUOTE_ON_SQL(ket) & "', " & _
                "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & ADD_QUOTE_ON_SQL(V_U_NAME_LOGIN) & "', '"
        ' The creation and update columns both get local time text in dd/MM/yyyy HH:mm:ss and the
        ' login name. jns_dok_pengganti is 2 when txtGantiDok is shown, otherwise 0, and
        ' fg_posting starts at 0.
        sql &= Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & ADD_QUOTE_ON_SQL(V_U_NAME_LOGIN) & "', " & _
            sqlNum(isTin) & ", " & sqlNum(txtDokC.Text) & ", " & IIf(txtGantiDok.Visible, "2", "0") & ", 0)"
        Return sql
    End Function

    ''' <summary>
    ''' Checks numeric text before it is spliced into SQL. Nothing, empty or blank input and
    ''' anything Double.TryParse accepts are returned unchanged and untrimmed. Anything else throws
    ''' FormatException, which stops the caller's statement building. For example, "12" comes back
    ''' as "12", while "1;2" throws.
    ''' </summary>
    Private Function sqlNum(ByVal value As String) As String
        Dim d As Double
        If String.IsNullOrEmpty(value) OrElse value.Trim = "" OrElse Double.TryParse(value.Trim, d) Then
            Return value
        End If
        Throw New FormatException("Nilai numerik tidak valid: " & value)
    End Function

    ''' <summary>
    ''' Rewrites the row whose id is idTrx with the form's current values. It zeroes the three
    ''' amounts, clears ket and resets fg_posting to 0, and leaves the period, revision and creation
    ''' columns as stored.
    ''' </summary>
    Private Function sqlUpdatePkPengganti(ByVal idTrx As String, ByVal dtlTrx As String, ByVal dok As String, _
                                          ByVal tglDok As String, ByVal tin As String, ByVal nama As String, _
                                          ByVal isTin As String) As String
        Return "UPDATE trx_bukti_potong tx SET  id_trans = " & sqlNum(txtJnsTrans.Text) & ", id_trans_dtl = " & _
                  sqlNum(dtlTrx) & ", jns_dok = " & sqlNum(dok) & ", " & _
                  " npwp = '" & ADD_QUOTE_ON_SQL(tin.Trim) & "', " & _
                  "nama = '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', " & _
                  "no_dok = '" & ADD_QUOTE_ON_SQL(getNoDok(False)).ToUpper & "', " & _
                  " tgl_dok = '" & ADD_QUOTE_ON_SQL(tglDok) & "', dpp = 0, ppn = 0, " & _
                  " ppnbm = 0, ket = '', date_update = '" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " & _
                  " user_update = '" & ADD_QUOTE_ON_SQL(V_U_NAME_LOGIN) & "', npwp_or_tin = " & sqlNum(isTin) & ", jns_dok2 = " & _
                  sqlNum(txtDokC.Text) & ", " & _
                  " jns_dok_pengganti = " & IIf(txtGantiDok.Visible, "2", "0") & ", fg_posting = 0 " & _
                  " WHERE tx.id = " & sqlNum(idTrx)
    End Function

    ''' <summary>
    ''' Builds the main INSERT with the amounts from the form. Optional columns are appended to
    ''' question and their values to val in the same order, so the column list and the VALUES list
    ''' stay aligned.
    ''' </summary>
    Private Function sqlInsertPk(ByVal dtlTrx As String, ByVal dok As String, _
                                 ByVal tglDok As String, ByVal ket As String, _
                                 ByVal tin As String, ByVal nama As String, _
                                 ByVal isTin As String, ByVal idGanti As String) As String
        Dim question As String = "", val As String = ""
        ' Types 2, 4 and 5 add jns_dok2, and types 2 and 5 also add jns_dok_pengganti. Type 5 with
        ' a non-Nothing idGanti also adds id_edit. For example, type "5" with txtGantiDok shown
        ' and idGanti "12" adds ", jns_dok2, jns_dok_pengganti, id_edit" with values ", <txtDokC>,
        ' 2, 12".
        If txtDok.Text = "2" Or txtDok.Text = "4" Or txtDok.Text = "5" Then
            question = ", jns_dok2"
            val = ", " & sqlNum(txtDokC.Text)
            If txtDok.Text = "2" Or txtDok.Text = "5" Then
                question &= ", jns_dok_pengganti"
                val &= ", " & IIf(txtGantiDok.Visible, "2", "0")
                If txtDok.Text = "5" And idGanti IsNot Nothing Then
                    question &= ", id_edit"
                    val &= ", " & sqlNum(idGanti)
                End If
            End If
        End If

        ' The period months come from MONTH_TO_INT without sqlNum. The amounts pass through
        ' PENGHILANG_TITIK and then sqlNum, so an amount that is not numeric after that throws.
        ' fg_posting is fixed at 0 just before the optional values.
        Return "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, " & _
                "id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, " & _
                "ket, date_created, user_created, date_update, user_update, npwp_or_tin, fg_posting" & question & ") " & _
                "VALUES (" & MONTH_TO_INT(lbBln1.Text, "short") & ", " & MONTH_TO_INT(lbBln2.Text, "short") & ", " & _
                 sqlNum(lbThMasa.Text) & ", " & sqlNum(lbRev.Text) & ", 'PK', " & sqlNum(txtJnsTrans.Text) & ", " & sqlNum(dtlTrx) & _
                 ", " & sqlNum(dok) & ", '" & ADD_QUOTE_ON_SQL(tin.Trim) & "', '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', " & _
                 "'" & ADD_QUOTE_ON_SQL(getNoDok(False)).ToUpper & "', '" & ADD_QUOTE_ON_SQL(tglDok) & "', " & sqlNum(PENGHILANG_TITIK(txtDPP.Text)) & ", " & _
                 sqlNum(PENGHILANG_TITIK(txtPPN.Text)) & ", " & sqlNum(PENGHILANG_TITIK(txtPPnBM.Text)) & ", '" & ADD_QUOTE_ON_SQL(ket) & "', " & _
                 "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & ADD_QUOTE_ON_SQL(V_U_NAME_LOGIN) & "', '" & _
                    Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & ADD_QUOTE_ON_SQL(V_U_NAME_LOGIN) & "', " & _
                    sqlNum(isTin) & ", 0" & val & ")"
    End Function

End Class
