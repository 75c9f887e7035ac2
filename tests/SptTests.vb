''' <summary>
''' The SPT of a period: opening it (Setting SPT), posting its invoices, the SPT without
''' invoices, the induk form, deleting it, and the percentages.
''' </summary>
Public Class SptTests

    ''' <summary>A new database with a profile (pedoman umum unless told), logged in.</summary>
    Private Shared Sub MakeDb(Optional ByVal flagpuku As Integer = 0, Optional ByVal flagku As Integer = 0)
        TestDb.Make()
        ' The profile fixes th1 = 1 and th2 = 12, which posting copies into th_bk1 and th_bk2 of
        ' the header (checked as "1 12" below); flagpuku and flagku are what MakeDb(1, 1) sets to
        ' get 80 percent where the default profile gives 70.
        TestDb.Exec("INSERT INTO ref_profile (npwp, nama_wp_profile, alamat, telepon, no_hp, klu, kota_wp, nmpemimpin, jabpemimpin, nmpjspt, jabpjspt, " &
                    "flagppnbm, flagpuku, flagku, flagfaktur, th1, th2) VALUES ('012345678901000', 'PT CONTOH', 'JL. MERDEKA', '021', '0812', '4711', " &
                    "'JAKARTA', 'BUDI', 'DIREKTUR', 'BUDI', 'DIREKTUR', 0, " & flagpuku & ", " & flagku & ", 0, 1, 12)")
        Dim retMsg As String = "", errMsg As String = ""
        F_LOGIN("ADMINISTRATOR", "admin", retMsg, errMsg)
        ' V_ID_SPT_OPEN is shared state that outlives a test, so each test starts with no SPT open
        ' and the asserts on it being Nothing rely on this.
        V_ID_SPT_OPEN = Nothing
    End Sub

    Private Shared Sub Faktur(ByVal bln As Integer, ByVal rev As Integer, ByVal jns As String, ByVal idTrans As Integer, ByVal noDok As String,
                              ByVal dpp As Double, ByVal ppnbm As Double)
        ' One unposted invoice (fg_posting 0) for a single month of 2024, with PPN always a tenth
        ' of the DPP, so 1,000,000 gives 100,000; jns_dok is 1 for PK and 4 for any other kind.
        TestDb.Exec("INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, " &
                    "tgl_dok, dpp, ppn, ppnbm, ket, fg_aktif, fg_locked, fg_posting, user_created, date_created) VALUES (" & bln & ", " & bln & ", 2024, " & rev &
                    ", '" & jns & "', " & idTrans & ", 1, " & If(jns = "PK", 1, 4) & ", '019876543210000', 'CV LAWAN', '" & noDok & "', '" & bln & "/05/2024', " &
                    dpp & ", " & dpp / 10 & ", " & ppnbm & ", '', 0, 0, 0, 'admin', '05/05/2024')")
    End Sub

    ''' <summary>Runs the action on the dialog from its own message loop, where its message boxes get answered.</summary>
    Private Shared Function Later(ByVal act As Action(Of Form)) As Action(Of Form)
        ' BeginInvoke returns at once, so the dialog handler ends before the clicks run; the
        ' action's final Exit click is what lets ShowDialog return.
        Return Sub(f) f.BeginInvoke(New MethodInvoker(Sub() act(f)))
    End Function

    Private Shared Function Q(ByVal sql As String) As String
        ' Whole amounts without the ".0" that the database gives doubles.
        Return Text.RegularExpressions.Regex.Replace("" & TestDb.Scalar(sql), "\.0\b", "")
    End Function

    ''' <summary>Posts through frmPosting as frmMain opens it; returns the messages shown.</summary>
    Private Shared Function PostViaMenu(ByVal main As frmMain, ByVal bln As Integer, ByVal rev As String, Optional ByVal counts As List(Of String) = Nothing) As List(Of String)
        Using ui As New UI
            ui.OnDialog(Later(Sub(f)
                            Dim p = DirectCast(f, frmPosting)
                            p.txtTh.Text = "2024"
                            p.txtRev.Text = rev
                            ' SelectedIndex is zero-based, so month 3 picks index 2.
                            p.cbMasa1.SelectedIndex = bln - 1
                            ' Read before the click, so counts hold what the form found for the
                            ' period: the PK count, the PM count and whether posting was allowed.
                            If counts IsNot Nothing Then counts.AddRange({p.lbJumPK.Text, p.lbJumPM.Text, p.btPosting.Enabled.ToString})
                            p.btPosting.PerformClick()
                            p.btExit.PerformClick()
                        End Sub))
            ' PerformClick raises Click only for an enabled item, so the item is switched on
            ' first, whatever state frmMain left it in.
            main.BuatSPTPPN1111DMToolStripMenuItem.Enabled = True
            main.BuatSPTPPN1111DMToolStripMenuItem.PerformClick()
            Return ui.Messages
        End Using
    End Function

    Private Shared Function ChooseSpt(ByVal main As frmMain, ByVal item As ToolStripMenuItem, ByVal bln As Integer, ByVal rev As String,
                                      ParamArray answers() As DialogResult) As List(Of String)
        ' The answers go to UI, which uses them in order for the message boxes, such as the Yes/No
        ' question of Hapus SPT.
        Using ui As New UI(answers)
            ui.OnDialog(Later(Sub(f)
                            Dim s = DirectCast(f, frmSettingSPT)
                            s.cbMasa1.SelectedIndex = bln - 1
                            s.txtTh.Text = "2024"
                            s.txtRev.Text = rev
                            s.btOK.PerformClick()
                            ' If OK leaves the form shown, Exit closes it so the modal call can
                            ' return.
                            If s.Visible Then s.btExit.PerformClick()
                        End Sub))
            item.Enabled = True
            item.PerformClick()
            Return ui.Messages
        End Using
    End Function

    <Fact>
    Public Sub PostingMakesTheSptOfThePeriodFromItsInvoices()
        MakeDb()
        Faktur(3, 0, "PK", 5, "010.000-24.00000001", 1000000, 0)
        Faktur(3, 0, "PK", 5, "010.000-24.00000002", 500000, 20000)
        Faktur(3, 0, "PM", 2, "RET-1", -100000, 0)
        Faktur(4, 0, "PK", 5, "010.000-24.00000003", 700000, 0)
        Dim main As New frmMain
        Dim counts As New List(Of String)
        ' March holds two PK invoices and one PM return; the April invoice must stay out of this
        ' SPT.
        Assert.Equal({"SPT berhasil dibuat."}, PostViaMenu(main, 3, "0", counts))
        Assert.Equal({"2", "1", "True"}, counts)

        Dim id As String = Q("SELECT id FROM trx_header_spt WHERE masa_bln1 = 3 AND masa_bln2 = 3 AND masa_thn = 2024 AND rev = 0")
        Assert.Equal("1 12", Q("SELECT th_bk1 || ' ' || th_bk2 FROM trx_header_spt WHERE id = " & id))
        ' I.A = 1.500.000, II.A.1 = 10% = 150.000, II.C.1 = 70% of it, II.E = 45.000 kurang bayar.
        Assert.Equal("1500000 1500000 150000 150000 70 105000 105000 45000 1 20000 20000",
                     Q("SELECT iadpp || ' ' || icjml || ' ' || iia1 || ' ' || iia3 || ' ' || iic1prsn || ' ' || iic1 || ' ' || iic3 || ' ' || iie || ' ' || kblb || ' ' || ivjmla || ' ' || ivjmlc FROM trx_induk_dm WHERE id_spt = " & id))
        ' The opsi columns are comma strings and the spaces come from the query, so opsi1 = "1,",
        ' opsi2 = "1," and opsi3 = "0,0".
        Assert.Equal("1, 1, 0,0", Q("SELECT opsi1 || ' ' || opsi2 || ' ' || opsi3 FROM trx_induk_lamp WHERE id_spt = " & id))
        ' All three March invoices, the PM one included, are flagged posted; the April one stays
        ' at 0.
        Assert.Equal("3", Q("SELECT COUNT(*) FROM trx_bukti_potong WHERE masa_bln1 = 3 AND fg_posting = 1"))
        Assert.Equal("0", Q("SELECT COUNT(*) FROM trx_bukti_potong WHERE masa_bln1 = 4 AND fg_posting = 1"))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub PostingRulesNoInvoicesRepostingAndRevision()
        MakeDb()
        Dim main As New frmMain
        ' A period without invoices can't be posted: the button stays off and spt refuses it.
        Dim counts As New List(Of String)
        ' With no invoices btPosting is disabled, so its PerformClick raises nothing and no
        ' message appears.
        Assert.Empty(PostViaMenu(main, 6, "0", counts))
        Assert.Equal({"0", "0", "False"}, counts)
        Dim msg As String = ""
        ' Called directly, spt keeps the same rule: it returns False with this message and writes
        ' no header row.
        Assert.False(New spt().postingFaktur(msg, 6, 6, "2024", "0", False))
        Assert.Equal("Data Faktur tidak ditemukan.", msg)
        Assert.Equal("0", Q("SELECT COUNT(*) FROM trx_header_spt"))

        ' From frmDaftarFaktur: zero-based months; Yes after a posting.
        Faktur(6, 0, "PK", 5, "010.000-24.00000001", 1000000, 0)
        Using ui As New UI
            ui.OnDialog(Later(Sub(f)
                            DirectCast(f, frmPosting).btPosting.PerformClick()
                            DirectCast(f, frmPosting).btExit.PerformClick()
                        End Sub))
            ' This ShowDialog takes zero-based months, so 5, 5 is June; it returns Yes because a
            ' posting took place.
            Assert.Equal(DialogResult.Yes, New frmPosting().ShowDialog(5, 5, "2024", "0"))
        End Using
        Dim id As String = Q("SELECT id FROM trx_header_spt WHERE masa_bln1 = 6 AND rev = 0")

        ' Posting again after a change: same SPT, figures brought up to date, own entries kept.
        TestDb.Exec("UPDATE trx_induk_dm SET iibppn = 5000 WHERE id_spt = " & id)
        Faktur(6, 0, "PK", 5, "010.000-24.00000002", 1000000, 0)
        Assert.Equal({"SPT berhasil dibuat."}, PostViaMenu(main, 6, "0"))
        Assert.Equal("1", Q("SELECT COUNT(*) FROM trx_header_spt"))
        ' The 2,000,000 DPP gives PPN 200,000 and a 70 percent credit of 140,000; 200,000 -
        ' 140,000 - the kept 5,000 = 55,000.
        Assert.Equal("2000000 5000 55000", Q("SELECT iadpp || ' ' || iibppn || ' ' || iie FROM trx_induk_dm WHERE id_spt = " & id))

        ' A revision without invoices of its own takes those and the SSP of the SPT it corrects.
        TestDb.Exec("INSERT INTO trx_ssp (id_spt, jns_ssp, kdmap, kd_jns_byr, ntpn, jumbayar, tglsetor) VALUES (" & id & ", 1, '411211', '100', 'NTPN0001', 55000, '10/07/2024')")
        ' Revision 1 is posted although no invoice carries rev 1.
        Assert.Equal({"SPT berhasil dibuat."}, PostViaMenu(main, 6, "1"))
        Dim id1 As String = Q("SELECT id FROM trx_header_spt WHERE masa_bln1 = 6 AND rev = 1")
        ' Both June invoices now count as posted under rev 1.
        Assert.Equal("2", Q("SELECT COUNT(*) FROM trx_bukti_potong WHERE masa_bln1 = 6 AND rev = 1 AND fg_posting = 1"))
        Assert.Equal("2000000 NTPN0001", Q("SELECT iadpp || ' ' || iihntpn FROM trx_induk_dm WHERE id_spt = " & id1))
        ' The attachment row of the revision becomes "1,1", where the earlier SPT without a slip
        ' had "0,0".
        Assert.Equal("1,1", Q("SELECT opsi3 FROM trx_induk_lamp WHERE id_spt = " & id1))

        ' The CSV's checks: the SPT exists, and its kurang bayar is paid by the SSP.
        Dim kode As String = "", ntpn As String = "", ssp As String = "", ber As String = "", ok As Boolean
        ' kode receives the header id of the matching SPT; ntpn is filled too but not checked
        ' here.
        Assert.True(New spt().sptExist(msg, 6, 6, "2024", "0", kode, ntpn))
        Assert.Equal(id, kode)
        ' ok is True when the slips cover the kurang bayar: 55,000 paid against 55,000 owed.
        Assert.True(New spt().sptKbSSP(msg, kode, ssp, ber, ok))
        Assert.True(ok)
        TestDb.Exec("UPDATE trx_ssp SET jumbayar = 1000 WHERE id_spt = " & id)
        ' With 1,000 paid the call returns False; ber gets the amount owed and ssp the amount
        ' paid.
        Assert.False(New spt().sptKbSSP(msg, kode, ssp, ber, ok))
        Assert.Equal("55000 1000", ber & " " & ssp)
        ' No SPT exists for July, so sptExist returns False.
        Assert.False(New spt().sptExist(msg, 7, 7, "2024", "0", kode, ntpn))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub SptWithoutInvoicesHasHeaderAndAttachmentsOnly()
        MakeDb()
        Faktur(2, 0, "PK", 5, "010.000-24.00000001", 1000000, 0)
        Dim main As New frmMain
        Using ui As New UI
            ' Months 1, 1, 2: a first SPT, a repeat of the same period, and a period that has an
            ' invoice.
            For Each bln In {1, 1, 2}
                ' The month is copied into b, which the queued lambda reads.
                Dim b As Integer = bln
                ui.OnDialog(Later(Sub(f)
                                Dim p = DirectCast(f, frmPostingNull)
                                p.cbMasa1.SelectedIndex = b - 1
                                p.txtTh.Text = "2024"
                                p.btPosting.PerformClick()
                                p.btExit.PerformClick()
                            End Sub))
                main.SPTNonTransaksiToolStripMenuItem.PerformClick()
            Next
            Assert.Equal({"SPT berhasil dibuat.", "SPT Masa Pajak ini sudah ada.",
                          "Masa Pajak ini mempunyai Faktur, silahkan gunakan menu Buat SPT PPN 1111 DM."}, ui.Messages)
        End Using
        Dim id As String = Q("SELECT id FROM trx_header_spt WHERE masa_bln1 = 1 AND masa_thn = 2024 AND rev = 0")
        ' The SPT without invoices gets opsi1 "0," in its attachment row, against "1," after
        ' posting invoices.
        Assert.Equal("0,", Q("SELECT opsi1 FROM trx_induk_lamp WHERE id_spt = " & id))
        ' No induk row is made, and the two refused months add no header.
        Assert.Equal("0", Q("SELECT COUNT(*) FROM trx_induk_dm"))
        Assert.Equal("1", Q("SELECT COUNT(*) FROM trx_header_spt"))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub SettingSptOpensItAndEnablesTheSptMenus()
        MakeDb()
        Faktur(3, 0, "PK", 5, "010.000-24.00000001", 1000000, 0)
        Dim main As New frmMain
        PostViaMenu(main, 3, "0")
        Dim id As String = Q("SELECT id FROM trx_header_spt")

        ' April has no SPT: the message appears, nothing is opened and the induk menu stays off.
        Assert.Equal({"Data SPT tidak ditemukan."}, ChooseSpt(main, main.SettingSPTPPN1111DMToolStripMenuItem, 4, "0"))
        Assert.Null(V_ID_SPT_OPEN)
        Assert.False(main.IndukSPT1111DMToolStripMenuItem.Enabled)

        ' No message: the March SPT opens, its id goes into V_ID_SPT_OPEN and the SPT menus turn
        ' on.
        Assert.Empty(ChooseSpt(main, main.SettingSPTPPN1111DMToolStripMenuItem, 3, "0"))
        Assert.Equal(id, V_ID_SPT_OPEN)
        Assert.True(main.IndukSPT1111DMToolStripMenuItem.Enabled)
        Assert.True(main.LampiranToolStripMenuItem.Enabled)
        Assert.True(main.SuratSetoranPajakToolStripMenuItem.Enabled)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub HapusSptDeletesItsRowsAndUnpostsItsInvoices()
        MakeDb()
        Faktur(3, 0, "PK", 5, "010.000-24.00000001", 1000000, 0)
        Dim main As New frmMain
        PostViaMenu(main, 3, "0")
        Dim id As String = Q("SELECT id FROM trx_header_spt")
        ' A slip row, so the delete can be seen to remove slips as well.
        TestDb.Exec("INSERT INTO trx_ssp (id_spt, jns_ssp, ntpn, jumbayar) VALUES (" & id & ", 1, 'N1', 45000)")
        ' Marks this SPT as open, so the delete has to clear V_ID_SPT_OPEN.
        V_ID_SPT_OPEN = id

        ' No keeps it.
        ChooseSpt(main, main.HapusSPTToolStripMenuItem, 3, "0", DialogResult.No)
        Assert.Equal("1", Q("SELECT COUNT(*) FROM trx_header_spt"))

        ' The confirmation question comes first among the messages, so the result is the last one.
        Dim msgs = ChooseSpt(main, main.HapusSPTToolStripMenuItem, 3, "0", DialogResult.Yes)
        Assert.Equal("SPT berhasil dihapus.", msgs.Last)
        For Each t In {"trx_header_spt", "trx_induk_dm", "trx_induk_lamp", "trx_ssp"}
            Assert.Equal("0", Q("SELECT COUNT(*) FROM " & t))
        Next
        ' The posted March invoice is back to fg_posting 0.
        Assert.Equal("0", Q("SELECT SUM(fg_posting) FROM trx_bukti_potong"))
        Assert.Null(V_ID_SPT_OPEN)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub HapusSptOfTheOpenSptTurnsItsMenusOff()
        MakeDb()
        Faktur(3, 0, "PK", 5, "010.000-24.00000001", 1000000, 0)
        Faktur(4, 0, "PK", 5, "010.000-24.00000002", 1000000, 0)
        Dim main As New frmMain
        PostViaMenu(main, 3, "0")
        PostViaMenu(main, 4, "0")
        ' March is the open SPT; April is the other one.
        ChooseSpt(main, main.SettingSPTPPN1111DMToolStripMenuItem, 3, "0")

        ' Another SPT than the open one: the menus stay on.
        ChooseSpt(main, main.HapusSPTToolStripMenuItem, 4, "0", DialogResult.Yes)
        Assert.True(main.IndukSPT1111DMToolStripMenuItem.Enabled)

        ChooseSpt(main, main.HapusSPTToolStripMenuItem, 3, "0", DialogResult.Yes)
        Assert.Null(V_ID_SPT_OPEN)
        Assert.False(main.IndukSPT1111DMToolStripMenuItem.Enabled)
        Assert.False(main.LampiranToolStripMenuItem.Enabled)
        Assert.False(main.SuratSetoranPajakToolStripMenuItem.Enabled)
        ' Input Data stays available after the SPT menus go off.
        Assert.True(main.InputDataToolStripMenuItem.Enabled)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub IndukShowsComputesSavesAndRefreshesTheOpenSpt()
        MakeDb()
        Faktur(3, 0, "PK", 5, "010.000-24.00000001", 1000000, 0)
        Dim main As New frmMain
        PostViaMenu(main, 3, "0")
        V_ID_SPT_OPEN = Q("SELECT id FROM trx_header_spt")

        Using ui As New UI
            Dim f As New frmInduk
            ' Show loads the induk of the open SPT without any message.
            f.Show()
            Assert.Empty(ui.Messages)
            ' txIa shows the raw number while computed boxes use dot thousands: 1,000,000 gives
            ' PPN 100,000, a 70 percent credit of 70,000 and 30,000 left.
            Assert.Equal("1000000", f.txIa.Text)
            Assert.Equal("100.000", f.txIIa1.Text)
            Assert.Equal("70", f.txIIc1prsn.Text)
            Assert.Equal("30.000", f.txIIe.Text)

            f.txIa.Text = "2000000"
            ' hitungBagI then hitungKBLB1 recompute from txIa: 2,000,000 gives 200,000, 140,000
            ' and 60,000.
            f.hitungBagI()
            f.hitungKBLB1()
            Assert.Equal("200.000", f.txIIa1.Text)
            Assert.Equal("140.000", f.txIIc1.Text)
            Assert.Equal("60.000", f.txIIe.Text)
            ' Save is pressed with the fifth tab selected, as in the other induk tests.
            f.TabControl1.SelectedIndex = 4
            f.btSimpan.PerformClick()
            Assert.Equal({"Data berhasil disimpan."}, ui.Messages)
            ' Stored as plain numbers, with kblb 1.
            Assert.Equal("2000000 200000 140000 60000 1", Q("SELECT iadpp || ' ' || iia1 || ' ' || iic1 || ' ' || iie || ' ' || kblb FROM trx_induk_dm"))

            f.txIa.Text = "5"
            ' Refresh reloads the saved row, so the unsaved "5" gives way to 2.000.000.
            f.btRefresh.PerformClick()
            Assert.Equal("2.000.000", f.txIa.Text)
            f.Close()
        End Using
        main.Dispose()
    End Sub

    <Fact>
    Public Sub IndukOfARevisionShowsThePreviousBalanceAndComputesTheCorrectedOne()
        MakeDb()
        Faktur(3, 0, "PK", 5, "010.000-24.00000001", 1000000, 0)
        Dim main As New frmMain
        PostViaMenu(main, 3, "0")
        ' Revision 1 of March, posted after revision 0.
        PostViaMenu(main, 3, "1")
        V_ID_SPT_OPEN = Q("SELECT id FROM trx_header_spt WHERE rev = 1")
        Using ui As New UI
            Dim f As New frmInduk
            f.Show()
            Assert.Empty(ui.Messages)
            ' Label122 ends with the balance of revision 0: 100,000 - 70,000 = 30,000.
            Assert.EndsWith("Rp. 30.000", f.Label122.Text)
            Assert.True(f.txIIf.Enabled)
            f.txIIf.Text = "10000"
            ' 20,000 is the 30,000 less the 10,000 typed into txIIf.
            f.hitungKBLB3()
            Assert.Equal("20.000", f.txIIg.Text)
            f.TabControl1.SelectedIndex = 4
            f.btSimpan.PerformClick()
            Assert.Equal({"Data berhasil disimpan."}, ui.Messages)
            f.Close()
        End Using
        Assert.Equal("10000 20000 1", Q("SELECT iif || ' ' || iig || ' ' || kblb FROM trx_induk_dm WHERE id_spt = " & V_ID_SPT_OPEN))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub IndukOfAnSptWithoutInvoicesIsComputedWithTheProfilePercentageAndInserted()
        ' MakeDb(1, 1) sets flagpuku and flagku, which give 80 percent where the default profile
        ' gives 70.
        MakeDb(1, 1)
        Dim msg As String = ""
        ' True makes an SPT without invoices; January has none.
        Assert.True(New spt().postingFaktur(msg, 1, 1, "2024", "0", True))
        V_ID_SPT_OPEN = Q("SELECT id FROM trx_header_spt")
        Using ui As New UI
            Dim f As New frmInduk
            f.Show()
            Assert.Equal("80", f.txIIc1prsn.Text)
            f.txIa.Text = "1000000"
            f.hitungBagI()
            f.hitungKBLB1()
            ' 1,000,000 gives PPN 100,000, and 80 percent of it is 80,000, leaving 20,000.
            Assert.Equal("80.000", f.txIIc1.Text)
            f.TabControl1.SelectedIndex = 4
            f.btSimpan.PerformClick()
            Assert.Equal({"Data berhasil disimpan."}, ui.Messages)
            f.Close()
        End Using
        ' The save inserts this row; an SPT without invoices had no induk row before.
        Assert.Equal("1000000 80 80000 20000", Q("SELECT iadpp || ' ' || iic1prsn || ' ' || iic1 || ' ' || iie FROM trx_induk_dm"))
    End Sub

    <Fact>
    Public Sub PersenShowsAndSavesTheProfilesPercentages()
        MakeDb(1, 1)
        Dim main As New frmMain
        Dim shown As String = ""
        Using ui As New UI
            ui.OnDialog(Later(Sub(f)
                            Dim p = DirectCast(f, frmPersen)
                            ' Read before any edit, so shown holds the values the form loaded.
                            shown = p.txPrsnBrng.Text & " " & p.txPrsnJs.Text & " " & p.cbKu.Checked
                            p.btnUbah.PerformClick()
                            ' 150 is outside 0 to 100 and is refused with the first message; 85 is
                            ' then saved.
                            p.txPrsnBrng.Text = "150"
                            p.btnSimpan.PerformClick()
                            p.txPrsnBrng.Text = "85"
                            p.btnSimpan.PerformClick()
                            p.btnKeluar.PerformClick()
                        End Sub))
            main.SettingNilaiPersenToolStripMenuItem.PerformClick()
            Assert.Equal({"Nilai Persen Penyerahan Barang Harus Diisi 0 s.d. 100.", "Data Berhasil disimpan."}, ui.Messages)
        End Using
        Assert.Equal("80 0 True", shown)
        ' id_prsn 2 holds the edited 85, while id_prsn 0 keeps 70.
        Assert.Equal("85 70", Q("SELECT (SELECT prsn_barang FROM ref_persen_puku WHERE id_prsn = 2) || ' ' || (SELECT prsn_barang FROM ref_persen_puku WHERE id_prsn = 0)"))
        main.Dispose()
    End Sub
End Class
