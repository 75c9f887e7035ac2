Imports CrystalDecisions.CrystalReports.Engine

''' <summary>SPT > Cetak SPT (frmPrintForm -> frmReportContainer / frmReportContainerCry).</summary>
Public Class PrintTests

    ' A profile, the SPT of January 2024 (id 1, with its induk) and one of February 2023 (id 2).
    Private Shared Sub MakeSPT()
        TestDb.Make()
        ' The profile number 012345678901000 is the one the reports split up and format.
        TestDb.Exec("INSERT INTO ref_profile (npwp, nama_wp_profile, alamat, telepon, no_hp, klu, nmpemimpin, jabpemimpin, nmpjspt, jabpjspt, flagppnbm, flagpuku, flagfaktur, th1, th2) " &
                    "VALUES ('012345678901000', 'PT Maju Jaya', 'Jl. Merdeka 1', '021555', '0812', '46100', 'Budi', 'Direktur', 'Ani', 'Kuasa', 0, 0, 0, 1, 12)")
        Dim errMsg As String = ""
        ' Logs in on the new database so the program has a session when the print forms open. The
        ' retMsg argument is a literal and is not read.
        F_LOGIN("ADMINISTRATOR", "admin", "", errMsg)
        ' Two SPT headers, but only id 1 gets induk and attachment rows, so SPT 2 has an induk
        ' entry in the grid and no data behind it.
        TestDb.Exec("INSERT INTO trx_header_spt (id, masa_bln1, masa_bln2, masa_thn, th_bk1, th_bk2, rev) VALUES (1, 1, 1, 2024, 1, 12, 0), (2, 2, 2, 2023, 1, 12, 0)")
        TestDb.Exec("INSERT INTO trx_induk_dm (id_spt, iadpp, icjml, iia1, iibppn, iic1prsn, iic1, iie, iihtgl, iiictgl, ivftgl, tempatspt, tglspt, optkuasa, kblb) " &
                    "VALUES (1, 3000000, 3000000, 300000, 0, 0, 0, 300000, '1990-01-01 00:00:00', '1990-01-01 00:00:00', '1990-01-01 00:00:00', 'Jakarta', '2024-02-10 00:00:00', 0, 0)")
        TestDb.Exec("INSERT INTO trx_induk_lamp (id_spt, opsi1, opsi2) VALUES (1, '1,', '1,')")
        Dim sql As String = "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, npwp_or_tin, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, fg_posting, fg_aktif, date_created) VALUES "
        ' Five rows for January 2024. The reports show only the two posted, active PK rows and the
        ' PM row; the row with fg_posting 0 and the row with fg_aktif 1 are left out.
        TestDb.Exec(sql & "(1, 1, 2024, 0, 'PK', 5, 0, '023456789012000', 'CV Satu', '010.000-24.00000001', '2024-01-15 00:00:00', 1000000, 100000, 0, 'a', 1, 0, '2024-01-15 00:00:00'), " &
                          "(1, 1, 2024, 0, 'PK', 5, 1, 'P123', 'Tuan Lee', '010.000-24.00000002', '2024-01-05 00:00:00', 2000000, 200000, 50000, 'b', 1, 0, '2024-01-05 00:00:00'), " &
                          "(1, 1, 2024, 0, 'PK', 5, 0, '023456789012000', 'Belum Posting', 'x', '2024-01-06 00:00:00', 999, 99, 0, '', 0, 0, '2024-01-06 00:00:00'), " &
                          "(1, 1, 2024, 0, 'PK', 5, 0, '023456789012000', 'Tidak Aktif', 'y', '2024-01-07 00:00:00', 999, 99, 0, '', 1, 1, '2024-01-07 00:00:00'), " &
                          "(1, 1, 2024, 0, 'PM', 2, 0, '034567890123000', 'PT Tiga', '010.000-24.00000009', '2024-01-20 00:00:00', 500000, 50000, 0, 'retur', 1, 0, '2024-01-20 00:00:00')")
    End Sub

    Private Shared Function P(ByVal f As frmReportContainer, ByVal name As String) As String
        ' Returns the first value of the named parameter of the local report.
        Return f.ReportViewer1.LocalReport.Parameters(name).Values(0)
    End Function

    Private Shared Function Texts(ByVal f As frmReportContainerCry) As String()
        Dim doc As repcLamp9Cols = f.ReportViewer1.ReportSource
        ' The header texts of the Crystal document's Section2, read in this fixed order so they
        ' can be compared as one array.
        Return (From n In {"txNama", "txNPWP", "txMasa", "txRev", "txJumDPP", "txJumPPN", "txJumPPnBM"}
                Select CType(doc.Section2.ReportObjects(n), TextObject).Text).ToArray
    End Function

    Private Shared Function Rows(ByVal f As frmReportContainerCry) As List(Of String)
        Dim doc As repcLamp9Cols = f.ReportViewer1.ReportSource
        ' Each data row's values joined with "|", so a row can be compared as one string.
        Return (From r In doc.DataSource.Rows.Cast(Of DataRow) Select String.Join("|", r.ItemArray)).ToList
    End Function

    <Fact>
    Public Sub CetakSPTPrintsInducAndAttachmentsOfTheTickedSPT()
        MakeSPT()
        Using ui As New UI
            ' The My.Forms default instance. It is disposed in Finally, so the next access to
            ' My.Forms.frmMain makes a new one.
            Dim main As frmMain = Global.eSPT._1111DM.My.MyProject.Forms.frmMain
            Try
                main.Show()
                Assert.True(UI.WaitFor(Function() main.Visible, 6000))
                ' Enabled by hand because this test logs in through F_LOGIN and not through the
                ' menus.
                main.SPTToolStripMenuItem.Enabled = True
                main.CetakSPTToolStripMenuItem.PerformClick()
                Dim pf As frmPrintForm = main.MdiChildren.OfType(Of frmPrintForm).Single
                Dim grid = Function() (From r In pf.dgSPT.Rows.Cast(Of DataGridViewRow) Select r.Cells(1).Value & "|" & r.Cells(2).Value).ToList
                Assert.Equal({"SPT Induk|Februari - 2023", "SPT Induk|Januari - 2024", "Lampiran A|Januari - 2024", "Lampiran R|Januari - 2024"}, grid())

                ' The month filter alone needs no year.
                pf.chkMasa.Checked = True : pf.txtThnPjk.Text = ""
                ' Index 1 in both boxes gives February to February; the grid then holds only the
                ' 2023 SPT.
                pf.cbMasaPjk1.SelectedIndex = 1 : pf.cbMasaPjk2.SelectedIndex = 1
                pf.btnCari.PerformClick()
                Assert.Equal({"SPT Induk|Februari - 2023"}, grid())
                ' The month filter is switched off first, otherwise the year search would also be
                ' limited to February.
                pf.chkMasa.Checked = False

                pf.chkThPjk.Checked = True
                pf.txtThnPjk.Text = "2024"
                pf.btnCari.PerformClick()
                Assert.Equal({"SPT Induk|Januari - 2024", "Lampiran A|Januari - 2024", "Lampiran R|Januari - 2024"}, grid())
                ' OnCellClick is protected, so it is called through reflection to tick each row as
                ' a mouse click would. CurrentCell is set first so the clicked row is also the
                ' current one.
                Dim click = pf.dgSPT.GetType.GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                For Each r As DataGridViewRow In pf.dgSPT.Rows
                    pf.dgSPT.CurrentCell = r.Cells(1)
                    click.Invoke(pf.dgSPT, {New DataGridViewCellEventArgs(1, r.Index)})
                Next
                ' Opens one window for each ticked report: the induk in frmReportContainer, and
                ' attachments A and R in two frmReportContainerCry windows.
                pf.btnOpen.PerformClick()

                Dim ind As frmReportContainer = main.MdiChildren.OfType(Of frmReportContainer).Single
                Assert.Equal({"PT Maju Jaya", "01.234.567.8", "901", "000", "1", "1", "2024", "0", "NOL", "X", ""},
                             {P(ind, "pNama"), P(ind, "pNPWP1"), P(ind, "pNPWP2"), P(ind, "pNPWP3"), P(ind, "pMs1"), P(ind, "pMs2"), P(ind, "pThn"), P(ind, "pRev"), P(ind, "pRev1"), P(ind, "pPU"), P(ind, "pKU")})
                ' The amounts are printed with dots between thousands, so 3000000 becomes
                ' "3.000.000".
                Assert.Equal({"3.000.000", "0", "3.000.000", "300.000", "300.000", "", ""},
                             {P(ind, "pIA"), P(ind, "pIB"), P(ind, "pIC"), P(ind, "pIIA1"), P(ind, "pIIE"), P(ind, "pIIF"), P(ind, "pIIhdd")})
                ' tglspt 2024-02-10 is split into the day 10, the month 02 and the year 2024.
                Assert.Equal({"X", "X", "", "Jakarta", "10", "02", "2024", "X", "", "Budi", "Direktur"},
                             {P(ind, "pVlmpA"), P(ind, "pVlmpR"), P(ind, "pVlmpPpn"), P(ind, "pKota"), P(ind, "pTgl1"), P(ind, "pTgl2"), P(ind, "pTgl3"), P(ind, "pPKP"), P(ind, "pKuasa"), P(ind, "pNamajls"), P(ind, "pJabatan")})

                Dim cry = main.MdiChildren.OfType(Of frmReportContainerCry).ToList
                Assert.Equal(2, cry.Count)
                ' Attachment A is the Crystal container whose source is not a repcLamp9ColsR.
                Dim a = cry.Single(Function(f) TypeOf f.ReportViewer1.ReportSource IsNot repcLamp9ColsR)
                ' The totals cover only the posted, active rows: DPP 1,000,000 + 2,000,000 =
                ' 3,000,000, PPN 100,000 + 200,000 = 300,000, and PPnBM 50,000.
                Assert.Equal({"PT Maju Jaya", "01.234.567.8-901.000", "1-1-2024", "0", "3.000.000", "300.000", "50.000"}, Texts(a))
                Dim rowsA = Rows(a)
                ' Two data rows are padded with numbered empty rows up to 25.
                Assert.Equal(25, rowsA.Count)
                ' Rows are ordered by document date, so 05-01 comes before 15-01. A passport
                ' number is printed as it is, while an NPWP is formatted.
                Assert.Equal("1.|Tuan Lee|P123|010.000-24.00000002|05-01-2024|2.000.000|200.000|50.000|b", rowsA(0))
                Assert.Equal("2.|CV Satu|02.345.678.9-012.000|010.000-24.00000001|15-01-2024|1.000.000|100.000|0|a", rowsA(1))
                Assert.Equal("3.||||||||", rowsA(2))
                Assert.Equal("25.||||||||", rowsA(24))

                Dim rr = cry.Single(Function(f) TypeOf f.ReportViewer1.ReportSource Is repcLamp9ColsR)
                Assert.Equal({"PT Maju Jaya", "01.234.567.8-901.000", "1-1-2024", "0", "500.000", "50.000", "0"}, Texts(rr))
                Assert.Equal("1.|PT Tiga|03.456.789.0-123.000|010.000-24.00000009|20-01-2024|500.000|50.000|0|retur", Rows(rr)(0))
                Assert.Equal(25, Rows(rr).Count)
                Assert.Empty(ui.Messages)
            Finally
                For Each f In main.MdiChildren : f.Dispose() : Next
                main.Dispose()
            End Try
        End Using
    End Sub

    ' A revision signed by a proxy, with the section II boxes (KBLB 2), printed from the induk's Cetak.
    <Fact>
    Public Sub InducOfARevisionSignedByProxyFillsItsBoxes()
        MakeSPT()
        ' A revision 1 header for the same period as SPT 1, with id 3, which V_ID_SPT_OPEN then
        ' makes the open SPT.
        TestDb.Exec("INSERT INTO trx_header_spt (id, masa_bln1, masa_bln2, masa_thn, th_bk1, th_bk2, rev) VALUES (3, 1, 1, 2024, 1, 12, 1)")
        TestDb.Exec("INSERT INTO trx_induk_dm (id_spt, iadpp, iic1prsn, iid2tgl, iif, iig, iihtgl, kblb, iiopti11, iiopti12, iiopti21, IIiMSPJK, iiopti22, iiopti17c, iiopti17cab, iiopti17d, iiictgl, ivjmld, ivftgl, tglspt, optkuasa) " &
                    "VALUES (3, 0, 70, '02-2024', '100000', '', '2024-03-05 00:00:00', 2, 1, 2, 2, '03-2024', 1, 1, 1, 0, '1990-01-01 00:00:00', 5000, '1990-01-01 00:00:00', '1990-01-01 00:00:00', 1)")
        TestDb.Exec("INSERT INTO trx_induk_lamp (id_spt, opsi3, opsi6) VALUES (3, '1,2', '1,4')")
        V_ID_SPT_OPEN = "3"
        Using ui As New UI
            Dim main As frmMain = Global.eSPT._1111DM.My.MyProject.Forms.frmMain
            Try
                main.Show()
                main.SPTToolStripMenuItem.Enabled = True
                main.IndukSPT1111DMToolStripMenuItem.Enabled = True
                main.IndukSPT1111DMToolStripMenuItem.PerformClick()
                Dim ind As frmInduk = main.MdiChildren.OfType(Of frmInduk).Single
                ind.TabControl1.SelectedIndex = 4
                ind.btCetak.PerformClick()
                Dim f As frmReportContainer = main.MdiChildren.OfType(Of frmReportContainer).Single
                Assert.Equal({"1", "Satu", "", "02", "2024", "100.000", "", "5.000", "05", "03", "2024"},
                             {P(f, "pRev"), P(f, "pRev1"), P(f, "pIIC1prsn"), P(f, "pIId2mm"), P(f, "pIId2yyyy"), P(f, "pIIF"), P(f, "pIIG"), P(f, "pIVD"), P(f, "pIIhdd"), P(f, "pIIhmm"), P(f, "pIIhyyyy")})
                Assert.Equal({"X", "", "X", "", "X", "03", "2024", "X", "X", "X", "", ""},
                             {P(f, "pIIi11"), P(f, "pIIi12e"), P(f, "pIIi12g"), P(f, "pIIi21a"), P(f, "pIIi21b"), P(f, "pIIi21bmm"), P(f, "pIIi21byyyy"), P(f, "pIIi22"), P(f, "p17C"), P(f, "p17Cbiasa"), P(f, "p17Cpdhl"), P(f, "p17D")})
                ' tglspt here is 1990-01-01, yet the day printed is today's, so the print uses the
                ' current date in this case.
                Assert.Equal({"X", "2", "X", "Lampiran Lainnya", "4", "", "X", "Ani", "Kuasa", Date.Now.ToString("dd")},
                             {P(f, "pVlmpPpn"), P(f, "pVlmpPpnjml"), P(f, "pVlain"), P(f, "pVlainIsi"), P(f, "pVlainJml"), P(f, "pPKP"), P(f, "pKuasa"), P(f, "pNamajls"), P(f, "pJabatan"), P(f, "pTgl1")})
                Assert.Empty(ui.Messages)
            Finally
                For Each c In main.MdiChildren : c.Dispose() : Next
                main.Dispose()
                ' Cleared so that later tests start with no open SPT.
                V_ID_SPT_OPEN = Nothing
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub InducWithoutItsRowIsReported()
        MakeSPT()
        Using ui As New UI
            Dim f As New frmReportContainer
            ' SPT 2 has a header but no trx_induk_dm row, so asking for its induk shows only the
            ' not-found message.
            f.Show("induk", "2")
            f.Dispose()
            Assert.Equal({"Data Induk tidak ditemukan !"}, ui.Messages)
        End Using
    End Sub
End Class
