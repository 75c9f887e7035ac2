Imports System.IO

''' <summary>
''' The partners of ref_partner, listed, added and changed, and imported from a CSV file
''' or from a database file of the 1107 program.
''' </summary>
Public Class PartnerTests

    ' Answers the OpenFileDialog that btBrowse opens with the file given.
    Private Shared Sub PickFile(ByVal ui As UI, ByVal file As String)
        ui.OnDialog(Sub(d)
                        ' The file name box is found as the first ComboBox with empty text, and
                        ' the confirm button by its "Open" caption, among the dialog's top-level
                        ' controls.
                        Dim name As ComboBox = d.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "")
                        Dim open As Button = d.Controls.OfType(Of Button).First(Function(b) b.Text = "Open")
                        ' Posted so that the typing and the click happen inside the dialog's modal
                        ' loop, after it has opened.
                        d.BeginInvoke(New Action(Sub()
                                                     name.Text = file
                                                     open.PerformClick()
                                                 End Sub))
                    End Sub)
    End Sub

    ' Runs an action on the next modal form once it has opened, and closes the form if the action left it open.
    Private Shared Sub OnForm(Of T As Form)(ByVal ui As UI, ByVal act As Action(Of T))
        ' The action is posted to run inside the modal form's loop, just as in LoginTests.Steps.
        ui.OnDialog(Sub(d) d.BeginInvoke(New Action(Sub()
                                                        act(CType(d, T))
                                                        ' If the action leaves the form open, for example
                                                        ' after a refused save, closing it lets the caller's
                                                        ' ShowDialog return instead of waiting.
                                                        If Not d.IsDisposed AndAlso d.Visible Then d.Close()
                                                    End Sub)))
    End Sub

    Private Shared Function Partner(ByVal col As String, ByVal nomor As String) As Object
        ' Looks the partner up by npwp_partner, which holds the bare number: the digits of an NPWP
        ' without dots or dash, or the passport number as typed.
        Return TestDb.Scalar("SELECT " & col & " FROM ref_partner WHERE npwp_partner = '" & nomor & "'")
    End Function

    <Fact>
    Public Sub PartnerAddedAndChangedFromTheList()
        TestDb.Make()
        Using ui As New UI
            ' Tools > Referensi > Lawan Transaksi
            Dim l As New frmListPartner
            l.Show()
            Assert.Equal(0, l.dg.Rows.Count)
            OnForm(Of frmInputPartnerDetail)(ui, Sub(f)
                                                    f.txtTin.Text = "A1234567" : f.txtNMWP.Text = "John Smith"
                                                    f.txtAlamat.Text = "Jl. Sudirman 1" : f.txtKdPos.Text = "12190" : f.txtTelp.Text = "021555"
                                                    f.btSimpan.PerformClick()
                                                End Sub)
            ' Adds a passport partner. The list shows the number in column 1 and the type label
            ' "Turis Asing" in column 6.
            l.btTambahPaspor.PerformClick()
            Assert.Equal(1, l.dg.Rows.Count)
            Assert.Equal("A1234567", l.dg.Rows(0).Cells(1).Value)
            Assert.Equal("Turis Asing", l.dg.Rows(0).Cells(6).Value)

            OnForm(Of frmInputPartnerDetail)(ui, Sub(f)
                                                    Assert.Equal("John Smith", f.txtNMWP.Text)
                                                    ' When a partner is changed, its number is
                                                    ' read-only, so the row's key stays the same and
                                                    ' only the address is edited.
                                                    Assert.True(f.txtTin.ReadOnly)
                                                    f.txtAlamat.Text = "Jl. Thamrin 2"
                                                    f.btSimpan.PerformClick()
                                                End Sub)
            l.btUbah.PerformClick()
            Assert.Equal("Jl. Thamrin 2", l.dg.Rows(0).Cells(3).Value)
            ' The postal code entered when the partner was added survives a change that only
            ' touches the address.
            Assert.Equal("12190", Partner("kode_pos_partner", "A1234567"))

            OnForm(Of frmInputPartnerDetail)(ui, Sub(f)
                                                    ' An NPWP is entered in two formatted parts. The
                                                    ' list shows them joined with a dash, while the
                                                    ' table keeps the 15 digits with npwp_or_tin 0,
                                                    ' against 1 for a passport.
                                                    f.txtNPWP1.Text = "01.234.567.4" : f.txtNPWP2.Text = "901.000" : f.txtNMWP.Text = "PT Satu"
                                                    f.btSimpan.PerformClick()
                                                End Sub)
            l.btTambahNPWP.PerformClick()
            ' All three saves, the two adds and the change, show the same message.
            Assert.Equal({"Data berhasil disimpan.", "Data berhasil disimpan.", "Data berhasil disimpan."}, ui.Messages)
            Assert.Equal(2, l.dg.Rows.Count)
            Assert.Equal("01.234.567.4-901.000", l.dg.Rows(1).Cells(1).Value)
            Assert.Equal(0L, CLng(Partner("npwp_or_tin", "012345674901000")))
            l.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PartnerNumberAddedTwiceIsRefused()
        TestDb.Make()
        ' The row is inserted straight into the table, so the form's add meets a number that is
        ' already stored.
        TestDb.Exec("INSERT INTO ref_partner (npwp_partner, npwp_or_tin, nama_wp_partner) VALUES ('012345674901000', 0, 'PT Satu')")
        Using ui As New UI
            Dim l As New frmListPartner
            l.Show()
            OnForm(Of frmInputPartnerDetail)(ui, Sub(f)
                                                    f.txtNPWP1.Text = "01.234.567.4" : f.txtNPWP2.Text = "901.000" : f.txtNMWP.Text = "PT Dua"
                                                    f.btSimpan.PerformClick()
                                                End Sub)
            l.btTambahNPWP.PerformClick()
            ' The duplicate add saves nothing. The count and name checked afterwards show the
            ' existing row is neither doubled nor overwritten.
            Assert.Equal("Tidak ada data yang tersimpan.", ui.Messages.Last)
            l.Close()
        End Using
        Assert.Equal(1L, CLng(TestDb.Scalar("SELECT COUNT(*) FROM ref_partner")))
        Assert.Equal("PT Satu", Partner("nama_wp_partner", "012345674901000"))
    End Sub

    <Fact>
    Public Sub PartnersImportedFromCsvAndFromA1107Database()
        TestDb.Make()
        ' A fresh file name for each run keeps runs from sharing a file.
        Dim csv As String = Path.Combine(Path.GetTempPath(), "partner-" & Guid.NewGuid.ToString("N") & ".csv")
        ' A header line, then semicolon-separated rows. JENIS 1 marks a passport and 0 an NPWP;
        ' the last row's five-digit number is refused while loading.
        File.WriteAllLines(csv, {"NPWP;NAMA;ALAMAT;TELEPON;KODE POS;JENIS",
                                 "A1234567;John Smith;Jl. Sudirman 1;021555;12190;1",
                                 "012345674901000;PT Dua;Jl. B 2;021888;10110;0",
                                 "12345;Salah;;;;0"})
        Dim mdb As String = Path.Combine(Path.GetTempPath(), "db1107-" & Guid.NewGuid.ToString("N") & ".mdb")
        ' The 1107 file is made as an SQLite file through ATTACH. The .mdb name and the
        ' partner_info table are what the import opens, and DETACH releases the file before the
        ' form reads it.
        TestDb.Exec("ATTACH DATABASE '" & mdb & "' AS db1107; " &
                    "CREATE TABLE db1107.partner_info (npwp_partner TEXT, nama_wp_partner TEXT, alamat_partner TEXT, telepon_partner TEXT, kode_pos_partner TEXT); " &
                    "INSERT INTO db1107.partner_info (npwp_partner, nama_wp_partner, alamat_partner, telepon_partner, kode_pos_partner) VALUES ('012345674901000', 'PT Satu', NULL, '021777', '10110'); " &
                    "DETACH DATABASE db1107")
        Using ui As New UI
            ' Tools > Import Data > Lawan Transaksi
            Dim f As New frmImportPartner
            f.Show()
            PickFile(ui, csv)
            f.btBrowse.PerformClick()
            ' Two rows load and the refused row appears in dgErr, with its reason in column 2.
            Assert.Equal(2, f.dgLoad.Rows.Count)
            Assert.Equal("Format NPWP salah : 12345", f.dgErr.Rows(0).Cells(2).Value)
            f.btImport.PerformClick()
            Assert.Equal("021555", Partner("telepon_partner", "A1234567"))
            Assert.Equal(1L, CLng(Partner("npwp_or_tin", "A1234567")))
            Assert.Equal("PT Dua", Partner("nama_wp_partner", "012345674901000"))

            ' Switches the source, so the next browse loads the database file instead of a CSV.
            f.ComboBox1.SelectedIndex = 1
            PickFile(ui, mdb)
            f.btBrowse.PerformClick()
            Assert.Equal("01.234.567.4-901.000", f.dgLoad.Rows(0).Cells(1).Value)
            f.btImport.PerformClick()
            ' The number already imported from the CSV now carries the 1107 name, so an import
            ' updates an existing partner instead of adding a second one.
            Assert.Equal("PT Satu", Partner("nama_wp_partner", "012345674901000"))
            ' The NULL address from the 1107 table is stored as an empty string.
            Assert.Equal("", Partner("alamat_partner", "012345674901000"))
            ' Each load reports what it read and each import reports its result. The CSV load
            ' counts 3 rows, the header excluded, while its import counts 2 because the refused
            ' row is left out. The result title says CSV for the database import as well.
            Assert.Equal({"Jumlah Data : 3 baris", "Hasil Import CSV Lawan Transaksi : " & vbCrLf & "Jumlah Data = 2 baris" & vbCrLf & "Berhasil Load = 2 baris" & vbCrLf & "Gagal Load = 0 baris",
                          "Jumlah Data : 1 record", "Hasil Import CSV Lawan Transaksi : " & vbCrLf & "Jumlah Data = 1 baris" & vbCrLf & "Berhasil Load = 1 baris" & vbCrLf & "Gagal Load = 0 baris"}, ui.Messages)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PartnerImportedAgainIsUpdatedNotDoubled()
        TestDb.Make()
        TestDb.Exec("INSERT INTO ref_partner (npwp_partner, npwp_or_tin, nama_wp_partner, alamat_partner) VALUES ('A1234567', 1, 'John', 'Lama')")
        Dim csv As String = Path.Combine(Path.GetTempPath(), "partner-" & Guid.NewGuid.ToString("N") & ".csv")
        ' The first line is skipped whatever it holds, and only the one data row is read.
        File.WriteAllLines(csv, {"header", "A1234567;John Smith;Jl. Baru 3;021555;12190;1"})
        Using ui As New UI
            Dim f As New frmImportPartner
            f.Show()
            PickFile(ui, csv)
            f.btBrowse.PerformClick()
            f.btImport.PerformClick()
            Assert.Equal(0, f.dgErr.Rows.Count)
            ' Still one row: the import replaced the name and address of the existing passport
            ' partner.
            Assert.Equal(1L, CLng(TestDb.Scalar("SELECT COUNT(*) FROM ref_partner")))
            Assert.Equal("Jl. Baru 3", Partner("alamat_partner", "A1234567"))
            Assert.Equal("John Smith", Partner("nama_wp_partner", "A1234567"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PastingLineRefusesABadLineAndABadNpwp()
        Dim cp As New csvPartner, errMsg As String = "", arr() As String = Nothing, errParsing As String = ""
        ' Refusals: too few fields, an NPWP with a letter, a 13-digit NPWP, an empty passport
        ' number, an empty name, and an unknown type 2.
        For Each c In {({"a;b;c", "Format CSV Lawan Transaksi tidak dikenali : a;b;c"}),
                       ({"01234567890100A;PT;;;;0", "Format NPWP salah : 01234567890100A"}),
                       ({"0123456789010;PT;;;;0", "Format NPWP salah : 0123456789010"}),
                       ({";Tanpa Paspor;;;;1", "Nomor Paspor tidak boleh kosong."}),
                       ({"A1;;;;;1", "Nama Lawan Transaksi tidak boleh KOSONG."}),
                       ({"A1;Nama;;;;2", "Jenis Lawan Transaksi tidak dikenali : 2"})}
            Assert.False(cp.pastingLine(errMsg, c(0), arr, errParsing))
            Assert.Equal(c(1), errParsing)
        Next
        Assert.True(cp.pastingLine(errMsg, "A1;Nama;Jl. A;021;10110;1", arr, errParsing))
        ' A line that is accepted fills nine slots. Slots 0 and 8 stay Nothing, slots 1 to 6 hold
        ' the six fields, and slot 7 holds the label of type 1, "Turis Asing".
        Assert.Equal({Nothing, "A1", "Nama", "Jl. A", "021", "10110", "1", "Turis Asing", Nothing}, arr)
    End Sub
End Class
