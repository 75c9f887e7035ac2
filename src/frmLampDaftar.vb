' Lists posted transaction rows for one of two attachment kinds, "A" or "R", in a grid with
' totals, and can print them. The caller passes the kind to Show, which sets a transaction code
' before the form loads. Load then builds the grid columns for that kind and reads taxpayer info
' and the open period header through common, which fills the month, year and revision fields.
' getFaktur queries trx_bukti_potong with those fields and hands the reader to showA or showR,
' which fill the grid and totals. Every failure goes through onError, which also disables
' printing.
Imports System.Data.OleDb
Public Class frmLampDaftar
    Dim jnsLamp As String
    Dim jnsTrans As String
    Dim pmpk As String
    ''' <summary>
    ''' Header values are kept as text and converted with CInt only when used, so each must hold
    ''' numeric text or the conversion throws.
    ''' </summary>
    Dim ms1 As String, ms2 As String, msTh As String, bk1 As String, bk2 As String, rev As String
    ''' <summary>
    ''' Hides the base Show so the kind is set before Load runs: "A" maps to code 5 and "R" to code
    ''' 2. The code is stored in a String field and turned back into a number in getFaktur. Any
    ''' other kind leaves both fields unset, so no columns are built and neither grid filler runs.
    ''' </summary>
    Public Shadows Sub Show(ByVal param As String)
        Me.jnsLamp = param
        Select Case jnsLamp
            Case "A"
                Me.jnsTrans = 5
                Me.pmpk = "PK"
            Case "R"
                Me.jnsTrans = 2
                Me.pmpk = "PM"
        End Select
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Turns off printing before showing the message. getFaktur, showA and showR turn it back on
    ''' when they start, so the print button follows the latest load attempt. A kind other than
    ''' "info" or "warn" shows an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btCetak.Enabled = False
        Select Case kind
            Case "info" : SHOW_INFO(errMsg)
            Case "warn" : SHOW_WARNING(errMsg)
            Case Else : SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub frmLampDaftar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ubahTampilan()
        Dim errMsg As String = ""
        ' Order matters: getHeader fills ms1, ms2, msTh and rev, which getFaktur needs as query
        ' parameters, so loading stops at the first failure.
        If Not getInfo(errMsg) Then onError(errMsg) : Exit Sub
        If Not getHeader(errMsg, V_ID_SPT_OPEN) Then onError(errMsg) : Exit Sub
        getFaktur()
    End Sub
    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        getFaktur()
    End Sub
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim c As New common
            ' Only one slot is allocated, yet index 2 is read below, so this works only if
            ' common.getInfo replaces the array with a longer one. Otherwise the index error is
            ' caught and reported.
            Dim data(0 To 0) As String
            If c.getInfo(errMsg, data) = True Then
                lbNPWP.Text = FORMAT_NPWP(data(0))
                lbNmPKP.Text = data(2)
                Return True
            Else
                lbNPWP.Text = "N/A"
                lbNmPKP.Text = "N/A"
                ' On a false result errMsg keeps whatever text common.getInfo set.
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " & ex.Message
            Return False
        End Try
    End Function
    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Dim c As common
        Dim data() As String
        Try
            c = New common
            data = New String(0) {}
            If c.getHeader(errMsg, data, id) = True Then
                ' Expected layout: 0 start month, 1 end month, 2 year, 5 revision.
                ms1 = data(0) : ms2 = data(1) : msTh = data(2)
                bk1 = data(3) : bk2 = data(4)
                rev = data(5)
                ' A month value that is not numeric makes CInt throw; the catch below turns that
                ' into errMsg.
                lbMsPjk.Text = INT_TO_MONTH(CInt(ms1), "short") & " s.d " & INT_TO_MONTH(CInt(ms2), "short") & " - " & msTh
                lbRev.Text = rev
                Return True
            Else
                lbMsPjk.Text = "N/A"
                lbRev.Text = "N/A"
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            Return False
        End Try
    End Function
    Private Sub ubahTampilan()
        ' The title carries the kind letter, for example "FORMULIR 1111 R DM".
        Me.Text = "FORMULIR 1111 " & jnsLamp & " DM"
        Select Case jnsLamp
            Case "A"
                lbJudul.Text = "DAFTAR PAJAK KELUARAN ATAS PENYERAHAN DALAM NEGERI DENGAN FAKTUR PAJAK"
                lbForm.Text = "FORMULIR 1111 A DM"

                ' Columns are rebuilt from scratch in a fixed order, and showA and showR rely on
                ' it: position n in their data array fills column n, with 5 to 7 as the amount
                ' columns.
                Me.dg.Columns.Clear()
                dg.Columns.Add("no", "No.")
                dg.Columns(0).Width = 40
                dg.Columns.Add("nama", "Nama Pembeli BKP/Penerima Manfaat BKP tidak Berwujud/Penerima JKP")
                dg.Columns(1).Width = 220
                dg.Columns.Add("tin", "NPWP/Nomor Paspor")
                dg.Columns(2).Width = 150
                dg.Columns.Add("noDok", "Kode dan Nomor Seri")
                dg.Columns(3).Width = 150
                dg.Columns.Add("tglDok", "Tanggal")
                dg.Columns(4).Width = 100
                dg.Columns.Add("dpp", "DPP (Rupiah)")
                dg.Columns(5).Width = 120
                ' Amount columns are right-aligned so the formatted rupiah figures line up.
                dg.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppn", "PPN (Rupiah)")
                dg.Columns(6).Width = 100
                dg.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppnbm", "PPnBM (Rupiah)")
                dg.Columns(7).Width = 100
                dg.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ket", "Kode dan No Seri FP Yang Diganti/Diretur")
                dg.Columns(8).Width = 150
                Me.Width = 914
            Case "R"
                ' This title spans two lines, so the label moves up and uses a smaller bold font
                ' to fit.
                lbJudul.Top = 7
                lbJudul.Text = "DAFTAR PENGEMBALIAN BKP DAN PEMBATALAN JKP" & vbCrLf & _
                "OLEH PKP YANG MENGGUNAKAN PEDOMAN PENGHITUNGAN PENGKREDITAN PAJAK MASUKAN"
                lbJudul.Font = New Font("Tahoma", 8, FontStyle.Bold)
                lbForm.Text = "FORMULIR 1111 R DM"

                Me.dg.Columns.Clear()
                dg.Columns.Add("no", "No.")
                dg.Columns(0).Width = 40
                dg.Columns.Add("nama", "Nama Pejual BKP/BKP tidak Berwujud/Pemberi JKP")
                dg.Columns(1).Width = 220
                dg.Columns.Add("tin", "NPWP")
                dg.Columns(2).Width = 150
                dg.Columns.Add("noDok", "Nomor")
                dg.Columns(3).Width = 150
                dg.Columns.Add("tglDok", "Tanggal")
                dg.Columns(4).Width = 100
                dg.Columns.Add("dpp", "DPP (Rupiah)")
                dg.Columns(5).Width = 120
                dg.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppn", "PPN (Rupiah)")
                dg.Columns(6).Width = 100
                dg.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppnbm", "PPnBM (Rupiah)")
                dg.Columns(7).Width = 100
                dg.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ket", "Kode dan No Seri FP Yang Diretur")
                dg.Columns(8).Width = 150
                Me.Width = 914
        End Select
    End Sub

    Private Sub getFaktur()
        Dim x As String = ""
        Dim dr As OleDbDataReader
        Dim data(0 To 1) As String
        Dim i As Integer = 0
        Try
            btCetak.Enabled = True
            ' OleDb binds "?" placeholders by position, not by name, so the parameters below must
            ' be added in the same order as the WHERE clause. Only rows with fg_posting = 1 and
            ' fg_aktif = 0 are read, ordered by document date and then creation time.
            x = "SELECT tr.id, tr.nama, tr.npwp, tr.no_dok, tr.tgl_dok, " & _
                "tr.dpp, tr.ppn, tr.ppnbm, tr.ket, tr.npwp_or_tin, tr.id_trans " & _
                "FROM trx_bukti_potong tr " & _
                "WHERE id_trans = ? " & _
                "AND tr.masa_bln1 = ? " & _
                "AND tr.masa_bln2 = ? " & _
                "AND tr.masa_thn = ? " & _
                "AND tr.rev = ? " & _
                "AND fg_posting = 1 AND fg_aktif = 0 " & _
                "ORDER BY tr.tgl_dok, tr.date_created"
            Dim cmd As New OleDbCommand(x, V_CONN)
            ' Each CInt throws on non-numeric text; the outer catch reports it.
            cmd.Parameters.AddWithValue("@id_trans", CInt(Me.jnsTrans))
            cmd.Parameters.AddWithValue("@masa_bln1", CInt(ms1))
            cmd.Parameters.AddWithValue("@masa_bln2", CInt(ms2))
            cmd.Parameters.AddWithValue("@masa_thn", CInt(msTh))
            cmd.Parameters.AddWithValue("@rev", CInt(rev))
            dr = cmd.ExecuteReader

            ' The kind picks the filler, because the two differ in how they format the tax ID.
            Select Case jnsLamp
                Case "A" : showA(dr)
                Case "R" : showR(dr)
            End Select
            dr.Close()
        Catch ex As Exception
            onError("Failed (get_faktur). Message : " & ex.Message)
        End Try
    End Sub
    Private Sub showA(ByVal dr As OleDbDataReader)
        Dim rowIndex As Integer = 0
        Try
            btCetak.Enabled = True
            ' Rows are cleared on every refresh. The totals are written only when the reader has
            ' rows.
            dg.Rows.Clear()
            If dr.HasRows Then
                Dim x4 As Double = 0, x5 As Double = 0, x6 As Double = 0
                While dr.Read
                    ' Numbering starts at 1 and follows the query's date order.
                    rowIndex = rowIndex + 1
                    Dim data(0 To 9) As String
                    data(0) = rowIndex
                    data(1) = dr.Item("nama")
                    ' When npwp_or_tin is "0", the value goes through FORMAT_NPWP; otherwise it is
                    ' shown as stored. IIf evaluates both branches, so FORMAT_NPWP runs for every
                    ' row either way.
                    data(2) = IIf(dr.Item("npwp_or_tin") = "0", FORMAT_NPWP(CStr(dr.Item("npwp"))), dr.Item("npwp"))
                    data(3) = dr.Item("no_dok")
                    ' Keeps the text before the first space, dropping any time part, and swaps
                    ' slashes for dashes. For example "d/m/y h:mm:ss" becomes "d-m-y".
                    Dim tmpVal() As String = Split(dr.Item("tgl_dok").ToString, " ")
                    data(4) = Replace(tmpVal(0), "/", "-")
                    ' Totals are kept as Double and parsed with the current culture. If one value
                    ' fails to parse, the loop stops there: earlier rows stay in the grid and the
                    ' totals are not written.
                    x4 = x4 + Double.Parse(dr.Item("dpp"))
                    x5 = x5 + Double.Parse(dr.Item("ppn"))
                    x6 = x6 + Double.Parse(dr.Item("ppnbm"))
                    data(5) = FORMAT_RUPIAH(dr.Item("dpp"), False)
                    data(6) = FORMAT_RUPIAH(dr.Item("ppn"), False)
                    data(7) = FORMAT_RUPIAH(dr.Item("ppnbm"), False)
                    data(8) = dr.Item("ket")

                    dg.Rows.Add(data)
                End While
                txtJum1.Text = FORMAT_RUPIAH(x4, False)
                txtJum2.Text = FORMAT_RUPIAH(x5, False)
                txtJum3.Text = FORMAT_RUPIAH(x6, False)

            End If
        Catch ex As Exception
            onError("Failed (get_faktur_a2). Message : " & ex.Message)
        End Try
    End Sub
    Private Sub showR(ByVal dr As OleDbDataReader)
        Dim rowIndex As Integer = 0
        Try
            btCetak.Enabled = True
            dg.Rows.Clear()
            If dr.HasRows Then
                Dim x4 As Double = 0, x5 As Double = 0, x6 As Double = 0
                While dr.Read
                    rowIndex = rowIndex + 1
                    Dim data(0 To 9) As String
                    data(0) = rowIndex
                    data(1) = dr.Item("nama")
                    ' Unlike showA, the tax ID is always formatted as an NPWP, with no npwp_or_tin
                    ' check.
                    data(2) = FORMAT_NPWP(dr.Item("npwp"))
                    data(3) = dr.Item("no_dok")
                    Dim tmpVal() As String = Split(dr.Item("tgl_dok").ToString, " ")
                    data(4) = Replace(tmpVal(0), "/", "-")
                    x4 = x4 + Double.Parse(dr.Item("dpp"))
                    x5 = x5 + Double.Parse(dr.Item("ppn"))
                    x6 = x6 + Double.Parse(dr.Item("ppnbm"))
                    data(5) = FORMAT_RUPIAH(dr.Item("dpp"), False)
                    data(6) = FORMAT_RUPIAH(dr.Item("ppn"), False)
                    data(7) = FORMAT_RUPIAH(dr.Item("ppnbm"), False)
                    data(8) = dr.Item("ket")

                    dg.Rows.Add(data)
                End While
                ' Writes the three column totals, summed over every row read.
                txtJum1.Text = FORMAT_RUPIAH(x4, False)
                txtJum2.Text = FORMAT_RUPIAH(x5, False)
                txtJum3.Text = FORMAT_RUPIAH(x6, False)

            End If
        Catch ex As Exception
            ' Apart from the ID formatting, this error path matches showA; only the message tag
            ' differs.
            onError("Failed (get_faktur_b2). Message : " & ex.Message)
        End Try
    End Sub
    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim c As New common
        ' Opens the help through common with an empty argument.
        c.openHelp("")
    End Sub

    Private Sub btCetak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCetak.Click
        ' The report opens as a maximized MDI child of frmMain and gets the kind and the open SPT
        ' id, so it covers the same attachment shown here.
        Dim frm As New frmReportContainerCry
        frm.MdiParent = My.Forms.frmMain
        frm.WindowState = FormWindowState.Maximized
        frm.Show(jnsLamp, V_ID_SPT_OPEN)
    End Sub
End Class
