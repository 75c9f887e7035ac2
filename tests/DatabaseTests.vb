Imports System.Globalization
Imports System.Threading

''' <summary>
''' The database made from src/db/eSPT1111DM.sql, and the Access SQL of the program run on it
''' through the OleDb stand-in: login, and one test for each rule of the dialect.
''' </summary>
Public Class DatabaseTests
    Implements IDisposable

    Private ReadOnly savedCulture As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' Dates typed as text are read as the program's users write them: dd/MM/yyyy.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("id-ID")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim errMsg As String = ""
        F_CLOSE_DB(errMsg)
        Thread.CurrentThread.CurrentCulture = savedCulture
    End Sub

    Private Shared Sub AddProfile()
        TestDb.Exec("INSERT INTO ref_profile (npwp, nama_wp_profile, th1, th2, flagppnbm, flagfaktur, flagpuku, flagku) " &
                    "VALUES ('010000000000000', 'PT CONTOH', 1, 12, 0, 0, 0, 0)")
    End Sub

    ' A tax invoice of January 2020, revision 0, as the program writes one: dates as dd/MM/yyyy text.
    Private Shared Sub AddFaktur(ByVal noDok As String, ByVal tglDok As String, Optional ByVal dpp As Integer = 1000)
        TestDb.Exec("INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, " &
                    "npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, date_created, user_created, date_update, user_update, npwp_or_tin, fg_posting) " &
                    "VALUES (1, 1, 2020, 0, 'PK', 5, 1, 1, '010000000000000', 'PT A', '" & noDok & "', '" & tglDok & "', " & dpp & ", " & dpp \ 10 &
                    ", 0, '', '03/10/2019 02:15:00', 'admin', '03/10/2019 02:15:00', 'admin', 0, 1)")
    End Sub

    ' The rows of a query through the program's connection, cols values each.
    Private Shared Function Rows(ByVal cols As Integer, ByVal sql As String, ParamArray values() As Object) As List(Of Object())
        Dim cmd As Object = V_CONN.CreateCommand()
        cmd.CommandText = sql
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Dim r As Object = cmd.ExecuteReader()
        Dim res As New List(Of Object())
        While r.Read()
            Dim row(cols - 1) As Object
            For i As Integer = 0 To cols - 1
                row(i) = r(i)
            Next
            res.Add(row)
        End While
        r.Close()
        Return res
    End Function

    <Fact>
    Public Sub ShippedUserLogsInAndIsAskedForAProfile()
        TestDb.Make(login:=False)
        Dim retMsg As String = "", errMsg As String = ""
        ' The database ships without a profile: the password is accepted and the program is told so.
        Assert.False(F_LOGIN("ADMINISTRATOR", "admin", retMsg, errMsg))
        Assert.Equal("0", errMsg)
        Assert.Equal("ProfileNull", retMsg)

        AddProfile()
        Assert.True(F_LOGIN("ADMINISTRATOR", "admin", retMsg, errMsg))
        Assert.Equal("010000000000000", V_NPWP)
        Assert.Equal("PT CONTOH", V_NMWP)
        Assert.Equal("1", V_BK1)
        Assert.False(V_FG_PPNBB)
        Assert.True(V_AUTO_NUM)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        TestDb.Make(login:=False)
        AddProfile()
        Dim retMsg As String = "", errMsg As String = ""
        Assert.False(F_LOGIN("ADMINISTRATOR", "salah", retMsg, errMsg))
        Assert.Equal("Password tidak sesuai.", retMsg)
        Assert.False(F_LOGIN("ADMINISTRATOR", "ADMIN", retMsg, errMsg))
        Assert.Equal("Password tidak sesuai.", retMsg)
    End Sub

    <Fact>
    Public Sub UnknownUserIsRefused()
        TestDb.Make(login:=False)
        AddProfile()
        Dim retMsg As String = "", errMsg As String = ""
        Assert.False(F_LOGIN("budi", "admin", retMsg, errMsg))
        Assert.Equal("Username tidak ditemukan di database.", retMsg)
        Assert.Equal("0", errMsg)
    End Sub

    <Fact>
    Public Sub MissingDatabaseFileIsNotCreated()
        Dim errMsg As String = ""
        F_CLOSE_DB(errMsg)
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "espt-missing-" & Guid.NewGuid.ToString("N") & ".mdb")
        V_DB_FILE = file
        Assert.False(F_CONNECT_DB(errMsg))
        Assert.StartsWith("Couldn't connect to DB.", errMsg)
        Assert.False(IO.File.Exists(file))
    End Sub

    <Fact>
    Public Sub IndukExistsOnlyOnceSaved()
        TestDb.Make()
        Assert.False(F_INDUK_EXIST(7))
        TestDb.Exec("INSERT INTO trx_induk_dm (id_spt) VALUES (7)")
        Assert.True(F_INDUK_EXIST(7))
        Assert.False(F_INDUK_EXIST(8))
    End Sub

    <Fact>
    Public Sub SelectTopGivesTheFirstRows()
        TestDb.Make()
        Dim r = Rows(2, "SELECT TOP 2 id_transaksi, nm_transaksi FROM ref_trans WHERE jns_trans = 'PM' ORDER BY id_transaksi")
        Assert.Equal(2, r.Count)
        Assert.Equal(1, r(0)(0))
        Assert.Equal(2, r(1)(0))
    End Sub

    <Fact>
    Public Sub DeleteStarDeletesTheRows()
        TestDb.Make()
        AddFaktur("010.000-20.00000001", "05/01/2020")
        AddFaktur("010.000-20.00000002", "06/01/2020")
        Dim errMsg As String = ""
        ' hapusAllFaktur runs DELETE * FROM trx_bukti_potong ...
        Assert.True(New faktur().hapusAllFaktur(errMsg, "1", "1", "2020", "0"), errMsg)
        Assert.Equal("2", errMsg)
        Assert.Equal(0, TestDb.Scalar("SELECT COUNT(1) FROM trx_bukti_potong"))
    End Sub

    <Fact>
    Public Sub UpdateWithAliasChangesTheRow()
        TestDb.Make()
        Dim fk As New faktur
        ' updateFakturNo runs UPDATE trx_fp_counter tx SET tx.counter = tx.counter + 1 ...
        Assert.True(fk.updateFakturNo("1"))
        Assert.True(fk.updateFakturNo("1"))
        Assert.Equal("3", fk.getFakturNo("1"))
        Assert.True(fk.updateFakturNo("6", False, "41"))
        Assert.Equal("41", fk.getFakturNo("6"))
        Assert.Equal("3", fk.getFakturNo("1"))
    End Sub

    <Fact>
    Public Sub MarksAreBoundByPositionNotByName()
        TestDb.Make()
        ' The names are the wrong way round: OLE DB goes by the order of the "?" marks only.
        Dim r = Rows(1, "SELECT id_transaksi FROM ref_trans WHERE jns_trans = ? AND id_transaksi = ?", "PK", 5)
        Assert.Single(r)
        Dim cmd As Object = V_CONN.CreateCommand()
        cmd.CommandText = "SELECT COUNT(1) FROM ref_trans WHERE jns_trans = ? AND id_transaksi = ?"
        cmd.Parameters.AddWithValue("@id_transaksi", "PK")
        cmd.Parameters.AddWithValue("@jns_trans", 4)
        Assert.Equal(1, cmd.ExecuteScalar())
        ' A "?" inside a string literal is text, not a mark.
        Assert.Single(Rows(1, "SELECT id_transaksi FROM ref_trans WHERE nm_transaksi <> 'a?b' AND id_transaksi = ?", 3))
        ' Through the program: cekFaktur binds jns_trans to its one mark.
        AddFaktur("010.000-20.00000001", "05/01/2020")
        Dim errMsg As String = ""
        Assert.Equal(1.0, New faktur().cekFaktur(errMsg, "1", "1", "2020", "0", "PK", "5", "1", "0"))
        Assert.Equal(0.0, New faktur().cekFaktur(errMsg, "1", "1", "2020", "0", "PM", "5", "1", "0"))
    End Sub

    <Fact>
    Public Sub TooFewValuesForTheMarksIsAnError()
        TestDb.Make()
        Dim cmd As Object = V_CONN.CreateCommand()
        cmd.CommandText = "SELECT COUNT(1) FROM ref_trans WHERE jns_trans = ? AND id_transaksi = ?"
        cmd.Parameters.AddWithValue("@jns_trans", "PK")
        Assert.ThrowsAny(Of Exception)(Function() cmd.ExecuteScalar())
    End Sub

    <Fact>
    Public Sub DateLiteralIsMonthFirstAndMatchesDatesWrittenAsText()
        TestDb.Make()
        AddFaktur("010.000-20.00000001", "01/02/2020")
        AddFaktur("010.000-20.00000002", "02/01/2020")
        ' #02/01/2020# is 1 February 2020, as frmDaftarFaktur builds it from "01/02/2020".
        Dim r = Rows(1, "SELECT no_dok FROM trx_bukti_potong tr WHERE tr.tgl_dok = #02/01/2020#")
        Assert.Single(r)
        Assert.Equal("010.000-20.00000001", r(0)(0))
        Assert.Equal(New Date(2020, 2, 1), TestDb.Scalar("SELECT tgl_dok FROM trx_bukti_potong WHERE no_dok = '010.000-20.00000001'"))
        ' Dates sort as dates, not as the text they were typed in.
        Dim ordered = Rows(1, "SELECT no_dok FROM trx_bukti_potong ORDER BY tgl_dok")
        Assert.Equal("010.000-20.00000002", ordered(0)(0))
    End Sub

    <Fact>
    Public Sub DatesGoingThroughMarksAreKeptAsDates()
        TestDb.Make()
        TestDb.Exec("INSERT INTO trx_header_spt (id, masa_bln1, masa_bln2, masa_thn, rev) VALUES (1, 1, 1, 2020, 0)")
        AddFaktur("010.000-20.00000001", "15/01/2020")
        Dim errMsg As String = ""
        ' duplicateFaktur reads the rows and writes them again with tgl_dok as text of a Date.
        Assert.True(New faktur().duplicateFaktur(errMsg, "1"), errMsg)
        Dim r = Rows(3, "SELECT tgl_dok, date_created, rev FROM trx_bukti_potong ORDER BY id")
        Assert.Equal(2, r.Count)
        Assert.Equal(New Date(2020, 1, 15), r(1)(0))
        Assert.Equal(New Date(2019, 10, 3, 2, 15, 0), r(1)(1))
        Assert.Equal(1, r(1)(2))
        ' Both copies are kept as the same date: the #literal# finds them.
        Assert.Equal(2, TestDb.Scalar("SELECT COUNT(1) FROM trx_bukti_potong WHERE tgl_dok = #01/15/2020#"))
    End Sub

    <Fact>
    Public Sub ValuesComeBackAsAccessGivesThem()
        TestDb.Make()
        AddFaktur("010.000-20.00000001", "05/01/2020", 1500)
        Dim r = Rows(5, "SELECT id_trans, dpp, nama, jns_dok2, fg_locked FROM trx_bukti_potong")(0)
        Assert.IsType(Of Integer)(r(0))
        Assert.IsType(Of Double)(r(1))
        Assert.Equal("PT A", r(2))
        Assert.Equal(DBNull.Value, r(3))
        ' The program compares numbers with text, e.g. reader("fg_locked") <> "1".
        Assert.True(r(4) = "0")
        ' Text compares without case, as in Access.
        Assert.Equal(1, TestDb.Scalar("SELECT COUNT(1) FROM ref_user WHERE uname = 'administrator'"))
    End Sub

    <Fact>
    Public Sub AdapterFillsATableWithEveryColumnOfAJoin()
        TestDb.Make()
        TestDb.Exec("INSERT INTO trx_header_spt (id, masa_bln1, masa_bln2, masa_thn, rev) VALUES (3, 1, 1, 2020, 0)")
        AddFaktur("010.000-20.00000001", "05/01/2020")
        Dim errMsg As String = ""
        ' adaFakturPembetulan fills a DataTable through OleDbDataAdapter.
        Assert.False(New faktur().adaFakturPembetulan(errMsg, 1, 1, 2020, 0))
        Assert.True(New faktur().adaFakturPembetulan(errMsg, 1, 1, 2020, -1))
        Dim masa() As String = Nothing
        Assert.True(New faktur().noDokPKExist(masa, "010.000-20.00000001", False))
        Assert.Equal({"1", "1", "2020", "0"}, masa.Take(4).ToArray())
    End Sub
End Class
