Imports System.Globalization
Imports System.Threading

''' <summary>
''' Connect and log in (frmDbChoose, frmLogin), logout and Keluar, the profile
''' (frmProfile, frmKdKPP), users (frmTambahUser, frmPassword), frmInfo and the help.
''' </summary>
Public Class LoginTests
    Implements IDisposable

    ''' <summary>
    ''' The thread's culture, captured by the field initializer before the constructor body changes
    ''' it, so that Dispose can put it back after the test.
    ''' </summary>
    Private ReadOnly savedCulture As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' xUnit makes a new instance for each test, so every test here runs with Indonesian
        ' culture and the previous culture is restored once the test ends.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("id-ID")
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test. It closes the program's database, restores the culture,
    ''' and only then rethrows an exception caught inside a dialog step, so a failed step still
    ''' fails the test without leaving the database open or the culture changed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Passed only because F_CLOSE_DB takes it; what it holds afterwards is not checked.
        Dim errMsg As String = ""
        F_CLOSE_DB(errMsg)
        Thread.CurrentThread.CurrentCulture = savedCulture
        If failure IsNot Nothing Then Throw failure
    End Sub

    ' 012345674: the 9th digit is the check digit of the first 8.
    Private Const NPWP As String = "012345674901000"

    Private Shared Sub AddProfile()
        ' With a profile row present, a login goes straight to the main menus; without one, the
        ' first login opens frmProfile, as FirstLoginOpensTheProfileWhichSavesAndChangesTheKppCode
        ' relies on.
        TestDb.Exec("INSERT INTO ref_profile (npwp, nppkp, nama_wp_profile, th1, th2, flagppnbm, flagfaktur, flagpuku, flagku) " &
                    "VALUES ('" & NPWP & "', '" & NPWP & "', 'PT CONTOH', 1, 12, 0, 0, 0, 0)")
    End Sub

    ' frmMain shown and past its timer, with the database made but not yet chosen in the program.
    Private Shared Function StartMain(ByRef file As String) As frmMain
        ' The path comes back through the ByRef argument, so the caller can type it into
        ' frmDbChoose.
        file = TestDb.Make(login:=False)
        Dim f As New frmMain
        f.Show()
        ' Fails the test if the form hasn't become visible within 6000 ms.
        Assert.True(UI.WaitFor(Function() f.Visible, 6000))
        Return f
    End Function

    ' The steps run on the dialog once the UI's handler has returned, so that the message boxes
    ' and dialogs they open get answered too. A failure is kept for the test to rethrow.
    Private failure As Exception

    ''' <summary>
    ''' Each call registers one handler with ui.OnDialog, and the tests register them in the order
    ''' they expect the dialogs to open.
    ''' </summary>
    Private Sub Steps(ByVal ui As UI, ByVal act As Action(Of Form))
        ' BeginInvoke posts act to the dialog's message queue, so it runs inside the dialog's own
        ' modal loop once the dialog is up.
        ui.OnDialog(Sub(d) d.BeginInvoke(Sub()
                                             Try
                                                 act(d)
                                             Catch ex As Exception
                                                 ' Only the first exception is kept; later ones in
                                                 ' the same test are dropped.
                                                 If failure Is Nothing Then failure = ex
                                                 ' Closing the dialog ends its modal loop, so the
                                                 ' menu click that opened it returns instead of
                                                 ' waiting for input that will never come.
                                                 d.Close()
                                             End Try
                                         End Sub))
    End Sub

    ' Queues the answers for Program > Koneksi Database: the file in frmDbChoose, then the login.
    Private Sub QueueConnect(ByVal ui As UI, ByVal file As String, ByVal uname As String, ByVal pwd As String)
        ' Registered first because frmDbChoose opens before frmLogin; the login handler only runs
        ' once the file has been accepted.
        Steps(ui, Sub(d)
            Dim db = DirectCast(d, frmDbChoose)
            db.txtDbFile.Text = file
            db.btnOK.PerformClick()
        End Sub)
        Steps(ui, Sub(d)
            Dim l = DirectCast(d, frmLogin)
            l.usrName.Text = uname
            l.pwd.Text = pwd
            l.OK.PerformClick()
        End Sub)
    End Sub

    <Fact>
    Public Sub ConnectLogInAndLogOutThroughTheMenu()
        Dim file As String = Nothing
        Dim f = StartMain(file)
        AddProfile()
        Using ui As New UI
            ' A file that isn't there is told and the dialog stays open.
            Steps(ui, Sub(d)
                Dim db = DirectCast(d, frmDbChoose)
                ' Appending ".none" to the real file gives a path that does not exist.
                db.txtDbFile.Text = file & ".none"
                db.btnOK.PerformClick()
                ' The refused OK leaves the dialog open, so the real file can be tried in the same
                ' dialog; the single message checked after the menu click comes from this refusal.
                Assert.True(d.Visible)
                db.txtDbFile.Text = file
                db.btnOK.PerformClick()
            End Sub)
            Steps(ui, Sub(d)
                Dim l = DirectCast(d, frmLogin)
                l.usrName.Text = "ADMINISTRATOR"
                l.pwd.Text = "admin"
                l.OK.PerformClick()
            End Sub)
            ' Returns only after both queued steps have run and their dialogs have closed, so
            ' every check on ui.Messages comes after it.
            f.KoneksiDatabaseToolStripMenuItem.PerformClick()
            Assert.Single(ui.Messages)
            ' Only the missing file is reported; the successful connect and login show no message.
            Assert.StartsWith("Couldn't connect to DB.", ui.Messages(0))
        End Using
        Assert.Equal(file, V_DB_FILE)
        Assert.True(V_IS_LOGIN)
        Assert.True(f.InputDataToolStripMenuItem.Enabled)
        Assert.True(f.ToolsToolStripMenuItem.Enabled)
        ' The title ends with the name from the ref_profile row that AddProfile inserted, which
        ' shows that the profile was read at login.
        Assert.EndsWith("[Wajib Pajak : PT CONTOH]", f.Text)
        Assert.Equal(10, V_TARIF_PPN)
        Assert.Equal(500000.0, V_VAT_REFUND)

        ' While logged in, another database is offered after the session is logged out.
        Using ui As New UI(DialogResult.Yes)
            QueueConnect(ui, file, "ADMINISTRATOR", "admin")
            f.KoneksiDatabaseToolStripMenuItem.PerformClick()
            ' Single fails if any other message appeared, so the second connect shows only the
            ' question.
            Assert.StartsWith("Dengan memilih database lain", ui.Messages.Single)
        End Using
        ' Logged in again to the same file, since the queued steps choose it again.
        Assert.True(V_IS_LOGIN)
        Assert.Equal(file, V_DB_FILE)

        f.LogoutToolStripMenuItem.PerformClick()
        Assert.False(V_IS_LOGIN)
        ' Logout both ends the session and drops the connection, unlike the reconnect above.
        Assert.Null(V_CONN)
        Assert.False(f.InputDataToolStripMenuItem.Enabled)
        ' Disposed here so the next test does not find this form still open.
        f.Dispose()
    End Sub

    <Fact>
    Public Sub LoginRefusalsAreToldAndBatalLeavesTheMenusOff()
        Dim file As String = Nothing
        Dim f = StartMain(file)
        Using ui As New UI
            Steps(ui, Sub(d)
                Dim db = DirectCast(d, frmDbChoose)
                db.txtDbFile.Text = file
                db.btnOK.PerformClick()
            End Sub)
            Steps(ui, Sub(d)
                Dim l = DirectCast(d, frmLogin)
                ' Three refusals in order: wrong password, unknown user and empty password. Each
                ' shows one message and leaves the dialog open for the next try.
                l.usrName.Text = "ADMINISTRATOR" : l.pwd.Text = "salah" : l.OK.PerformClick()
                l.usrName.Text = "tamu" : l.pwd.Text = "admin" : l.OK.PerformClick()
                l.usrName.Text = "ADMINISTRATOR" : l.pwd.Text = "" : l.OK.PerformClick()
                Assert.True(d.Visible)
                ' Cancel closes the login without logging in, so the session stays off and the
                ' Setting menu stays disabled.
                l.Cancel.PerformClick()
            End Sub)
            f.KoneksiDatabaseToolStripMenuItem.PerformClick()
            ' The sequence is compared in order, so the messages must appear in the same order as
            ' the attempts.
            Assert.Equal({"Password tidak sesuai.", "Username tidak ditemukan di database.", "Password belum diisi."}, ui.Messages)
        End Using
        Assert.False(V_IS_LOGIN)
        Assert.False(f.SettingToolStripMenuItem.Enabled)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub FirstLoginOpensTheProfileWhichSavesAndChangesTheKppCode()
        Dim file As String = Nothing
        Dim f = StartMain(file)
        Using ui As New UI
            QueueConnect(ui, file, "ADMINISTRATOR", "admin")
            Steps(ui, Sub(d)
                Dim p = DirectCast(d, frmProfile)
                p.txtNPWP.Text = "012345675901000"   ' wrong check digit
                p.txtNMWP.Text = "PT BARU"
                p.txtNPKP.Text = "012345675901000"
                p.txtAlamat.Text = "Jl. Merdeka 1"
                p.txtTelp.Text = "0211234"
                p.txtKota.Text = "Jakarta"
                p.txtTglPengukuhan.Text = "01012010"
                p.cbPU.Checked = True
                p.txtUsaha.Text = "Toko"
                p.txtKLU.Text = "47111"
                p.txtNmTTD.Text = "Budi"
                p.txtJabTTD.Text = "Direktur"
                p.txtTh1.Text = "1"
                p.txtTh2.Text = "12"
                ' The first save is refused with "NPWP salah.", and the form stays open with its
                ' other fields kept, so only the two number fields change before the second save.
                p.btnSimpan.PerformClick()
                p.txtNPWP.Text = NPWP
                p.txtNPKP.Text = NPWP
                p.btnSimpan.PerformClick()
                ' Closing the profile lets the login finish; the Input Data menu is enabled
                ' afterwards.
                p.btnKeluar.PerformClick()
            End Sub)
            f.KoneksiDatabaseToolStripMenuItem.PerformClick()
            Assert.Equal({"NPWP salah.", "Data berhasil disimpan."}, ui.Messages)
        End Using
        Assert.Equal(NPWP, TestDb.Scalar("SELECT npwp FROM ref_profile"))
        ' Exactly one profile row, holding the corrected number, so the refused save wrote
        ' nothing.
        Assert.Equal(1L, TestDb.Scalar("SELECT COUNT(*) FROM ref_profile"))
        Assert.Equal("PT BARU", V_NMWP)
        Assert.True(f.InputDataToolStripMenuItem.Enabled)

        ' Setting > Profil Wajib Pajak: the KPP code of the NPWP changes through frmKdKPP.
        Using ui As New UI
            Steps(ui, Sub(d)
                Dim p = DirectCast(d, frmProfile)
                Assert.Equal("PT BARU", p.txtNMWP.Text)
                ' btnKpp opens frmKdKPP modally, so the next registered step answers it while this
                ' step is still inside the click.
                p.btnKpp.PerformClick()
                ' The box shows the number with dots and a dash; with them removed it is 15
                ' digits. The three digits after the check digit, 901, became the 123 typed into
                ' frmKdKPP.
                Assert.Equal("012345674123000", Replace(Replace(p.txtNPWP.Text, ".", ""), "-", ""))
                p.btnKeluar.PerformClick()
            End Sub)
            Steps(ui, Sub(d)
                Dim k = DirectCast(d, frmKdKPP)
                ' frmKdKPP starts with the current code: digits 10 to 12 of 012345674901000, which
                ' are 901.
                Assert.Equal("901", k.txtKppNPWP.Text)
                ' A two-digit code is refused with "Kode KPP / Kode Cabang NPWP salah." and the
                ' dialog stays open for the three-digit retry.
                k.txtKppNPWP.Text = "12"
                k.btnSimpan.PerformClick()
                k.txtKppNPWP.Text = "123"
                k.btnSimpan.PerformClick()
            End Sub)
            f.ProfilWajibPajakToolStripMenuItem.PerformClick()
            Assert.Equal({"Kode KPP / Kode Cabang NPWP salah.", "Data berhasil disimpan."}, ui.Messages)
        End Using
        ' frmKdKPP's own save writes the new number to ref_profile and V_NPWP, even though the
        ' profile was closed with btnKeluar and not saved again.
        Assert.Equal("012345674123000", TestDb.Scalar("SELECT npwp FROM ref_profile"))
        Assert.Equal("012345674123000", V_NPWP)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub LogoutIsRefusedWhileAWindowIsOpenAndKeluarClosesTheDatabase()
        Dim file As String = Nothing
        Dim f = StartMain(file)
        AddProfile()
        Using ui As New UI
            QueueConnect(ui, file, "ADMINISTRATOR", "admin")
            f.KoneksiDatabaseToolStripMenuItem.PerformClick()
        End Using
        ' frmInfo can only become an MDI child once frmMain is an MDI container.
        f.IsMdiContainer = True
        Dim child As New frmInfo
        child.MdiParent = f
        child.Show()
        Using ui As New UI
            ' Logout with a child window open is refused with a message and changes nothing: the
            ' session, the connection and the child all stay.
            f.LogoutToolStripMenuItem.PerformClick()
            Assert.Equal({"Masih ada window yang terbuka."}, ui.Messages)
        End Using
        Assert.True(V_IS_LOGIN)
        Assert.NotNull(V_CONN)
        Assert.True(f.IsMdiContainer)
        Assert.Same(child, f.MdiChildren.Single)

        f.KeluarToolStripMenuItem.PerformClick()
        ' Polls until the form has been disposed, and only then checks that Keluar closed the
        ' connection and ended the login.
        Assert.True(UI.WaitFor(Function() f.IsDisposed))
        Assert.Null(V_CONN)
        Assert.False(V_IS_LOGIN)
        ' Takes the quit message that Application.Exit left, so the next dialog stays open.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub AdministratorAddsAUserWhoCanLogIn()
        TestDb.Make()
        Using ui As New UI
            Steps(ui, Sub(d)
                Dim t = DirectCast(d, frmTambahUser)
                ' This name differs from ADMINISTRATOR only in case and is still refused as
                ' already registered, so the name check ignores case.
                t.usrName.Text = "administrator"
                t.pwdBaru.Text = "x" : t.pwdKonf.Text = "x"
                t.OK.PerformClick()
                t.usrName.Text = "budi"
                ' The password contains an apostrophe; the logins below show that it is stored
                ' exactly, because "its" is refused and "it's" is accepted.
                t.pwdBaru.Text = "it's" : t.pwdKonf.Text = "it's"
                t.OK.PerformClick()
            End Sub)
            Dim frm As New frmTambahUser
            frm.ShowDialog()
            frm.Dispose()
            Assert.Equal({"Username sudah terdaftar.", "Username berhasil ditambahkan."}, ui.Messages)
        End Using
        Dim retMsg As String = "", errMsg As String = ""
        Assert.False(F_LOGIN("budi", "its", retMsg, errMsg))
        Assert.Equal("Password tidak sesuai.", retMsg)
        F_LOGIN("budi", "it's", retMsg, errMsg)
        ' "ProfileNull" is what a correct login returns on this database, which has no ref_profile
        ' row, so it shows that the password matched.
        Assert.Equal("ProfileNull", retMsg)
    End Sub

    <Fact>
    Public Sub UserChangesHisPassword()
        TestDb.Make()
        Using ui As New UI
            Steps(ui, Sub(d)
                Dim p = DirectCast(d, frmPassword)
                ' Three tries: a wrong old password, then a confirmation that doesn't match
                ' (pwdBaru still holds "baru" from the first try), then a matching confirmation.
                p.pwdLama.Text = "salah" : p.pwdBaru.Text = "baru" : p.pwdKonf.Text = "baru"
                p.OK.PerformClick()
                p.pwdLama.Text = "admin" : p.pwdKonf.Text = "bar"
                p.OK.PerformClick()
                p.pwdKonf.Text = "baru"
                p.OK.PerformClick()
            End Sub)
            Dim frm As New frmPassword
            frm.ShowDialog()
            frm.Dispose()
            Assert.Equal({"Password lama tidak sesuai.", "Password dan Konfirmasi harus sama.", "Password berhasil diubah."}, ui.Messages)
        End Using
        Dim retMsg As String = "", errMsg As String = ""
        F_LOGIN("ADMINISTRATOR", "admin", retMsg, errMsg)
        Assert.Equal("Password tidak sesuai.", retMsg)
        ' The old password is now refused and the new one is accepted; "ProfileNull" is returned
        ' because there is no profile row.
        F_LOGIN("ADMINISTRATOR", "baru", retMsg, errMsg)
        Assert.Equal("ProfileNull", retMsg)
    End Sub

    <Fact>
    Public Sub InformationShowsVersionAndDatabase()
        Dim file = TestDb.Make()
        Using ui As New UI
            Steps(ui, Sub(d)
                Dim i = DirectCast(d, frmInfo)
                Assert.Equal("Versi 1.1.0.0 Update : R110212", i.lbVersi.Text)
                ' The dialog shows the path of the database file that TestDb.Make returned.
                Assert.Equal(file, i.lbDbFile.Text)
                i.OK.PerformClick()
            End Sub)
            Dim frm As New frmInfo
            Assert.Equal(DialogResult.OK, frm.ShowDialog())
            frm.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub HelpMenuHandsTheShippedPageToTheViewer()
        ' The test's own xdg-open (tests/xdg-open), first on PATH, records the page it is handed.
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        ' The stub writes the page it is handed to this log. Deleting the log first means a log
        ' left by an earlier run cannot satisfy the wait below.
        Dim log As String = IO.Path.Combine(dir, "xdg-open.log")
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        IO.File.Delete(log)
        ' PATH is put back in Finally even when an assertion fails, so later tests see the
        ' original PATH.
        Environment.SetEnvironmentVariable("PATH", dir & IO.Path.PathSeparator & path)
        Try
            Using ui As New UI
                Dim f As New frmMain
                f.ToolStripMenuItem8.PerformClick()
                f.Dispose()
                ' No message box, so the help page was found and handed over without an error.
                Assert.Empty(ui.Messages)
            End Using
            ' The stub runs as its own process, so the log is polled instead of read at once.
            Assert.True(UI.WaitFor(Function() IO.File.Exists(log)))
            ' Trim drops whitespace around the path, such as a trailing line break.
            Assert.Equal(IO.Path.Combine(dir, "help", "eSPT1111DM.htm"), IO.File.ReadAllText(log).Trim)
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class
