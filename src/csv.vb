' Builds a semicolon-delimited report from the OleDb database, encrypts it and writes it to a
' file, and also reads a text file back as a list of lines. createCSVLapor drives the export: it
' calls the profile, main-form and two detail builders in turn, then joins their text in a fixed
' order. Each builder reports failure through the shared errMsg argument and returns an empty
' string or False. The caller's ProgressBar is advanced at fixed points and once per detail row.
' The beginLine and endLine markers frame every record.
Imports System.IO
Imports System.Data.OleDb
Imports System.Security.Cryptography

''' <summary>
''' Holds the record markers and the export and import routines; every record built here starts with
''' beginLine and ends with endLine.
''' </summary>
Public Class csv
    Protected beginFile As String = vbNullString
    Protected endFile As String = vbNullString
    ''' <summary>
    ''' Prefixed to every record line; endLine closes it, and both include a trailing field
    ''' separator.
    ''' </summary>
    Protected beginLine As String = "<--;"
    Protected endLine As String = "-->;"

    ''' <summary>
    ''' The ProgressBar goes up by 9 plus one per detail row of both forms, so 3 "A" rows and 2 "R"
    ''' rows add 14; a Maximum below that makes setting Value throw, and the outer Catch turns this
    ''' into errMsg. On any failure the target file is left untouched.
    ''' </summary>
    Public Function createCSVLapor(ByRef errMsg As String,ByVal path As String, ByVal id As String, ByRef pb1 As ProgressBar) As Boolean
        Try
            Dim dt_profil, dt_induk, dt_detilA, dt_detilR, dt_detilA_header, dt_detilR_header As String
            ' The profile and main-form builders clear errMsg first and set it only on failure, so
            ' a non-empty errMsg is the failure signal here.
            dt_profil = generateCSVProfil(errMsg)
            If errMsg <> "" Then Return False
            pb1.Value = pb1.Value + 1

            dt_induk = generateCSVInduk(errMsg, id)
            If errMsg <> "" Then Return False
            pb1.Value = pb1.Value + 1

            dt_detilA = "" : dt_detilR = "" : dt_detilA_header = "" : dt_detilR_header = ""
            ' Both detail forms must succeed before anything is written; each fills its header
            ' record and its row text through ByRef arguments.
            If Not generateCSVDetilAB(errMsg, dt_detilA_header, dt_detilA, id, "A", pb1) Then Return False
            If Not generateCSVDetilAB(errMsg, dt_detilR_header, dt_detilR, id, "R", pb1) Then Return False

            Dim str As String = ""
            ' Record order is profile, main form, then "A" header and rows, then "R" header and
            ' rows. Single-record builders return no line break, so one is added here; detail rows
            ' already end with vbCrLf, so none is added after them.
            str = dt_profil + vbCrLf
            pb1.Value = pb1.Value + 1
            str += dt_induk + vbCrLf
            pb1.Value = pb1.Value + 1
            str += dt_detilA_header + vbCrLf
            pb1.Value = pb1.Value + 1
            If dt_detilA <> "" Then str += dt_detilA
            pb1.Value = pb1.Value + 1
            str += dt_detilR_header + vbCrLf
            pb1.Value = pb1.Value + 1
            If dt_detilR <> "" Then str += dt_detilR
            pb1.Value = pb1.Value + 1

            Dim oCapicom As capcay = New capcay
            ' The whole assembled text is encrypted as one string before writing, so the file on
            ' disk holds only the encrypted form.
            Dim encrypted As String = oCapicom.EncryptString(str)
            ' False means any existing file at path is overwritten rather than appended to.
            Dim swFile As StreamWriter = New StreamWriter(path,False)
            Try
                swFile.Write(encrypted)
                swFile.Flush()
            Finally
                swFile.Close()
                swFile.Dispose()
            End Try
            pb1.Value = pb1.Value + 1
            Return True
        Catch ex As Exception
            errMsg = "Failed (file_handler). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the first row of ref_profile only; an empty table throws on Rows(0) and is reported as
    ''' a generate_profil failure.
    ''' </summary>
    Private Function generateCSVProfil(ByRef errMsg As String) As String
        Dim str As String = ""
        errMsg = ""
        Try
            Dim da As New OleDbDataAdapter("SELECT * FROM ref_profile",mdlCommon.V_CONN)
            Dim dt As New DataTable
            da.Fill(dt)
            With dt.Rows(0)
                ' Fields are joined with ";" and the address has its semicolons replaced by spaces
                ' so it cannot split into extra fields. The fixed literals are written exactly as
                ' they stand, with no separator between "@@@@@" and "-111".
                str =  _
                beginLine & "131;PROFIL;" & _
                "00;" & _
                "00;" & _
                My.Application.Info.Version.ToString & ";" & _
                mdlCommon.V_TGL_COMPILE & ";" & _
                "61;" & _
                .Item("npwp") & ";" & _
                .Item("nama_wp_profile") & ";" & _
                .Item("tgl_pengukuhan") & ";" & _
                Replace(.Item("alamat"), ";", " ") & ";" & _
                .Item("kode_pos") & ";" & _
                .Item("telepon") & ";" & _
                .Item("no_hp") & ";" & _
                .Item("klu") & ";" & _
                "@@@@@" & _
                "-111" & ";" & _
                .Item("nmpjspt") & ";" & _
                .Item("nmpemimpin") & ";" & _
                .Item("kota_wp") & ";" & _
                .Item("nofax") & ";" & _
                .Item("jabpemimpin") & ";" & _
                .Item("jabpjspt") & ";" & _
                endLine
            End With
            Return str
        Catch ex As Exception
            errMsg = "Failed (generate_profil). Message : " & ex.Message
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds the single main-form record from ref_profile, the SPT header row, the trx_induk_dm
    ''' row and the trx_induk_lamp row for the given id. A missing header, form or attachment row
    ''' throws on Rows(0) and is reported as a generate_induk failure.
    ''' </summary>
    Private Function generateCSVInduk(ByRef errMsg As String, ByVal id As String) As String
        Dim str As String = ""
        errMsg = ""
        Try
            Dim da As New OleDbDataAdapter("SELECT npwp, flagppnbm, flagpuku FROM ref_profile",mdlCommon.V_CONN)
            Dim dt_profile As New DataTable
            da.Fill(dt_profile)

            If dt_profile.Rows.Count = 0 Then
                errMsg = "ERROR : Cannot find profile."
                Return ""
            End If

            Dim m_npwp, m_flag_ppnbm, m_flag_puku As String
            m_npwp = dt_profile.Rows(0).Item(0)
            m_flag_ppnbm = dt_profile.Rows(0).Item(1)
            m_flag_puku = dt_profile.Rows(0).Item(2)

            ' Only CommandText is replaced on later queries, so the one @id parameter added here
            ' is bound to the id_spt queries too.
            da.SelectCommand.CommandText = "SELECT * FROM trx_header_spt WHERE id = ?"
            da.SelectCommand.Parameters.AddWithValue("@id", id)
            Dim dt_header As New DataTable
            da.Fill(dt_header)

            da.SelectCommand.CommandText = "SELECT * FROM trx_induk_dm WHERE id_spt = ?"
            Dim dt_induk As New DataTable
            da.Fill(dt_induk)

            With dt_induk.Rows(0)
                str = beginLine & _
                "131;" & _
                "1111DM;" & _
                "61;" & _
                m_npwp & ";" & _
                dt_header.Rows(0).Item("masa_bln1").ToString.PadLeft(2,"0"c) & ";" & _
                dt_header.Rows(0).Item("masa_bln2").ToString.PadLeft(2,"0"c) & ";" & _
                dt_header.Rows(0).Item("masa_thn") & ";" & _
                mdlCommon.V_BK1.PadLeft(2,"0"c) & ";" & _
                mdlCommon.V_BK2.PadLeft(2,"0"c) & ";" & _
                dt_header.Rows(0).Item("rev") & ";" & _
                m_flag_ppnbm & ";" & _
                m_flag_puku & ";"
            End With
            Dim i As Integer
            ' Columns 1 to 13 are taken by ordinal position, so the column order of trx_induk_dm
            ' matters. Position 8 is written as 0 when column 1 equals 0, and position 10 as 0
            ' when column 2 equals 0.
            For i = 1 To 13
                If i = 8 Then
                    str += IIf(dt_induk.Rows(0).Item(1) = 0,0,dt_induk.Rows(0).Item(i)) & ";"
                ElseIf i = 10 Then
                    str += IIf(dt_induk.Rows(0).Item(2) = 0,0,dt_induk.Rows(0).Item(i)) & ";"
                Else
                    str += dt_induk.Rows(0).Item(i) & ";"
                End If
            Next
            ' When iid2tgl holds exactly this literal pattern, an empty field is written instead.
            str += IIf(dt_induk.Rows(0).Item("iid2tgl")="  -    ","",dt_induk.Rows(0).Item("iid2tgl")) & ";"
            For i = 15 To 19
                str += dt_induk.Rows(0).Item(i) & ";"
            Next
            str += dt_induk.Rows(0).Item("kblb") & ";"
            ' An empty NTPN gives two empty fields; otherwise its date is written first, then the
            ' NTPN.
            If dt_induk.Rows(0).Item("iihntpn") = "" Then
                str += ";;"
            Else
                str += dt_induk.Rows(0).Item("iihtgl") & ";" & dt_induk.Rows(0).Item("iihntpn") & ";"
            End If
            ' Three-way options become two flags: "0" gives 0;0, "1" gives 1;0, and any other
            ' value gives 0;1. For iiopti21 the third case also appends IIiMSPJK, and the other
            ' two cases leave that field empty.
            str += dt_induk.Rows(0).Item("iiopti11") & ";" & _
            IIf(dt_induk.Rows(0).Item("iiopti12")="0","0;0;", _
            IIf(dt_induk.Rows(0).Item("iiopti12")="1","1;0;","0;1;"))
            str += IIf(dt_induk.Rows(0).Item("iiopti21")="0","0;0;;", _
            IIf(dt_induk.Rows(0).Item("iiopti21")="1","1;0;;", _
            "0;1;" & dt_induk.Rows(0).Item("IIiMSPJK") & ";"))
            str += IIf(dt_induk.Rows(0).Item("IIOPTI22")="0","0;","1;")
            str += IIf(dt_induk.Rows(0).Item("IIOPTI17C")="0","0;","1;")
            str += IIf(dt_induk.Rows(0).Item("IIOPTI17CAB")="0","0;0;", _
            IIf(dt_induk.Rows(0).Item("IIOPTI17CAB")="1","1;0;","0;1;"))
            str += IIf(dt_induk.Rows(0).Item("IIOPTI17D")="0","0;","1;")
            str += IIf(dt_induk.Rows(0).Item("IIOPTI17DAB")="0","0;0;", _
            IIf(dt_induk.Rows(0).Item("IIOPTI17DAB")="1","1;0;","0;1;"))
            str += dt_induk.Rows(0).Item("iiijmla") & ";" & dt_induk.Rows(0).Item("iiijmlb") & ";"
            If dt_induk.Rows(0).Item("iiicntpn") = "" Then
                str += ";;"
            Else
                str += dt_induk.Rows(0).Item("iiictgl") & ";" & dt_induk.Rows(0).Item("iiicntpn") & ";"
            End If
            str += dt_induk.Rows(0).Item("ivjmla") & ";" & _
            dt_induk.Rows(0).Item("ivjmlb") & ";" & _
            dt_induk.Rows(0).Item("ivjmlc") & ";" & _
            dt_induk.Rows(0).Item("ivjmld") & ";" & _
            dt_induk.Rows(0).Item("ivjmle") & ";"
            Dim penentu As String
            ' rev "0" takes ivjmlc, any other rev takes ivjmle. The field is "0" for the text "0",
            ' "1" for a positive amount and "2" otherwise, so ivjmle "-2500" with rev "1" gives
            ' "2". IIf evaluates all its arguments, so Double.Parse always runs and non-numeric
            ' text throws.
            penentu = IIf(dt_header.Rows(0).Item("rev") = "0", dt_induk.Rows(0).Item("ivjmlc"), dt_induk.Rows(0).Item("ivjmle"))
            str += IIf(penentu = "0","0",IIf(Double.Parse(penentu) > 0,"1","2")) & ";" & _
            IIf(dt_induk.Rows(0).Item("ivfntpn")="",";;",dt_induk.Rows(0).Item("ivftgl") & ";" & dt_induk.Rows(0).Item("ivfntpn") & ";")

            da.SelectCommand.CommandText = "SELECT * FROM trx_induk_lamp WHERE id_spt = ?"
            Dim dt_lamp As New DataTable
            da.Fill(dt_lamp)
            With dt_lamp.Rows(0)
                ' Each opsi column is comma-separated. Only the first element is used, except for
                ' opsi3 and opsi4, which need at least two elements or indexing throws.
                Dim arr = Split(.Item("opsi1"), ",")
                str += arr(0) & ";"
                arr = Split(.Item("opsi2"), ",")
                str += arr(0) & ";"
                arr = Split(.Item("opsi3"), ",")
                str += arr(0) & ";" & arr(1) & ";"
                arr = Split(.Item("opsi4"), ",")
                str += arr(0) & ";" & arr(1) & ";"
                arr = Split(.Item("opsi5"), ",")
                str += arr(0) & ";"
                arr = Split(.Item("opsi6"), ",")
                ' When the first element is "1", the flag, the fixed label and the second element
                ' are written; otherwise the flag, an empty field and "0".
                If arr(0) = "1" Then
                    str += arr(0) & ";"
                    str += "Lampiran Lain-lain" & ";"
                    str += arr(1) & ";"
                Else
                    str += arr(0) & ";" & ";" & "0" & ";"
                End If
            End With
            With dt_profile.Rows(0)
                ' optkuasa "0" gives 1;0, and any other value gives 0;1; the signing date and
                ' place follow.
                str += IIf(dt_induk.Rows(0).Item("optkuasa")="0","1;0;","0;1;") & _
                dt_induk.Rows(0).Item("tglspt") & ";" & _
                dt_induk.Rows(0).Item("tempatspt")
            End With
            str += ";" & endLine
            Return str
        Catch ex As Exception
            errMsg = "Failed (generate_induk). Message : " & ex.Message
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Fills dt_header with a summary record and dt_detil with one record per posted row for the
    ''' header's period and revision. Only formulir "A" and "R" are accepted.
    ''' </summary>
    Private Function generateCSVDetilAB(ByRef errMsg As String, ByRef dt_header As String, ByRef dt_detil As String, ByVal id As String, ByVal formulir As String, ByRef pb1 As ProgressBar) As Boolean
        Dim str As String = ""
        errMsg = ""

        Try
            Dim da As New OleDbDataAdapter("SELECT * FROM trx_header_spt WHERE id = ?", mdlCommon.V_CONN)
            da.SelectCommand.Parameters.AddWithValue("@id", id)
            Dim dt_header_spt As New DataTable
            da.Fill(dt_header_spt)

            If dt_header_spt.Rows.Count = 0 Then
                errMsg = "ERROR. Cannot find header."
                Return False
            End If

            Dim str_flag As String = vbNullString
            ' The form letter selects the id_trans value used to filter trx_bukti_potong; any
            ' other letter leaves str_flag empty and fails.
            Select Case formulir
                Case "A"
                    str_flag = "5"
                Case "R"
                    str_flag = "2"
            End Select
            If str_flag = vbNullString Then
                errMsg = "ERROR. Invalid formulir."
                Return False
            End If

            With dt_header_spt.Rows(0)
                ' The period values are placed into the SQL text itself, so the @id parameter from
                ' the header query is cleared first.
                da.SelectCommand.Parameters.Clear()
                da.SelectCommand.CommandText = "SELECT * FROM trx_bukti_potong WHERE masa_bln1=" & .Item("masa_bln1") & _
                " AND masa_bln2=" & .Item("masa_bln2") & _
                " AND masa_thn=" & .Item("masa_thn") & " " & _
                "AND rev=" & .Item("rev") & " " & _
                "AND id_trans=" & str_flag & " AND fg_aktif = 0 AND fg_posting = 1 " & _
                "ORDER BY tgl_dok, date_created"
            End With
            Dim dt_detil_spt As New DataTable
            da.Fill(dt_detil_spt)

            dt_header = beginLine & "131;H-1111DM-" & formulir & ";"
            Dim TOTAL_DPP, TOTAL_PPN, TOTAL_PPNBM As Double
            Dim i, JML_RECORD As Integer
            TOTAL_DPP = 0 : TOTAL_PPN = 0 : TOTAL_PPNBM = 0 : JML_RECORD = 0
            dt_detil = ""
            ' Rows arrive ordered by document date and then creation time, and are written in that
            ' order.
            For i = 0 To dt_detil_spt.Rows.Count - 1
                With dt_detil_spt.Rows(i)
                    Select Case formulir
                        Case "A"
                            dt_detil += beginLine & "131;D-1111DM-A;" & _
                            .Item("jns_dok")
                            ' For these document types, jns_dok2 is joined directly onto jns_dok
                            ' with no separator. For example, jns_dok "2" and jns_dok2 "1" give
                            ' "21".
                            If .Item("jns_dok") = "2" Or .Item("jns_dok") = "4" Or .Item("jns_dok") = "5" Then
                                dt_detil &= .Item("jns_dok2")
                            End If
                            dt_detil += ";" & _
                            .Item("npwp_or_tin") & ";" & _
                            .Item("nama") & ";" & _
                            .Item("npwp") & ";" & _
                            .Item("id_trans_dtl").ToString.PadLeft(2,"0"c) & ";" & _
                            IIf(.Item("jns_dok")="5","1","0") & ";" & _
                            .Item("no_dok") & ";" & _
                            .Item("tgl_dok") & ";" & _
                            .Item("dpp") & ";" & _
                            .Item("ppn") & ";" & _
                            .Item("ppnbm") & ";" & _
                            .Item("ket") & ";" & endLine & vbCrLf

                        Case "R"
                            ' "R" records use a different set of types for appending jns_dok2, set
                            ' their flag from type "7", and omit npwp_or_tin and id_trans_dtl.
                            dt_detil += beginLine & "131;D-1111DM-R;" & _
                            .Item("jns_dok")
                            If .Item("jns_dok") = "4" Or .Item("jns_dok") = "6" Or .Item("jns_dok") = "7" Then
                                dt_detil &= .Item("jns_dok2")
                            End If
                            dt_detil += ";" & _
                            .Item("nama") & ";" & _
                            .Item("npwp") & ";" & _
                            IIf(.Item("jns_dok")="7","1","0") & ";" & _
                            .Item("no_dok") & ";" & _
                            .Item("tgl_dok") & ";" & _
                            .Item("dpp") & ";" & _
                            .Item("ppn") & ";" & _
                            .Item("ppnbm") & ";" & _
                            .Item("ket") & ";" & endLine & vbCrLf
                    End Select
                    ' Totals are parsed from each row's stored text, so a non-numeric dpp, ppn or
                    ' ppnbm aborts the whole form.
                    TOTAL_DPP = TOTAL_DPP + Double.Parse(.Item("dpp"))
                    TOTAL_PPN = TOTAL_PPN + Double.Parse(.Item("ppn"))
                    TOTAL_PPNBM = TOTAL_PPNBM + Double.Parse(.Item("ppnbm"))
                End With
                JML_RECORD = JML_RECORD + 1
                pb1.Value = pb1.Value + 1
            Next

            ' The header carries the row count and the three sums, formatted with Double's default
            ' current-culture conversion. For example, two rows with dpp 1000 and 2500 give 2 and
            ' 3500; with no rows the count and sums are all 0.
            dt_header += JML_RECORD & ";" & _
            TOTAL_DPP & ";" & _
            TOTAL_PPN & ";" & _
            TOTAL_PPNBM & ";" & endLine
            Return True
        Catch ex As Exception
            errMsg = "Failed (generate_form." & formulir & "). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the result of IsDate for the text, using the current culture's date rules.
    ''' </summary>
    Protected Function validasiTgl(ByVal tgl As String) As Boolean
        Try
            If Not IsDate(tgl) Then
                Return False
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends each line of the file to lst, without line terminators and without clearing lst
    ''' first. No decryption is applied, so lines come back exactly as stored. If reading fails
    ''' partway, lines already added stay in lst.
    ''' </summary>
    Public Function readCSVImport(ByRef errMsg As String, ByRef lst As List(Of String), ByVal stPathFile As String) As Boolean
        Try
            ' False turns off byte-order-mark detection, so the text is decoded with
            ' StreamReader's default UTF-8 encoding.
            Dim sr As StreamReader = New StreamReader(stPathFile,False)
            Dim line As Integer = 0
            Dim str_line As String = sr.ReadLine()
            Do While str_line IsNot Nothing
                lst.Add(str_line)
                str_line = sr.ReadLine()
            Loop
            sr.Close()
            sr.Dispose()
            Return True
        Catch ex As Exception
            errMsg = "Failed (read_csv). Message : " & ex.Message
            Return False
        End Try
    End Function
End Class
