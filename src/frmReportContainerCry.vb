' Shows a Crystal Reports attachment listing for one header record, in one of two layouts chosen
' by the code "A" or "R". The Show overload stores the code and header id. The Load handler then
' reads taxpayer info and the header's period and revision through common, queries matching rows
' of trx_bukti_potong over OleDb, and hands the open reader to the builder for that layout. Each
' builder copies the rows into a nine-column string table padded to 25 lines, sums three amount
' columns, fills text objects on the report and assigns it to ReportViewer1. Load and the builders
' read fields that Show, getInfo and getHeader set, so Show must run first.
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows

Public Class frmReportContainerCry

    ''' <summary>
    ''' Layout code "A" or "R". It picks the id_trans filter, the builder, and the name of the table
    ''' added to the dataset.
    ''' </summary>
    Private formToPrint As String
    Private sptToPrint As String

    Private namaWP As String
    Private npwp As String

    ''' <summary>
    ''' Held as a String, so the integer assigned in Show is stored as text ("5" or "2") and
    ''' converted back with CInt for the query parameter.
    ''' </summary>
    Private jnsTrans As String
    Private pmpk As String

    ''' <summary>
    ''' Period months, year, and other header values, filled by getHeader from header(0) to
    ''' header(5) in that order.
    ''' </summary>
    Private ms1 As String
    Private ms2 As String
    Private msTh As String
    Private bk1 As String
    Private bk2 As String
    Private rev As String

    ''' <summary>
    ''' Entry point for this form: it sets formToPrint, sptToPrint, jnsTrans and pmpk before the
    ''' base Show raises Load, which reads them.
    ''' </summary>
    Public Overloads Sub Show(ByVal printWhat As String, ByVal idHeader As String)
        formToPrint = printWhat
        sptToPrint = idHeader

        ' Only "A" and "R" set jnsTrans and pmpk; with any other code they keep their previous
        ' values.
        Select Case formToPrint
            Case "A"
                jnsTrans = 5
                pmpk = "PK"

            Case "R"
                jnsTrans = 2
                pmpk = "PM"

        End Select

        Me.Show()
    End Sub

    ''' <summary>
    ''' Data and control run in order: taxpayer info, then header period, then query, then build.
    ''' The first step that fails shows its message and stops.
    ''' </summary>
    Private Sub frmReportContainer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim errMsg As String = ""
        If Not getInfo(errMsg) Then SHOW_ERROR(errMsg) : Return

        If Not getHeader(errMsg, sptToPrint) Then SHOW_ERROR(errMsg) : Return

        Dim strSQL As String = ""
        Dim total As Double = 0

        ' The query keeps only rows for this transaction type and the exact period and revision
        ' from the header, with fg_posting = 1 and fg_aktif = 0, ordered by document date and then
        ' creation time.
        strSQL = "SELECT tr.id, tr.nama, tr.npwp, tr.no_dok, tr.tgl_dok, tr.dpp, tr.ppn, tr.ppnbm, tr.ket, tr.npwp_or_tin, tr.id_trans, tr.tgl_dok2 " + _
                 "FROM trx_bukti_potong tr " + _
                 "WHERE id_trans = ? " + _
                 "AND tr.masa_bln1 = ? " + _
                 "AND tr.masa_bln2 = ? " + _
                 "AND tr.masa_thn = ? " + _
                 "AND tr.rev = ? " + _
                 "AND fg_posting = 1 AND fg_aktif = 0 ORDER BY tr.tgl_dok, tr.date_created"

        ' OleDb binds "?" placeholders by position, not by name, so the AddWithValue calls must
        ' stay in the same order as the placeholders in the WHERE clause.
        Dim qview As OleDbCommand = New OleDbCommand(strSQL, V_CONN)
        qview.Parameters.AddWithValue("@id_trans", CInt(jnsTrans))
        qview.Parameters.AddWithValue("@masa_bln1", CInt(ms1))
        qview.Parameters.AddWithValue("@masa_bln2", CInt(ms2))
        qview.Parameters.AddWithValue("@masa_thn", CInt(msTh))
        qview.Parameters.AddWithValue("@rev", CInt(rev))
        ' The reader stays open while the builder consumes it and is closed here afterwards,
        ' including when it had no rows and the builder did not close it.
        Dim rdview As OleDbDataReader = qview.ExecuteReader

        Select Case formToPrint
            Case "A"
                prepareDataA(errMsg, rdview)
            Case "R"
                prepareDataR(errMsg, rdview)
        End Select
        rdview.Close()

        ' The viewer is refreshed only when errMsg holds "0" after preparation. Any other value is
        ' shown as an error.
        If errMsg = "0" Then
            ReportViewer1.Refresh()
        Else
            SHOW_ERROR(errMsg)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Copies the formatted tax number from info(0) and the taxpayer name from info(2). An
    ''' exception is turned into an error message and False.
    ''' </summary>
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim inst As New common
            Dim info(0) As String
            If inst.getInfo(errMsg, info) Then
                npwp = FORMAT_NPWP(info(0))
                namaWP = info(2)

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the header for the given id and copies its six values, in order, into the period and
    ''' revision fields.
    ''' </summary>
    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try
            Dim inst As New common
            Dim header(0) As String
            If inst.getHeader(errMsg, header, id) Then
                ms1 = header(0)
                ms2 = header(1)
                msTh = header(2)
                bk1 = header(3)
                bk2 = header(4)
                rev = header(5)

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds layout "A" from the open reader into a new table named after formToPrint, using the
    ''' repcLamp9Cols report, and records totals for the footer.
    ''' </summary>
    Private Function prepareDataA(ByRef errMsg As String, ByVal dr As OleDbDataReader) As Boolean
        Dim TotalDPP As Double = 0
        Dim TotalPPN As Double = 0
        Dim TotalPPNBM As Double = 0

        Try
            Dim dt As New dsA1
            Dim tbl As DataTable
            tbl = dt.Tables.Add(formToPrint)
            tbl.Columns.Add("col1", Type.GetType("System.String"))
            tbl.Columns.Add("col2", Type.GetType("System.String"))
            tbl.Columns.Add("col3", Type.GetType("System.String"))
            tbl.Columns.Add("col4", Type.GetType("System.String"))
            tbl.Columns.Add("col5", Type.GetType("System.String"))
            tbl.Columns.Add("col6", Type.GetType("System.String"))
            tbl.Columns.Add("col7", Type.GetType("System.String"))
            tbl.Columns.Add("col8", Type.GetType("System.String"))
            tbl.Columns.Add("col9", Type.GetType("System.String"))

            ' When the reader has no rows, the table stays empty: no padding rows are added and
            ' the totals stay zero.
            If dr.HasRows Then
                Dim counter As Integer = 0

                Dim str As String() = Nothing
                While dr.Read
                    counter = counter + 1
                    Dim row As DataRow = tbl.NewRow()
                    row(0) = counter & "."
                    row(1) = dr("nama")
                    ' Tax numbers are formatted with FORMAT_NPWP only when npwp_or_tin is "0".
                    ' Otherwise the stored value is shown as is.
                    row(2) = IIf(dr("npwp_or_tin") = "0", FORMAT_NPWP(dr("npwp")), dr("npwp"))
                    row(3) = dr("no_dok")
                    ' Keeps the text before the first space of tgl_dok, which drops any time part,
                    ' then turns slashes into dashes.
                    str = Split(dr("tgl_dok").ToString, " ")
                    row(4) = Replace(str(0), "/", "-")
                    row(5) = FORMAT_RUPIAH(dr("dpp"), False)
                    row(6) = FORMAT_RUPIAH(dr("ppn"), False)
                    row(7) = FORMAT_RUPIAH(dr("ppnbm"), False)
                    row(8) = dr("ket")

                    ' Totals are summed from the raw column values and formatted once for the
                    ' footer, not parsed back from the formatted row text.
                    TotalDPP = TotalDPP + Double.Parse(dr("dpp"))
                    TotalPPN = TotalPPN + Double.Parse(dr("ppn"))
                    TotalPPNBM = TotalPPNBM + Double.Parse(dr("ppnbm"))

                    tbl.Rows.Add(row)
                End While

                ' Pads the list with numbered blank rows up to 25. For example, 3 data rows get
                ' blank rows "4." to "25.". With 25 or more data rows, none are added.
                While counter < 25
                    counter = counter + 1
                    Dim row As DataRow = tbl.NewRow()
                    row(0) = counter & "."
                    row(1) = ""
                    row(2) = ""
                    row(3) = ""
                    row(4) = ""
                    row(5) = ""
                    row(6) = ""
                    row(7) = ""
                    row(8) = ""

                    tbl.Rows.Add(row)
                End While
                dr.Close()
            End If

            ' The data source is set before the text objects so the report binds to the table
            ' built above. The text objects must exist in Section2 under these names, or the
            ' lookup fails into the Catch.
            Dim rdoc As New repcLamp9Cols
            rdoc.SetDataSource(dt.Tables(formToPrint))

            Dim x As TextObject = rdoc.Section2.ReportObjects("txNama")
            x.Text = namaWP

            Dim x1 As TextObject = rdoc.Section2.ReportObjects("txNPWP")
            x1.Text = npwp

            Dim x2 As TextObject = rdoc.Section2.ReportObjects("txMasa")
            ' The period shows as month-month-year. For example, ms1 "1", ms2 "3" and year y give
            ' "1-3-y".
            x2.Text = ms1 & "-" & ms2 & "-" & msTh

            Dim x6 As TextObject = rdoc.Section2.ReportObjects("txRev")
            x6.Text = rev

            Dim x3 As TextObject = rdoc.Section2.ReportObjects("txJumDPP")
            x3.Text = FORMAT_RUPIAH(TotalDPP, False)

            Dim x4 As TextObject = rdoc.Section2.ReportObjects("txJumPPN")
            x4.Text = FORMAT_RUPIAH(TotalPPN, False)

            Dim x5 As TextObject = rdoc.Section2.ReportObjects("txJumPPnBM")
            x5.Text = FORMAT_RUPIAH(TotalPPNBM, False)

            ' Assigning ReportSource puts the filled report in the viewer. Load then refreshes it.
            ReportViewer1.ReportSource = rdoc
            Return True
        Catch ex As Exception
            errMsg = "Failed (prepareA2). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same steps as prepareDataA, but it binds the table to the repcLamp9ColsR report for layout
    ''' "R".
    ''' </summary>
    Private Function prepareDataR(ByRef errMsg As String, ByVal dr As OleDbDataReader) As Boolean
        Dim TotalDPP As Double = 0
        Dim TotalPPN As Double = 0
        Dim TotalPPNBM As Double = 0

        Try
            Dim dt As New dsA1
            Dim tbl As DataTable
            tbl = dt.Tables.Add(formToPrint)
            tbl.Columns.Add("col1", Type.GetType("System.String"))
            tbl.Columns.Add("col2", Type.GetType("System.String"))
            tbl.Columns.Add("col3", Type.GetType("System.String"))
            tbl.Columns.Add("col4", Type.GetType("System.String"))
            tbl.Columns.Add("col5", Type.GetType("System.String"))
            tbl.Columns.Add("col6", Type.GetType("System.String"))
            tbl.Columns.Add("col7", Type.GetType("System.String"))
            tbl.Columns.Add("col8", Type.GetType("System.String"))
            tbl.Columns.Add("col9", Type.GetType("System.String"))

            If dr.HasRows Then
                Dim counter As Integer = 0

                Dim str As String() = Nothing
                While dr.Read
                    counter = counter + 1
                    Dim row As DataRow = tbl.NewRow()
                    row(0) = counter & "."
                    row(1) = dr("nama")
                    row(2) = IIf(dr("npwp_or_tin") = "0", FORMAT_NPWP(dr("npwp")), dr("npwp"))
                    row(3) = dr("no_dok")
                    str = Split(dr("tgl_dok").ToString, " ")
                    row(4) = Replace(str(0), "/", "-")
                    row(5) = FORMAT_RUPIAH(dr("dpp"), False)
                    row(6) = FORMAT_RUPIAH(dr("ppn"), False)
                    row(7) = FORMAT_RUPIAH(dr("ppnbm"), False)
                    row(8) = dr("ket")

                    TotalDPP = TotalDPP + Double.Parse(dr("dpp"))
                    TotalPPN = TotalPPN + Double.Parse(dr("ppn"))
                    TotalPPNBM = TotalPPNBM + Double.Parse(dr("ppnbm"))

                    tbl.Rows.Add(row)
                End While

                While counter < 25
                    counter = counter + 1
                    Dim row As DataRow = tbl.NewRow()
                    row(0) = counter & "."
                    row(1) = ""
                    row(2) = ""
                    row(3) = ""
                    row(4) = ""
                    row(5) = ""
                    row(6) = ""
                    row(7) = ""
                    row(8) = ""

                    tbl.Rows.Add(row)
                End While
                dr.Close()
            End If

            ' Only the report class differs from layout "A". The columns, padding to 25 rows and
            ' totals must stay in step with prepareDataA.
            Dim rdoc As New repcLamp9ColsR
            rdoc.SetDataSource(dt.Tables(formToPrint))

            Dim x As TextObject = rdoc.Section2.ReportObjects("txNama")
            x.Text = namaWP

            Dim x1 As TextObject = rdoc.Section2.ReportObjects("txNPWP")
            x1.Text = npwp

            Dim x2 As TextObject = rdoc.Section2.ReportObjects("txMasa")
            x2.Text = ms1 & "-" & ms2 & "-" & msTh

            Dim x6 As TextObject = rdoc.Section2.ReportObjects("txRev")
            x6.Text = rev

            Dim x3 As TextObject = rdoc.Section2.ReportObjects("txJumDPP")
            x3.Text = FORMAT_RUPIAH(TotalDPP, False)

            Dim x4 As TextObject = rdoc.Section2.ReportObjects("txJumPPN")
            x4.Text = FORMAT_RUPIAH(TotalPPN, False)

            Dim x5 As TextObject = rdoc.Section2.ReportObjects("txJumPPnBM")
            x5.Text = FORMAT_RUPIAH(TotalPPNBM, False)

            ReportViewer1.ReportSource = rdoc
            Return True
        Catch ex As Exception
            errMsg = "Failed (prepareA2). Message : " & ex.Message
            Return False
        End Try
    End Function

End Class
