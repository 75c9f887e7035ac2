' Code behind the output-tax invoice form's transaction, detail and document pickers, plus loading
' an existing record for editing. Filling a combo box selects its first item, and that selection
' drives the next step: getJnsTrans leads through txtJnsTrans and cekJnsTrans to getDtlTrans. That
' leads through txtDtlTrans (or txtDtlTransEks) and cekDtlTrans to getDocs, then through txtDok
' and cekDocs to changeViewDocs. Each check* method matches the typed code against the "id - name"
' combo items and clears the box when there is no match. initEditForm reads one trx_bukti_potong
' row by idFK and writes its values into these same boxes, so the cascade also runs during
' editing. It records dokEditAwal, noDokAwal and idPengganti for later checks.
Imports System.Data.OleDb

Partial Public Class frmInputPK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the record idFK into the form. The record is joined to its transaction, detail and
    ''' document reference names, so a missing reference row gives no result, just as a missing
    ''' record does. The branches decide which panel gets the values: transaction "4", or detail
    ''' "10", uses the export-style boxes, and anything else uses the regular boxes.
    ''' </summary>
    Private Sub initEditForm()
        Try
            Dim strSQL As String
            Dim vCMD As OleDbCommand
            Dim vDR As OleDbDataReader

            Me.Text = "Edit Faktur Pajak Keluaran"

            'tampilkan data yang diedit pada form
            strSQL = "SELECT" & _
                        " tx.id_trans AS id_trx, rt.nm_transaksi AS nm_trx," & _
                        " tx.id_trans_dtl AS id_trx_dtl, rl.nm_transaksi AS nm_trx_dtl, " & _
                        " tx.jns_dok AS id_dok, rd.nama_dokumen AS nm_dok, tx.jns_dok2 AS id_dok2, " & _
                        " tx.npwp_or_tin AS nptin, tx.npwp AS npwp, tx.nama AS nama, " & _
                        " tx.no_dok AS no_dok, tx.tgl_dok AS tgl_dok, tx.dpp AS dpp, tx.ppn AS ppn, tx.ppnbm AS ppnbm, " & _
                        " tx.jns_dok_pengganti AS dok_pengganti, tx.ket AS ket, tx.id_edit AS id_edit " & _
                        " FROM trx_bukti_potong tx, ref_trans rt, ref_trans_dtl rl, ref_fktr_pk rd " & _
                        " WHERE tx.id = ? AND tx.id_trans = rt.id_transaksi AND tx.id_trans_dtl = rl.id_transaksi " & _
                        " AND tx.jns_dok = rd.id"
            ' The OleDb parameter is positional, so the single "?" gets idFK whatever name is
            ' passed.
            vCMD = New OleDbCommand(strSQL, V_CONN)
            vCMD.Parameters.AddWithValue("@id", idFK)
            vDR = vCMD.ExecuteReader

            If vDR.HasRows Then
                ' Only the first matching row is read; ids are expected to be unique.
                vDR.Read()
                'set jenis transaksi dan detailnya berdasarkan data yang diedit
                cbJnsTrans.Text = vDR("id_trx") & " - " & vDR("nm_trx")
                ' Writing txtJnsTrans starts cekJnsTrans through TextChanged, which shows the
                ' right panel and refills the detail list before the fields below are set.
                txtJnsTrans.Text = vDR("id_trx")

                If vDR("id_trx") = "4" Then
                    txtDtlTransEks.Text = vDR("id_trx_dtl")
                    txtDokEks.Text = vDR("id_dok")
                    dokEditAwal = vDR("id_dok")

                    txtNmWPEks.Text = vDR("nama")
                    txtNoPEB.Text = vDR("no_dok")
                    noDokAwal = vDR("no_dok")
                    dtPEB.Text = vDR("tgl_dok")

                    ' A ket outside the three listed values leaves cbKetEks at its current
                    ' selection.
                    Select Case vDR("ket")
                        Case "BKP" : cbKetEks.SelectedIndex = 0
                        Case "BKP TB" : cbKetEks.SelectedIndex = 1
                        Case "JKP" : cbKetEks.SelectedIndex = 2
                    End Select
                Else
                    If vDR("id_trx_dtl") = "10" Then
                        txtDtlTrans.Text = vDR("id_trx_dtl")
                        txtDtlTransEks.Text = vDR("id_trx_dtl")
                        txtDokEks.Text = vDR("id_dok")
                        ' dokEditAwal keeps the document code as first loaded, so cekDocs can
                        ' refuse a later switch to document "5".
                        dokEditAwal = vDR("id_dok")

                        txtNmWPEks.Text = vDR("nama")
                        txtNoPEB.Text = vDR("no_dok")
                        noDokAwal = vDR("no_dok")
                        dtPEB.Text = vDR("tgl_dok")

                        Select Case vDR("ket")
                            Case "BKP" : cbKetEks.SelectedIndex = 0
                            Case "BKP TB" : cbKetEks.SelectedIndex = 1
                            Case "JKP" : cbKetEks.SelectedIndex = 2
                        End Select
                    Else
                        ' The combo text and code box are both set; txtDtlTrans then triggers
                        ' cekDtlTrans, which reloads the document list and rebuilds txtDok0.
                        cbDtlTrans.Text = vDR("id_trx_dtl") & " - " & vDR("nm_trx_dtl")
                        txtDtlTrans.Text = vDR("id_trx_dtl")

                        ' Writing txtDok runs cekDocs, whose changeViewDocs call may change
                        ' txtDokC.Enabled, which the next line depends on.
                        cbDok.Text = vDR("id_dok") & " - " & vDR("nm_dok")
                        txtDok.Text = vDR("id_dok")
                        dokEditAwal = vDR("id_dok")

                        'tambahkan daftar dokumen pengganti apabila dokument another party replace
                        If txtDokC.Enabled Then addDokPengganti() : cbDokC.SelectedIndex = vDR("id_dok2") - 1

                        'nilai npwp_or_tin 0 => npwp, 1 => tin
                        If vDR("nptin") = "0" Then
                            ' TIN and NPWP share the npwp column; nptin decides which box shows
                            ' it.
                            chkTin.Checked = False : txtNPWP.Text = vDR("npwp")
                            If vDR("npwp") = "000000000000000" Then txtNamaWP.ReadOnly = False
                        Else
                            chkTin.Checked = True : txtTin.Text = vDR("npwp")
                        End If
                        txtNamaWP.Text = vDR("nama")

                        ' noDokAwal keeps the stored number unchanged, separate from the split
                        ' pieces shown below.
                        noDokAwal = vDR("no_dok")
                        Dim pisahNoDok As String() : Dim pisahNoDokD As String() : Dim pisahNoDokB As String() : Dim ket As String : ket = ""
                        ' Same document condition as isFaktur, without the transaction check. Only
                        ' these numbers are split into four boxes; all others go whole into
                        ' txtDokLain.
                        If vDR("id_dok") = "1" Or (vDR("id_dok") = "4" And txtDokC.Text = "1") Or (vDR("id_dok") = "5" And txtDokC.Text = "1") Then
                            'dokumen standar => id_dok: 1; another party replace => another id_dok: 4, replacing_id_dok_ph1: 1; replacing id_dok: 5, replacing_id_dok_ph1: 1
                            'pisah langsung menjadi 4 bilangan, xxx.xxx-xx.xxxxxxxx
                            pisahNoDok = Split(vDR("no_dok"), "-")
                            ' Example: "070.123-45.67890123" splits on "-" into "070.123" and
                            ' "45.67890123", then on ".", giving 070, 123, 45 and 67890123. A
                            ' number without both separators fails indexing and lands in the
                            ' Catch.
                            pisahNoDokD = Split(pisahNoDok(0), ".")
                            pisahNoDokB = Split(pisahNoDok(1), ".")

                            txtDok0.Text = pisahNoDokD(0) : txtDok1.Text = pisahNoDokD(1)
                            txtDok2.Text = pisahNoDokB(0) : txtDok3.Text = pisahNoDokB(1)
                        Else
                            txtDokLain.Text = vDR("no_dok")
                        End If

                        ' Documents "2" and "5" also load the replaced invoice details from
                        ' dok_pengganti and ket.
                        If vDR("id_dok") = "2" Or vDR("id_dok") = "5" Then fakturGantiLamaBaru(vDR("dok_pengganti"), vDR("ket"))
                        dtDok.Text = vDR("tgl_dok")
                    End If
                End If

                ' The amount boxes are filled for every branch, export included.
                txtDPP.Text = FORMAT_RUPIAH(vDR("dpp"), False)
                txtPPN.Text = FORMAT_RUPIAH(vDR("ppn"), True)
                txtPPnBM.Text = FORMAT_RUPIAH(vDR("ppnbm"), True)
                ' "-1" stands for a record that has no id_edit value.
                idPengganti = IIf(IsDBNull(vDR("id_edit")), "-1", vDR("id_edit"))
            Else
                onError("Missing data on DB (get_fk_edit).", "err")
            End If
            ' Reached only when no exception occurs; on an exception the Catch reports the message
            ' instead.
            vDR.Close()
        Catch ex As Exception
            onError("Failed (get_fk_edit). Message : " & ex.Message, "err")
        End Try
    End Sub

    ''' <summary>
    ''' True only for transaction "5" with document "1", or with documents "4" or "5" when txtDokC
    ''' is "1". Example: txtJnsTrans "5", txtDok "4", txtDokC "2" gives False. IIf evaluates both
    ''' branches, which is harmless here since they are constants.
    ''' </summary>
    Private Function isFaktur() As Boolean
        ' cek apakah PK dengan Fp = Jenis Transaksi Penyerahan, 
        ' Dokumen Standar Fp
        ' Dok Tax Another Party Repleace Fp dan Dgn Dok Fp
        Return IIf((txtJnsTrans.Text = "5" And _
                    (txtDok.Text = "1" Or _
                    ((txtDok.Text = "4" And txtDokC.Text = "1") Or _
                    (txtDok.Text = "5" And txtDokC.Text = "1"))) _
                  ), True, False)
    End Function

    ''' <summary>
    ''' The query keeps only PK transactions with id_transaksi 5, so the list has at most that one
    ''' entry. Selecting index 0 raises SelectedIndexChanged, which starts the cascade.
    ''' </summary>
    Private Sub getJnsTrans()
        Try
            Dim strSQL As String
            Dim vCMD As OleDbCommand
            Dim vDR As OleDbDataReader

            strSQL = "SELECT id_transaksi, no_trans, nm_transaksi FROM ref_trans WHERE jns_trans = 'PK' and id_transaksi = 5 " & _
                        " ORDER BY no_trans"
            vCMD = New OleDbCommand(strSQL, V_CONN)
            vDR = vCMD.ExecuteReader

            cbJnsTrans.Items.Clear()
            If vDR.HasRows Then
                While vDR.Read
                    cbJnsTrans.Items.Add(vDR("id_transaksi") & " - " & vDR("nm_transaksi"))
                End While
                vDR.Close()
                cbJnsTrans.SelectedIndex = 0
            Else
                vDR.Close()
                onError("Missing data on DB (get_trans).", "err")
            End If
        Catch ex As Exception
            onError("Failed (get_trans). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Sub cbJnsTrans_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbJnsTrans.SelectedIndexChanged
        Dim pisahSatuan As String()
        ' Items are "id - name"; the part before the first " - " is the code copied into the text
        ' box.
        pisahSatuan = Split(cbJnsTrans.Items.Item(cbJnsTrans.SelectedIndex), " - ")
        txtJnsTrans.Text = pisahSatuan(0)
    End Sub

    Private Sub txtJnsTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJnsTrans.KeyPress
        ' KeyPress runs before the character is inserted, so SelectAll here makes each typed key
        ' replace the whole content. Enter returns focus to the combo.
        NUMBER_ONLY(e, False) : txtJnsTrans.SelectAll()
        If e.KeyChar = Chr(13) Then cbJnsTrans.Focus()
    End Sub

    Private Sub txtJnsTrans_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.Leave
    End Sub

    Private Sub txtJnsTrans_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.TextChanged
        ' Skipped when blank, which also keeps clearing the box after a failed match from
        ' re-running the check.
        If txtJnsTrans.Text.Trim <> "" Then cekJnsTrans(False)
    End Sub

    ''' <summary>
    ''' pindahKolom only controls where focus moves after a match. TextChanged passes False, so
    ''' focus stays put while typing.
    ''' </summary>
    Private Sub cekJnsTrans(Optional ByVal pindahKolom As Boolean = False)
        Try
            Dim pisahString As String()
            Dim ditemukan As Boolean
            Dim i As Integer

            btnSimpan.Enabled = True
            ditemukan = False
            ' Setting SelectedIndex writes the same code back into txtJnsTrans; the text does not
            ' change, so TextChanged does not fire again.
            For i = 0 To cbJnsTrans.Items.Count - 1
                pisahString = Split(cbJnsTrans.Items(i).ToString, " - ")
                'jenis transaksi yang ditemukan
                If txtJnsTrans.Text.Trim = pisahString(0).Trim Then
                    ditemukan = True
                    cbJnsTrans.SelectedIndex = i
                    Exit For
                End If
            Next
            ' An unknown code blanks the box, and because the box is blank the check is not
            ' repeated.
            If ditemukan = False Then
                onError("Jenis Transaksi tidak tersedia.", "info")
                txtJnsTrans.Text = ""
                txtJnsTrans.Focus()
            Else
                'pnTrans1 => nilai 4, pnTrans2 => selain nilai 4
                If txtJnsTrans.Text.Trim = "4" Then
                    pnTrans1.Visible = True
                    pnTrans2.Visible = False

                    'isi textbox ppn dengan nilai 0, bukan PKP dan PPN nya di hitung di luar
                    txtPPN.Text = "0"
                    txtPPN.ReadOnly = True
                    txtPPN.BackColor = Color.LightYellow
                    txtPPnBM.Text = "0"

                    If pindahKolom Then txtNmWPEks.Focus() : txtNmWPEks.SelectAll()
                Else
                    pnTrans1.Visible = False
                    pnTrans2.Visible = True

                    ' Unlocks PPN again so a switch away from "4" does not keep the lock.
                    txtPPN.ReadOnly = False
                    txtPPN.BackColor = Color.White

                    If pindahKolom Then txtDtlTrans.Focus() : txtDtlTrans.SelectAll()
                End If
                ' Runs only after a match, so the detail query always gets a listed transaction
                ' code.
                getDtlTrans()
            End If
        Catch ex As Exception
            onError("Failed (cek_trans). Message : " & ex.Message, "err")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the detail codes mapped to the current transaction. For "4", only the first mapped row
    ''' is used, and it goes straight into txtDtlTransEks rather than the combo.
    ''' </summary>
    Private Sub getDtlTrans()
        Try
            Dim strSQL As String
            Dim vCMD As OleDbCommand
            Dim vDR As OleDbDataReader

            btnSimpan.Enabled = True

            'set komboboh transaksi detail
            strSQL = "SELECT mp.id_trans_dtl, tr.nm_transaksi" & _
                        " FROM map_trans_dtl mp, ref_trans_dtl tr" & _
                        " WHERE mp.id_trans = ?" & _
                        " AND id_trans_dtl = id_transaksi "

            ' The ordering decides which detail becomes the default selection at index 0.
            strSQL = strSQL & " ORDER BY id_trans_dtl"
            vCMD = New OleDbCommand(strSQL, V_CONN)
            vCMD.Parameters.AddWithValue("@id_trans", txtJnsTrans.Text.Trim)
            vDR = vCMD.ExecuteReader

            cbDtlTrans.Items.Clear()
            If vDR.HasRows Then
                If txtJnsTrans.Text = "4" Then
                    vDR.Read()
                    Dim idDtlEks As String = vDR("id_trans_dtl")
                    vDR.Close()
                    ' The reader is closed before the box is written, since the TextChanged it
                    ' triggers runs more queries on V_CONN.
                    txtDtlTransEks.Text = idDtlEks
                Else
                    While vDR.Read
                        cbDtlTrans.Items.Add(vDR("id_trans_dtl") & " - " & vDR("nm_transaksi"))
                    End While
                    vDR.Close()
                    ' Selecting the first detail fills txtDtlTrans and runs cekDtlTrans.
                    cbDtlTrans.SelectedIndex = 0
                End If
            Else
                vDR.Close()
                onError("Missing data on DB (get_detail).", "err")
            End If
        Catch ex As Exception
            onError("Failed (get_detail). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Sub cbDtlTrans_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDtlTrans.SelectedIndexChanged
        Dim pisahSatuan As String()
        pisahSatuan = Split(cbDtlTrans.Items.Item(cbDtlTrans.SelectedIndex), " - ")
        txtDtlTrans.Text = pisahSatuan(0)
    End Sub

    Private Sub txtDtlTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDtlTrans.KeyPress
        NUMBER_ONLY(e, False)
        ' Enter moves focus to the document code box.
        If e.KeyChar = Chr(13) Then txtDok.Focus() : txtDok.SelectAll()
    End Sub

    Private Sub txtDtlTrans_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.Leave
    End Sub

    Private Sub txtDtlTrans_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.TextChanged
        If txtDtlTrans.Text.Trim <> "" Then cekDtlTrans()
    End Sub

    Private Sub txtDtlTransEks_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTransEks.TextChanged
        ' The export detail box goes through the same check, which for transaction "4" goes
        ' straight to getDocs.
        If txtDtlTransEks.Text.Trim <> "" Then cekDtlTrans()
    End Sub

    Private Sub cekDtlTrans()
        Try
            Dim pisahString As String()
            Dim ditemukan As Boolean
            Dim i As Integer

            btnSimpan.Enabled = True

            ' With transaction "4" there is no detail combo to match against, so the document
            ' lookup runs at once.
            If txtJnsTrans.Text = "4" Then
                'langsung ambil nilai dokumen => 4 - Export
                getDocs()
            Else
                ditemukan = False
                For i = 0 To cbDtlTrans.Items.Count - 1
                    pisahString = Split(cbDtlTrans.Items(i).ToString, " - ")
                    'jenis detail transaksi yang ditemukan
                    If txtDtlTrans.Text.Trim = pisahString(0).Trim Then
                        ditemukan = True
                        cbDtlTrans.SelectedIndex = i
                        Exit For
                    End If
                Next
                If ditemukan = False Then
                    onError("Detail Transaksi tidak tersedia.", "info")
                    txtDtlTrans.Text = "" : txtDtlTrans.Focus()
                Else
                    ' getDocs selects the first document, which updates txtDok before txtDok0 is
                    ' built below.
                    getDocs()

                    ' In single-line If...Else, every statement after Else belongs to the Else
                    ' branch, so chkTin is both cleared and disabled for any detail other than
                    ' "6".
                    If txtDtlTrans.Text = "6" Then chkTin.Enabled = True Else chkTin.Checked = False : chkTin.Enabled = False
                    ' PPnBM stays locked unless V_FG_PPNBB is True, and detail "10" always locks
                    ' both tax boxes.
                    If txtDtlTrans.Text = "10" Then pnTrans1.Visible = True : txtPPN.ReadOnly = True : txtPPnBM.ReadOnly = True Else pnTrans1.Visible = False : pnTrans2.Visible = True : txtPPN.ReadOnly = False : txtPPnBM.ReadOnly = Not V_FG_PPNBB

                    'tampilkan textbox Nomor Dokumen yang sudah terisi secara otomatis sebagai hasil generate
                    '0{jns transaksi detail}{0 or 1}
                    txtDok0.Text = "0" & txtDtlTrans.Text & IIf(txtDok.Text = "5", "1", "0")
                End If
            End If
        Catch ex As Exception
            onError("Failed (cek_detail). Message : " & ex.Message, "err")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the documents allowed for the current transaction and detail pair. The detail comes
    ''' from the export box when the transaction is "4".
    ''' </summary>
    Private Sub getDocs()
        Try
            Dim strSQL As String
            Dim vCMD As OleDbCommand
            Dim vDR As OleDbDataReader

            btnSimpan.Enabled = True

            strSQL = "SELECT mp.id_dok, rf.nama_dokumen" & _
                            " FROM map_trans_dok mp, ref_fktr_pk rf" & _
                            " WHERE mp.id_trans = ?" & _
                            " AND mp.id_trans_dtl = ?" & _
                            " AND id_dok = id " & _
                        " ORDER BY id_dok"

            vCMD = New OleDbCommand(strSQL, V_CONN)
            vCMD.Parameters.AddWithValue("@id_trans", txtJnsTrans.Text.Trim)
            ' The parameters are positional, so this order must match the two "?" markers above.
            vCMD.Parameters.AddWithValue("@id_trans_dtl", IIf(txtJnsTrans.Text = "4", txtDtlTransEks.Text.Trim, txtDtlTrans.Text.Trim))
            vDR = vCMD.ExecuteReader

            If vDR.HasRows Then
                ' In this branch only the first allowed document is used, written to txtDokEks;
                ' cbDok is not cleared or refilled.
                If txtJnsTrans.Text = "4" Or txtDtlTrans.Text = "10" Then
                    vDR.Read()
                    Dim idDokEks As String = vDR("id_dok")
                    vDR.Close()
                    txtDokEks.Text = idDokEks
                Else
                    cbDok.Items.Clear()
                    While vDR.Read
                        cbDok.Items.Add(vDR("id_dok") & " - " & vDR("nama_dokumen"))
                    End While
                    vDR.Close()
                    ' Selecting the first document fills txtDok and runs cekDocs.
                    cbDok.SelectedIndex = 0
                End If
            Else
                vDR.Close()
                onError("Missing data on DB (get_docs).", "err")
            End If
        Catch ex As Exception
            onError("Failed (get_docs). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Sub cbDok_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDok.SelectedIndexChanged
        Dim pisahSatuan As String()
        pisahSatuan = Split(cbDok.Items.Item(cbDok.SelectedIndex), " - ")
        txtDok.Text = pisahSatuan(0)
    End Sub

    Private Sub txtDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok.KeyPress
        ' Same one-character behavior as txtJnsTrans: SelectAll before the key lands means the new
        ' digit replaces the content. Enter moves to the NPWP box.
        NUMBER_ONLY(e, False) : txtDok.SelectAll()
        If e.KeyChar = Chr(13) Then txtNPWP.Focus() : txtNPWP.SelectAll()
    End Sub

    Private Sub txtDok_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.Leave
    End Sub

    Private Sub txtDok_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.TextChanged
        If txtDok.Text.Trim <> "" Then cekDocs()
    End Sub

    Private Sub cekDocs()
        Try
            Dim pisahString As String()
            Dim ditemukan As Boolean
            Dim i As Integer

            btnSimpan.Enabled = True

            'cek inputan apakah nilai tersedia atau tidak
            ditemukan = False
            ' Only codes currently listed in cbDok are accepted, so the valid set follows the last
            ' getDocs call.
            For i = 0 To cbDok.Items.Count - 1
                pisahString = Split(cbDok.Items(i).ToString, " - ")
                If txtDok.Text.Trim = pisahString(0).Trim Then
                    ditemukan = True
                    cbDok.SelectedIndex = i
                    Exit For
                End If
            Next
            If ditemukan = False Then
                onError("Dokumen tidak tersedia.", "info")
                txtDok.Text = "" : txtDok.Focus()
            Else
                'validasi jika edit faktur pajak dengan dokumen pengganti tidak bisa diamandemen 
                'menjadi fp asli, kecuali membuat FP asli baru
                If dokEditAwal <> "5" And txtDok.Text = "5" And hasInit And editMode Then
                    onError("Tidak Bisa Ubah Menjadi Dokumen Pengganti.", "info")
                    txtDok.Text = "" : txtDok.Focus()
                Else
                    ' Runs only for an accepted code, passed trimmed.
                    changeViewDocs(txtDok.Text.Trim)
                End If
            End If
        Catch ex As Exception
            onError("Failed (cek_docs). Message : " & ex.Message, "err")
        End Try
    End Sub

End Class
