''' <summary>
''' Invoices, opened from frmMain's menu: the PK and PM lists and their input forms, attachments A
''' and R, invoice number counters, VAT refund limit; then the checks of the faktur class that the
''' input forms rest on.
''' </summary>
Public Class InvoiceTests

    Private Const Buyer As String = "022222228222000"

    ''' <summary>A new database with a profile (manual invoice numbers unless autoNum) and one partner.</summary>
    Private Shared Sub Login(Optional ByVal autoNum As Boolean = False)
        ' A test that closed frmMain (Application.Exit) leaves a quit message that would end the
        ' next modal loop at once; take it here.
        Application.DoEvents()
        ' Each test gets a fresh database. The profile has to go in before F_LOGIN, because a
        ' database with no profile makes the login return False with "ProfileNull".
        TestDb.Make()
        ' flagfaktur is 1 for manual invoice numbers and 0 when autoNum is set. With autoNum the
        ' input form fills the serial from trx_fp_counter and makes it read-only.
        TestDb.Exec("INSERT INTO ref_profile (npwp, nama_wp_profile, alamat, telepon, klu, flagppnbm, flagfaktur, th1, th2) " &
                    "VALUES ('011111111111000', 'PT PENJUAL', 'JL MERDEKA 1', '021', '1234', 0, " & If(autoNum, 0, 1) & ", 1, 12)")
        Dim retMsg As String = "", errMsg As String = ""
        ' retMsg and errMsg become the assertion message, so a refused login shows the program's
        ' reason.
        Assert.True(F_LOGIN("ADMINISTRATOR", "admin", retMsg, errMsg), retMsg & errMsg)
        ' npwp_or_tin is 0 here, while the passport-number partner of the VAT refund test uses 1
        ' and is picked with chkTin ticked.
        TestDb.Exec("INSERT INTO ref_partner (npwp_partner, npwp_or_tin, nama_wp_partner) VALUES ('" & Buyer & "', 0, 'PT PEMBELI')")
    End Sub

    ''' <summary>An invoice row of March 2015, revision 0.</summary>
    Private Shared Sub AddRow(ByVal jns As String, ByVal idTrans As Integer, ByVal dok As Integer, ByVal nama As String, ByVal noDok As String,
                              ByVal tgl As String, ByVal dpp As Double, Optional ByVal ket As String = "", Optional ByVal posted As Integer = 0)
        ' Every row is period 3 to 3 of 2015, revision 0, with ppn = dpp / 10 (e.g. -500000 gives
        ' -50000). tgl_dok is yyyy-MM-dd text, unlike the dd/MM/yyyy the forms use. Values are
        ' joined into the SQL as text, so nama, noDok and ket must hold no quote.
        TestDb.Exec("INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, jns_dok2, " &
                    "npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, fg_posting) VALUES (3, 3, 2015, 0, '" & jns & "', " & idTrans & ", 1, " &
                    dok & ", 1, '" & Buyer & "', '" & nama & "', '" & noDok & "', '" & tgl & "', " & dpp & ", " & dpp / 10 & ", 0, '" & ket & "', " & posted & ")")
    End Sub

    ''' <summary>The list as the Input Data menu opens it, showing March 2015, revision 0.</summary>
    Private Shared Function OpenList(ByVal main As frmMain, ByVal jns As String) As frmDaftarFaktur
        ' PK opens the Pajak Keluaran list. Any other value opens the FakturPajak item's list,
        ' which ReturnIsAddedThroughTheList shows is titled "Daftar Pengembalian BKP Dan
        ' Pembatalan JKP".
        If jns = "PK" Then main.PajakKeluaranToolStripMenuItem.PerformClick() Else main.FakturPajakToolStripMenuItem.PerformClick()
        ' When several lists are open, the last frmDaftarFaktur child is the one this click just
        ' opened.
        Dim d As frmDaftarFaktur = main.MdiChildren.OfType(Of frmDaftarFaktur).Last
        ' Index 2 is the third month, March; the input forms then show "Mar" as their period.
        ' btTampil must run after the period is set, because it loads the rows for it.
        d.cbMsPjk1.SelectedIndex = 2 : d.txtThPjk.Text = "2015" : d.txtRev.Text = "0"
        d.btTampil.PerformClick()
        Return d
    End Function

    ''' <summary>The next modal form gets act, run from its own message loop so that the forms it
    ''' opens are handled too; a form left open is closed.</summary>
    Private Shared Sub OnForm(Of T As Form)(ByVal ui As UI, ByVal act As Action(Of T))
        ' BeginInvoke posts act onto the dialog's queue, so act runs once the modal loop of f is
        ' pumping. Any dialog act opens then nests inside that loop.
        ui.OnDialog(Sub(f) f.BeginInvoke(Sub()
            act(DirectCast(f, T))
            ' A form act left open with no DialogResult is closed, which ends its ShowDialog so
            ' the click that opened it returns. A form whose DialogResult is already set is
            ' closing on its own.
            If f.Visible AndAlso f.DialogResult = DialogResult.None Then f.Close()
        End Sub))
    End Sub

    ''' <summary>The partner button ("...") of frmInputPK / frmInputPM: frmPickWP picks its first row.</summary>
    Private Shared Sub PickPartner(ByVal ui As UI, ByVal button As Button, Optional ByVal shown As List(Of String) = Nothing)
        ' The handler must be registered before the click, because the button shows frmPickWP
        ' modally.
        OnForm(Of frmPickWP)(ui, Sub(p)
            ' shown gets column 1 of the picker's grid before the pick. In the first PK test it
            ' holds only PT PEMBELI, because "PEMBELI" was typed in the name box first.
            If shown IsNot Nothing Then shown.AddRange(Rows(p.dg, 1))
            p.btPilih.PerformClick()
        End Sub)
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Gives the text of column col for each grid row, top to bottom, for comparison with expected
    ''' arrays.
    ''' </summary>
    Private Shared Function Rows(ByVal dg As DataGridView, ByVal col As Integer) As String()
        Return dg.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(col).Value)).ToArray
    End Function

    Private Shared Function DocNo(ByVal pk As frmInputPK) As String
        ' Joins the four number boxes as p0.p1-p2.p3, e.g. 010, 000, 15 and 00000001 give
        ' 010.000-15.00000001.
        Return pk.txtDok0.Text & "." & pk.txtDok1.Text & "-" & pk.txtDok2.Text & "." & pk.txtDok3.Text
    End Function

    ' ---- Input Data > Pajak Keluaran ----

    <Fact>
    Public Sub OutputInvoiceIsAddedThroughTheList()
        Login()
        ' A second partner, so the picker's filtering by the typed name can be seen.
        TestDb.Exec("INSERT INTO ref_partner (npwp_partner, npwp_or_tin, nama_wp_partner) VALUES ('033333337333000', 0, 'CV LAIN')")
        Using ui As New UI(DialogResult.No, DialogResult.No)
            Dim main As New frmMain
            main.Show()
            Dim d = OpenList(main, "PK")
            Dim shown As New List(Of String)
            ' The input form is opened modally by d.btBaru below, so its handler is set up first.
            OnForm(Of frmInputPK)(ui, Sub(pk)
                Assert.Equal("Mar", pk.lbBln1.Text)
                pk.txtNamaWP.Text = "PEMBELI"
                PickPartner(ui, pk.Button1, shown)
                Assert.Equal("PT PEMBELI", pk.txtNamaWP.Text)
                pk.txtDok3.Text = "00000001" : pk.dtDok.Text = "10/03/2015"
                ' Amounts are typed with dots between thousands, as the forms show them.
                pk.txtDPP.Text = "1.000.000" : pk.txtPPN.Text = "100.000"
                pk.btnSimpan.PerformClick()
            End Sub)
            d.btBaru.PerformClick()
            Assert.Equal({"PT PEMBELI"}, shown.ToArray)
            Assert.Equal("Data berhasil disimpan." & vbNewLine & vbNewLine & "Input lagi ?", ui.Messages.Single)
            ' Column 6 is the full document number. 010, 000 and the year digits 15 are already in
            ' the form, and only the serial was typed.
            Assert.Equal({"010.000-15.00000001"}, Rows(d.dg, 6))
            ' Column 3 is the formatted NPWP and column 8 the formatted DPP.
            Assert.Equal("02.222.222.8-222.000|1.000.000", d.dg.Rows(0).Cells(3).Value & "|" & d.dg.Rows(0).Cells(8).Value)
            ' The database keeps the bare 15-digit NPWP and DPP as the number 1000000.
            Assert.Equal(Buyer, TestDb.Scalar("SELECT npwp FROM trx_bukti_potong WHERE no_dok = '010.000-15.00000001' AND masa_bln1 = 3 AND dpp = 1000000"))

            ' Posting gets the list's period; leaving after a change asks to post again.
            Dim posting As String = ""
            ' Reads the period frmPosting opens with: Mar, Mar, 2015 and revision 0 give
            ' "MarMar20150".
            OnForm(Of frmPosting)(ui, Sub(p) posting = p.cbMasa1.Text & p.cbMasa2.Text & p.txtTh.Text & p.txtRev.Text)
            d.btPosting.PerformClick()
            Assert.Equal("MarMar20150", posting)
            ' Leaving after the invoice was added asks whether to post again, and the list is
            ' closed afterwards.
            d.btKeluar.PerformClick()
            Assert.Equal("Apakah Anda akan lakukan Posting ulang ?", ui.Messages.Last)
            Assert.True(d.IsDisposed)
            main.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub ListIsFilteredChangedAndDeleted()
        Login()
        AddRow("PK", 5, 1, "PT PEMBELI", "010.000-15.00000001", "2015-03-10", 1000000)
        AddRow("PK", 5, 1, "CV LAIN", "010.000-15.00000002", "2015-03-12", 2000000)
        AddRow("PK", 5, 1, "PT APRIL", "010.000-15.00000003", "2015-04-01", 3000000)
        ' The third row is moved to April, so the March list shows only the first two rows.
        TestDb.Exec("UPDATE trx_bukti_potong SET masa_bln1 = 4, masa_bln2 = 4 WHERE nama = 'PT APRIL'")
        Using ui As New UI(DialogResult.OK, DialogResult.Yes)
            Dim main As New frmMain
            main.Show()
            Dim d = OpenList(main, "PK")
            Assert.Equal({"PT PEMBELI", "CV LAIN"}, Rows(d.dg, 2))
            d.btFilter.PerformClick()
            ' The filter date is dd/MM/yyyy text, yet it matches the row stored as 2015-03-12, so
            ' it is compared as a date.
            d.txtFTglDok.Text = "12/03/2015"
            d.btFilterGo.PerformClick()
            Assert.Equal({"CV LAIN"}, Rows(d.dg, 2))
            ' The date filter is cleared first. Lowercase "pembeli" still finds PT PEMBELI, so the
            ' name filter ignores case.
            d.txtFTglDok.Text = "" : d.txtFWP.Text = "pembeli"
            d.btFilterGo.PerformClick()
            Assert.Equal({"PT PEMBELI"}, Rows(d.dg, 2))

            ' One row ticked: change it.
            d.chkAll.Checked = True
            Dim loaded As String = ""
            OnForm(Of frmInputPK)(ui, Sub(pk)
                loaded = pk.Text & "|" & pk.txtNPWP.Text & "|" & pk.txtNamaWP.Text & "|" & DocNo(pk) & "|" & pk.dtDok.Text
                pk.txtDPP.Text = "1.500.000" : pk.txtPPN.Text = "150.000"
                pk.btnSimpan.PerformClick()
            End Sub)
            d.btUbah.PerformClick()
            ' The edit form is titled for editing and loads the row: formatted NPWP, the number
            ' split into four boxes, and the date as dd/MM/yyyy.
            Assert.Equal("Edit Faktur Pajak Keluaran|02.222.222.8-222.000|PT PEMBELI|010.000-15.00000001|10/03/2015", loaded)
            Assert.Equal("1.500.000", d.dg.Rows(0).Cells(8).Value)
            ' The saved PPN is 150000, from the typed "150.000".
            Assert.Equal(150000.0, CDbl(TestDb.Scalar("SELECT ppn FROM trx_bukti_potong WHERE nama = 'PT PEMBELI'")))

            ' All rows of the period ticked: no change, delete them (only that period's).
            d.btTampil.PerformClick()
            ' Unticking first makes the re-tick take effect on the reloaded rows. With two rows
            ' ticked, btUbah is disabled.
            d.chkAll.Checked = False : d.chkAll.Checked = True
            Assert.False(d.btUbah.Enabled)
            d.btHapus.PerformClick()
            Assert.Equal("2 record berhasil dihapus.", ui.Messages.Last)
            Assert.Equal(0, d.dg.Rows.Count)
            ' Only the April row remains, since the delete was limited to March.
            Assert.Equal("PT APRIL", TestDb.Scalar("SELECT nama FROM trx_bukti_potong"))
            main.Dispose()
        End Using
    End Sub

    ''' <summary>An NPWP not in ref_partner opens frmInputPartner; the partner entered there is used,
    ''' also where the machine's culture groups digits with commas.</summary>
    <Theory>
    <InlineData("id-ID")>
    <InlineData("en-GB")>
    Public Sub UnknownPartnerIsEnteredOnTheSpot(ByVal culture As String)
        Login()
        ' The culture is switched after Login and restored once the form has closed, before the
        ' assertions.
        Dim before = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
        Using ui As New UI
            Dim main As New frmMain
            main.Show()
            Dim d = OpenList(main, "PK")
            Dim partner As String = "", name As String = ""
            OnForm(Of frmInputPK)(ui, Sub(pk)
                ' Nested registration: frmInputPartner opens while frmInputPK is showing, once the
                ' unknown NPWP is entered.
                OnForm(Of frmInputPartner)(ui, Sub(ip)
                    partner = ip.txtNPWP.Text
                    ip.txtNMWP.Text = "CV BARU" : ip.txtAlamat.Text = "JL BARU"
                    ip.btSimpan.PerformClick()
                End Sub)
                ' Activating the form and moving focus from txtNPWP to txtDPP makes the NPWP be
                ' looked up. 033333337333000 is not in ref_partner here, so frmInputPartner opens
                ' inside this handler.
                pk.Activate()
                pk.txtNPWP.Focus()
                pk.txtNPWP.Text = "033333337333000"
                pk.txtDPP.Focus()
                ' The name entered in frmInputPartner is carried back into the PK form.
                name = pk.txtNamaWP.Text
            End Sub)
            d.btBaru.PerformClick()
            Threading.Thread.CurrentThread.CurrentCulture = before
            ' frmInputPartner receives the NPWP already formatted, in both cultures.
            Assert.Equal("03.333.333.7-333.000|CV BARU", partner & "|" & name)
            Assert.Equal("JL BARU", TestDb.Scalar("SELECT alamat_partner FROM ref_partner WHERE npwp_partner = '033333337333000' AND npwp_or_tin = 0"))
            main.Dispose()
        End Using
    End Sub

    ' ---- Input Data > Daftar Pengembalian BKP dan Pembatalan JKP ----

    <Fact>
    Public Sub ReturnIsAddedThroughTheList()
        Login()
        ' An earlier return row. Its ket holds the returned invoice's number and its dpp is
        ' negative.
        AddRow("PM", 2, 4, "CV LAMA", "RET-000", "2015-03-02", -500000, "010.000-15.00000009")
        Using ui As New UI(DialogResult.No)
            Dim main As New frmMain
            main.Show()
            Dim d = OpenList(main, "PM")
            Assert.Equal("Daftar Pengembalian BKP Dan Pembatalan JKP", d.Text)
            OnForm(Of frmInputPM)(ui, Sub(pm)
                ' The PM input form opens with document type 4.
                Assert.Equal("4", pm.txtDok.Text)
                PickPartner(ui, pm.Button1)
                pm.txtDokLain.Text = "RET-001"
                ' The four dokC boxes name the returned invoice; it is saved joined into ket, not
                ' into no_dok.
                pm.dokC0.Text = "010" : pm.dokC1.Text = "000" : pm.dokC2.Text = "15" : pm.dokC3.Text = "00000001"
                pm.dtDok.Text = "15/03/2015"
                ' Negative amounts are typed in parentheses, as the list shows them.
                pm.txtDPP.Text = "(1.000.000)" : pm.txtPPN.Text = "(100.000)"
                pm.btnSimpan.PerformClick()
            End Sub)
            d.btBaru.PerformClick()
            Assert.Equal({"CV LAMA", "PT PEMBELI"}, Rows(d.dg, 2))
            Assert.Equal({"RET-000", "RET-001"}, Rows(d.dg, 6))
            Assert.Equal("(1.000.000)", d.dg.Rows(1).Cells(8).Value)
            ' The row is stored with dpp -1000000, type PM, transaction 2 and document 4.
            Assert.Equal("010.000-15.00000001", TestDb.Scalar("SELECT ket FROM trx_bukti_potong WHERE no_dok = 'RET-001' AND jns_trans = 'PM' AND id_trans = 2 AND jns_dok = 4 AND dpp = -1000000"))
            main.Dispose()
        End Using
    End Sub

    ' ---- SPT > Lampiran > 1111 A DM / 1111 R DM ----

    <Fact>
    Public Sub AttachmentListsShowThePostedRowsOfTheOpenSpt()
        Login()
        TestDb.Exec("INSERT INTO trx_header_spt (masa_bln1, masa_bln2, masa_thn, th_bk1, th_bk2, rev) VALUES (3, 3, 2015, 1, 12, 0)")
        ' The attachment lists read the open SPT from V_ID_SPT_OPEN, set here to the new header's
        ' id as text.
        V_ID_SPT_OPEN = TestDb.Scalar("SELECT MAX(id) FROM trx_header_spt").ToString
        AddRow("PK", 5, 1, "PT PEMBELI", "010.000-15.00000001", "2015-03-10", 1000000, "", 1)
        AddRow("PK", 5, 1, "CV LAIN", "010.000-15.00000002", "2015-03-11", 2000000, "", 1)
        ' Not posted (fg_posting 0), so it must not appear in the attachment.
        AddRow("PK", 5, 1, "BELUM POSTING", "010.000-15.00000003", "2015-03-12", 4000000, "", 0)
        AddRow("PM", 2, 4, "PT PEMBELI", "RET-1", "2015-03-20", -300000, "010.000-15.00000009", 1)
        Using ui As New UI
            ' frmLampDaftar prints into frmMain's own instance, the one the program starts.
            Dim main As frmMain = Global.eSPT._1111DM.My.MyProject.Forms.frmMain
            main.Show()
            main.Lampiran1111ADMToolStripMenuItem.PerformClick()
            Dim a = main.MdiChildren.OfType(Of frmLampDaftar).Last
            ' Only the two posted PK rows show. Totals are 1.000.000 + 2.000.000 = 3.000.000 and
            ' PPN 300.000, with the unposted 4.000.000 left out.
            Assert.Equal("Mar s.d Mar - 2015", a.lbMsPjk.Text)
            Assert.Equal({"PT PEMBELI", "CV LAIN"}, Rows(a.dg, 1))
            ' The attachment shows dates as dd-MM-yyyy.
            Assert.Equal({"10-03-2015", "11-03-2015"}, Rows(a.dg, 4))
            Assert.Equal("3.000.000|300.000", a.txtJum1.Text & "|" & a.txtJum2.Text)

            main.Lampiran1111RDMToolStripMenuItem.PerformClick()
            Dim r = main.MdiChildren.OfType(Of frmLampDaftar).Last
            Assert.Equal("FORMULIR 1111 R DM", r.Text)
            ' Form R lists the posted PM row: its number in column 3, the returned invoice from
            ' ket in column 8, and the negative total in parentheses.
            Assert.Equal({"RET-1"}, Rows(r.dg, 3))
            Assert.Equal({"010.000-15.00000009"}, Rows(r.dg, 8))
            Assert.Equal("(300.000)", r.txtJum1.Text)

            a.btCetak.PerformClick()
            ' Printing opens the report container as a maximized MDI child of the same frmMain.
            Assert.Equal(FormWindowState.Maximized, main.MdiChildren.OfType(Of frmReportContainerCry).Single.WindowState)
            main.Dispose()
        End Using
    End Sub

    ' ---- Tools > Referensi > Nomor Faktur ----

    <Fact>
    Public Sub CountersGiveTheNextInvoiceNumber()
        ' Automatic numbering, so the serial comes from the trx_fp_counter counters.
        Login(autoNum:=True)
        Using ui As New UI(DialogResult.OK, DialogResult.No)
            Dim main As New frmMain
            main.Show()
            Dim before As String = ""
            OnForm(Of frmRefFaktur)(ui, Sub(f)
                ' The shipped counters are 1 and 1. They are set to 41 for ordinary invoices and 7
                ' for the passport series.
                before = f.txtNoFaktur.Text & "/" & f.txtNoPaspor.Text
                f.txtNoFaktur.Text = "41" : f.txtNoPaspor.Text = "7"
                f.btSimpan.PerformClick()
            End Sub)
            main.NomorFakturToolStripMenuItem.PerformClick()
            Assert.Equal("1/1", before)
            Assert.Equal("Data berhasil disimpan.", ui.Messages(0))

            Dim d = OpenList(main, "PK")
            Dim numbers As New List(Of String)
            OnForm(Of frmInputPK)(ui, Sub(pk)
                ' The serial is filled from counter 41 and cannot be edited, hence the trailing
                ' True.
                numbers.Add(DocNo(pk) & pk.txtDok3.ReadOnly)
                ' Transaction detail 6 with chkTin ticked switches to the 060 prefix and counter
                ' 7.
                pk.txtDtlTrans.Text = "6" : pk.chkTin.Checked = True
                numbers.Add(DocNo(pk))
                ' Unticking chkTin keeps the 060 prefix but takes the serial from counter 41
                ' again; the saved number is 060.000-15.00000041.
                pk.chkTin.Checked = False
                PickPartner(ui, pk.Button1)
                pk.dtDok.Text = "10/03/2015"
                pk.txtDPP.Text = "1.000.000" : pk.txtPPN.Text = "100.000"
                pk.btnSimpan.PerformClick()
            End Sub)
            d.btBaru.PerformClick()
            Assert.Equal({"010.000-15.00000041True", "060.000-15.00000007"}, numbers.ToArray)
            Assert.Equal({"060.000-15.00000041"}, Rows(d.dg, 6))
            ' Saving moved the jns_fk 1 counter from 41 to 42; the jns_fk 6 counter stays at 7.
            Assert.Equal(42, CInt(TestDb.Scalar("SELECT counter FROM trx_fp_counter WHERE jns_fk = 1")))
            Assert.Equal(7, CInt(TestDb.Scalar("SELECT counter FROM trx_fp_counter WHERE jns_fk = 6")))
            main.Dispose()
        End Using
    End Sub

    ' ---- Tools > Referensi > Batasan VAT Refund ----

    <Fact>
    Public Sub VatRefundLimitIsSetAndChecked()
        Login()
        TestDb.Exec("INSERT INTO ref_partner (npwp_partner, npwp_or_tin, nama_wp_partner) VALUES ('A1234567', 1, 'JOHN TOURIST')")
        Using ui As New UI(DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.No)
            Dim main As New frmMain
            main.Show()
            Dim shown As String = ""
            OnForm(Of frmRefVAT)(ui, Sub(f)
                ' The form shows the shipped limit 500.000; dots are stripped before comparing.
                shown = f.txtVAT.Text
                f.txtVAT.Text = "750.000"
                f.btSimpan.PerformClick()
            End Sub)
            main.LampiranInduk1111ToolStripMenuItem.PerformClick()
            Assert.Equal("500000", Replace(shown, ".", ""))
            ' The new limit is stored in ref_tarif.tarif_vat and loaded into V_VAT_REFUND.
            Assert.Equal(750000.0, CDbl(TestDb.Scalar("SELECT tarif_vat FROM ref_tarif")))
            Assert.Equal(750000.0, V_VAT_REFUND)

            ' An invoice to a passport holder needs at least that much PPN.
            Dim d = OpenList(main, "PK")
            OnForm(Of frmInputPK)(ui, Sub(pk)
                pk.txtDtlTrans.Text = "6" : pk.chkTin.Checked = True
                PickPartner(ui, pk.Button1)
                ' Picking with chkTin ticked fills the passport number into txtTin.
                Assert.Equal("A1234567", pk.txtTin.Text)
                pk.txtDok3.Text = "00000001" : pk.dtDok.Text = "10/03/2015"
                pk.txtDPP.Text = "7.000.000" : pk.txtPPN.Text = ""
                ' An empty PPN is refused.
                pk.btnSimpan.PerformClick()
                ' 700.000 is below the 750.000 limit and is refused; 750.000 then passes, so the
                ' limit itself is allowed.
                pk.txtPPN.Text = "700.000"
                pk.btnSimpan.PerformClick()
                pk.txtDPP.Text = "7.500.000" : pk.txtPPN.Text = "750.000"
                pk.btnSimpan.PerformClick()
            End Sub)
            d.btBaru.PerformClick()
            ' The first message comes from saving the limit in frmRefVAT, so it is skipped.
            Assert.Equal({"PPN tidak boleh kosong.", "PPN untuk VAT Refund minimal Rp. 750.000"}, ui.Messages.Skip(1).Take(2))
            Assert.Equal({"060.000-15.00000001"}, Rows(d.dg, 6))
            Assert.Equal("A1234567", d.dg.Rows(0).Cells(3).Value)
            main.Dispose()
        End Using
    End Sub

    ' ---- The checks of the faktur class ----

    ''' <summary>frmInputPK asks about an earlier date and refuses a later one, a recorded serial
    ''' number and year digits after the period.</summary>
    <Fact>
    Public Sub InputFormRefusesDuplicateNumberAndLateDate()
        Login()
        AddRow("PK", 5, 1, "PT PEMBELI", "010.000-15.00000001", "2015-03-10", 1000000)
        Using ui As New UI(DialogResult.Cancel, DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.No)
            Dim main As New frmMain
            main.Show()
            Dim d = OpenList(main, "PK")
            OnForm(Of frmInputPK)(ui, Sub(pk)
                PickPartner(ui, pk.Button1)
                pk.txtDPP.Text = "2.000.000" : pk.txtPPN.Text = "200.000"
                pk.txtDok3.Text = "00000002" : pk.dtDok.Text = "28/02/2015"
                ' 28/02/2015 lies before March, so the form asks for confirmation; it is declined
                ' and nothing is saved.
                pk.btnSimpan.PerformClick()
                ' 01/04/2015 lies after the period and is refused outright.
                pk.dtDok.Text = "01/04/2015"
                pk.btnSimpan.PerformClick()
                ' Serial 00000001 is already recorded for this period and is refused.
                pk.dtDok.Text = "11/03/2015" : pk.txtDok3.Text = "00000001"
                pk.btnSimpan.PerformClick()
                ' Year digits 17 exceed the 2015 period's 15 and are refused; 15 with serial
                ' 00000002 is then saved.
                pk.txtDok2.Text = "17" : pk.txtDok3.Text = "00000002"
                pk.btnSimpan.PerformClick()
                pk.txtDok2.Text = "15"
                pk.btnSimpan.PerformClick()
            End Sub)
            d.btBaru.PerformClick()
            Assert.Equal({"Tanggal Dokumen (28/02/2015) tidak sesuai dengan Masa Pajak" & vbCrLf & "Anda yakin akan menyimpan dokumen ini ?",
                          "Tanggal Dokumen (01/04/2015) tidak boleh melewati masa pelaporan.",
                          "Nomor Seri Faktur sudah pernah direkam.",
                          "Digit Tahun Faktur tidak boleh lebih besar dari tahun pelaporan.",
                          "Data berhasil disimpan." & vbNewLine & vbNewLine & "Input lagi ?"}, ui.Messages.ToArray)
            Assert.Equal({"010.000-15.00000001", "010.000-15.00000002"}, Rows(d.dg, 6))
            main.Dispose()
        End Using
    End Sub

    ''' <summary>A replacement invoice (document 5) must name an invoice of the same period; that one
    ''' keeps its row with no amounts and the replacement points at it.</summary>
    <Fact>
    Public Sub ReplacementInvoiceReplacesARecordedOne()
        Login()
        AddRow("PK", 5, 1, "PT PEMBELI", "010.000-15.00000001", "2015-03-10", 1000000)
        Using ui As New UI(DialogResult.OK, DialogResult.No)
            Dim main As New frmMain
            main.Show()
            Dim d = OpenList(main, "PK")
            OnForm(Of frmInputPK)(ui, Sub(pk)
                ' Document type 5 is a replacement, which needs the number of the replaced invoice
                ' in the dokC boxes.
                pk.txtDok.Text = "5"
                PickPartner(ui, pk.Button1)
                pk.txtDok3.Text = "00000002"
                ' No invoice 00000009 is recorded, so the first save is refused; 00000001 is then
                ' accepted.
                pk.dokC0.Text = "010" : pk.dokC1.Text = "000" : pk.dokC2.Text = "15" : pk.dokC3.Text = "00000009"
                pk.dtDok.Text = "20/03/2015"
                pk.txtDPP.Text = "2.000.000" : pk.txtPPN.Text = "200.000"
                pk.btnSimpan.PerformClick()
                pk.dokC3.Text = "00000001"
                pk.btnSimpan.PerformClick()
            End Sub)
            d.btBaru.PerformClick()
            Assert.Equal("Nomor Dokumen yang diganti/retur tidak terdaftar.", ui.Messages(0))
            ' The replacement is saved with the prefix 011 instead of 010.
            Assert.Equal({"010.000-15.00000001", "011.000-15.00000002"}, Rows(d.dg, 6))
            ' The replaced invoice keeps its row, but its DPP now shows 0.
            Assert.Equal({"0", "2.000.000"}, Rows(d.dg, 8))
            ' id_edit of the replacement holds the replaced row's id, and its ket holds the
            ' replaced number.
            Assert.Equal(TestDb.Scalar("SELECT id FROM trx_bukti_potong WHERE no_dok = '010.000-15.00000001'"),
                         TestDb.Scalar("SELECT id_edit FROM trx_bukti_potong WHERE no_dok = '011.000-15.00000002' AND ket = '010.000-15.00000001'"))
            main.Dispose()
        End Using
    End Sub

    ''' <summary>The number and date rules of the faktur class that the import shares.</summary>
    <Fact>
    Public Sub InvoiceNumberRules()
        Login()
        AddRow("PK", 5, 1, "PT PEMBELI", "010.000-15.00000001", "2015-03-10", 1000000)
        Dim fk As New faktur, msg As String = ""
        ' The accepted shape is three digits, a dot, three digits, a dash, two digits, a dot and
        ' eight digits. A seven-digit serial, a two-digit prefix and a dot in place of the dash
        ' are each refused.
        Assert.True(fk.validasiFakturBaru("010.000-15.00000001"))
        Assert.False(fk.validasiFakturBaru("010.000-15.0000001"))
        Assert.False(fk.validasiFakturBaru("10.000-15.00000001"))
        Assert.False(fk.validasiFakturBaru("010.000.15.00000001"))
        ' Year digits 13 are two years before 2015 and refused, and so is serial 00000000; 14, one
        ' year back, passes.
        Assert.False(fk.validasiDigitFaktur(msg, "010.000-13.00000001", "2015"))
        Assert.Equal("Digit Tahun Faktur tidak boleh lebih dari 1 tahun pelaporan : 010.000-13.00000001", msg)
        Assert.False(fk.validasiDigitFaktur(msg, "010.000-15.00000000", "2015"))
        Assert.True(fk.validasiDigitFaktur(msg, "010.000-14.00000001", "2015"))

        ' The same serial under another code is a duplicate; the passport series (06) is its own.
        Dim masa(5) As String
        ' Prefix 020 with the recorded serial 15.00000001 still counts as existing. masa gets that
        ' row's period, 3, 3, 2015, 0.
        Assert.True(fk.noDokPKExist(masa, "020.000-15.00000001"))
        Assert.Equal({"3", "3", "2015", "0"}, masa.Take(4).ToArray)
        ' With "06" the lookup stays within the passport series, where nothing is recorded.
        Assert.False(fk.noDokPKExist(masa, "060.000-15.00000001", True, False, "06"))
        ' A replaced invoice is looked for in the given period only.
        Dim other() As String = {"4", "4", "2015", "0"}, same() As String = {"3", "3", "2015", "0"}
        Assert.False(fk.noDokPKExist(other, "010.000-15.00000001", True, True))
        Assert.True(fk.noDokPKExist(same, "010.000-15.00000001", True, True))
        ' On a match, the fifth element of the period array receives the replaced row's id.
        Assert.Equal(TestDb.Scalar("SELECT id FROM trx_bukti_potong").ToString, same(4))

        ' Only a cancelled invoice, or a replacement in a revision, may be dated after the period.
        Assert.True(fk.validasiTglPK(msg, "05/04/2015", "3", "3", "2015", "4", "0"))
        Assert.True(fk.validasiTglPK(msg, "05/04/2015", "3", "3", "2015", "5", "1"))
        Assert.False(fk.validasiTglPK(msg, "05/04/2015", "3", "3", "2015", "5", "0"))
        Assert.False(fk.validasiTglPK(msg, "05/01/2016", "3", "3", "2015", "1", "0"))
    End Sub
End Class
