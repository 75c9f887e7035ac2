''' <summary>
''' The payment slips (trx_ssp) of the open SPT, and the induk that ssp keeps in step.
''' </summary>
Public Class SspTests

    ' A new database (PPN tariff 10 from ref_tarif at login) with an open SPT: header, induk and attachment rows.
    Private Shared Function OpenSpt() As String
        ' The SPT rows are written directly instead of posted; the 01/01/1990 dates are the value
        ' each slip kind returns to once it has no slip.
        TestDb.Make()
        TestDb.Exec("INSERT INTO trx_header_spt (masa_bln1, masa_bln2, masa_thn, th_bk1, th_bk2, rev) VALUES (3, 3, 2012, 1, 12, 0)")
        Dim id As String = TestDb.Scalar("SELECT MAX(id) FROM trx_header_spt").ToString
        TestDb.Exec("INSERT INTO trx_induk_dm (id_spt, iihtgl, iiictgl, ivftgl) VALUES (" & id & ", '01/01/1990', '01/01/1990', '01/01/1990')")
        TestDb.Exec("INSERT INTO trx_induk_lamp (id_spt) VALUES (" & id & ")")
        ' The slip forms and Induk find the SPT through this shared id.
        V_ID_SPT_OPEN = id
        Return id
    End Function

    Private Shared Function Induk(ByVal col As String) As Object
        ' One column of the open SPT's induk row; col goes straight into the SQL.
        Return TestDb.Scalar("SELECT " & col & " FROM trx_induk_dm WHERE id_spt = " & V_ID_SPT_OPEN)
    End Function

    Private Shared Sub Fill(ByVal f As frmInputSSP, ByVal map As String, ByVal jns As String, ByVal ntpn As String, ByVal jml As String, ByVal tgl As Date)
        ' Sets every field the save checks: tax account code, payment type, NTPN, amount as text
        ' (dot thousands accepted, as "1.000.000" shows) and date.
        f.txtKdMAP.Text = map : f.txtKdJnsByr.Text = jns : f.txtNTPN.Text = ntpn : f.txtJumBayar.Text = jml : f.dtTglSetor.Value = tgl
    End Sub

    <Fact>
    Public Sub SlipEnteredFromTheMenuThenChangedAndDeletedInTheList()
        OpenSpt()
        ' Answers in order: OK to the two saves, Yes to "Anda yakin ?", OK to the delete notice.
        Using ui As New UI(DialogResult.OK, DialogResult.OK, DialogResult.Yes, DialogResult.OK)
            ' SPT > Surat Setoran Pajak > SSP Atas Kegiatan Membangun Sendiri
            Dim d As New frmInputSSP
            ' "3" is the slip kind, False a new slip and "-1" no existing id; this kind fills the
            ' iiic columns.
            d.Show("3", False, "-1")
            Fill(d, "411211", "100", "ABCD1234EFGH5678", "1.000.000", New Date(2012, 3, 25))
            d.btSimpan.PerformClick()
            Assert.Equal({"Data berhasil disimpan."}, ui.Messages)
            Assert.Equal(1000000.0, CDbl(Induk("iiijmlb")))
            ' iiijmla is ten times iiijmlb, the tariff of 10 read at login: 1,000,000 gives
            ' 10,000,000.
            Assert.Equal(10000000.0, CDbl(Induk("iiijmla")))
            Assert.Equal("ABCD1234EFGH5678", Induk("iiicntpn"))
            Assert.Equal(New Date(2012, 3, 25), CDate(Induk("iiictgl")))
            ' The NTPN box is cleared after the save, ready for another slip.
            Assert.Equal("", d.txtNTPN.Text)
            d.Close()

            ' SPT > Surat Setoran Pajak > Daftar SSP: change the slip, then delete it
            Dim l As New frmDaftarSSP
            l.Show()
            Assert.Equal(1, l.dg.Rows.Count)
            Assert.Equal("1.000.000", l.dg.Rows(0).Cells(5).Value)
            Assert.Equal("25/03/2012", l.dg.Rows(0).Cells(6).Value)
            ' The edit dialog is filled at once and saved from a queued call, so the save runs on
            ' the shown form.
            ui.OnDialog(Sub(f)
                            Dim e As frmInputSSP = f
                            Assert.Equal("ABCD1234EFGH5678", e.txtNTPN.Text)
                            e.txtJumBayar.Text = "2500000"
                            e.BeginInvoke(New Action(Sub()
                                                         e.btSimpan.PerformClick()
                                                         If e.Visible Then e.Close()
                                                     End Sub))
                        End Sub)
            l.btUbah.PerformClick()
            Assert.Equal("2.500.000", l.dg.Rows(0).Cells(5).Value)
            Assert.Equal(2500000.0, CDbl(Induk("iiijmlb")))
            ' 2,500,000 times 10 = 25,000,000.
            Assert.Equal(25000000.0, CDbl(Induk("iiijmla")))

            l.btHapus.PerformClick()
            Assert.Equal({"Data berhasil disimpan.", "Data berhasil disimpan.", "Anda yakin ?", "Data berhasil dihapus."}, ui.Messages)
            Assert.Equal(0, l.dg.Rows.Count)
            Assert.Equal(0.0, CDbl(Induk("iiijmlb")))
            Assert.Equal(0.0, CDbl(Induk("iiijmla")))
            ' Deleting the only kind 3 slip clears its amounts and NTPN.
            Assert.Equal("", Induk("iiicntpn"))
            l.Close()
        End Using
    End Sub

    <Fact>
    Public Sub EmptyOrWrongFieldIsToldAndNotSaved()
        OpenSpt()
        Using ui As New UI
            Dim d As New frmInputSSP
            d.Show("1", False, "-1")
            Dim wrong() As Action = {Sub() d.txtKdMAP.Text = "",
                                     Sub() d.txtKdMAP.Text = "41121",
                                     Sub() d.txtKdJnsByr.Text = "1",
                                     Sub() d.txtNTPN.Text = "ABCD1234EFGH567",
                                     Sub() d.txtNTPN.Text = "ABCD1234EFGH56-8",
                                     Sub() d.txtJumBayar.Text = "0",
                                     Sub() d.txtJumBayar.Text = "1,5"}
            ' Each pass refills valid values and breaks exactly one field, so each message belongs
            ' to one fault: empty or five-digit code, one-digit payment type, 15-character or
            ' hyphenated NTPN, zero or comma amount.
            For Each w In wrong
                Fill(d, "411211", "100", "ABCD1234EFGH5678", "1000", New Date(2012, 3, 25))
                w()
                d.btSimpan.PerformClick()
            Next
            Assert.Equal({"Kode Akun Pajak harus 6 digit angka.", "Kode Akun Pajak harus 6 digit angka.",
                          "Kode Jenis Setoran harus 3 digit angka.", "NTPN harus 16 karakter huruf / angka.",
                          "NTPN harus 16 karakter huruf / angka.", "Jumlah Pembayaran harus angka lebih dari 0.",
                          "Jumlah Pembayaran harus angka lebih dari 0."}, ui.Messages)
            ' None of the seven attempts wrote a row.
            Assert.Equal(0L, CLng(TestDb.Scalar("SELECT COUNT(*) FROM trx_ssp")))
            d.Close()
        End Using
    End Sub

    <Fact>
    Public Sub IndukTakesTheLatestSlipOfEachKindAndCountsThem()
        Dim id As String = OpenSpt()
        Dim c As New ssp, errMsg As String = ""
        ' Each string holds the columns after id_spt: kind, code, payment type, NTPN, amount and
        ' date.
        For Each v In {"1, '411211', '100', 'NTPN1OLD00000000', 100, '01/03/2012'", "1, '411211', '100', 'NTPN1NEW00000000', 200, '20/03/2012'",
                       "2, '411221', '100', 'NTPN2ABC00000000', 300, '05/03/2012'",
                       "3, '411211', '200', 'NTPN3ABC00000000', 400, '07/03/2012'", "3, '411211', '200', 'NTPN3NEW00000000', 500, '09/03/2012'"}
            Assert.True(c.inputSSP(errMsg, False, id & ", " & v, "id_spt=" & id), errMsg)
        Next
        ' Kind 1's later slip (20/03 over 01/03) supplies the NTPN and date.
        Assert.Equal("NTPN1NEW00000000", Induk("iihntpn"))
        Assert.Equal(New Date(2012, 3, 20), CDate(Induk("iihtgl")))
        Assert.Equal("NTPN2ABC00000000", Induk("ivfntpn"))
        ' For kind 3, 09/03 wins over 07/03.
        Assert.Equal("NTPN3NEW00000000", Induk("iiicntpn"))
        ' Kind 3 amounts are summed: 400 + 500 = 900, and 900 times 10 = 9,000.
        Assert.Equal(900.0, CDbl(Induk("iiijmlb")))
        Assert.Equal(9000.0, CDbl(Induk("iiijmla")))
        ' Kinds 1 and 3 have four slips together and kind 2 has one, matching the second figures
        ' of opsi3 and opsi4.
        Assert.Equal("1,4", TestDb.Scalar("SELECT opsi3 FROM trx_induk_lamp"))
        Assert.Equal("1,1", TestDb.Scalar("SELECT opsi4 FROM trx_induk_lamp"))

        ' No slip left: every kind back to "no date", nothing counted.
        TestDb.Exec("DELETE FROM trx_ssp")
        ' updateSSPInduk reruns the refresh once the rows are gone.
        Assert.True(c.updateSSPInduk(errMsg, id), errMsg)
        Assert.Equal(New Date(1990, 1, 1), CDate(Induk("iihtgl")))
        Assert.Equal("", Induk("ivfntpn"))
        Assert.Equal(0.0, CDbl(Induk("iiijmlb")))
        Assert.Equal("0,0", TestDb.Scalar("SELECT opsi3 FROM trx_induk_lamp"))
    End Sub

    <Fact>
    Public Sub SlipIsTakenBackWhenTheIndukCannotBeUpdated()
        Dim id As String = OpenSpt()
        TestDb.Exec("INSERT INTO trx_ssp (id_spt, jns_ssp, kdmap, kd_jns_byr, ntpn, jumbayar, tglsetor) VALUES (" & id & ", 2, '411221', '100', 'NTPNLAMA00000000', 500, '05/03/2012')")
        ' Without trx_induk_lamp the induk update fails, so the save has to be undone.
        TestDb.Exec("DROP TABLE trx_induk_lamp")
        Using ui As New UI
            Dim d As New frmInputSSP
            d.Show("2", False, "-1")
            Fill(d, "411221", "100", "ABCD1234EFGH5678", "1000", New Date(2012, 3, 25))
            d.btSimpan.PerformClick()
            Assert.StartsWith("Save failed (save_ssp).", ui.Messages.Single)
            ' The earlier slip is still the only row.
            Assert.Equal(1L, CLng(TestDb.Scalar("SELECT COUNT(*) FROM trx_ssp")))
            d.Close()

            ' A slip that was changed gets its old values back.
            d = New frmInputSSP
            ' True with the slip's id edits that existing slip.
            d.Show("2", True, TestDb.Scalar("SELECT id FROM trx_ssp").ToString)
            d.txtJumBayar.Text = "2000"
            d.btSimpan.PerformClick()
            Assert.StartsWith("Save failed (save_ssp).", ui.Messages.Last)
            ' Amount and date are back to 500 and 05/03/2012.
            Assert.Equal(500.0, CDbl(TestDb.Scalar("SELECT jumbayar FROM trx_ssp WHERE ntpn = 'NTPNLAMA00000000'")))
            Assert.Equal(New Date(2012, 3, 5), CDate(TestDb.Scalar("SELECT tglsetor FROM trx_ssp")))
            d.Close()
        End Using
    End Sub
End Class
