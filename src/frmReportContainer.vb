' Fills a locally processed RDLC report, loaded from an embedded resource, with parameters built
' from three sources, then shows it in print layout. The sources are the taxpayer profile, the
' header of one return and the joined main and attachment rows for that return. A caller opens the
' form with the Show overload, which stores the return id before Load runs. Load then calls
' getInfo, getHeader and getData in that order. The first two store names, positions and the
' revision in fields that getData reads, so the order must not change. Each step builds
' ReportParameter fields, and these are pushed to the viewer in batches before the report is
' refreshed.
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms

Public Class frmReportContainer

    ''' <summary>
    ''' Values copied from the header; rev is read again by getData to decide whether the
    ''' revision-only amounts are filled.
    ''' </summary>
    Dim ms1, ms2, msTh, rev As String
    ''' <summary>
    ''' Signer names and positions from getInfo; getData places one pair on the report, chosen by
    ''' the OPTKUASA column.
    ''' </summary>
    Dim nama, jabatan, namaks, jabatanks As String

    ''' <summary>
    ''' Each field holds one report parameter. The report matches the name string given to the
    ''' constructor, not the field name, and in several places the two differ in spelling or case.
    ''' </summary>
    Dim pPU, pKU As ReportParameter
    Dim pNama, pNpwp1, pNpwp2, pNpwp3, pAlamat, pMs1, pMs2, pThn, pThBK1, pThBk2, pTelp, pHp, pKlu As ReportParameter
    Dim pRev, pRev1 As ReportParameter
    Dim pPPnBM As ReportParameter

    Dim pIA, pIB, pIC As ReportParameter
    Dim pIIA1, pIIA2, pIIA3, pIIB As ReportParameter
    Dim pIIC1prsn, pIIC1, pIIC2prsn, pIIC2, pIIC3 As ReportParameter
    Dim pIID1, pIID2mm, pIID2yyyy, pIID2, pIID3, pIIE, pIIF, pIIG As ReportParameter
    Dim pIIHdd, pIIHmm, pIIHyyyy, pIIHntpn, pIIi11, pIIi12e, pIIi12g, pIIi21a, pIIi22, pIIi21b, pIIi21bmm, pIIi21byyyy, p17C, p17Cbiasa, p17Cpdhl, p17D, p17Dbiasa, p17Dpdhl As ReportParameter

    Dim pIIIA, pIIIB, pIIICdd, pIIICmm, pIIICyyyy, pIIICntpn As ReportParameter

    Dim pIVA, pIVB, pIVC, pIVD, pIVE, pIVdd, pIVmm, pIVyyyy, pIVntpn As ReportParameter

    Dim pVlmpA, pVlmpR, pVlmpPpn, pVlmpPpnjml, pVlmpPPnBM, pVlmpPPnBMjml, pVlmpSK, pVlain, pVlainIsi, pVlainJml As ReportParameter

    Dim pKota, pTgl1, pTgl2, pTgl3, pPkp, pKuasa, pNamajls, pJabatan As ReportParameter

    ''' <summary>
    ''' sptToPrint is the return id used by getHeader and converted with CLng for the getData query.
    ''' </summary>
    Dim formToPrint, sptToPrint As String


    ''' <summary>
    ''' The Load event fires during the first MyBase.Show, so both fields must be assigned before
    ''' that call or Load would see them unset.
    ''' </summary>
    Public Overloads Sub Show(ByVal printWhat As String, ByVal idHeader As String)
        formToPrint = printWhat
        sptToPrint = idHeader
        MyBase.Show()
    End Sub

    Private Sub frmReportContainer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Processing mode and report definition have to be in place before any SetParameters call,
        ' because parameters are checked against the loaded definition.
        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportEmbeddedResource = "eSPT._1111DM.repInduk.rdlc"

        Dim errMsg As String = ""

        ' getHeader runs only if getInfo succeeded. Any failure shows errMsg, which the helper
        ' classes wrote through ByRef, and no parameters reach the viewer.
        If Not getInfo(errMsg) Then
            SHOW_ERROR(errMsg)
        Else
            If Not getHeader(errMsg, sptToPrint) Then
                SHOW_ERROR(errMsg)
            Else
                ' IIf evaluates both branches and returns an Object, hence ToString. The checkbox
                ' is "X" when the global flag is set and blank otherwise.
                pPPnBM = New ReportParameter("pPPnBM", IIf(V_FG_PPNBB, "X", "").ToString)
                ' getData has no return value and reports its own errors, so Load continues even
                ' when getData failed.
                getData()

                ' This batch holds the parameters from getInfo, getHeader, the profile query and
                ' the PPnBM flag. getData has already pushed its own seven batches.
                Dim prm() As ReportParameter = {pKU, pPU, pNama, pNpwp1, pNpwp2, pNpwp3, pAlamat, pMs1, pMs2, pThn, pThBK1, pThBk2, pTelp, pHp, pKlu, pRev, pRev1, pPPnBM}
                ReportViewer1.LocalReport.SetParameters(prm)

                ' Refresh only after every SetParameters call, so the rendered page uses the final
                ' values.
                ReportViewer1.RefreshReport()
                ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Asks common.getInfo to fill the info array. The code reads indexes 0 to 5 and 7 to 10, so
    ''' the returned array must have at least 11 elements. Returns False, with the message in
    ''' errMsg, when the helper fails or an exception occurs.
    ''' </summary>
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim cls As New common
            Dim info(0) As String
            If cls.getInfo(errMsg, info) Then

                ' Mid is 1-based and stops at the string end, so name and address are cut to their
                ' first 32 characters and shorter values pass through unchanged.
                pNama = New ReportParameter("pNama", Mid(info(2).ToString, 1, 32))
                pAlamat = New ReportParameter("pAlamat", Mid(info(1).ToString, 1, 32))
                pTelp = New ReportParameter("pTelp", info(3).ToString)
                pHp = New ReportParameter("pHP", info(5).ToString)
                pKlu = New ReportParameter("pKLU", info(4).ToString)

                pNpwp1 = New ReportParameter("pNPWP1", Mid(info(0), 1, 2) & "." & Mid(info(0), 3, 3) & "." & Mid(info(0), 6, 3) & "." & Mid(info(0), 9, 1))
                pNpwp2 = New ReportParameter("pNPWP2", Mid(info(0), 10, 3))
                pNpwp3 = New ReportParameter("pNPWP3", Mid(info(0), 13, 3))


                nama = info(7).ToString
                jabatan = info(8).ToString
                namaks = info(9).ToString
                jabatanks = info(10).ToString

                Return True
            Else
                ' Placeholders are set before returning False, although Load stops on that result
                ' and does not send them.
                pNama = New ReportParameter("pNama", "N/A")
                pAlamat = New ReportParameter("pAlamat", "N/A")
                pTelp = New ReportParameter("pTelp", "N/A")
                pHp = New ReportParameter("pHP", "N/A")
                pKlu = New ReportParameter("pKLU", "N/A")
                pNpwp1 = New ReportParameter("pNPWP1", "N/A")
                pNpwp2 = New ReportParameter("pNPWP2", "N/A")
                pNpwp3 = New ReportParameter("pNPWP3", "N/A")
                Return False
            End If
        Catch ex As Exception
            ' On an exception no placeholders are set; the caller only shows this message.
            errMsg = "Failed (get_info). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns a revision number from "0" to "10" into its Indonesian word, for example "3" into
    ''' "Tiga". The match is on the exact string, so "03" or any other input returns " - ".
    ''' </summary>
    Private Function int_to_str(ByVal Str As String) As String
        Select Case Str
            Case "0"
                Return "NOL"
            Case "1"
                Return "Satu"
            Case "2"
                Return "Dua"
            Case "3"
                Return "Tiga"
            Case "4"
                Return "Empat"
            Case "5"
                Return "Lima"
            Case "6"
                Return "Enam"
            Case "7"
                Return "Tujuh"
            Case "8"
                Return "Delapan"
            Case "9"
                Return "Sembilan"
            Case "10"
                Return "Sepuluh"
            Case Else
                Return " - "
        End Select
    End Function

    ''' <summary>
    ''' Reads header(0), header(1), header(2) and header(5) from common.getHeader for the given id.
    ''' The two Bk year parameters come from the globals V_BK1 and V_BK2, not from the header.
    ''' </summary>
    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try
            Dim cls As New common
            Dim header(0) As String

            If cls.getHeader(errMsg, header, id) Then
                ms1 = (header(0))
                ms2 = (header(1))
                msTh = (header(2))
                rev = (header(5))

                pMs1 = New ReportParameter("pMs1", header(0).ToString)
                pMs2 = New ReportParameter("pMs2", header(1).ToString)
                pThn = New ReportParameter("pThn", header(2).ToString)
                pThBK1 = New ReportParameter("pThBk1", V_BK1.ToString)
                pThBk2 = New ReportParameter("pThBk2", V_BK2.ToString)
                pRev = New ReportParameter("pRev", header(5).ToString)
                ' The same revision value is shown both as digits and as a word; header(5) = "2"
                ' gives "Dua".
                pRev1 = New ReportParameter("pRev1", int_to_str(header(5)))

                Return True
            Else
                ' Empty values on failure keep the parameter fields assigned, though Load stops
                ' and shows errMsg.
                pMs1 = New ReportParameter("pMs1", "")
                pMs2 = New ReportParameter("pMs2", "")
                pThn = New ReportParameter("pThn", "")
                pThBK1 = New ReportParameter("pThBk1", "")
                pThBk2 = New ReportParameter("pThBk2", "")
                pRev = New ReportParameter("pRev", "")
                pRev1 = New ReportParameter("pRev1", "")
                Return False
            End If

        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs three queries on the shared V_CONN through one command object. The first reads the
    ''' profile flag, the second the reference list, and the third the single joined row for
    ''' sptToPrint, which drives nearly every report field. The results go to the viewer in seven
    ''' SetParameters batches. Errors are shown here and not returned.
    ''' </summary>
    Private Sub getData()
        ' c and i are reused as the results of splitting date strings.
        Dim jumlah_data(1), c(), d(), e(), f(), g(), h(), i() As String, cmd As OleDbCommand, dr As OleDbDataReader, xx As Integer
        Dim opsi(4) As String, sql As String
        ' xx starts at 1, so each row writes index xx-1 after the array is grown to xx. Two rows
        ' leave an array of three elements whose last element is empty.
        xx = 1

        Try
            cmd = New OleDbCommand
            cmd.Connection = V_CONN

            sql = "SELECT flagpuku FROM ref_profile "
            cmd.CommandText = sql
            dr = cmd.ExecuteReader

            ' Only the first profile row is used. flagpuku "0" marks pPU, "1" marks pKU, and any
            ' other value leaves both blank.
            If dr.HasRows Then
                dr.Read()
                pPU = New ReportParameter("pPU", IIf(dr("flagpuku") = "0", "X", "").ToString)
                pKU = New ReportParameter("pKU", IIf(dr("flagpuku") = "1", "X", "").ToString)
                dr.Close()
            Else
                SHOW_ERROR("Data Profile Belum Di isi")
            End If
            ' The reader must be closed before the same command executes another reader on this
            ' connection.
            dr.Close()

            sql = "SELECT * FROM ref_lamp"
            cmd.CommandText = sql
            dr = cmd.ExecuteReader

            While dr.Read
                ReDim Preserve jumlah_data(xx)
                jumlah_data(xx - 1) = dr("nm_ref")
                xx = xx + 1
            End While
            dr.Close()

            ' OleDb placeholders are positional, so the "?" name is irrelevant. This is the first
            ' parameter added to cmd, so it binds to the only placeholder. CLng throws on a
            ' non-numeric id, which the Catch below reports.
            sql = "SELECT * FROM trx_induk_dm ind, trx_induk_lamp lmp WHERE ind.id_spt = ?  AND ind.id_spt = lmp.id_spt"
            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("?", CLng(sptToPrint))
            dr = cmd.ExecuteReader
            If dr.HasRows Then
                dr.Read()

                pIA = New ReportParameter("pIA", FORMAT_RUPIAH(dr("iadpp"), False))
                pIB = New ReportParameter("pIB", FORMAT_RUPIAH(dr("ibdpp"), False))
                pIC = New ReportParameter("pIC", FORMAT_RUPIAH(dr("icjml"), False))

                pIIA1 = New ReportParameter("pIIA1", FORMAT_RUPIAH(dr("iia1"), False))
                pIIA2 = New ReportParameter("pIIA2", FORMAT_RUPIAH(dr("iia2"), False))
                pIIA3 = New ReportParameter("pIIA3", FORMAT_RUPIAH(dr("iia3"), False))
                pIIB = New ReportParameter("pIIB", FORMAT_RUPIAH(dr("iibppn"), False))

                ' The rate is shown only when its base amount is non-zero; iadpp = 0 leaves
                ' pIIC1prsn blank, and the same rule applies to ibdpp for pIIC2prsn.
                pIIC1prsn = New ReportParameter("pIIC1prsn", IIf(dr("iadpp") = 0, "", dr("iic1prsn")).ToString())
                pIIC1 = New ReportParameter("pIIC1", FORMAT_RUPIAH(dr("iic1"), False))
                pIIC2prsn = New ReportParameter("pIIC2prsn", IIf(dr("ibdpp") = 0, "", dr("iic2prsn")).ToString())
                pIIC2 = New ReportParameter("pIIC2", FORMAT_RUPIAH(dr("iic2"), False))
                pIIC3 = New ReportParameter("pIIC3", FORMAT_RUPIAH(dr("iic3"), False))

                pIID1 = New ReportParameter("pIID1", FORMAT_RUPIAH(dr("iid1"), False))
                pIID2mm = New ReportParameter("pIId2mm")
                pIID2yyyy = New ReportParameter("pIId2yyyy")
                ' iid2tgl is month-dash-year text; the blank-mask value compared here means no
                ' period was entered. Otherwise c(0) is the month and c(1) the year.
                If dr("iid2tgl") = "  -    " Then
                    pIID2mm.Values.Add("")
                    pIID2yyyy.Values.Add("")
                Else
                    c = Split(dr("iid2tgl"), "-")
                    pIID2mm.Values.Add((c(0)))
                    pIID2yyyy.Values.Add(c(1))
                End If

                pIID2 = New ReportParameter("pIID2", FORMAT_RUPIAH(dr("iid2"), False))
                pIID3 = New ReportParameter("pIID3", FORMAT_RUPIAH(dr("iid3"), False))
                pIIE = New ReportParameter("pIIE", FORMAT_RUPIAH(dr("iie"), False))
                ' rev is a String compared with a number, so Visual Basic converts it. Revision 0
                ' leaves IIF, IIG, IVD and IVE blank, and any later revision formats them.
                If rev > 0 Then
                    pIIF = New ReportParameter("pIIF", IIf(dr("iif") = "", "", FORMAT_RUPIAH(dr("iif"), False)).ToString)
                    pIIG = New ReportParameter("pIIG", IIf(dr("iig") = "", "", FORMAT_RUPIAH(dr("iig"), False)).ToString)
                    pIVD = New ReportParameter("pIVD", FORMAT_RUPIAH(dr("ivjmld"), False))
                    pIVE = New ReportParameter("pIVE", FORMAT_RUPIAH(dr("ivjmle"), False))
                Else
                    pIIF = New ReportParameter("pIIF", "")
                    pIIG = New ReportParameter("pIIG", "")
                    pIVD = New ReportParameter("pIVD", "")
                    pIVE = New ReportParameter("pIVE", "")
                End If
                pIIHntpn = New ReportParameter("pIIHntpn", dr("iihntpn").ToString)

                pIIHdd = New ReportParameter("pIIhdd")
                pIIHmm = New ReportParameter("pIIhmm")
                pIIHyyyy = New ReportParameter("pIIhyyyy")
                ' The fixed date compared here marks an unset date, which prints as three blank
                ' boxes. Any other date is formatted as dd-MM-yyyy and split into day, month and
                ' year.
                If dr("iihtgl") = "01/01/1990" Then
                    pIIHdd.Values.Add("")
                    pIIHmm.Values.Add("")
                    pIIHyyyy.Values.Add("")
                Else
                    i = Split(Format(dr("iihtgl"), "dd-MM-yyyy"), "-")
                    pIIHdd.Values.Add(i(0))
                    pIIHmm.Values.Add(i(1))
                    pIIHyyyy.Values.Add(i(2))
                End If

                ' Each of these parameters is created empty and must receive exactly one value in
                ' every branch below.
                pIIi11 = New ReportParameter("pIIi11")
                pIIi12e = New ReportParameter("pIIi12e")
                pIIi12g = New ReportParameter("pIIi12g")
                pIIi21a = New ReportParameter("pIIi21a")
                pIIi21b = New ReportParameter("pIIi21b")
                pIIi21bmm = New ReportParameter("pIIi21bmm")
                pIIi21byyyy = New ReportParameter("pIIi21byyyy")
                pIIi22 = New ReportParameter("pIIi22")
                p17C = New ReportParameter("p17C")
                p17D = New ReportParameter("p17D")
                p17Cbiasa = New ReportParameter("p17Cbiasa")
                p17Cpdhl = New ReportParameter("p17Cpdhl")
                p17Dbiasa = New ReportParameter("p17Dbiasa")
                p17Dpdhl = New ReportParameter("p17Dpdhl")

                ' The option group is filled only when KBLB is "2"; for any other value every mark
                ' in the group is blank.
                If dr("KBLB") = "2" Then
                    If dr("IIOPTI11") = "0" Then
                        pIIi11.Values.Add("")
                    Else
                        pIIi11.Values.Add("X")
                    End If
                    ' "0" marks neither box, "1" marks the e box, and any other code marks the g
                    ' box.
                    If dr("IIOPTI12") = "0" Then
                        pIIi12e.Values.Add("")
                        pIIi12g.Values.Add("")
                    ElseIf dr("IIOPTI12") = "1" Then
                        pIIi12e.Values.Add("X")
                        pIIi12g.Values.Add("")
                    Else
                        pIIi12e.Values.Add("")
                        pIIi12g.Values.Add("X")
                    End If
                    ' Codes other than "0" and "1" mark the b box and take its month and year from
                    ' IIiMSPJK, split on "-".
                    If dr("IIOPTI21") = "0" Then
                        pIIi21a.Values.Add("")
                        pIIi21b.Values.Add("")
                        pIIi21bmm.Values.Add("")
                        pIIi21byyyy.Values.Add("")
                    ElseIf dr("IIOPTI21") = "1" Then
                        pIIi21a.Values.Add("X")
                        pIIi21b.Values.Add("")
                        pIIi21bmm.Values.Add("")
                        pIIi21byyyy.Values.Add("")
                    Else
                        pIIi21a.Values.Add("")
                        pIIi21b.Values.Add("X")
                        c = Split(dr("IIiMSPJK"), "-")
                        pIIi21bmm.Values.Add((c(0)))
                        pIIi21byyyy.Values.Add(c(1))
                    End If
                    If dr("IIOPTI22") = "1" Then
                        pIIi22.Values.Add("X")
                    Else
                        pIIi22.Values.Add("")
                    End If

                    ' A non-zero 17C option marks p17C plus one of the two sub-boxes: biasa when
                    ' IIOPTI17CAB is "1", pdhl otherwise. The 17D block below follows the same
                    ' rule.
                    If dr("IIOPTI17C") = "0" Then
                        p17C.Values.Add("")
                        p17Cbiasa.Values.Add("")
                        p17Cpdhl.Values.Add("")
                    Else
                        p17C.Values.Add("X")
                        If dr("IIOPTI17CAB") = "1" Then
                            p17Cbiasa.Values.Add("X")
                            p17Cpdhl.Values.Add("")
                        Else
                            p17Cbiasa.Values.Add("")
                            p17Cpdhl.Values.Add("X")
                        End If
                    End If

                    If dr("IIOPTI17D") = "0" Then
                        p17D.Values.Add("")
                        p17Dbiasa.Values.Add("")
                        p17Dpdhl.Values.Add("")
                    Else
                        p17D.Values.Add("X")
                        If dr("IIOPTI17DAB") = "1" Then
                            p17Dbiasa.Values.Add("X")
                            p17Dpdhl.Values.Add("")
                        Else
                            p17Dbiasa.Values.Add("")
                            p17Dpdhl.Values.Add("X")
                        End If
                    End If
                Else
                    pIIi11.Values.Add("")
                    pIIi12e.Values.Add("")
                    pIIi12g.Values.Add("")
                    pIIi21a.Values.Add("")
                    pIIi21b.Values.Add("")
                    pIIi21bmm.Values.Add("")
                    pIIi21byyyy.Values.Add("")
                    pIIi22.Values.Add("")
                    p17C.Values.Add("")
                    p17Cbiasa.Values.Add("")
                    p17Cpdhl.Values.Add("")
                    p17D.Values.Add("")
                    p17Dbiasa.Values.Add("")
                    p17Dpdhl.Values.Add("")
                End If

                pIIIA = New ReportParameter("pIIIA", FORMAT_RUPIAH(dr("iiijmla"), False))
                pIIIB = New ReportParameter("pIIIB", FORMAT_RUPIAH(dr("iiijmlb"), False))
                pIIICdd = New ReportParameter("pIIICdd")
                pIIICmm = New ReportParameter("pIIICmm")
                pIIICyyyy = New ReportParameter("pIIICyyyy")

                If dr("iiictgl") = "01/01/1990" Then
                    pIIICdd.Values.Add("")
                    pIIICmm.Values.Add("")
                    pIIICyyyy.Values.Add("")
                Else
                    i = Split(Format(dr("iiictgl"), "dd-MM-yyyy"), "-")
                    pIIICdd.Values.Add(i(0))
                    pIIICmm.Values.Add(i(1))
                    pIIICyyyy.Values.Add(i(2))
                End If

                ' The report parameter name here is "pIIIntpn", not the field name.
                pIIICntpn = New ReportParameter("pIIIntpn", dr("iiicntpn").ToString)

                pIVA = New ReportParameter("pIVA", FORMAT_RUPIAH(dr("ivjmla"), False))
                pIVB = New ReportParameter("pIVB", FORMAT_RUPIAH(dr("ivjmlb"), False))
                pIVC = New ReportParameter("pIVC", FORMAT_RUPIAH(dr("ivjmlc"), False))

                pIVdd = New ReportParameter("pIVdd")
                pIVmm = New ReportParameter("pIVmm")
                pIVyyyy = New ReportParameter("pIVyyyy")

                If dr("ivftgl") = "01/01/1990" Then
                    pIVdd.Values.Add("")
                    pIVmm.Values.Add("")
                    pIVyyyy.Values.Add("")
                Else
                    i = Split(Format(dr("ivftgl"), "dd-MM-yyyy"), "-")
                    pIVdd.Values.Add(i(0))
                    pIVmm.Values.Add(i(1))
                    pIVyyyy.Values.Add(i(2))
                End If

                pIVntpn = New ReportParameter("pIVntpn", dr("ivfntpn").ToString)


                ' Each OPSI column is comma-separated text whose first item is the flag; flag "1"
                ' prints "X". For OPSI3, OPSI4 and OPSI6 the second item is the count, so "1,3"
                ' gives "X" and "3". A flag of "1" with no comma makes opsi(1) throw, and the
                ' Catch reports it.
                pVlmpA = New ReportParameter("pVlmpA")
                opsi = Split(dr("OPSI1"), ",")
                If opsi(0) = "1" Then
                    pVlmpA.Values.Add("X")
                Else
                    pVlmpA.Values.Add("")
                End If
                pVlmpR = New ReportParameter("pVlmpR")
                opsi = Split(dr("OPSI2"), ",")
                If opsi(0) = "1" Then
                    pVlmpR.Values.Add("X")
                Else
                    pVlmpR.Values.Add("")
                End If

                pVlmpPpnjml = New ReportParameter("pVlmpPpnjml")
                pVlmpPpn = New ReportParameter("pVlmpPpn")
                opsi = Split(dr("OPSI3"), ",")
                If opsi(0) = "1" Then
                    pVlmpPpn.Values.Add("X")
                    pVlmpPpnjml.Values.Add(opsi(1))
                Else
                    pVlmpPpn.Values.Add("")
                    pVlmpPpnjml.Values.Add("")
                End If

                pVlmpPPnBMjml = New ReportParameter("pVlmpPPnBMjml")
                pVlmpPPnBM = New ReportParameter("pVlmpPPnBM")
                opsi = Split(dr("OPSI4"), ",")
                If opsi(0) = "1" Then
                    pVlmpPPnBM.Values.Add("X")
                    pVlmpPPnBMjml.Values.Add(opsi(1))
                Else
                    pVlmpPPnBM.Values.Add("")
                    pVlmpPPnBMjml.Values.Add("")
                End If

                pVlmpSK = New ReportParameter("pVlmpSK")
                opsi = Split(dr("OPSI5"), ",")
                If opsi(0) = "1" Then
                    pVlmpSK.Values.Add("X")
                Else
                    pVlmpSK.Values.Add("")
                End If

                pVlain = New ReportParameter("pVlain")
                pVlainIsi = New ReportParameter("pVlainIsi")
                pVlainJml = New ReportParameter("pVlainJml")
                opsi = Split(dr("OPSI6"), ",")
                If opsi(0) = "1" Then
                    pVlain.Values.Add("X")
                    ' The label text appears only when the other-attachments flag is set, so an
                    ' unchecked row prints nothing.
                    pVlainIsi.Values.Add("Lampiran Lainnya")
                    pVlainJml.Values.Add(opsi(1))
                Else
                    pVlain.Values.Add("")
                    pVlainIsi.Values.Add("")
                    pVlainJml.Values.Add("")
                End If

                pKota = New ReportParameter("pKota", dr("tempatspt").ToString)
                pTgl1 = New ReportParameter("pTgl1")
                pTgl2 = New ReportParameter("pTgl2")
                pTgl3 = New ReportParameter("pTgl3")
                ' An unset filing date is replaced with today's date, so the signature date is
                ' never blank. The quoted '/' keeps a literal slash whatever the culture's date
                ' separator, so the split always yields day, month and year.
                If dr("TGLSPT") = "01/01/1990" Then
                    Dim a As Date = Date.Now
                    i = Split(a.ToString("dd'/'MM'/'yyyy"), "/")
                Else
                    i = Split(Format(dr("TGLSPT"), "dd'/'MM'/'yyyy"), "/")
                End If
                pTgl1.Values.Add(i(0))
                pTgl2.Values.Add(i(1))
                pTgl3.Values.Add(i(2))

                pPkp = New ReportParameter("pPKP")
                pKuasa = New ReportParameter("pKuasa")
                pNamajls = New ReportParameter("pNamajls")
                pJabatan = New ReportParameter("pJabatan")

                ' OPTKUASA "0" marks the taxpayer box and prints the signer pair from getInfo; any
                ' other value marks the proxy box and prints the proxy pair. getInfo must
                ' therefore have run first.
                If dr("OPTKUASA") = "0" Then
                    pPkp.Values.Add("X")
                    pKuasa.Values.Add("")
                    pNamajls.Values.Add(nama)
                    pJabatan.Values.Add(jabatan)
                Else
                    pPkp.Values.Add("")
                    pKuasa.Values.Add("X")
                    pNamajls.Values.Add(namaks)
                    pJabatan.Values.Add(jabatanks)
                End If

                ' Only the first joined row is read; the reader is closed before the viewer calls.
                dr.Close()

                ' SetParameters can be called repeatedly, and each call sets only the parameters
                ' it lists, so splitting into batches gives the same result as one call.
                Dim prm1() As ReportParameter = {pIA, pIB, pIC}
                Dim prm2() As ReportParameter = {pIIA1, pIIA2, pIIA3, pIIB, pIIC1prsn, pIIC1, pIIC2prsn, pIIC2, pIIC3, pIID1, pIID2, pIID3, pIIE, pIIF, pIIG, pIIHntpn, pIID2mm, pIID2yyyy, pIIHdd, pIIHmm, pIIHyyyy}
                Dim prm3() As ReportParameter = {pIIi11, pIIi12e, pIIi12g, pIIi21a, pIIi21b, pIIi21bmm, pIIi21byyyy, pIIi22, p17C, p17D, p17Cbiasa, p17Cpdhl, p17Dbiasa, p17Dpdhl}
                Dim prm4() As ReportParameter = {pIIIA, pIIIB, pIIICntpn, pIIICdd, pIIICmm, pIIICyyyy}
                Dim prm5() As ReportParameter = {pIVA, pIVB, pIVC, pIVD, pIVE, pIVntpn, pIVdd, pIVmm, pIVyyyy}
                Dim prm6() As ReportParameter = {pVlmpA, pVlmpR, pVlmpPpn, pVlmpPPnBM, pVlmpPpnjml, pVlmpPPnBMjml, pVlain, pVlainIsi, pVlainJml, pVlmpSK}
                Dim prm7() As ReportParameter = {pKota, pTgl1, pTgl2, pTgl3, pPkp, pKuasa, pNamajls, pJabatan}

                ReportViewer1.LocalReport.SetParameters(prm1)
                ReportViewer1.LocalReport.SetParameters(prm2)
                ReportViewer1.LocalReport.SetParameters(prm3)
                ReportViewer1.LocalReport.SetParameters(prm4)
                ReportViewer1.LocalReport.SetParameters(prm5)
                ReportViewer1.LocalReport.SetParameters(prm6)
                ReportViewer1.LocalReport.SetParameters(prm7)
            Else
                ' When no row matches, none of the section parameters are sent.
                SHOW_ERROR("Data Induk tidak ditemukan !")
            End If
        Catch ex As Exception
            ' Any exception, including a bad id, a missing column or a short split, ends the
            ' remaining work here; Load still continues afterwards.
            SHOW_ERROR("Failed (get_data). Message : " & ex.Message)
        Finally
            ' Closes a reader left open when an exception skipped the explicit Close calls.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        End Try

    End Sub

End Class
