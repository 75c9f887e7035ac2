Imports System.Data.OleDb

Partial Public Class frmInduk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checking 22 clears 21a, 21b and their period field, and enables the 17c/17d boxes.
    ''' Unchecking disables and clears all six, so no 17c/17d choice is kept without 22.
    ''' </summary>
    Private Sub cbIIi22_Click(sender As Object, e As EventArgs) Handles cbIIi22.Click
        If cbIIi22.Checked Then
            cbIIi21a.Checked = False
            cbIIi21b.Checked = False
            mtxIIiMsKom.Text = ""
            cbII17c.Enabled = True
            cbII17c1.Enabled = True
            cbII17c2.Enabled = True
            cbII17d.Enabled = True
            cb17d1.Enabled = True
            cbII17d2.Enabled = True
        Else
            cbII17c.Enabled = False
            cbII17c1.Enabled = False
            cbII17c2.Enabled = False
            cbII17d.Enabled = False
            cb17d1.Enabled = False
            cbII17d2.Enabled = False
            cbII17c.Checked = False
            cbII17c1.Checked = False
            cbII17c2.Checked = False
            cbII17d.Checked = False
            cb17d1.Checked = False
            cbII17d2.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Choosing 17c forces 22 on and 21a/21b off, makes 17c1 follow 17c, and clears 17c2 and the
    ''' whole 17d group, so at most one of the 17c and 17d groups is set.
    ''' </summary>
    Private Sub cbII17c_Click(sender As Object, e As EventArgs) Handles cbII17c.Click
        cbIIi21a.Checked = False
        cbIIi21b.Checked = False
        cbIIi22.Checked = True
        cbII17c1.Checked = cbII17c.Checked
        cbII17c2.Checked = False

        cbII17d.Checked = False
        cb17d1.Checked = False
        cbII17d2.Checked = False
    End Sub

    ''' <summary>
    ''' 17c1 and 17c2 are kept opposite under a checked 17c, and the 17c2 handler mirrors this;
    ''' btSimpan stores 17c1 as 1 and 17c2 as 2.
    ''' </summary>
    Private Sub cbII17c1_Click(sender As Object, e As EventArgs) Handles cbII17c1.Click
        cbIIi21a.Checked = False
        cbIIi21b.Checked = False
        cbII17c.Checked = True
        cbII17c2.Checked = Not (cbII17c1.Checked)

        cbII17d.Checked = False
        cb17d1.Checked = False
        cbII17d2.Checked = False
    End Sub

    Private Sub cbII17c2_Click(sender As Object, e As EventArgs) Handles cbII17c2.Click
        cbIIi21a.Checked = False
        cbIIi21b.Checked = False
        cbII17c.Checked = True
        cbII17c1.Checked = Not (cbII17c2.Checked)

        cbII17d.Checked = False
        cb17d1.Checked = False
        cbII17d2.Checked = False
    End Sub

    ''' <summary>
    ''' The 17d group works like 17c: it clears 21a/21b and the 17c group, and cb17d1 follows
    ''' cbII17d. Unlike the 17c handler, it does not check 22.
    ''' </summary>
    Private Sub cbII17d_Click(sender As Object, e As EventArgs) Handles cbII17d.Click
        cbIIi21a.Checked = False
        cbIIi21b.Checked = False

        cbII17c.Checked = False
        cbII17c1.Checked = False
        cbII17c2.Checked = False

        cb17d1.Checked = cbII17d.Checked
        cbII17d2.Checked = False

    End Sub

    Private Sub cb17d1_Click(sender As Object, e As EventArgs) Handles cb17d1.Click
        cbIIi21a.Checked = False
        cbIIi21b.Checked = False

        cbII17c.Checked = False
        cbII17c1.Checked = False
        cbII17c2.Checked = False

        cbII17d.Checked = True
        cbII17d2.Checked = Not (cb17d1.Checked)

    End Sub

    Private Sub cbII17d2_Click(sender As Object, e As EventArgs) Handles cbII17d2.Click
        cbIIi21a.Checked = False
        cbIIi21b.Checked = False

        cbII17c.Checked = False
        cbII17c1.Checked = False
        cbII17c2.Checked = False

        cbII17d.Checked = True
        cb17d1.Checked = Not (cbII17d2.Checked)

    End Sub
    ''' <summary>
    ''' pkp and kuasa act as a pair of opposite choices; btSimpan saves optkuasa as 0 when pkp is
    ''' checked and 1 otherwise.
    ''' </summary>
    Private Sub pkp_Click(sender As Object, e As EventArgs) Handles pkp.Click
        kuasa.Checked = Not (pkp.Checked)

    End Sub

    Private Sub kuasa_Click(sender As Object, e As EventArgs) Handles kuasa.Click
        pkp.Checked = Not (kuasa.Checked)


    End Sub


    ''' <summary>
    ''' Saves the induk of the open SPT, inserting a trx_induk_dm row when F_INDUK_EXIST finds none
    ''' and updating it otherwise, then writes the attachment options to trx_induk_lamp. Amounts go
    ''' into the SQL text after PENGHILANG_TITIK, while text and date fields use ? parameters. OLE
    ''' DB binds these by position, so each AddWithValue must follow the order of the ? marks.
    ''' </summary>
    Private Sub btSimpan_Click(sender As Object, e As EventArgs) Handles btSimpan.Click
        Try

            Dim cmd As New OleDbCommand
            cmd.Connection = V_CONN
            Dim query As String
            Dim query_kb_lebihbayar As String

            Dim query_hpt As String
            Dim htgl As Double
            Dim fis2, kb, n_bandingneto, n_bandingbruto As Double
            Dim ivd, ive As Double

            ' fis2 and n_bandingbruto are the percentages stored beside IIc1 and IIc2 on insert.
            ' With flag_puku 0, each takes prsnIIc1 or prsnIIc2 unless its base, Ia or Ib, is "0".
            ' Otherwise fis2 is prsnIIc1 and n_bandingbruto is 0, whatever flag_ku is.
            If flag_puku = 0 Then
                If txIa.Text = "0" Then
                    fis2 = 0
                Else
                    fis2 = prsnIIc1
                End If
                If txIb.Text = "0" Then
                    n_bandingbruto = 0
                Else
                    n_bandingbruto = prsnIIc2
                End If
            Else
                If flag_ku = 0 Then
                    fis2 = prsnIIc1
                    n_bandingbruto = 0
                Else
                    fis2 = prsnIIc1
                    n_bandingbruto = 0
                End If
            End If

            'cek id induk exist
            If F_INDUK_EXIST(V_ID_SPT_OPEN) = False Then
                ' The VALUES list follows the column order of trx_induk_dm, so a column added or
                ' moved there needs this list changed to match. Unused dates are written as
                ' 01/01/1990, and both the creation and update times as the current time.
                query = "INSERT INTO trx_induk_dm VALUES(" & V_ID_SPT_OPEN & ", " & _
                        PENGHILANG_TITIK(txIa.Text) & ", " & PENGHILANG_TITIK(txIb.Text) & ", " & _
                        PENGHILANG_TITIK(txIc.Text) & ", " & PENGHILANG_TITIK(txIIa1.Text) & ", " & _
                        PENGHILANG_TITIK(txIIa2.Text) & ", " & PENGHILANG_TITIK(txIIa3.Text) & ", " & _
                        PENGHILANG_TITIK(txIIb.Text) & ", " & _
                        fis2 & ", " & PENGHILANG_TITIK(txIIc1.Text) & ", " & _
                        n_bandingbruto & ", " & PENGHILANG_TITIK(txIIc2.Text) & ", " & _
                        PENGHILANG_TITIK(txIIc3.Text) & ", " & PENGHILANG_TITIK(txIId1.Text) & "," & _
                            "?, " & PENGHILANG_TITIK(txIId2.Text) & ", " & _
                            PENGHILANG_TITIK(txIId3.Text) & ", " & PENGHILANG_TITIK(txIIe.Text) & ", " & _
                            "?, " & _
                            "?,'01/01/1990', " & _
                        "?, 0, 0, 0, 0," & _
                            "?, 0, 0, 0, 0, 0, " & _
                            PENGHILANG_TITIK(txIIIa.Text) & ", " & PENGHILANG_TITIK(txIIIb.Text) & _
                            ",'01/01/1990', " & _
                            "?, " & _
                                PENGHILANG_TITIK(txIVa.Text) & ", " & PENGHILANG_TITIK(txIVb.Text) & ", " & _
                                PENGHILANG_TITIK(txIVc.Text) & ", " & PENGHILANG_TITIK(txIVd.Text) & ", " & _
                                PENGHILANG_TITIK(txIVe.Text) & ",'01/01/1990', " & _
                            "?, " & _
                            "?, ?, 0, " & _
                            "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', ?, '" & _
                            Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " & _
                            "?)"
                ' When IId2 is 0, the date is stored as the empty mask text instead of what
                ' mtxIId2tgl holds.
                cmd.Parameters.AddWithValue("@iid2tgl", If(PENGHILANG_TITIK(txIId2.Text) = "0", "  -    ", mtxIId2tgl.Text))
                cmd.Parameters.AddWithValue("@iif", PENGHILANG_TITIK(txIIf.Text))
                cmd.Parameters.AddWithValue("@iig", PENGHILANG_TITIK(txIIg.Text))
                cmd.Parameters.AddWithValue("@iihntpn", txIIhNTPN.Text)
                cmd.Parameters.AddWithValue("@iimspjk", mtxIIiMsKom.Text)
                cmd.Parameters.AddWithValue("@iiicntpn", txIIIcNTPN.Text)
                cmd.Parameters.AddWithValue("@ivfntpn", txIVfNTPN.Text)
                cmd.Parameters.AddWithValue("@tempatspt", kota.Text)
                cmd.Parameters.AddWithValue("@tglspt", If(tglSPT.Text <> "", tglSPT.Text, Date.Now.ToString("dd/MM/yyyy")))
                cmd.Parameters.AddWithValue("@created_by", "" & V_U_NAME_LOGIN)
                cmd.Parameters.AddWithValue("@updated_by", "" & V_U_NAME_LOGIN)
            Else

                '----------------------------update

                cmd.Parameters.AddWithValue("@iid2tgl", If(PENGHILANG_TITIK(txIId2.Text) = "0", "  -    ", mtxIId2tgl.Text))
                cmd.Parameters.AddWithValue("@iif", PENGHILANG_TITIK(txIIf.Text))
                cmd.Parameters.AddWithValue("@iig", PENGHILANG_TITIK(txIIg.Text))

                ' htgl is the balance that decides the KBLB fields: IIe on a normal return, and on
                ' a correction IIg, or IIe when IIg is blank. For example, rev 1 with IIe 50.000
                ' and IIg -10.000 gives htgl -10.000.
                If rev = 0 Then
                    kb = Double.Parse(PENGHILANG_TITIK(txIIe.Text))
                Else
                    n_bandingneto = Double.Parse(IIf(txIIg.Text.Trim = "", "0", PENGHILANG_TITIK(txIIg.Text)))
                End If

                '----------------------Koreksi--------------------------------
                htgl = IIf(rev = 0, kb, IIf(txIIg.Text.Trim = "", Double.Parse(PENGHILANG_TITIK(txIIe.Text)), n_bandingneto))

                '------------------------------------------------------------
                If htgl >= 0 Then
                    ' A zero balance also clears the refund date and NTPN, while a positive one
                    ' keeps them. In both cases KBLB is 0 or 1 and every option flag is reset.
                    If htgl = 0 Then
                        query_kb_lebihbayar = "iihtgl='01/01/1990', iihntpn='', "
                    Else
                        query_kb_lebihbayar = ""
                    End If
                    query_hpt = "KBLB=" & IIf(htgl = 0, 0, 1) & ", IIOPTI11=0, IIOPTI12=0, IIOPTI21=0, IIiMSPJK='  -    ', IIOPTI22=0, IIOPTI17C=0, IIOPTI17CAB=0, IIOPTI17D=0, IIOPTI17DAB=0, "
                Else
                    ' A negative balance sets KBLB 2 and stores the option checkboxes: 11 gives
                    ' IIOPTi11 1; otherwise IIOPTi12 is 1 for 12a and 2 for anything else.
                    query_kb_lebihbayar = "iihtgl='01/01/1990', iihntpn='', "
                    query_hpt = "KBLB=2, "

                    If cbIIi11.Checked Then
                        query_hpt &= "IIOPTi11=1, IIOPTi12=0, "
                    Else
                        query_hpt &= "IIOPTi11=0, IIOPTi12=" & IIf(cbIIi12a.Checked, 1, 2) & ", "
                    End If

                    If cbIIi21a.Checked = False And cbIIi21b.Checked = False Then
                        query_hpt &= "IIOPTI21=0, IIiMSPJK='  -    ', "
                    ElseIf cbIIi21a.Checked = True Then
                        query_hpt &= "IIOPTI21=1, IIiMSPJK='  -    ', "
                    Else
                        ' Only the 21b case adds a parameter here, after iig and before tempatspt,
                        ' matching where its ? sits in the query.
                        query_hpt &= "IIOPTI21=2, IIiMSPJK=?, "
                        cmd.Parameters.AddWithValue("@iimspjk", mtxIIiMsKom.Text)
                    End If

                    query_hpt &= "IIOPTI22=" & IIf(cbIIi22.Checked, "1", "0") & ", "

                    ' 17c and 17d store 1 when checked, with the sub-option 1 for the first box
                    ' and 2 for the second; unchecked stores 0 for both.
                    If cbII17c.Checked Then
                        query_hpt &= "IIOPTI17C=1, IIOPTI17CAB=" & IIf(cbII17c1.Checked, "1", "2") & ", "
                    Else
                        query_hpt &= "IIOPTI17C=0, IIOPTI17CAB=0, "
                    End If

                    If cbII17d.Checked Then
                        query_hpt &= "IIOPTI17D=1, IIOPTI17DAB=" & IIf(cb17d1.Checked, "1", "2") & ", "
                    Else
                        query_hpt &= "IIOPTI17D=0, IIOPTI17DAB=0, "
                    End If

                End If

                ' IVd and IVe are saved only on a correction; a normal return stores 0 for both.
                If rev = "0" Then
                    ivd = 0
                    ive = 0
                Else
                    ivd = PENGHILANG_TITIK(txIVd.Text)
                    ive = PENGHILANG_TITIK(txIVe.Text)
                End If

                query = " UPDATE trx_induk_dm SET iadpp=" & PENGHILANG_TITIK(txIa.Text) & ", ibdpp=" & PENGHILANG_TITIK(txIb.Text) & ", " & _
                        "icjml=" & PENGHILANG_TITIK(txIc.Text) & ", iia1=" & PENGHILANG_TITIK(txIIa1.Text) & ", " & _
                        "iia2=" & PENGHILANG_TITIK(txIIa2.Text) & ", iia3=" & PENGHILANG_TITIK(txIIa3.Text) & ", " & _
                        "iibppn=" & PENGHILANG_TITIK(txIIb.Text) & ", " & _
                        "iic1=" & PENGHILANG_TITIK(txIIc1.Text) & ", " & _
                        "iic2=" & PENGHILANG_TITIK(txIIc2.Text) & ", iic3=" & PENGHILANG_TITIK(txIIc3.Text) & ", " & _
                        "iid1=" & PENGHILANG_TITIK(txIId1.Text) & ", iid2tgl=?, " & _
                            "iid2=" & PENGHILANG_TITIK(txIId2.Text) & ", iid3=" & PENGHILANG_TITIK(txIId3.Text) & ", " & _
                            "iie=" & PENGHILANG_TITIK(txIIe.Text) & ", iif=?, " & _
                            query_kb_lebihbayar & _
                            "iig=?, " & _
                            query_hpt & _
                             "ivjmla=" & PENGHILANG_TITIK(txIVa.Text) & ", ivjmlb=" & PENGHILANG_TITIK(txIVb.Text) & ", " & _
                             "ivjmlc=" & PENGHILANG_TITIK(txIVc.Text) & ", ivjmld=" & ivd & ", " & _
                             "ivjmle=" & ive & ", " & _
                             "tempatspt=?, tglspt=?, " & _
                             "optkuasa=" & _
                             IIf(pkp.Checked, 0, 1) & " " & _
                             "WHERE id_spt = " & V_ID_SPT_OPEN
                cmd.Parameters.AddWithValue("@tempatspt", kota.Text)
                cmd.Parameters.AddWithValue("@tglspt", If(tglSPT.Text <> "", tglSPT.Text, Date.Now.ToString("dd/MM/yyyy")))


                '.----END UPDATE
            End If

            cmd.CommandText = query
            ' The attachment update runs only when the induk insert or update touched a row;
            ' otherwise the SPT is reported as missing.
            If cmd.ExecuteNonQuery > 0 Then

                Dim i As Integer
                ' The same command is reused, so the induk parameters are cleared before the
                ' attachment ones are added.
                cmd.Parameters.Clear()
                query = "UPDATE trx_induk_lamp SET "
                ' Each grid row i becomes column opsi(i+1), holding its checkbox as "1," or "0,"
                ' followed by cell 2. For example, a checked first row with "5" stores "1,5" in
                ' opsi1.
                For i = 0 To dgLamp.Rows.Count - 1
                    query = query & "opsi" & i + 1 & "=?, "
                    cmd.Parameters.AddWithValue("@opsi" & i + 1, CStr(IIf(dgLamp.Rows(i).Cells(0).Value, "1,", "0,") & dgLamp.Rows(i).Cells(2).Value))
                Next
                ' Mid drops the trailing comma and space left by the loop.
                query = Mid(query, 1, Len(query) - 2) & " WHERE id_spt=" & V_ID_SPT_OPEN
                cmd.CommandText = query
                ' Printing is enabled only after both the induk and the attachment rows were
                ' written.
                If cmd.ExecuteNonQuery > 0 Then
                    onError("Data berhasil disimpan.", "info")
                    btSimpan.Enabled = True
                    btCetak.Enabled = True
                Else
                    onError("Failed (update_lampiran).", "err")
                End If
            Else
                onError("Failed (id_spt_not_exist).", "err")
            End If

        Catch ex As Exception
            onError("Failed (insert_induk). Message : " & ex.Message, "err")
        End Try
    End Sub

    ''' <summary>
    ''' Reads flagpuku and flagku from the profile and picks the ref_persen_puku row: 0 when
    ''' flagpuku is 0, else 1 when flagku is 0, else 2. It shows that row's goods and services
    ''' percentages and writes them to the open SPT's induk. flag_puku, prsnIIc1 and prsnIIc2 are
    ''' the fields btSimpan and hitungBagI read.
    ''' </summary>
    Private Sub editPUKU()
        Try
            '----update ft 8

            Dim command As New OleDbCommand
            command.Connection = V_CONN
            Dim Query As String
            Query = "SELECT flagpuku, flagku FROM ref_profile "
            command.CommandText = Query
            Dim readerHasil As OleDbDataReader
            readerHasil = command.ExecuteReader

            If readerHasil.HasRows Then
                readerHasil.Read()

                flag_puku = readerHasil.Item("flagpuku")
                flag_ku = readerHasil.Item("flagku")
                readerHasil.Close()

                Query = "SELECT * FROM ref_persen_puku WHERE id_prsn=" & IIf(flag_puku = 0, 0, IIf(flag_ku = 0, 1, 2))
                command.CommandText = Query

                readerHasil = command.ExecuteReader
                If readerHasil.HasRows Then
                    readerHasil.Read()
                    prsnIIc1 = readerHasil.Item("prsn_barang")
                    prsnIIc2 = readerHasil.Item("prsn_jasa")
                    txIIc1prsn.Text = prsnIIc1
                    txIIc2prsn.Text = prsnIIc2

                Else
                    onError("Nilai Persen tidak ada", "err")
                    readerHasil.Close()
                    Exit Sub
                End If
            Else
                onError("Data Profile Belum Di isi", "err")
                readerHasil.Close()
                Exit Sub
            End If
            readerHasil.Close()

            Query = "UPDATE trx_induk_dm SET iic1prsn = " & prsnIIc1 & ", iic2prsn = " & prsnIIc2 & " WHERE id_spt = " & V_ID_SPT_OPEN
            command.CommandText = Query
            If command.ExecuteNonQuery() > 0 Then

            Else
                onError("update induk gagal", "err")
            End If

        Catch ex As Exception
            onError("update induk gagal", "err")
        End Try
    End Sub

    ''' <summary>
    ''' Each SSP button opens frmInputSSP for a new payment. The first argument is the SSP type (1
    ''' PPN, 2 PPnBM, 3 the type frmDaftarSSP names as self-built), False marks it as not a change,
    ''' and the id is "-1". getData runs after the dialog closes.
    ''' </summary>
    Private Sub btSSPLKBN_Click(sender As Object, e As EventArgs) Handles btSSPLKBN.Click
        Dim SSP As New frmInputSSP
        SSP.ShowDialog("1", False, "-1")
        getData()

    End Sub

    Private Sub btSSPKMS_Click(sender As Object, e As EventArgs) Handles btSSPKMS.Click
        Dim SSP As New frmInputSSP
        SSP.ShowDialog("3", False, "-1")
        getData()

    End Sub

    Private Sub btSSPPPnBM_Click(sender As Object, e As EventArgs) Handles btSSPPPnBM.Click
        Dim SSP As New frmInputSSP
        SSP.ShowDialog("2", False, "-1")
        getData()

    End Sub

    ''' <summary>
    ''' The print window opens as a maximized MDI child of frmMain and gets the report name "induk"
    ''' with the open SPT id.
    ''' </summary>
    Private Sub btCetak_Click(sender As Object, e As EventArgs) Handles btCetak.Click
        Dim frmReportContainer As New frmReportContainer
        frmReportContainer.MdiParent = My.Forms.frmMain
        frmReportContainer.WindowState = FormWindowState.Maximized
        frmReportContainer.Show("induk", V_ID_SPT_OPEN)
    End Sub

    ''' <summary>
    ''' The help is a single page, so the topic is empty.
    ''' </summary>
    Private Sub btHelp_Click(sender As Object, e As EventArgs) Handles btHelp.Click
        Dim cls As New common
        cls.openHelp("")
    End Sub

End Class
