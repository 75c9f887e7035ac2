''' <summary>
''' Validates document numbers and dates, and reads, counts, sums, deletes and copies rows of
''' trx_bukti_potong, where a period is given by masa_bln1, masa_bln2 and masa_thn together with a
''' rev number. validasiTglPK, validasiFakturBaru and validasiDigitFaktur use only their arguments.
''' Every other method runs SQL through the shared OleDb connection V_CONN, which none of them
''' opens. Most failures come back through a ByRef errMsg plus a fallback return value rather than
''' an exception, so callers must read both. duplicateFaktur copies one period's rows into rev + 1
''' and repoints id_edit links to the new copies.
''' </summary>
Public Class faktur

    ''' <summary>
    ''' Checks tgl, read as day/month/year split on "/", against months ms1 to ms2 of year msTh. A
    ''' later date returns False unless jnsDok is "4", or jnsDok is "5" with rev above 0. An earlier
    ''' date still returns True but sets errMsg to C_TGL_PK_MUNDUR, so callers must inspect errMsg
    ''' even on True. A date inside the period leaves errMsg as passed in. Text without three
    ''' numeric "/" parts raises, because there is no handler here.
    ''' </summary>
    Public Function validasiTglPK(ByRef errMsg As String, _
                                    ByVal tgl As String, _
                                    ByVal ms1 As String, _
                                    ByVal ms2 As String, _
                                    ByVal msTh As String, _
                                    ByVal jnsDok As String, _
                                    ByVal rev As String) As Boolean

        ' The month is index 1 and the year is index 2, which is what fixes the day/month/year
        ' order of tgl.
        Dim arrTgl As String() = Split(tgl, "/")
        Dim strDok As String = "Dokumen"

        ' Blank or whitespace-only input stops here, before arrTgl is indexed.
        If tgl.Trim = "" Then
            errMsg = "Tanggal Dokumen tidak boleh kosong."
            Return False
        End If


        ' Later means a later year, or the same year with a month past ms2. Example: with ms2 = 6,
        ' month 7 of year msTh takes this branch, but month 6 does not. VB's Or and And evaluate
        ' every operand, so all parts are parsed.
        If (Double.Parse(arrTgl(2)) > Double.Parse(msTh)) Or (Double.Parse(arrTgl(1)) > Double.Parse(ms2) And Double.Parse(arrTgl(2)) = Double.Parse(msTh)) Then
            ' The empty Then branch is the exemption and falls through to Return True. Any other
            ' jnsDok, including "5" with rev 0, fails in the Else.
            If (jnsDok = "4") Or (jnsDok = "5" And Double.Parse(rev) > 0) Then
            Else

                errMsg = "Tanggal " & strDok & " (" & tgl & ") tidak boleh melewati masa pelaporan."
                Return False
            End If
        ElseIf (Double.Parse(arrTgl(2)) = Double.Parse(msTh) And Double.Parse(arrTgl(1)) < Double.Parse(ms1)) Or (Double.Parse(arrTgl(2)) < Double.Parse(msTh)) Then
            ' Earlier means an earlier year, or year msTh with a month below ms1. With ms1 = 4,
            ' month 3 lands here. Only errMsg is set, and the function still returns True.
            errMsg = C_TGL_PK_MUNDUR
        End If

        Return True
    End Function
    ''' <summary>
    ''' Counts rows for one period and rev. Only rows with fg_posting = 1 are counted unless
    ''' postingOnly is False. errMsg is "0" on success. On failure the result is 0 and errMsg holds
    ''' the message, so a 0 must be read together with errMsg.
    ''' </summary>
    Public Function countFakturPosting(ByRef errMsg As String, _
                               ByVal ms1 As String, _
                               ByVal ms2 As String, _
                               ByVal msTh As String, _
                               ByVal rev As String, _
                               Optional ByVal postingOnly As Boolean = True) As Long

        Try
            errMsg = "0"
            Dim cmd As New OleDb.OleDbCommand
            Dim dRes As OleDb.OleDbDataReader
            Dim jum As Long
            '--
            cmd.Connection = V_CONN
            ' The period and rev are written into the SQL as unquoted literals, so each must be
            ' numeric text.
            cmd.CommandText = "SELECT COUNT(1) AS jum FROM trx_bukti_potong WHERE masa_bln1=" & ms1 & _
                                " AND masa_bln2=" & ms2 & _
                                " AND masa_thn=" & msTh & _
                                " AND rev=" & rev & _
                                IIf(postingOnly, " AND fg_posting=1", "")
            '--
            dRes = cmd.ExecuteReader
            ' COUNT(1) always yields exactly one row, so Read is not checked; when nothing matches
            ' the count is 0.
            dRes.Read()
            jum = dRes.Item("jum")
            dRes.Close()
            '--
            Return jum
        Catch ex As Exception
            errMsg = "Failed (get_count_faktur). Message : " & ex.Message
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Decides whether a retur of dppIn, ppnIn and ppnbmIn may be recorded against document faktur.
    ''' It reads the original row's amounts and npwp. It then sums earlier rows whose ket equals
    ''' faktur: PK rows with jns_dok 2 when pkpm is "PK", otherwise PM rows with jns_dok 4. For each
    ''' amount it fails if the earlier returs plus the new one, both sign-flipped, exceed the
    ''' original. errMsg is "0" on success.
    ''' </summary>
    Public Function getValNR(ByRef errMsg As String, _
                      ByVal faktur As String, _
                      ByVal pkpm As String, _
                      ByVal dppIn As Double, _
                      ByVal ppnIn As Double, _
                      ByVal ppnbmIn As Double) As Boolean
        Try
            errMsg = "0"
            Dim cmd As New OleDb.OleDbCommand
            Dim dres As OleDb.OleDbDataReader
            '--
            Dim dppFk, dppRt As Double
            Dim ppnFk, ppnRt As Double
            Dim ppnbmFk, ppnbmRt As Double
            Dim npwpF As String
            Dim jenisTransaksi As String

            'ambil sesuai db (FK)
            cmd.Connection = V_CONN
            cmd.CommandText = "SELECT dpp, ppn, ppnbm, npwp FROM trx_bukti_potong WHERE no_dok = ?"
            ' OleDb binds ? placeholders by position. This parameter stays on cmd and is reused by
            ' the second query.
            cmd.Parameters.AddWithValue("@no_dok", faktur)
            dres = cmd.ExecuteReader
            ' When no row exists, all amounts are 0, so a negative dppIn with no earlier returs
            ' fails the first check.
            If dres.HasRows Then
                dres.Read()
                dppFk = dres.Item(0)
                ppnFk = dres.Item(1)
                ppnbmFk = dres.Item(2)
                npwpF = dres.Item(3)
            Else
                dppFk = 0
                ppnFk = 0
                ppnbmFk = 0
                npwpF = ""
            End If
            dres.Close()

            'inisialisasi jenis transaksi
            jenisTransaksi = IIf(pkpm = "PK", "AND jns_trans = 'PK' AND jns_dok=2", "AND jns_trans = 'PM' AND jns_dok=4")

            'ambil retur dari original
            cmd.CommandText = "SELECT SUM(dpp), SUM(ppn), SUM(ppnbm) FROM trx_bukti_potong WHERE ket = ? " & _
                                jenisTransaksi
            ' The ket = ? placeholder is filled by the @no_dok parameter still attached, so ket is
            ' compared with faktur.
            dres = cmd.ExecuteReader
            dres.Read()
            ' SUM over no rows gives DBNull, which becomes 0 before the sign flip. A stored total
            ' of -300 becomes dppRt = 300.
            dppRt = IIf(IsDBNull(dres.Item(0)), 0, dres.Item(0)) * -1
            ppnRt = IIf(IsDBNull(dres.Item(1)), 0, dres.Item(1)) * -1
            ppnbmRt = IIf(IsDBNull(dres.Item(2)), 0, dres.Item(2)) * -1
            dres.Close()

            'DPP, PPN dan PPnBM setelah dikurangi retur tidak boleh lebih rendah dari nilai transaksi seharusnya
            If dppFk < (dppRt + dppIn * -1) Then
                ' Worked case: dppFk 1000, dppRt 300 and dppIn -800 give 300 + 800 = 1100, which
                ' is above 1000, so the check fails and the message quotes 300. With dppIn -700
                ' the total is exactly 1000, which passes. The checks run DPP, then PPN, then
                ' PPnBM, and the first failure decides the message.
                errMsg = "DPP Faktur " & faktur & " sudah pernah diretur sejumlah Rp. " & FORMAT_RUPIAH(dppRt, False)
                Return False
            End If

            If ppnFk < (ppnRt + ppnIn * -1) Then
                errMsg = "PPN Faktur " & faktur & " sudah pernah diretur sejumlah Rp. " & FORMAT_RUPIAH(ppnRt, False)
                Return False
            End If

            If ppnbmFk < (ppnbmRt + ppnbmIn * -1) Then
                errMsg = "PPnBM Faktur " & faktur & " sudah pernah diretur sejumlah Rp. " & FORMAT_RUPIAH(ppnbmRt, False)
                Return False
            End If

            'jika lawan transaksi retur tidak berNPWP
            If npwpF = "000000000000000" Then
                ' The npwp test runs only after all three amount checks pass.
                errMsg = "Retur tidak dapat dilakukan kepada lawan transaksi yang tidak ber-NPWP."
                Return False
            End If


            Return True
        Catch ex As Exception
            errMsg = "Failed (get_retur). Message : " & ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Checks only the shape NNN.NNN-NN.NNNNNNNN. There must be three dot parts, the middle part
    ''' must split on "-" into two, each group must have the stated length and must pass IsNumeric.
    ''' Any other input returns False rather than raising.
    ''' </summary>
    Public Function validasiFakturBaru(ByVal noFaktur As String) As Boolean


        Try
            Dim allData() As String = Split(noFaktur, ".")
            Dim tahunFull As String = Date.Today.ToString("yyyy")
            Dim tahun As String = Mid(tahunFull, 1, 2)

            If allData.Count = 3 Then
                Dim allSeri() As String = Split(allData(1), "-")

                If allSeri.Count = 2 Then
                    ' Example: a last group of 7 digits fails on length even when it is numeric.
                    If allData(0).Length = 3 And allData(2).Length = 8 And allSeri(0).Length = 3 And allSeri(1).Length = 2 _
                        And IsNumeric(allData(0)) And IsNumeric(allData(2)) And IsNumeric(allSeri(0)) And IsNumeric(allSeri(1)) Then

                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Validates the year digits and the serial part of a noFaktur already in the
    ''' validasiFakturBaru shape. The two digits after "-" get the first two digits of msTh prefixed
    ''' to form a year, which must equal msTh or be one below it. The last dot part must not parse
    ''' as 0. There is no handler here, so malformed input raises.
    ''' </summary>
    Public Function validasiDigitFaktur(ByRef errMsg As String, _
                                        ByVal noFaktur As String, _
                                        ByVal msTh As String) As Boolean
        Dim tahun As String = Mid(msTh, 1, 2)
        Dim allData() As String = Split(noFaktur, ".")
        Dim allSeri() As String = Split(allData(1), "-")

        ' Example with msTh = 2050: digits 50 form 2050 and pass, while 51 form 2051 and fail
        ' here.
        If Double.Parse(tahun + allSeri(1)) > Double.Parse(msTh) Then
            errMsg = "Digit Tahun Faktur tidak boleh lebih besar dari tahun pelaporan : " & noFaktur
            Return False
        ElseIf Double.Parse(msTh) - Double.Parse(tahun + allSeri(1)) > 1 Then
            ' With msTh = 2050, digits 49 (a gap of 1) pass, and digits 48 (a gap of 2) land here.
            errMsg = "Digit Tahun Faktur tidak boleh lebih dari 1 tahun pelaporan : " & noFaktur
            Return False
        ElseIf Double.Parse(allData(2).Trim) = 0 Then
            ' The last part is compared as a number, so its leading zeros do not matter.
            errMsg = "Nomor seri Faktur tidak boleh 0 : " & noFaktur
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Counts rows for one period and rev, with optional filters on jns_trans, id_trans, fg_posting
    ''' and fg_aktif. An argument left at "-1" omits its filter. The count is returned as a Double.
    ''' Failure returns 0.0 with the message in errMsg; otherwise errMsg is "0".
    ''' </summary>
    Public Function cekFaktur(ByRef errMsg As String, _
                                ByVal ms1 As String, _
                                ByVal ms2 As String, _
                                ByVal th As String, _
                                ByVal rev As String, _
                                Optional ByVal jnsFktr As String = "-1", _
                                Optional ByVal idTrans As String = "-1", _
                                Optional ByVal fgPosting As String = "-1", _
                                Optional ByVal fgAktif As String = "-1") As Double
        Try
            errMsg = "0"
            Dim cmd As New OleDb.OleDbCommand
            Dim dres As OleDb.OleDbDataReader
            '--
            cmd.Connection = V_CONN
            ' Only jnsFktr is bound as a ? parameter. The other filters are written inline and
            ' must be numeric text.
            cmd.CommandText = "SELECT COUNT(1) FROM trx_bukti_potong WHERE masa_bln1 = " & ms1 & _
                                " AND masa_bln2 = " & ms2 & _
                                " AND masa_thn = " & th & _
                                " AND rev = " & rev & _
                                 IIf(jnsFktr = "-1", "", " AND jns_trans=?") & _
                                 IIf(idTrans = "-1", "", " AND id_trans=" & idTrans) & _
                                 IIf(fgPosting = "-1", "", " AND fg_posting=" & fgPosting) & _
                                 IIf(fgAktif = "-1", "", " AND fg_aktif=" & fgAktif)
            ' The parameter is added only when its placeholder was added, keeping the single ? and
            ' the parameter list in step.
            If jnsFktr <> "-1" Then
                cmd.Parameters.AddWithValue("@jns_trans", jnsFktr)
            End If
            '--
            dres = cmd.ExecuteReader
            dres.Read()
            Dim jum As Double = dres.Item(0)
            dres.Close()
            Return jum
            '--
        Catch ex As Exception
            errMsg = "Failed (cek_spt). Message : " & ex.Message
            Return 0.0
        End Try
    End Function

    ''' <summary>
    ''' Returns True when any row of the period has a rev above rev. The catch also returns True, so
    ''' True alone does not prove such a row exists. errMsg is written only on failure.
    ''' </summary>
    Public Function adaFakturPembetulan(ByRef errMsg As String, _
                                        ByVal ms1 As Integer, _
                                        ByVal ms2 As Integer, _
                                        ByVal msTh As Integer, _
                                        ByVal rev As Integer) As Boolean
        Try
            Dim daFk As New OleDb.OleDbDataAdapter("SELECT id" & _
                                                " FROM trx_bukti_potong" & _
                                                " WHERE masa_bln1 = " & ms1 & _
                                                " AND masa_bln2 = " & ms2 & _
                                                " AND masa_thn = " & msTh & _
                                                " AND REV > " & rev, V_CONN)

            Dim dtFk As New DataTable
            daFk.Fill(dtFk)

            If dtFk.Rows.Count = 0 Then
                Return False
            End If

            Return True
        Catch ex As Exception
            errMsg = "Failed (cek_faktur_pembetulan). Message : " & ex.Message
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Looks up a PK row by document number. With isFPS the match ignores the first dot part, or
    ''' requires it to start with kdFk; otherwise the match is exact. With isPengganti, masaRet(0)
    ''' to masaRet(3) must already hold a period and rev, and only rows of that period with a
    ''' non-empty nama count. A match with canDouble False copies the first row's period, rev and id
    ''' into masaRet and returns True. With canDouble True, any match returns False.
    ''' </summary>
    Public Function noDokPKExist(ByRef masaRet() As String, _
                              ByVal noDok As String, _
                              Optional ByVal isFPS As Boolean = True, _
                              Optional ByVal isPengganti As Boolean = False, _
                              Optional ByVal kdFk As String = "-1", _
                              Optional ByVal canDouble As Boolean = False) As Boolean
        Try
            Dim daFaktur As OleDb.OleDbDataAdapter
            Dim dtFaktur As DataTable
            Dim exist As Boolean = False
            Dim query As String
            Dim spl As String()
            '--
            '--Nomor Dokumen Tidak Boleh Sama (Kecuali FPK 02), jadi bisa pakai ini-------------------------------
            query = "SELECT id, masa_bln1, masa_bln2, masa_thn, rev" & _
                    " FROM trx_bukti_potong" & _
                    " WHERE "

            If Not isFPS Then
                query &= "no_dok = '" & ADD_QUOTE_ON_SQL(noDok) & "' "
            Else
                ' noDok needs at least three dot parts. Fewer raises here and goes to the catch.
                spl = Split(ADD_QUOTE_ON_SQL(noDok), ".")
                query &= "no_dok LIKE '"

                If kdFk <> "-1" Then
                    query &= kdFk
                End If

                ' For parts A.B.C, kdFk "-1" gives LIKE '%.B.C' and kdFk "01" gives LIKE
                ' '01%.B.C'.
                query &= "%." & spl(1) & "." & spl(2) & "' "

                ' Without kdFk, numbers starting with 06 are excluded.
                If kdFk = "-1" Then
                    query &= "AND no_dok NOT LIKE '06%' "
                End If

            End If

            ' The leading AND relies on a condition already having been written by the branches
            ' above.
            query &= "AND jns_trans = 'PK' "

            ' masaRet is read as input here, so it must already hold at least four entries.
            If isPengganti Then
                query &= "AND nama <> '' " & _
                    "AND masa_bln1 = " & masaRet(0) & _
                    " AND masa_bln2 = " & masaRet(1) & _
                    " AND masa_thn = " & masaRet(2) & _
                    " AND rev = " & masaRet(3)
            End If

            daFaktur = New OleDb.OleDbDataAdapter(query, V_CONN)
            dtFaktur = New DataTable
            daFaktur.Fill(dtFaktur)

            If dtFaktur.Rows.Count > 0 Then
                ' ReDim without Preserve replaces masaRet with six empty entries, discarding the
                ' period passed in. When nothing matches, masaRet stays as the caller gave it.
                ReDim masaRet(5)
                ' With canDouble, a match returns False and leaves masaRet with only empty
                ' entries.
                If canDouble Then
                    exist = False
                Else
                    With dtFaktur.Rows(0)
                        masaRet(0) = .Item("masa_bln1")
                        masaRet(1) = .Item("masa_bln2")
                        masaRet(2) = .Item("masa_thn")
                        masaRet(3) = .Item("rev")
                        masaRet(4) = .Item("id")
                    End With
                    exist = True
                End If

            End If

            Return exist
        Catch ex As Exception
            ' Resizing keeps the existing entries and guarantees indexes 0 to 5 exist after an
            ' error.
            ReDim Preserve masaRet(5)
            ' An error counts as a match unless canDouble or isPengganti is set, in which case it
            ' returns False.
            Return Not (canDouble Or isPengganti)
        End Try
    End Function

    ''' <summary>
    ''' Looks up a PM row by exact document number. With isPengganti the row must lie in the period
    ''' and rev held in masaRet(0) to masaRet(3); otherwise it must carry the given npwp. A
    ''' non-empty B2B3 is added inline as an id_trans filter, so it must be numeric text. Matches,
    ''' canDouble, masaRet and errors are handled exactly as in noDokPKExist.
    ''' </summary>
    Public Function noDokPMExist(ByRef masaRet() As String, _
                             ByVal noDok As String, _
                             ByVal npwp As String, _
                             Optional ByVal isPengganti As Boolean = False, _
                             Optional ByVal B2B3 As String = "", _
                             Optional ByVal canDouble As Boolean = False) As Boolean
        Try
            Dim daFaktur As OleDb.OleDbDataAdapter
            Dim dtFaktur As DataTable
            Dim exist As Boolean = False
            Dim query As String
            '--
            'Nomor Dokumen Tidak Boleh Sama (Kecuali FPK 02), jadi bisa pakai ini----------------
            query = "SELECT id, masa_bln1, masa_bln2, masa_thn, rev" & _
                    " FROM trx_bukti_potong" & _
                    " WHERE "

            query &= "no_dok = '" & ADD_QUOTE_ON_SQL(noDok) & "' "

            query &= "AND jns_trans = 'PM' "

            If isPengganti Then
                query &= "AND masa_bln1 = " & masaRet(0) & _
                    " AND masa_bln2 = " & masaRet(1) & _
                    " AND masa_thn = " & masaRet(2) & _
                    " AND rev = " & masaRet(3) & " "
            Else
                query &= "AND npwp = '" & ADD_QUOTE_ON_SQL(npwp) & "' "
            End If

            If B2B3 <> "" Then
                query &= " AND id_trans = " & B2B3
            End If

            daFaktur = New OleDb.OleDbDataAdapter(query, V_CONN)
            dtFaktur = New DataTable
            daFaktur.Fill(dtFaktur)

            If dtFaktur.Rows.Count > 0 Then
                ReDim masaRet(5)
                If canDouble Then
                    exist = False
                Else
                    With dtFaktur.Rows(0)
                        masaRet(0) = .Item("masa_bln1")
                        masaRet(1) = .Item("masa_bln2")
                        masaRet(2) = .Item("masa_thn")
                        masaRet(3) = .Item("rev")
                        masaRet(4) = .Item("id")
                    End With
                    exist = True
                End If

            End If

            Return exist
        Catch ex As Exception
            ReDim Preserve masaRet(5)
            Return Not (canDouble Or isPengganti)
        End Try
    End Function

    ''' <summary>
    ''' Returns the counter for jns_fk in trx_fp_counter, as text. A missing row yields "0". An
    ''' error is shown through SHOW_ERROR and returns the text "False", which callers must check for
    ''' before treating the result as a number.
    ''' </summary>
    Public Function getFakturNo(ByVal jns_fk As String) As String
        Dim cmd As OleDb.OleDbCommand
        Dim drd As OleDb.OleDbDataReader
        Dim res As String = "0"
        '--
        Try
            cmd = New OleDb.OleDbCommand("SELECT counter FROM trx_fp_counter WHERE jns_fk = " & jns_fk, V_CONN)
            drd = cmd.ExecuteReader
            If drd.HasRows Then
                drd.Read()
                res = drd.Item(0)
            End If
            drd.Close()
            Return res
        Catch ex As Exception
            SHOW_ERROR("Failed (get_faktur_counter). Message : " & ex.Message)
            Return ("False")
        End Try
    End Function

    ''' <summary>
    ''' Adds 1 to the counter of jns_fk, or with isIncriment False sets it to newValue. newValue is
    ''' inlined, so it must be numeric text. Returns True once the statement runs and False on
    ''' error. The affected-row count is not read, so a missing jns_fk still gives True.
    ''' </summary>
    Public Function updateFakturNo(ByVal jns_fk As String, _
                               Optional ByVal isIncriment As Boolean = True, _
                               Optional ByVal newValue As String = "") As Boolean
        Try
            Dim cmd As New OleDb.OleDbCommand
            Dim query As String
            '--
            If isIncriment Then
                query = "UPDATE trx_fp_counter tx" & _
                     " SET tx.counter = tx.counter + 1" & _
                     " WHERE jns_fk = " & jns_fk
            Else
                query = "UPDATE trx_fp_counter tx" & _
                        " SET tx.counter = " & newValue & _
                        " WHERE jns_fk = " & jns_fk
            End If
            cmd.Connection = V_CONN
            cmd.CommandText = query
            cmd.ExecuteNonQuery()
            Return True
            '--
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes every row of one period and rev. On success errMsg receives the deleted-row count as
    ''' text and the result is True. On failure the result is False and errMsg holds the message.
    ''' </summary>
    Public Function hapusAllFaktur(ByRef errMsg As String, _
                                   ByVal ms1 As String, _
                                   ByVal ms2 As String, _
                                   ByVal msTh As String, _
                                   ByVal rev As String) As Boolean
        Try
            Dim cmd As New OleDb.OleDbCommand
            Dim nRow As Integer
            '--
            cmd.Connection = V_CONN
            cmd.CommandText = "DELETE * FROM trx_bukti_potong WHERE masa_bln1=" & ms1 & _
                                " AND masa_bln2=" & ms2 & _
                                " AND masa_thn=" & msTh & _
                                " AND rev=" & rev
            nRow = cmd.ExecuteNonQuery
            errMsg = nRow.ToString
            Return True
        Catch ex As Exception
            errMsg = "Failed (delete_faktur). Message : " & ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sums dpp, ppn and ppnbm of one id_trans within a period and rev into the ByRef arguments.
    ''' For id_trans 5, 2 and 3, it first gathers the ket values of rows with jns_dok 5 (for 5) or 7
    ''' (for 2 and 3). Rows whose no_dok matches any of those values are left out of the sum. errMsg
    ''' is written only on failure, and the totals are not reset when a failure occurs.
    ''' </summary>
    Protected Sub getSumFaktur(ByRef errMsg As String, _
                                ByRef dpp As Double, _
                                ByRef ppn As Double, _
                                ByRef ppnbm As Double, _
                                ByVal id_trans As String, _
                                ByVal ms1 As String, _
                                ByVal ms2 As String, _
                                ByVal th As String, _
                                ByVal rev As String)
        Try
            Dim cmd As New OleDb.OleDbCommand
            Dim drd As OleDb.OleDbDataReader
            Dim kondisi As String
            Dim query As String
            '--
            cmd.Connection = V_CONN
            If id_trans = "5" Or id_trans = "2" Or id_trans = "3" Then
                kondisi = ""
                cmd.CommandText = "SELECT ket" & _
                                  " FROM trx_bukti_potong " & _
                                  " WHERE masa_bln1 = " & ms1 & _
                                  " AND masa_bln2 = " & ms2 & _
                                  " AND masa_thn = " & th & _
                                  " AND rev = " & rev & _
                                  " AND id_trans = " & id_trans & _
                                  " AND jns_dok = " & IIf(id_trans = "5", "5", "7")

                drd = cmd.ExecuteReader
                ' Each ket adds one ? to kondisi and one parameter to cmd, in the same order. The
                ' first query has no placeholders, so these parameters serve only the sum query. &
                ' "" turns a DBNull ket into an empty string.
                While drd.Read
                    kondisi = kondisi & "?,"
                    cmd.Parameters.AddWithValue("@ket", drd.Item(0) & "")
                End While

                drd.Close()
                ' Mid removes the trailing comma: two ket values build "?,?," and then " AND
                ' no_dok NOT IN (?,?)". With no ket rows, no exclusion is added.
                If kondisi <> "" Then
                    kondisi = " AND no_dok NOT IN (" & Mid(kondisi, 1, Len(kondisi) - 1) & ")"
                End If

                query = "SELECT SUM(dpp), SUM(ppn), SUM(ppnbm)" & _
                         " FROM trx_bukti_potong " & _
                            " WHERE masa_bln1 = " & ms1 & _
                            " AND masa_bln2 = " & ms2 & _
                            " AND masa_thn = " & th & _
                            " AND rev = " & rev & _
                            " AND id_trans = " & id_trans & _
                             kondisi & _
                            " GROUP BY id_trans"


            Else
                query = "SELECT SUM(dpp), SUM(ppn), SUM(ppnbm)" & _
                         " FROM trx_bukti_potong " & _
                            " WHERE masa_bln1 = " & ms1 & _
                            " AND masa_bln2 = " & ms2 & _
                            " AND masa_thn = " & th & _
                            " AND rev = " & rev & _
                            " AND id_trans = " & id_trans & _
                            " GROUP BY id_trans"
            End If

            '--

            cmd.CommandText = query
            drd = cmd.ExecuteReader
            ' Because of GROUP BY id_trans, no matching rows produce no row at all, so HasRows
            ' chooses between the sums and 0.
            If drd.HasRows Then
                drd.Read()
                dpp = drd.Item(0)
                ppn = drd.Item(1)
                ppnbm = drd.Item(2)
            Else
                dpp = 0
                ppn = 0
                ppnbm = 0
            End If
            drd.Close()
        Catch ex As Exception
            errMsg = "Failed (get_faktur_" & id_trans & "). Message : " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Performs getSumFaktur's id_trans 5 exclusion and sum, restricted to rows whose id_trans_dtl
    ''' is in kdFaktur. kdFaktur is inserted as the body of an IN list, so text such as 1,2 gives IN
    ''' (1,2). errMsg is set only on failure.
    ''' </summary>
    Public Sub getDetailPK(ByRef errMsg As String, _
                           ByRef dpp As Double, _
                           ByRef ppn As Double, _
                           ByRef ppnbm As Double, _
                           ByVal kdFaktur As String, _
                           ByVal ms1 As String, _
                           ByVal ms2 As String, _
                           ByVal th As String, _
                           ByVal rev As String)
        Try
            Dim cmd As New OleDb.OleDbCommand
            Dim drd As OleDb.OleDbDataReader
            Dim kondisi As String
            '--
            cmd.Connection = V_CONN

            kondisi = ""
            cmd.CommandText = "SELECT ket" & _
                              " FROM trx_bukti_potong " & _
                              " WHERE masa_bln1 = " & ms1 & _
                              " AND masa_bln2 = " & ms2 & _
                              " AND masa_thn = " & th & _
                              " AND rev = " & rev & _
                              " AND id_trans = 5" & _
                              " AND id_trans_dtl IN (" & kdFaktur & ")" & _
                              " AND jns_dok = 5"

            drd = cmd.ExecuteReader
            While drd.Read
                kondisi = kondisi & "?,"
                cmd.Parameters.AddWithValue("@ket", drd.Item(0) & "")
            End While

            drd.Close()
            If kondisi <> "" Then
                kondisi = " AND no_dok NOT IN (" & Mid(kondisi, 1, Len(kondisi) - 1) & ")"
            End If

            ' The ? placeholders in kondisi line up with the ket parameters still attached to cmd.
            cmd.CommandText = "SELECT SUM(dpp), SUM(ppn), SUM(ppnbm)" & _
                     " FROM trx_bukti_potong " & _
                        " WHERE masa_bln1 = " & ms1 & _
                        " AND masa_bln2 = " & ms2 & _
                        " AND masa_thn = " & th & _
                        " AND rev = " & rev & _
                            " AND id_trans = 5" & _
                            " AND id_trans_dtl IN (" & kdFaktur & ")" & _
                         kondisi & _
                        " GROUP BY id_trans"

            '--

            drd = cmd.ExecuteReader
            If drd.HasRows Then
                drd.Read()
                dpp = drd.Item(0)
                ppn = drd.Item(1)
                ppnbm = drd.Item(2)
            Else
                dpp = 0
                ppn = 0
                ppnbm = 0
            End If
            drd.Close()
        Catch ex As Exception
            errMsg = "Failed (get_detail_pk). Message : " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Copies one period's trx_bukti_potong rows into rev + 1. temp_id selects a trx_header_spt
    ''' row, whose period and rev pick the source rows, read in id order. Each row is inserted again
    ''' with rev + 1 and its other columns unchanged; null optional columns are omitted from the
    ''' insert. id_edit is repointed to the id of the rev + 1 row whose no_dok equals the source ket
    ''' with the same jns_trans, and the old value is kept when no such row exists.
    ''' </summary>
    Public Function duplicateFaktur(ByRef errMsg As String, _
                                    ByVal temp_id As String) As Boolean
        Dim dt As DataTable
        Dim da As OleDb.OleDbDataAdapter
        Dim dtBP As DataTable
        Dim dtEds As DataTable
        Dim drBp As DataRow
        Dim cmd As OleDb.OleDbCommand
        Dim field As String
        Dim isi As String
        Dim queryEds As String
        Dim queryInsert As String
        Dim i As Integer
        '--
        Try
            '1. ngecek data header, kalo nggak ada exit aja
            dt = New DataTable
            da = New OleDb.OleDbDataAdapter("SELECT * FROM trx_header_spt WHERE id=" & temp_id, V_CONN)
            da.Fill(dt)
            '--2. duplicating data trx_bukti_potong
            If dt.Rows.Count > 0 Then
                '---duplicating data
                da.SelectCommand.CommandText = "SELECT *" & _
                                               " FROM trx_bukti_potong" & _
                                               " WHERE masa_bln1=" & dt.Rows(0).Item("masa_bln1") & _
                                               " AND masa_bln2=" & dt.Rows(0).Item("masa_bln2") & _
                                               " AND masa_thn=" & dt.Rows(0).Item("masa_thn") & _
                                               " AND rev=" & dt.Rows(0).Item("rev") & _
                                               " ORDER BY id"
                ' da is reused: its SelectCommand now reads the source rows, and later it serves
                ' the id_edit lookup.
                dtBP = New DataTable
                dtEds = New DataTable
                da.Fill(dtBP)


                cmd = New OleDb.OleDbCommand
                cmd.Connection = V_CONN
                ' Because rows are copied in id order, a referenced row with a lower id already
                ' exists at rev + 1 when a later row looks it up.
                For i = 0 To dtBP.Rows.Count - 1
                    drBp = dtBP.Rows(i)
                    'cek if fakutr, ada jns_dok_pengganti gak
                    'bikin field buat insert id_edit kalo B2/B3
                    field = ""
                    isi = ""
                    Dim isiVal As New System.Collections.Generic.List(Of Object)
                    If Not IsDBNull(drBp.Item("jns_dok2")) Then
                        field &= ",jns_dok2"
                        isi &= ",?"
                        isiVal.Add(drBp.Item("jns_dok2"))
                    End If
                    If Not IsDBNull(drBp.Item("tgl_dok2")) Then
                        field &= ",tgl_dok2"
                        isi &= ",?"
                        isiVal.Add(drBp.Item("tgl_dok2") & "")
                    End If
                    If Not IsDBNull(drBp.Item("jns_dok_pengganti")) Then
                        field &= ",jns_dok_pengganti"
                        isi &= ",?"
                        isiVal.Add(drBp.Item("jns_dok_pengganti"))
                    End If
                    If Not IsDBNull(drBp.Item("id_edit")) Then
                        queryEds = "SELECT id" & _
                                          " FROM trx_bukti_potong" & _
                                          " WHERE no_dok=? " & _
                                          "AND masa_bln1=" & drBp.Item("masa_bln1") & _
                                          " AND masa_bln2=" & drBp.Item("masa_bln2") & " " & _
                                          "AND masa_thn=" & drBp.Item("masa_thn") & _
                                          " AND rev=" & (Double.Parse(drBp.Item("rev")) + 1) & " " & _
                                          "AND jns_trans=?"
                        da.SelectCommand.CommandText = queryEds
                        ' The shared SelectCommand's parameters are cleared so that only
                        ' queryEds's two remain for positional binding.
                        da.SelectCommand.Parameters.Clear()
                        da.SelectCommand.Parameters.AddWithValue("@no_dok", drBp.Item("ket") & "")
                        da.SelectCommand.Parameters.AddWithValue("@jns_trans", drBp.Item("jns_trans") & "")
                        ' dtEds is emptied before each Fill so that Rows(0) cannot be an earlier
                        ' row's result.
                        dtEds.Clear()
                        da.Fill(dtEds)
                        field &= ",id_edit"
                        isi &= ",?"
                        If dtEds.Rows.Count > 0 Then
                            isiVal.Add(dtEds.Rows(0).Item("id"))
                        Else
                            isiVal.Add(drBp.Item("id_edit"))
                        End If
                    End If

                    ' The 24 fixed columns match the 24 fixed ? placeholders in order. field, isi
                    ' and isiVal each grow together for every optional value, because OleDb binds
                    ' values by position.
                    queryInsert = "INSERT INTO trx_bukti_potong (masa_bln1,masa_bln2,masa_thn,rev,jns_trans,id_trans,id_trans_dtl,jns_dok,npwp_or_tin,npwp,nama,no_dok,tgl_dok,dpp,ppn,ppnbm,ket,fg_aktif,fg_locked, fg_posting,date_created, user_created,date_update, user_update" & field & ") " & _
                                    "VALUES (?,?,?,?,?," & _
                                        "?,?,?,?,?," & _
                                        "?,?,?,?,?,?," & _
                                        "?,?,?,?," & _
                                        "?,?," & _
                                        "?,?" & isi & ")"

                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@masa_bln1", drBp.Item("masa_bln1"))
                    cmd.Parameters.AddWithValue("@masa_bln2", drBp.Item("masa_bln2"))
                    cmd.Parameters.AddWithValue("@masa_thn", drBp.Item("masa_thn"))
                    cmd.Parameters.AddWithValue("@rev", Double.Parse(drBp.Item("rev")) + 1)
                    cmd.Parameters.AddWithValue("@jns_trans", drBp.Item("jns_trans") & "")
                    cmd.Parameters.AddWithValue("@id_trans", drBp.Item("id_trans"))
                    cmd.Parameters.AddWithValue("@id_trans_dtl", drBp.Item("id_trans_dtl"))
                    cmd.Parameters.AddWithValue("@jns_dok", drBp.Item("jns_dok"))
                    cmd.Parameters.AddWithValue("@npwp_or_tin", drBp.Item("npwp_or_tin"))
                    ' Values appended with "" are sent as text, which also turns DBNull into an
                    ' empty string. The other columns pass the stored value as read.
                    cmd.Parameters.AddWithValue("@npwp", drBp.Item("npwp") & "")
                    cmd.Parameters.AddWithValue("@nama", drBp.Item("nama") & "")
                    cmd.Parameters.AddWithValue("@no_dok", drBp.Item("no_dok") & "")
                    cmd.Parameters.AddWithValue("@tgl_dok", drBp.Item("tgl_dok") & "")
                    cmd.Parameters.AddWithValue("@dpp", drBp.Item("dpp"))
                    cmd.Parameters.AddWithValue("@ppn", drBp.Item("ppn"))
                    cmd.Parameters.AddWithValue("@ppnbm", drBp.Item("ppnbm"))
                    cmd.Parameters.AddWithValue("@ket", drBp.Item("ket") & "")
                    cmd.Parameters.AddWithValue("@fg_aktif", drBp.Item("fg_aktif"))
                    cmd.Parameters.AddWithValue("@fg_locked", drBp.Item("fg_locked"))
                    cmd.Parameters.AddWithValue("@fg_posting", drBp.Item("fg_posting"))
                    cmd.Parameters.AddWithValue("@date_created", drBp.Item("date_created") & "")
                    cmd.Parameters.AddWithValue("@user_created", drBp.Item("user_created") & "")
                    cmd.Parameters.AddWithValue("@date_update", drBp.Item("date_update") & "")
                    cmd.Parameters.AddWithValue("@user_update", drBp.Item("user_update") & "")
                    ' Names such as @p24 are only labels; position decides which ? each value
                    ' fills.
                    For Each v As Object In isiVal
                        cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, v)
                    Next

                    drBp = Nothing
                    cmd.CommandText = queryInsert
                    ' Each insert runs immediately, so an exception partway through leaves the
                    ' earlier copies in place and only the failure is reported.
                    cmd.ExecuteNonQuery()
                Next
                ' The returned text uses the header's original rev, not rev + 1, with th_bk1 and
                ' th_bk2 as fixed words between masa_thn and rev.
                With dt.Rows(0)
                    errMsg = .Item("masa_bln1") & "," & .Item("masa_bln2") & "," & _
                             .Item("masa_thn") & ",th_bk1,th_bk2," & .Item("rev")
                End With
                Return True
            Else
                errMsg = "Data tidak ditemukan !"
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (duplicating_faktur). Message : " & ex.Message
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Counts rows for one period and rev like cekFaktur, but its optional arguments are only
    ''' switches. Any value other than "-1" adds the fixed filter jns_trans='PK' or id_trans=5.
    ''' Failure returns 0.0 with the message in errMsg; otherwise errMsg is "0".
    ''' </summary>
    Public Function cekFakturA(ByRef errMsg As String, _
                            ByVal ms1 As String, _
                            ByVal ms2 As String, _
                            ByVal th As String, _
                            ByVal rev As String, _
                            Optional ByVal jnsFktr As String = "-1", _
                            Optional ByVal idTrans As String = "-1") As Double
        Try
            errMsg = "0"
            Dim cmd As New OleDb.OleDbCommand
            Dim dres As OleDb.OleDbDataReader
            '--
            cmd.Connection = V_CONN
            ' Example: jnsFktr "PM" still filters on 'PK', because only the comparison with "-1"
            ' is made.
            cmd.CommandText = "SELECT COUNT(1) FROM trx_bukti_potong WHERE masa_bln1 = " & ms1 & _
                                " AND masa_bln2 = " & ms2 & _
                                " AND masa_thn = " & th & _
                                " AND rev = " & rev & _
                                 IIf(jnsFktr = "-1", "", " AND jns_trans='PK'") & _
                                 IIf(idTrans = "-1", "", " AND id_trans=5")
            '--
            dres = cmd.ExecuteReader
            dres.Read()
            Dim jum As Double = dres.Item(0)
            dres.Close()
            Return jum
            '--
        Catch ex As Exception
            errMsg = "Failed (cek_spt). Message : " & ex.Message
            Return 0.0
        End Try
    End Function

    ''' <summary>
    ''' Runs the same count as countFakturPosting, with the same arguments, results and failure
    ''' handling, including the get_count_faktur label in its message.
    ''' </summary>
    Public Function countFakturPostingA(ByRef errMsg As String, _
                                  ByVal ms1 As String, _
                                  ByVal ms2 As String, _
                                  ByVal msTh As String, _
                                  ByVal rev As String, _
                                  Optional ByVal postingOnly As Boolean = True) As Long

        Try
            errMsg = "0"
            Dim cmd As New OleDb.OleDbCommand
            Dim dRes As OleDb.OleDbDataReader
            Dim jum As Long
            '--
            cmd.Connection = V_CONN
            cmd.CommandText = "SELECT COUNT(1) AS jum FROM trx_bukti_potong WHERE masa_bln1=" & ms1 & _
                                " AND masa_bln2=" & ms2 & _
                                " AND masa_thn=" & msTh & _
                                " AND rev=" & rev & _
                                IIf(postingOnly, " AND fg_posting=1", "")
            '--
            dRes = cmd.ExecuteReader
            dRes.Read()
            jum = dRes.Item("jum")
            dRes.Close()
            '--
            Return jum
        Catch ex As Exception
            errMsg = "Failed (get_count_faktur). Message : " & ex.Message
            Return 0
        End Try
    End Function

End Class
