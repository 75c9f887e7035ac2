' Form for viewing and editing one record, identified by the global V_ID_SPT_OPEN, spread across
' five tabs plus an attachment grid. On load it fills the taxpayer labels (getInfo), then the
' period header (getHeader), then either getData when F_INDUK_EXIST reports a saved record or
' getDataNull otherwise. getHeader must run before the loaders, because ms1, msTh and rev are read
' by getData's queries and by ubahOpsiH. flag_puku and flag_ku, read from ref_profile, choose the
' percentage row and whether txIb is editable. Any failure goes through onError, which disables
' save and print until the user reaches the last tab.
Partial Public Class frmInduk
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label122 As System.Windows.Forms.Label
    ''' <summary>
    ''' ms1, ms2, msTh and rev are set only by getHeader, from res(0), res(1), res(2) and res(5);
    ''' rev is a String but is compared with and subtracted from numbers, so VB converts it at each
    ''' use.
    ''' </summary>
    Private ms1, ms2, msTh, rev As String
    ''' <summary>
    ''' Both flags come from the single ref_profile row and are combined in getData and getDataNull
    ''' into the id_prsn key 0, 1 or 2.
    ''' </summary>
    Private flag_puku, flag_ku As Integer
    ''' <summary>
    ''' Filled from prsn_barang and prsn_jasa of the chosen ref_persen_puku row.
    ''' </summary>
    Private prsnIIc1, prsnIIc2 As Double
    Private jmlIc, ppnIIa1, ppnIIa2, ppnIIa3, ppnIIc1, ppnIIc2, ppnIIc3, ppnIId3, ppnbmIVc, ppnbmIVe As Double
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and print are disabled before the message shows, so one failed step leaves them off
    ''' until tab index 4 is selected again. kind "info" and "warn" pick their own dialogs; any
    ''' other value, including the default "err", shows an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btCetak.Enabled = False
        btSimpan.Enabled = False
        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub

    ''' <summary>
    ''' Each step stops the load on failure, so a failed getInfo skips getHeader and neither loader
    ''' runs.
    ''' </summary>
    Private Sub frmInduk_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim errMsg As String = ""
        If Not getInfo(errMsg) Then
            onError(errMsg, "err")
            Exit Sub
        End If
        If Not getHeader(errMsg, V_ID_SPT_OPEN) Then
            onError(errMsg, "err")
            Exit Sub
        End If
        ' The id goes through a local and is written back, so the global ends up holding whatever
        ' vId holds after F_INDUK_EXIST returns.
        Dim vId As Integer = V_ID_SPT_OPEN
        Dim vExist = F_INDUK_EXIST(vId)
        V_ID_SPT_OPEN = vId
        If vExist Then
            editPUKU()
            getData()
            ' Setting the index to 0 when it is already 0 raises no SelectedIndexChanged; going to
            ' 1 first forces the event, so txIa gets focus.
            TabControl1.SelectedIndex = 1
            TabControl1.SelectedIndex = 0
        Else
            getDataNull()
            TabControl1.SelectedIndex = 1
            TabControl1.SelectedIndex = 0
        End If
    End Sub
    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        getData()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Each tab moves focus to its first input box. Case 4 is the only place in this code that
        ' turns save and print back on after onError.
        Select Case TabControl1.SelectedIndex
            Case 0
                txIa.Focus()
            Case 1
                txIIb.Focus()
            Case 2
                txIIf.Focus()
            Case 3
                txIVa.Focus()
            Case 4
                kota.Focus()
                btSimpan.Enabled = True
                btCetak.Enabled = True
        End Select


    End Sub

    ''' <summary>
    ''' cmn.getInfo is expected to leave at least six items in NpWpData: 0 is the formatted NPWP, 1
    ''' address, 2 name, 3 phone, 4 KLU and 5 HP. If there are fewer, the index error is caught and
    ''' reported through errMsg.
    ''' </summary>
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim cmn As New common
            Dim NpWpData(0) As String
            If cmn.getInfo(errMsg, NpWpData) Then
                lbNPWP.Text = FORMAT_NPWP(NpWpData(0))
                lbNmPKP.Text = NpWpData(2)
                lbAlamat.Text = NpWpData(1)
                lbTelp.Text = NpWpData(3)
                lbHP.Text = NpWpData(5)
                lbKLU.Text = NpWpData(4)
                Return True
            Else
                lbNPWP.Text = "N/A"
                lbNmPKP.Text = "N/A"
                lbAlamat.Text = "N/A"
                lbTelp.Text = "N/A"
                lbHP.Text = "N/A"
                lbKLU.Text = "N/A"
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " & ex.Message
            Return False
        End Try
    End Function




    ''' <summary>
    ''' res must hold at least six items; indices 3 and 4 are not used here. With ms1 = "1" and ms2
    ''' = "3", lbMasa begins "1 s.d 3 - " followed by msTh and the V_BK1 to V_BK2 range.
    ''' </summary>
    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try
            Dim cmn As New common
            Dim res(0) As String
            If cmn.getHeader(errMsg, res, id) Then
                ms1 = res(0)
                ms2 = res(1)
                msTh = res(2)
                rev = res(5)
                lbMasa.Text = ms1 & " s.d " & ms2 & " - " & msTh & "  Thn Buku : " & V_BK1 & " s.d " & V_BK2
                lbRev.Text = rev
                Return True
            Else
                lbMasa.Text = "N/A"
                lbRev.Text = "N/A"
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A single command object is reused for every query. Each reader is closed before the next
    ''' ExecuteReader, and the Finally block closes the last one if an exception left it open.
    ''' </summary>
    Private Sub getData()
        Dim sqlComm As OleDb.OleDbCommand
        Dim sqlReader As OleDb.OleDbDataReader
        Dim lampCol(1) As String
        Dim iIndex As Integer = 1
        Dim lampVar(4), ibpuku, sSql As String
        Dim Split_Data(2) As String
        Try
            sqlComm = New OleDb.OleDbCommand
            sqlComm.Connection = V_CONN

            ' The label is reset first so text from an earlier load does not remain when rev is 0
            ' or no earlier row exists.
            Label122.Text = "Nilai PPN yang kurang atau (lebih) bayar pada SPT yang dibetulkan sebelmnya : "
            ' For a revision, the previous revision (rev - 1) of the same masa_bln1 and masa_thn
            ' is looked up. For example, rev "2" queries rev = 1 and shows that row's iie value.
            If rev > 0 Then
                sSql = "SELECT iie  FROM trx_induk_dm i, trx_header_spt h WHERE h.id = i.id_spt AND masa_bln1 = " & ms1 & " AND masa_thn=" & msTh & " AND rev = " & (rev - 1)
                sqlComm.CommandText = sSql
                sqlReader = sqlComm.ExecuteReader
                If sqlReader.HasRows Then
                    sqlReader.Read()
                    ibpuku = sqlReader.Item(0)
                    Label122.Text = "Nilai PPN yang kurang atau (lebih) bayar pada SPT yang dibetulkan sebelmnya : Rp. " & FORMAT_RUPIAH(ibpuku, False)

                End If
                sqlReader.Close()
            End If

            sSql = "SELECT flagpuku, flagku FROM ref_profile "
            sqlComm.CommandText = sSql
            sqlReader = sqlComm.ExecuteReader

            If sqlReader.HasRows Then
                sqlReader.Read()
                flag_puku = sqlReader("flagpuku")
                flag_ku = sqlReader("flagku")
                sqlReader.Close()

                ' The nested IIf maps the flags to a row key: flag_puku 0 gives 0 whatever flag_ku
                ' is; otherwise flag_ku 0 gives 1 and any other flag_ku gives 2. For example,
                ' flag_puku = 1 and flag_ku = 0 selects id_prsn = 1.
                sSql = "SELECT * FROM ref_persen_puku WHERE id_prsn=" & IIf(flag_puku = 0, 0, IIf(flag_ku = 0, 1, 2))
                sqlComm.CommandText = sSql
                sqlReader = sqlComm.ExecuteReader
                If sqlReader.HasRows Then
                    sqlReader.Read()
                    prsnIIc1 = sqlReader("prsn_barang")

                    prsnIIc2 = sqlReader("prsn_jasa")
                Else
                    ' onError only reports. Execution continues, so the grid and fields still load
                    ' with the percentages left at their old values.
                    onError("Nilai Persen tidak ada", "err")
                End If

            Else
                onError("Data Profile Belum Di isi", "err")
            End If
            ' Closes whichever reader is still open: the profile reader when ref_profile was
            ' empty, otherwise the percentage reader.
            sqlReader.Close()

            sSql = "SELECT * FROM ref_lamp"
            sqlComm.CommandText = sSql
            sqlReader = sqlComm.ExecuteReader
            ' Each row grows lampCol by one, so N rows (N of at least one) leave a length of N + 1
            ' with an empty last slot. The grid loop below runs to Length - 2, so it visits
            ' exactly N entries; for example, 3 rows give length 4 and i = 0 to 2.
            Do While sqlReader.Read
                ReDim Preserve lampCol(iIndex)
                lampCol(iIndex - 1) = sqlReader("nm_ref")

                iIndex += 1
            Loop
            sqlReader.Close()

            ' The join returns one row per attachment record, and only the first is read.
            sSql = "SELECT * FROM trx_induk_dm ind, trx_induk_lamp lmp WHERE ind.id_spt = " & V_ID_SPT_OPEN & "  AND ind.id_spt = lmp.id_spt"
            sqlComm.CommandText = sSql
            sqlReader = sqlComm.ExecuteReader
            If sqlReader.HasRows Then
                sqlReader.Read()
                ' With flag_puku 0, txIb is editable and loaded from ibdpp. With any other value
                ' it is forced to a read-only 0.
                If flag_puku = 0 Then
                    txIb.ReadOnly = False
                    txIb.Text = FORMAT_RUPIAH(sqlReader("ibdpp"), False)
                Else
                    txIb.BackColor = Color.LightYellow
                    txIb.ReadOnly = True
                    txIb.Text = 0
                End If
                txIa.Text = FORMAT_RUPIAH(sqlReader("iadpp"), False)
                txIc.Text = FORMAT_RUPIAH(sqlReader("icjml"), False)

                txIIa1.Text = FORMAT_RUPIAH(sqlReader("iia1"), False)
                txIIa2.Text = FORMAT_RUPIAH(sqlReader("iia2"), False)
                txIIa3.Text = FORMAT_RUPIAH(sqlReader("iia3"), False)
                txIIb.Text = FORMAT_RUPIAH(sqlReader("iibppn"), False)
                txIIc1.Text = FORMAT_RUPIAH(sqlReader("iic1"), False)
                txIIc2.Text = FORMAT_RUPIAH(sqlReader("iic2"), False)
                txIIc3.Text = FORMAT_RUPIAH(sqlReader("iic3"), False)
                txIId1.Text = FORMAT_RUPIAH(sqlReader("iid1"), False)

                mtxIId2tgl.Text = sqlReader("iid2tgl")
                txIId2.Text = FORMAT_RUPIAH(sqlReader("iid2"), False)
                txIId3.Text = FORMAT_RUPIAH(sqlReader("iid3"), False)
                txIIe.Text = FORMAT_RUPIAH(sqlReader("iie"), False)

                ' For revision "0", the II f/g and IV d/e boxes are cleared, greyed and disabled.
                ' Any other revision enables them and loads their stored values.
                If rev = "0" Then
                    txIIf.Text = ""
                    txIIg.Text = ""
                    txIIf.BackColor = Color.Silver
                    txIIg.BackColor = Color.Silver
                    txIIf.Enabled = False
                    txIIg.Enabled = False

                    txIVd.Text = ""
                    txIVe.Text = ""
                    txIVd.BackColor = Color.Silver
                    txIVe.BackColor = Color.Silver
                    txIVd.Enabled = False
                    txIVe.Enabled = False

                Else
                    txIIf.Enabled = True
                    txIIg.Enabled = True
                    txIIf.BackColor = Color.White
                    txIIg.BackColor = Color.White
                    txIIf.Text = IIf(sqlReader("iif") = "", "", FORMAT_RUPIAH(sqlReader("iif"), False))
                    txIIg.Text = IIf(sqlReader("iif") = "", "", FORMAT_RUPIAH(sqlReader("iig"), False))

                    txIVd.Enabled = True
                    txIVe.Enabled = True
                    txIVd.BackColor = Color.White
                    txIVe.BackColor = Color.LightYellow
                    txIVd.Text = FORMAT_RUPIAH(sqlReader("ivjmld"), False)
                    txIVe.Text = FORMAT_RUPIAH(sqlReader("ivjmle"), False)

                End If

                ' When the stored value equals this fixed literal, the box is left blank;
                ' otherwise each "/" becomes "-" for display. The same rule applies to iiictgl and
                ' ivftgl below.
                If sqlReader("iihtgl") = "01/01/1990" Then
                    txIIhTgl.Text = ""
                Else
                    txIIhTgl.Text = Replace(sqlReader("iihtgl"), "/", "-")
                End If
                txIIhNTPN.Text = sqlReader("iihntpn")

                ' Arguments are passed by position, so IIOPTI21 reaches the iiopth31 parameter and
                ' IIOPTI22 reaches iiopth32.
                ubahOpsiH(sqlReader("KBLB"), sqlReader("IIOPTI11"), sqlReader("IIOPTI12"), sqlReader("IIOPTI21"), sqlReader("IIiMSPJK"), sqlReader("IIOPTI22"),
                          sqlReader("IIOPTI17C"), sqlReader("IIOPTI17CAB"), sqlReader("IIOPTI17D"), sqlReader("IIOPTI17DAB"))
                txIIIa.Text = FORMAT_RUPIAH(sqlReader("iiijmla"), False)
                txIIIb.Text = FORMAT_RUPIAH(sqlReader("iiijmlb"), False)

                If sqlReader("iiictgl") = "01/01/1990" Then
                    txIIIcTgl.Text = ""
                Else
                    txIIIcTgl.Text = Replace(sqlReader("iiictgl"), "/", "-")
                End If
                txIIIcNTPN.Text = sqlReader("iiicntpn")

                txIVa.Text = FORMAT_RUPIAH(sqlReader("ivjmla"), False)
                txIVb.Text = FORMAT_RUPIAH(sqlReader("ivjmlb"), False)
                txIVc.Text = FORMAT_RUPIAH(sqlReader("ivjmlc"), False)

                If sqlReader("ivftgl") = "01/01/1990" Then
                    txIVfTgl.Text = ""
                Else
                    txIVfTgl.Text = Replace(sqlReader("ivftgl"), "/", "-")
                End If
                txIVfNTPN.Text = sqlReader("ivfntpn")


                kota.Text = sqlReader("tempatspt")
                tglSPT.Value = sqlReader("tglspt")

                ' Only the exact value "0" checks pkp; every other value checks kuasa.
                If sqlReader("OPTKUASA") = "0" Then
                    pkp.Checked = True
                    kuasa.Checked = False
                Else
                    pkp.Checked = False
                    kuasa.Checked = True
                End If

                ' Rows are cleared first, so the row index equals i and the per-row styling below
                ' lands on the row just added.
                dgLamp.Rows.Clear()
                For i = 0 To lampCol.Length - 2

                    ' Column OPSI(i+1) holds "flag,text". A DBNull becomes flag "0" with empty
                    ' text. A non-null value without a comma splits into one item, so reading
                    ' Split_Data(1) throws and the outer Catch reports the whole load as failed.
                    If IsDBNull(sqlReader("OPSI" & i + 1)) Then
                        Split_Data(0) = "0"
                        Split_Data(1) = ""

                    Else
                        Split_Data = Split(sqlReader("OPSI" & i + 1), ",")
                    End If

                    ' The flag is compared as a number: "0" gives an unchecked box, and any other
                    ' numeric value gives a checked one.
                    If Split_Data(0) = 0.0 Then
                        lampVar(0) = False
                    Else
                        lampVar(0) = True
                    End If

                    lampVar(1) = lampCol(i)

                    ' Empty text is shown as a single space.
                    If Split_Data(1) = "" Then

                        lampVar(2) = " "
                    Else
                        lampVar(2) = Split_Data(1)
                    End If



                    ' Column 3 gets the 1-based position; lampVar(4) is never assigned, so the
                    ' last cell gets no value.
                    lampVar(3) = (i + 1)
                    dgLamp.Rows.Add(lampVar)

                    ' And binds tighter than Or, so rows 0, 1 and 4 get a dark-grey text cell and
                    ' all others get white.
                    If i >= 0 And i <= 1 Or i = 4 Then
                        dgLamp.Rows(i).Cells(2).Style.BackColor = Color.DarkGray
                    Else
                        dgLamp.Rows(i).Cells(2).Style.BackColor = Color.White
                    End If

                    ' Rows 0 to 3 are locked; later rows stay editable.
                    If i >= 0 And i <= 3 Then
                        dgLamp.Rows(i).ReadOnly = True
                    Else
                        dgLamp.Rows(i).ReadOnly = False
                    End If

                Next
            Else
                onError("Data Induk tidak ditemukan !", "err")

            End If
        Catch ex As Exception
            onError("Failed (get_data). Message : " & ex.Message, "err")
        Finally
            If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors getData for a record with no saved main row. It loads the percentages (also shown in
    ''' txIIc1prsn and txIIc2prsn) and the attachment grid, skips the previous-revision label and
    ''' the main fields, and applies no row colours or read-only rules to the grid.
    ''' </summary>
    Private Sub getDataNull()
        Dim sqlComm As OleDb.OleDbCommand
        Dim sqlReader As OleDb.OleDbDataReader
        Dim lampCol(1) As String
        Dim iIndex As Integer = 1
        Dim lampVar(4), sSql As String
        Dim Split_Data(2) As String
        Try
            sqlComm = New OleDb.OleDbCommand
            sqlComm.Connection = V_CONN

            sSql = "SELECT flagpuku, flagku FROM ref_profile "
            sqlComm.CommandText = sSql
            sqlReader = sqlComm.ExecuteReader

            If sqlReader.HasRows Then
                sqlReader.Read()
                flag_puku = sqlReader("flagpuku")
                flag_ku = sqlReader("flagku")
                sqlReader.Close()
                sSql = "SELECT * FROM ref_persen_puku WHERE id_prsn=" & IIf(flag_puku = 0, 0, IIf(flag_ku = 0, 1, 2))
                sqlComm.CommandText = sSql
                sqlReader = sqlComm.ExecuteReader
                If sqlReader.HasRows Then
                    sqlReader.Read()
                    txIIc1prsn.Text = sqlReader("prsn_barang")
                    prsnIIc1 = sqlReader("prsn_barang")
                    txIIc2prsn.Text = sqlReader("prsn_jasa")
                    prsnIIc2 = sqlReader("prsn_jasa")


                Else
                    onError("Nilai Persen tidak ada", "err")
                End If
            Else
                onError("Data Profile Belum Di isi", "err")
            End If
            sqlReader.Close()
            sSql = "SELECT * FROM ref_lamp"
            sqlComm.CommandText = sSql
            sqlReader = sqlComm.ExecuteReader
            Do While sqlReader.Read
                ReDim Preserve lampCol(iIndex)
                lampCol(iIndex - 1) = sqlReader("nm_ref")

                iIndex += 1
            Loop
            sqlReader.Close()
            ' Only the attachment table is queried, because no main row exists yet.
            sSql = "SELECT * FROM trx_induk_lamp  WHERE id_spt = " & V_ID_SPT_OPEN
            sqlComm.CommandText = sSql
            sqlReader = sqlComm.ExecuteReader
            If sqlReader.HasRows Then
                sqlReader.Read()


                ' The same OPSI parsing as getData applies, including the failure when a stored
                ' value has no comma.
                dgLamp.Rows.Clear()
                For i = 0 To lampCol.Length - 2

                    If IsDBNull(sqlReader("OPSI" & i + 1)) Then
                        Split_Data(0) = "0"
                        Split_Data(1) = ""

                    Else
                        Split_Data = Split(sqlReader("OPSI" & i + 1), ",")
                    End If

                    If Split_Data(0) = 0.0 Then
                        lampVar(0) = False
                    Else
                        lampVar(0) = True
                    End If

                    lampVar(1) = lampCol(i)

                    If Split_Data(1) = "" Then
                        lampVar(2) = " "
                    Else
                        lampVar(2) = Split_Data(1)
                    End If


                    lampVar(3) = (i + 1)
                    dgLamp.Rows.Add(lampVar)


                Next
            Else
                onError("Data Induk tidak ditemukan !", "err")

            End If
        Catch ex As Exception
            onError("Failed (get_data). Message : " & ex.Message, "err")
        Finally
            If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every option box is first disabled and unchecked, so any kblb other than "2" leaves all of
    ''' them off. The string parameters are compared with numbers, so VB converts them, and a
    ''' non-numeric value raises an error that getData's Catch reports.
    ''' </summary>
    Private Sub ubahOpsiH(ByVal kblb As String, ByVal iiopth11 As String, ByVal iiopth12 As String, ByVal iiopth31 As String,
                    ByVal iihmspjk As String, ByVal iiopth32 As String, ByVal iiopth17C As String, ByVal iiopth17CAB As String,
                    ByVal iiopth17D As String, ByVal iiopth17DAB As String)

        cbIIi11.Enabled = False
        cbIIi12a.Enabled = False
        cbIIi12b.Enabled = False

        cbIIi21a.Enabled = False
        cbIIi21b.Enabled = False
        mtxIIiMsKom.Enabled = False
        cbIIi22.Enabled = False

        cbII17c.Enabled = False
        cbII17c1.Enabled = False
        cbII17c2.Enabled = False

        cbII17d.Enabled = False
        cb17d1.Enabled = False
        cbII17d2.Enabled = False

        cbIIi11.Checked = False
        cbIIi12a.Checked = False
        cbIIi12b.Checked = False

        cbIIi21a.Checked = False
        cbIIi21b.Checked = False

        cbIIi22.Checked = False
        cbII17c.Checked = False
        cbII17c1.Checked = False
        cbII17c2.Checked = False

        cbII17d.Checked = False
        cb17d1.Checked = False
        cbII17d2.Checked = False

        ' Inside this branch, rev above 0 enables 12a, 12b, 21b and the period box and locks 11;
        ' rev 0 does the reverse. The line above it is overwritten in either case.
        If kblb = "2" Then
            mtxIIiMsKom.Enabled = True
            If rev > 0 Then
                cbIIi11.Enabled = False
                cbIIi12a.Enabled = True
                cbIIi12b.Enabled = True
                cbIIi21b.Enabled = True
                mtxIIiMsKom.Enabled = True
            Else
                cbIIi11.Enabled = True
                cbIIi12a.Enabled = False
                cbIIi12b.Enabled = False
                cbIIi21b.Enabled = False
                mtxIIiMsKom.Enabled = False

            End If
            cbIIi21a.Enabled = True
            cbIIi22.Enabled = True
            ' Exactly one of 11, 12a and 12b ends up checked: 11 when iiopth11 is 1, otherwise 12a
            ' when iiopth12 is 1, else 12b.
            If iiopth11 = 1 Then
                cbIIi11.Checked = True
            Else
                cbIIi11.Enabled = False
                If iiopth12 = 1 Then
                    cbIIi12a.Checked = True
                Else
                    cbIIi12b.Checked = True
                End If

            End If

            ' Value 1 checks 21a and clears the period text, and 2 checks 21b and shows iihmspjk.
            ' Any other value leaves both unchecked and the text unchanged.
            If iiopth31 = 1 Then
                cbIIi21a.Checked = True
                mtxIIiMsKom.Text = ""
            ElseIf iiopth31 = 2 Then
                cbIIi21b.Checked = True
                mtxIIiMsKom.Text = iihmspjk
            End If

            If iiopth32 = 1 Then
                cbIIi22.Checked = True
            End If

            ' The 17c and 17d boxes are never re-enabled in this method; only their checked state
            ' is restored from the stored values.
            If iiopth17C = 1 Then
                cbII17c.Checked = True
            End If

            If iiopth17CAB = 1 Then
                cbII17c1.Checked = True
            ElseIf iiopth17CAB = 2 Then
                cbII17c2.Checked = True
            End If

            If iiopth17D = 1 Then
                cbII17d.Checked = True
            End If

            If iiopth17DAB = 1 Then
                cb17d1.Checked = True
            ElseIf iiopth17DAB = 2 Then
                cbII17d2.Checked = True
            End If


        End If

    End Sub


    ''' <summary>
    ''' PENGHILANG_TITIK is applied to the shown text before editing, and the whole value is
    ''' selected so typing replaces it.
    ''' </summary>
    Private Sub txIa_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIa.Enter
        txIa.Text = PENGHILANG_TITIK(txIa.Text)
        txIa.SelectAll()
    End Sub

    Private Sub txIa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIa.KeyPress

        ' Each key goes through NUMBER_ONLY first. Enter (Chr(13)) then moves focus to txIb.
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txIb.Focus()
            txIb.Select()
        End If
    End Sub
    ''' <summary>
    ''' Recalculation runs only when the text is numeric, in a fixed order: hitungBagI, hitungKBLB1,
    ''' hitungLKBN2, opsiKBLBPembetulan. If any of them throws, the box is reset to "0" and the rest
    ''' are skipped.
    ''' </summary>
    Private Sub txIa_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIa.Leave
        Try
            If IsNumeric(txIa.Text) Then

                hitungBagI()
                hitungKBLB1()
                hitungLKBN2()
                opsiKBLBPembetulan()

            End If

        Catch ex As Exception
            txIa.Text = "0"
        End Try



    End Sub

    ''' <summary>
    ''' The same entry handling as txIa: text passes through PENGHILANG_TITIK and is fully selected.
    ''' </summary>
    Private Sub txIb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIb.Enter
        txIb.Text = PENGHILANG_TITIK(txIb.Text)
        txIb.SelectAll()
    End Sub

    Private Sub txIb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIb.KeyPress
        ' Enter moves on to txIc, following the field order of the first tab.
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txIc.Select()
        End If
    End Sub

End Class
