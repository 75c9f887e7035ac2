Partial Public Class csvFaktur
    Inherits csv

    ''' <summary>
    ''' Checks one semicolon-separated import line and, when every rule passes, fills arrSukses with
    ''' display-ready values. The first broken rule writes an Indonesian message to errParsing and
    ''' returns False. Field positions of arrDta are: 0 kode pajak, 1 status, 2 kode dokumen, 3
    ''' flag, 4 NPWP or passport, 5 name, 6 document number, 7 jenis dokumen, 8 and 9 replacement
    ''' number and type, 10 document date, 12 masa, 13 tahun, 14 pembetulan, 15 to 17 DPP, PPN and
    ''' PPnBM. Field 11 is not read, and errMsg is not written here.
    ''' </summary>
    Public Function pastingLine(ByRef errMsg As String, ByVal strLine As String, ByRef arrSukses() As String, ByRef errParsing As String) As Boolean
        Try
            Dim mdlCommon As New common
            Dim arrDta() As String
            ' ReDim gives slots 0 to 25 and drops any earlier content. This method writes only
            ' slots 1 to 19 and 21 to 24, so slots 0, 20 and 25 stay Nothing.
            ReDim arrSukses(25)
            Dim f As New faktur

            ' Split does no quote handling, so a semicolon inside a name adds a field, and the
            ' line then fails the count test below.
            arrDta = Split(strLine, ";")

            ' Exactly 18 fields are required, the same count that createCSVFaktur writes. Any
            ' other count skips this block and reaches the unrecognised-format message after it.
            If arrDta.Count = 18 Then

                'Kode Pajak
                If arrDta(0) = "A" Then
                    ' Kode pajak A fills the PK layout. Slots 1 to 3 are fixed, slot 5 keeps the
                    ' raw status code and slot 6 gets its label. Status 5 and any unlisted code
                    ' fall to Case Else and are rejected.
                    arrSukses(1) = "PK" 'kode pajak
                    arrSukses(2) = "PK" 'Jenis Dokumen
                    arrSukses(3) = "5" 'Jenis Transaksi

                    arrSukses(4) = "Penyerahan Dalam Negeri Dengan Faktur Pajak" 'Status
                    arrSukses(5) = arrDta(1)
                    Select Case arrDta(1)
                        Case "1"
                            arrSukses(6) = "Kepada Pihak yang Bukan Pemungut PPN"
                        Case "2"
                            arrSukses(6) = "Kepada Pemungut Bendaharawan"
                        Case "3"
                            arrSukses(6) = "Kepada Pemungut Selain Bendaharawan"
                        Case "4"
                            arrSukses(6) = "DPP Nilai Lain"
                        Case "6"
                            arrSukses(6) = "Penyerahan Lainnya"
                        Case "7"
                            arrSukses(6) = "Penyerahan yang PPN-nya Tidak Dipungut"
                        Case "8"
                            arrSukses(6) = "Penyerahan yang PPN-nya Dibebaskan"
                        Case "9"
                            arrSukses(6) = "Penyerahan Aktiva (pasal 16D UU PPN)"
                        Case "10"
                            arrSukses(6) = "Ekspor"
                        Case Else
                            errParsing = "Kode Status untuk Penyerahan Dalam Negeri Dengan Faktur Pajak tidak dikenali : " & arrDta(1)
                            Return False
                    End Select
                    ' Kode dokumen 6 is stored as 7 in slot 7, while slot 8 gets the label for the
                    ' raw code; parsDok maps 7 back to 6 on export. IIf evaluates both branches,
                    ' which does no harm here because both are plain strings.
                    arrSukses(7) = IIf(arrDta(2) = "6", "7", arrDta(2))

                    Select Case arrDta(2)
                        Case "1"
                            arrSukses(8) = "Faktur Pajak"
                        Case "2"
                            arrSukses(8) = "Nota Retur / Nota Pembatalan"
                        Case "3"
                            arrSukses(8) = "Dokumen yang Dipersamakan Dengan Faktur Pajak"
                        Case "4"
                            arrSukses(8) = "Faktur Batal"
                        Case "5"
                            arrSukses(8) = "Faktur Pajak Pengganti"
                        Case "6"
                            arrSukses(8) = "Dokumen Ekspor"
                        Case Else
                            errParsing = "Kode Dokumen untuk Penyerahan Dalam Negeri Dengan Faktur Pajak tidak dikenali : " & arrDta(2)
                            Return False
                    End Select

                    ' The flag in field 3 may be 1 only when the status is 6. Any other status
                    ' with flag 1 is rejected before the flag is copied to slot 9.
                    If arrDta(1) <> "6" And arrDta(3) = "1" Then
                        errParsing = "Flag VAT Refund = 1 hanya untuk Penyerahan Dalam Negeri Dengan Faktur Pajak yang Statusnya Penyerahan Lainnya"
                        Return False
                    End If

                    arrSukses(9) = arrDta(3) ' VAT REFUND
                    ' VB And does not short-circuit, so Double.Parse on the PPN field runs even
                    ' when the flag is 0. A non-numeric PPN therefore throws here and is reported
                    ' by the Catch message rather than by the PPN check further down.
                    If arrDta(3) = "1" And Double.Parse(arrDta(16)) < V_VAT_REFUND Then
                        errParsing = "Untuk VAT Refund, PPN minimal Rp. " & FORMAT_RUPIAH(CStr(V_VAT_REFUND), False)
                        Return False
                    End If

                    If arrDta(6).Trim = "" Then
                        errParsing = "Nomor Dokumen tidak boleh kosong."
                        Return False
                    End If

                    ' Document numbers must pass validasiFakturBaru for kode dokumen 1, and for 4
                    ' or 5 when jenis dokumen (field 7) is 0. Every other combination skips the
                    ' format test.
                    If ((arrDta(2) = "1") Or (arrDta(2) = "4" And arrDta(7) = "0") Or (arrDta(2) = "5" And arrDta(7) = "0")) And f.validasiFakturBaru(arrDta(6)) = False Then
                        errParsing = "Format Faktur salah : " & arrDta(6) & " " & arrDta(2) & " " & arrDta(7)
                        Return False
                    End If

                    ' Kode dokumen 2, 3, 6 or 7 requires jenis dokumen 1. For 2 and 5, a
                    ' replacement or returned document number is mandatory, and it is
                    ' format-checked only when its type in field 9 is 0.
                    If (arrDta(2) = "2" Or arrDta(2) = "3" Or arrDta(2) = "6" Or arrDta(2) = "7") And Not arrDta(7) = "1" Then
                        errParsing = "Pilihan Jenis Dokumen Salah : " & arrDta(7)
                        Return False
                    ElseIf arrDta(2) = "2" Or arrDta(2) = "5" Then
                        If arrDta(8).Trim = "" Then
                            errParsing = "Pilihan dokumen 'Faktur Pajak Pengganti / Nota Retur' tetapi Kolom Dokumen Pengganti/Diretur kosong"
                            Return False
                        ElseIf (arrDta(9) = "0") And f.validasiFakturBaru(arrDta(8)) = False Then
                            errParsing = "Format Faktur Pengganti salah : " & arrDta(8)
                            Return False
                        End If
                    Else
                        ' Other document kinds clear any replacement number, so slot 15 ends up
                        ' empty.
                        arrDta(8) = ""
                    End If

                    ' Flag 0 means field 4 holds an NPWP. A blank value becomes fifteen zeros;
                    ' otherwise the first nine characters go to cekNPWP, and the all-zero value
                    ' passes even when that check fails. Any other flag treats field 4 as a
                    ' passport number, which must be non-blank and is stored unformatted.
                    If arrDta(3) = "0" Then
                        If arrDta(4).Trim = "" Then
                            arrDta(4) = "000000000000000"
                        Else
                            If (mdlCommon.cekNPWP(Mid(arrDta(4).Trim, 1, 9), "", "") = False) And (arrDta(4) <> "000000000000000") Then
                                errParsing = "Format NPWP salah : " & arrDta(4)
                                Return False
                            End If
                        End If
                        arrSukses(10) = FORMAT_NPWP(arrDta(4))
                    Else
                        If arrDta(4).Trim = "" Then
                            errParsing = "Nomor Paspor tidak boleh kosong."
                            Return False
                        End If
                        arrSukses(10) = arrDta(4)
                    End If
                    arrSukses(11) = arrDta(5) ' Nama Lawan Transaksi
                    arrSukses(12) = arrDta(7) ' Jenis Dokumen
                    arrSukses(13) = arrDta(6) ' No Dokumen
                    arrSukses(14) = IIf(arrDta(9) = "1", "1", arrDta(9)) ' Jenis Dokumen Pengganti
                    arrSukses(15) = arrDta(8) ' Nomor Faktur Pengganti
                    ' Only emptiness and validasiTgl decide whether the date is accepted. It is
                    ' stored as typed in slot 16, and slot 17 is set empty.
                    If arrDta(10).Trim = "" Then
                        errParsing = "Tanggal Dokumen kosong"
                        Return False
                    Else
                        If validasiTgl(arrDta(10)) = False Then
                            errParsing = "Format Tanggal Dokumen salah : " & arrDta(10)
                            Return False
                        End If
                    End If
                    arrSukses(16) = arrDta(10) ' Tanggal Dokumen
                    arrSukses(17) = "" ' Tanggal Dokumen Pengganti

                ElseIf arrDta(0) = "B" Then
                    ' Kode pajak B fills the PM return layout with fixed values in slots 1 to 9.
                    ' Field 1 is overwritten with 0, so the B part of the negative-amount checks
                    ' below can never be true, and B amounts may be negative.
                    arrSukses(1) = "PM" 'kode pajak
                    arrSukses(2) = "Retur" 'Jenis Dokumen
                    arrSukses(3) = "2" 'Jenis Transaksi
                    arrDta(1) = "0"
                    arrSukses(4) = "Pengembalian BKP Dan Pembatalan JKP Oleh PKP Yang Menggunakan Pedoman Penghitungan Pengkreditan Pajak Masukan" 'Jenis Transaksi
                    arrSukses(5) = "1"
                    arrSukses(6) = ""
                    arrSukses(7) = "4"
                    ' Only kode dokumen 1 is accepted for B, and jenis dokumen must be 1. Together
                    ' these mean a returned document number in field 8 is always required; it is
                    ' format-checked when field 9 is 0.
                    Select Case arrDta(2)
                        Case "1"
                            arrSukses(8) = "Nota Retur / Nota Pembatalan"
                        Case Else
                            errParsing = "Kode Dokumen tidak dikenali : " & arrDta(2)
                            Return False
                    End Select
                    arrSukses(9) = "0"
                    If arrDta(6).Trim = "" Then
                        errParsing = "Nomor Dokumen tidak boleh kosong."
                        Return False
                    End If
                    If Not arrDta(7) = "1" Then
                        errParsing = "Pilihan Jenis Dokumen Salah : " & arrDta(7)
                        Return False
                    ElseIf arrDta(2) = "1" Then
                        If arrDta(8).Trim = "" Then
                            errParsing = "Pilihan dokumen Nota Retur tetapi Kolom Dokumen Diretur kosong"
                            Return False
                        ElseIf arrDta(9) = "0" And f.validasiFakturBaru(arrDta(8)) = False Then
                            errParsing = "Format Faktur Pengganti salah : " & arrDta(8)
                            Return False
                        End If
                    Else
                        arrDta(8) = ""
                    End If
                    ' The NPWP for B lines must be non-blank and is formatted without a cekNPWP
                    ' call, unlike in the A branch.
                    If arrDta(4).Trim = "" Then
                        errParsing = "NPWP tidak boleh kosong."
                        Return False
                    Else
                        arrSukses(10) = FORMAT_NPWP(arrDta(4))
                    End If
                    arrSukses(11) = arrDta(5) ' Nama Lawan Transaksi
                    arrSukses(12) = arrDta(7) ' Jenis Dokumen
                    arrSukses(13) = arrDta(6) ' No Dokumen
                    arrSukses(14) = IIf(arrDta(9) = "1", "1", arrDta(9)) ' Jenis Dokumen Pengganti
                    arrSukses(15) = arrDta(8) ' Nomor Faktur Pengganti
                    If arrDta(10).Trim = "" Then
                        errParsing = "Tanggal Dokumen kosong"
                        Return False
                    Else
                        If validasiTgl(arrDta(10)) = False Then
                            errParsing = "Format Tanggal Dokumen salah : " & arrDta(10)
                            Return False
                        End If
                    End If
                    arrSukses(16) = arrDta(10) ' Tanggal Dokumen
                    arrSukses(17) = "" ' Tanggal Dokumen Pengganti
                Else
                    errParsing = "Kode Pajak tidak dikenali : " & arrDta(0)
                    Return False
                End If

                'Masa Pajak
                If arrDta(12).Length <> 4 Or Not IsNumeric(arrDta(12)) Then
                    errParsing = "Format Masa Pajak salah : " & arrDta(12)
                    Return False
                Else
                    ' Masa pajak is four digits read as a start month and an end month. Each must
                    ' be 1 to 12, and the start must not come after the end. Example: 0103 gives 1
                    ' and 3 and passes; 0301 fails because 3 is greater than 1. The raw four
                    ' characters go to slot 18.
                    Dim msa(2) As String
                    msa(0) = Mid(arrDta(12), 1, 2)
                    msa(1) = Mid(arrDta(12), 3, 2)
                    If msa(0).Trim = "" Or msa(1).Trim = "" Or Not IsNumeric(msa(0).Trim) Or Not IsNumeric(msa(1).Trim) Then
                        errParsing = "Format Masa Pajak salah : " & arrDta(12)
                        Return False
                    End If
                    If Not (Double.Parse(msa(0)) > 0 And Double.Parse(msa(0)) < 13 And Double.Parse(msa(1)) > 0 And Double.Parse(msa(1)) < 13 And Double.Parse(msa(0)) <= Double.Parse(msa(1))) Then
                        errParsing = "Format Masa Pajak salah : " & arrDta(12)
                        Return False
                    End If
                    arrSukses(18) = arrDta(12)
                End If

                'Tahun Pajak
                If Not IsNumeric(arrDta(13)) Or Not arrDta(13).Length = 4 Then
                    errParsing = "Format Tahun Pajak salah : " & arrDta(13)
                    Return False
                Else
                    ' The year must be four numeric characters and at least 2011. It is kept as
                    ' text in slot 19.
                    If Double.Parse(arrDta(13)) < 2011 Then
                        errParsing = "Tahun Pajak harus 2011 keatas."
                        Return False
                    End If
                    arrSukses(19) = arrDta(13)
                End If

                ' Pembetulan
                If Not IsNumeric(arrDta(14)) Then
                    errParsing = "Format Pembetulan salah : " & arrDta(14)
                    Return False
                Else
                    ' Pembetulan must be numeric and not negative. It lands in slot 21, leaving
                    ' slot 20 unwritten.
                    If Double.Parse(arrDta(14)) < 0 Then
                        errParsing = "Format Pembetulan salah : " & arrDta(14)
                        Return False
                    Else
                        arrSukses(21) = arrDta(14)
                    End If
                End If

                ' DPP
                If Not IsNumeric(arrDta(15)) Then
                    errParsing = "Format DPP salah : " & arrDta(15)
                    Return False
                Else
                    ' And binds tighter than Or, so the test reads as (A line, kode dokumen not 2,
                    ' amount below zero) Or (B line, status not 0, kode dokumen not 1, amount
                    ' below zero). Example: an A line with kode dokumen 1 and DPP -5 is rejected,
                    ' while the same DPP on kode dokumen 2 passes. Accepted amounts go through
                    ' FORMAT_RUPIAH into slot 22. PPN and PPnBM below repeat this test for slots
                    ' 23 and 24.
                    If (((arrDta(0) = "A" And Not arrDta(2) = "2") And Double.Parse(arrDta(15)) < 0) Or ((arrDta(0) = "B" And Not arrDta(1) = "0") And Not arrDta(2) = "1") And Double.Parse(arrDta(15)) < 0) Then
                        errParsing = "Selain Nota Retur / Nota Pembatalan, DPP tidak boleh kurang dari NOL : " & arrDta(15)
                        Return False
                    Else
                        arrSukses(22) = FORMAT_RUPIAH(arrDta(15), False)
                    End If
                End If

                ' PPN
                If Not IsNumeric(arrDta(16)) Then
                    errParsing = "Format PPN salah : " & arrDta(16)
                    Return False
                Else
                    If (((arrDta(0) = "A" And Not arrDta(2) = "2") And Double.Parse(arrDta(16)) < 0) Or ((arrDta(0) = "B" And Not arrDta(1) = "0") And Not arrDta(2) = "1") And Double.Parse(arrDta(16)) < 0) Then
                        errParsing = "Selain Nota Retur / Nota Pembatalan, PPN tidak boleh kurang dari NOL : " & arrDta(16)
                        Return False
                    Else
                        arrSukses(23) = FORMAT_RUPIAH(arrDta(16), False)
                    End If
                End If

                ' PPnBM
                If Not IsNumeric(arrDta(17)) Then
                    errParsing = "Format PPnBM salah : " & arrDta(17)
                    Return False
                Else
                    If (((arrDta(0) = "A" And Not arrDta(2) = "2") And Double.Parse(arrDta(17)) < 0) Or ((arrDta(0) = "B" And Not arrDta(1) = "0") And Not arrDta(2) = "1") And Double.Parse(arrDta(17)) < 0) Then
                        errParsing = "Selain Nota Retur / Nota Pembatalan, PPnBM tidak boleh kurang dari NOL : " & arrDta(17)
                        Return False
                    Else
                        arrSukses(24) = FORMAT_RUPIAH(arrDta(17), False)
                    End If
                End If

                ' Reaching this line means every check above passed for an 18-field line.
                Return True
            End If

            ' Lines without 18 fields land here, and the whole line is echoed in the message.
            errParsing = "Format CSV tidak dikenali : " & strLine
            Return False
        Catch ex As Exception
            ' Any exception, including a failing Double.Parse or helper call, becomes a message in
            ' errParsing and a False result.
            errParsing = "Failed (parsing_line). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks a grid row against data already stored, before the row is inserted. Its cell indexes
    ''' follow the arrSukses slots that pastingLine fills: 1 kode pajak, 3 transaction type, 7 kode
    ''' dokumen, 12 jenis dokumen, 13 document number, 14 and 15 replacement type and number, 16
    ''' document date, 18 masa, 19 tahun and 21 pembetulan. idPengganti may receive a record id, and
    ''' insertPKImporCSV and insertPMImporCSV both accept an id of that kind as their idPengganti
    ''' argument.
    ''' </summary>
    Public Function validasiImportCSV(ByRef errMsg As String, ByVal dt As System.Windows.Forms.DataGridViewRow, ByRef idPengganti As String) As Boolean
        Try
            Dim mdl As New faktur
            Dim mdlCommon As New common
            Dim stsAdaFaktur As Boolean
            Dim arrTgl() As String

            Dim objPKPengganti(5) As String
            Dim objPMPengganti(5) As String

            ' Masa is split into its two months as text. Example: 0103 gives bulan1 01 and bulan2
            ' 03.
            Dim bulan1 As String = Mid(dt.Cells(18).Value, 1, 2)
            Dim bulan2 As String = Mid(dt.Cells(18).Value, 3, 2)
            Dim tahun As String = dt.Cells(19).Value
            Dim rev As String = dt.Cells(21).Value
            ' A True from adaFakturPembetulan stops the import. In the message, rev + 1 mixes a
            ' string and a number, which VB adds numerically when Option Strict is off, so rev 0
            ' prints as 1.
            If mdl.adaFakturPembetulan(errMsg, bulan1, bulan2, tahun, rev) Then
                errMsg = "SPT Masa Pembetulan Selanjutnya sudah ada. Masa : " & dt.Cells(18).Value & " " & tahun & " rev " & rev + 1
                Return False
            End If

            ' Jenis dokumen 0 marks a document number that must also pass validasiDigitFaktur for
            ' the given year.
            If dt.Cells(12).Value = "0" Then
                If mdl.validasiDigitFaktur(errMsg, dt.Cells(13).Value, tahun) = False Then
                    Return False
                End If
            End If

            If dt.Cells(1).Value = "PK" Then
                ' For PK rows, the duplicate check applies only to transaction type 5 with kode
                ' dokumen 1, or with 4 or 5 when jenis dokumen is 0. These are the same
                ' combinations that pastingLine format-checks. When the flag in cell 9 is 1,
                ' stsRetur becomes 06; otherwise it is -1.
                stsAdaFaktur = IIf(((dt.Cells(3).Value = "5") And (dt.Cells(7).Value = "1" Or (dt.Cells(7).Value = "4" And dt.Cells(12).Value = "0") Or (dt.Cells(7).Value = "5" And dt.Cells(12).Value = "0"))), True, False)
                Dim stsRetur As String = IIf(((dt.Cells(3).Value = "5") And (dt.Cells(9).Value = "1")), "06", "-1") ' 06 : Faktur Pajak Pengganti
                ' The message reads slots 0 to 3 of objPMPengganti as start month, end month, year
                ' and revision after noDokPKExist has filled them.
                If stsAdaFaktur And mdl.noDokPKExist(objPMPengganti, dt.Cells(13).Value, stsAdaFaktur, False, stsRetur, False) Then
                    errMsg = "Nomor Dokumen PK : " & dt.Cells(13).Value & " telah terinput pada masa : " & objPMPengganti(0) & "-" & objPMPengganti(1) & " " & objPMPengganti(2) & " rev " & objPMPengganti(3)
                    Return False
                End If

                arrTgl = Split(dt.Cells(16).Value, "/")

                ' pengecekan tgl
                If mdl.validasiTglPK(errMsg, dt.Cells(16).Value, bulan1, bulan2, tahun, dt.Cells(7).Value, rev) = False Then
                    Return False
                End If

                ' Kode dokumen 5 is only allowed when the period covers a single month.
                If dt.Cells(7).Value = "5" And bulan1 <> bulan2 Then
                    errMsg = "Pilihan Dokumen Pengganti hanya dapat dipilih untuk Bulan Masa 1 = Bulan Masa 2."
                    Return False
                End If

                If dt.Cells(7).Value = "5" Then
                    'Faktur Pajak Pengganti
                    ' validasi bulan faktur pengganti
                    objPKPengganti(0) = bulan1
                    ' objPKPengganti carries the current period into noDokPKExist, and slot 4 is
                    ' read back as idPengganti once the lookup has run. The replacement type in
                    ' cell 14 decides the third argument, which is True when that type is 0.
                    objPKPengganti(1) = bulan2
                    objPKPengganti(2) = tahun
                    objPKPengganti(3) = rev

                    If Not mdl.noDokPKExist(objPKPengganti, dt.Cells(15).Value, IIf(dt.Cells(14).Value = "0", True, False), True, "-1", False) Then
                    End If
                    idPengganti = objPKPengganti(4)
                End If
            Else
                ' PM rows are checked for duplicates when jenis dokumen is not 1 and kode dokumen
                ' is 1, or is 6 or 7 with jenis 0. The counterparty NPWP is passed with dots and
                ' dashes removed, and transaction type 1 is passed as an empty string.
                stsAdaFaktur = IIf(dt.Cells(12).Value <> "1" And (dt.Cells(7).Value = "1" Or (dt.Cells(7).Value = "6" And dt.Cells(12).Value = "0") Or (dt.Cells(7).Value = "7" And dt.Cells(12).Value = "0")), True, False)

                If stsAdaFaktur And mdl.noDokPMExist(objPMPengganti, dt.Cells(13).Value, Replace(Replace(dt.Cells(10).Value, ".", ""), "-", ""), False, IIf(dt.Cells(3).Value = "1", "", dt.Cells(3).Value), False) = True Then
                    errMsg = "Nomor Dokumen PM : " & dt.Cells(13).Value & " telah terinput pada masa : " & objPMPengganti(0) & "-" & objPMPengganti(1) & " " & objPMPengganti(2) & " rev " & objPMPengganti(3)
                    Return False
                End If

                ' The document date (cell 16) and the SSP date (cell 17) are each checked against
                ' the period only when present, with cell 5 passed along to validasiTglPM.
                If Not dt.Cells(16).Value = "" Then
                    If mdlCommon.validasiTglPM(errMsg, dt.Cells(16).Value, "Dokumen", dt.Cells(5).Value, bulan1, bulan2, tahun) = False Then
                        Return False
                    End If
                End If

                If Not dt.Cells(17).Value = "" Then
                    If mdlCommon.validasiTglPM(errMsg, dt.Cells(17).Value, "SSP", dt.Cells(5).Value, bulan1, bulan2, tahun) = False Then
                        Return False
                    End If
                End If

                ' Kode dokumen 7 is the PM counterpart of PK kode 5 and also requires a
                ' single-month period. For revisions above 0, the replaced number in cell 15 must
                ' already be stored, or the row is refused. idPengganti again comes from slot 4.
                If dt.Cells(7).Value = "7" And bulan1 <> bulan2 Then
                    errMsg = "Pilihan Dokumen Pengganti hanya dapat dipilih untuk Bulan Masa 1 = Bulan Masa 2."
                    Return False
                End If

                If dt.Cells(7).Value = "7" Then
                    'Faktur Pajak Pengganti
                    ' validasi bulan faktur pengganti
                    objPKPengganti(0) = bulan1
                    objPKPengganti(1) = bulan2
                    objPKPengganti(2) = tahun
                    objPKPengganti(3) = rev

                    If Double.Parse(rev) > 0 And Not mdl.noDokPMExist(objPKPengganti, dt.Cells(15).Value, "", True, dt.Cells(3).Value, False) Then
                        errMsg = "Nomor Dokumen yang diganti tidak terdaftar : " & dt.Cells(15).Value
                        Return False
                    End If
                    idPengganti = objPKPengganti(4)
                End If
            End If

            Return True
        Catch ex As Exception
            errMsg = "Failed (validasi_load). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts one PK row into trx_bukti_potong over the shared connection V_CONN. Most values are
    ''' concatenated into the SQL text, and only the optional trailing columns use ? placeholders.
    ''' OleDb binds ? by position, so parameters must be added in the same order as their
    ''' placeholders: jns_dok2, then jns_dok_pengganti, then id_edit.
    ''' </summary>
    Public Function insertPKImporCSV(ByRef errMsg As String, ByVal dt As System.Windows.Forms.DataGridViewRow, ByVal idPengganti As String) As Boolean
        Try
            Dim rtAfc As Integer
            Dim strSql As String = ""
            Dim strSql2 As String = ""
            Dim fieldContent As String = ""
            Dim npwpOrTin As String
            Dim cmd As New OleDb.OleDbCommand

            cmd.Connection = V_CONN

            ' noDok here holds the document date from cell 16 and goes into tgl_dok; the document
            ' number comes from cell 13.
            Dim jnsDok As String = dt.Cells(7).Value
            Dim noDok As String = dt.Cells(16).Value
            Dim npwp As String
            Dim nama As String = dt.Cells(11).Value

            Dim bulan1 As String = Mid(dt.Cells(18).Value, 1, 2)
            Dim bulan2 As String = Mid(dt.Cells(18).Value, 3, 2)
            Dim tahun As String = dt.Cells(19).Value
            Dim rev As String = dt.Cells(21).Value

            Dim nmDok As String
            Dim nmDokGanti As String

            ' Transaction type 4 stores a fixed id_trans_dtl of 13 and keeps cell 5 in ket, which
            ' the export passes to parsStat for id_trans 4. No NPWP is stored for it.
            If dt.Cells(3).Value = "4" Then
                nmDok = "13"
                nmDokGanti = dt.Cells(5).Value
                npwp = ""
                npwpOrTin = "0"
            Else
                nmDok = dt.Cells(5).Value
                nmDokGanti = ""
                npwpOrTin = dt.Cells(9).Value
                ' Flag 1 keeps the passport text as it is. Any other flag stores the NPWP with
                ' dots and dashes stripped.
                If npwpOrTin = "1" Then
                    npwp = dt.Cells(10).Value
                Else
                    npwp = Replace(Replace(dt.Cells(10).Value, ".", ""), "-", "").Trim
                End If
                ' For kode dokumen 4, jns_dok2 is written as a literal equal to jenis dokumen plus
                ' one, so jenis 0 becomes 1 and jenis 1 becomes 2. On export, parsJnsDok turns 1
                ' back into 0.
                If jnsDok = "4" Then
                    strSql2 = ", jns_dok2"
                    fieldContent = ", " & (Int(dt.Cells(12).Value) + 1)
                ElseIf jnsDok = "2" Or jnsDok = "5" Then
                    strSql2 = ", jns_dok2"
                    fieldContent = ", ?"
                    cmd.Parameters.AddWithValue("@jns_dok2", IIf(dt.Cells(14).Value = "0", "1", dt.Cells(14).Value))
                    nmDokGanti = dt.Cells(15).Value
                    strSql2 = strSql2 & ", jns_dok_pengganti"
                    fieldContent = fieldContent & ", ?"
                    cmd.Parameters.AddWithValue("@jns_dok_pengganti", dt.Cells(14).Value)

                    ' id_edit links a replacement row (kode dokumen 5) to the record id handed in
                    ' from validasiImportCSV.
                    If jnsDok = "5" And idPengganti IsNot Nothing Then
                        strSql2 = strSql2 & ", id_edit"
                        fieldContent = fieldContent & ", ?"
                        cmd.Parameters.AddWithValue("@id_edit", idPengganti)
                    End If
                End If
            End If

            ' Creation and update times are stored as text in dd/MM/yyyy HH:mm:ss from the local
            ' clock. Name and document number are upper-cased, text passes through
            ' ADD_QUOTE_ON_SQL, amounts pass through PENGHILANG_TITIK, and fg_posting starts at 0.
            ' Months, year, revision and codes are inserted unquoted, so they must be numeric
            ' text.
            strSql = "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, date_created, user_created, date_update, user_update, npwp_or_tin, fg_posting" & _
                     strSql2 & ") VALUES (" & _
                     "" & bulan1 & ", " & bulan2 & ", " & tahun & ", " & rev & ", " & _
                     "'PK', " & dt.Cells(3).Value & ", " & nmDok & ", " & jnsDok & ", '" & ADD_QUOTE_ON_SQL(npwp.Trim) & _
                     "', '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', " & _
                     "'" & ADD_QUOTE_ON_SQL(dt.Cells(13).Value).ToUpper & "', '" & ADD_QUOTE_ON_SQL(noDok) & _
                     "', " & PENGHILANG_TITIK(dt.Cells(22).Value) & ", " & _
                     PENGHILANG_TITIK(dt.Cells(23).Value) & ", " & PENGHILANG_TITIK(dt.Cells(24).Value) & ", '" & ADD_QUOTE_ON_SQL(nmDokGanti) & "', " & _
                     "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & V_U_NAME_LOGIN & "', '" & _
                     Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " & "'" & V_U_NAME_LOGIN & "', " & npwpOrTin & ", 0" & fieldContent & ")"

            cmd.CommandText = strSql
            rtAfc = cmd.ExecuteNonQuery()

            ' The replaced record gets zero amounts, with fg_aktif 0 when the import is revision 0
            ' and 1 otherwise. Parameters are cleared first so the single ? binds to id rather
            ' than to the insert's leftover parameters.
            If jnsDok = "5" And idPengganti IsNot Nothing Then
                strSql = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=" & _
                    IIf(rev = "0", "0", "1") & _
                    " WHERE id=?"
                cmd.CommandText = strSql
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@id", idPengganti)
                cmd.ExecuteNonQuery()
            End If

            ' The document date is split on slashes, so in a dd/MM/yyyy value index 1 is the month
            ' and index 2 is the year.
            Dim tgl_rev() As String = Split(noDok, "/")

            ' VB And evaluates every operand, so both indexes are read for every row, and a date
            ' without two slashes throws here after the first insert has already run. When the
            ' revision is above 0, the row is kode 5, and both month and year differ as text from
            ' the import period, a zero-amount copy is written into revision 0 of the document
            ' date's own month, with both masa months set to that month.
            If Not rev = "0" And jnsDok = "5" And Not bulan1 = tgl_rev(1) And Not tahun = tgl_rev(2) Then
                cmd.CommandText = "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, date_created, user_created, date_update, user_update, npwp_or_tin, jns_dok2, jns_dok_pengganti, fg_posting) VALUES (" & _
                    Double.Parse(tgl_rev(1)) & ", " & Double.Parse(tgl_rev(1)) & ", " & Double.Parse(tgl_rev(2)) & ", 0, " & _
                    "'PK', " & dt.Cells(3).Value & ", " & nmDok & ", " & jnsDok & ", '" & ADD_QUOTE_ON_SQL(npwp.Trim) & _
                     "', '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', " & _
                     "'" & ADD_QUOTE_ON_SQL(dt.Cells(13).Value).ToUpper & "', '" & ADD_QUOTE_ON_SQL(noDok) & "', 0, " & _
                     "0, 0, '" & ADD_QUOTE_ON_SQL(nmDokGanti) & "', " & "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & V_U_NAME_LOGIN & "', '" & _
                     Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " & "'" & V_U_NAME_LOGIN & "', " & npwpOrTin & ", ?, ?, " & "0)"
                ' Parameters are cleared again so the two ? placeholders bind to the replacement
                ' type, which fills both jns_dok2 and jns_dok_pengganti.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@jns_dok2", dt.Cells(14).Value)
                cmd.Parameters.AddWithValue("@jns_dok_pengganti", dt.Cells(14).Value)
                cmd.ExecuteNonQuery()
            End If

            Return True
        Catch ex As Exception
            errMsg = "DB command failed (save_pk). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' PM counterpart of insertPKImporCSV, with the same positional-parameter rule. ket holds
    ''' either the acquisition label or the replaced number, and the column that receives each date
    ''' depends on kode dokumen.
    ''' </summary>
    Public Function insertPMImporCSV(ByRef errMsg As String, ByVal dt As System.Windows.Forms.DataGridViewRow, ByVal idPengganti As String) As Boolean
        Try
            Dim rtAfc As Integer
            Dim strSql As String = ""
            Dim strSql2 As String = ""
            Dim fieldContent As String = ""
            Dim npwpOrTin As String
            Dim cmd As New OleDb.OleDbCommand

            cmd.Connection = V_CONN

            Dim jnsDok As String = dt.Cells(7).Value
            Dim nama As String = dt.Cells(11).Value

            Dim bulan1 As String = Mid(dt.Cells(18).Value, 1, 2)
            Dim bulan2 As String = Mid(dt.Cells(18).Value, 3, 2)
            Dim tahun As String = dt.Cells(19).Value
            Dim rev As String = dt.Cells(21).Value
            Dim nmDok As String = dt.Cells(5).Value

            Dim noDok As String
            Dim npwp As String
            ' For kode dokumen 3, the SSP date in cell 17 goes into tgl_dok, and parsTglDok later
            ' writes that value into the SSP column of the export.
            If jnsDok = "3" Then
                noDok = dt.Cells(17).Value 'Tanggal Tanda Retur
            Else
                noDok = dt.Cells(16).Value
            End If

            Dim jnsDokPerolehan As String = ""
            ' Status codes 10, 11 and 12 become the labels BKP, BKP TB and JKP for ket, and
            ' parsStat maps those labels back to 1, 2 and 3. For kode dokumen 4 and 7, ket holds
            ' the replaced document number instead.
            Select Case dt.Cells(5).Value
                Case "10"
                    jnsDokPerolehan = "BKP"
                Case "11"
                    jnsDokPerolehan = "BKP TB"
                Case "12"
                    jnsDokPerolehan = "JKP"
            End Select

            If jnsDok = "4" Or jnsDok = "7" Then
                jnsDokPerolehan = dt.Cells(15).Value
            End If

            nama = dt.Cells(11).Value

            ' Kode dokumen 2 and 3 store no NPWP and set npwp_or_tin to 1. All other kinds store
            ' the stripped NPWP with 0.
            If jnsDok = "2" Or jnsDok = "3" Then
                npwp = ""
                npwpOrTin = "1"
            Else
                npwp = Replace(Replace(dt.Cells(10).Value, ".", ""), "-", "").Trim
                npwpOrTin = "0"
            End If

            ' Kode dokumen 6 uses the jenis-plus-one literal as in the PK insert. Kode 4 and 7
            ' bind the replacement type as parameters, and kode 2 adds tgl_dok2 from cell 17.
            If jnsDok = "6" Then
                strSql2 = ", jns_dok2"
                fieldContent = ", " & (Int(dt.Cells(12).Value) + 1)
            ElseIf jnsDok = "4" Or jnsDok = "7" Then
                strSql2 = ", jns_dok2"
                fieldContent = ", ?"
                cmd.Parameters.AddWithValue("@jns_dok2", IIf(dt.Cells(14).Value = "0", "1", dt.Cells(14).Value))
                strSql2 = strSql2 & ", jns_dok_pengganti"
                fieldContent = fieldContent & ", ?"
                cmd.Parameters.AddWithValue("@jns_dok_pengganti", dt.Cells(14).Value)

                ' id_edit is added only for a replacement in a revision above 0, matching
                ' validasiImportCSV, which looks up the replaced record only in that case.
                If jnsDok = "7" And Double.Parse(rev) > 0 And idPengganti IsNot Nothing Then
                    strSql2 = strSql2 & ", id_edit"
                    fieldContent = fieldContent & ", ?"
                    cmd.Parameters.AddWithValue("@id_edit", idPengganti)
                End If
            ElseIf jnsDok = "2" Then
                strSql2 = ", tgl_dok2"
                fieldContent = ", '" & ADD_QUOTE_ON_SQL(dt.Cells(17).Value) & "'"    ' tanggal pengantinya
            End If

            strSql = "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, date_created, user_created, date_update, user_update, npwp_or_tin, fg_posting" & _
                     strSql2 & ") VALUES (" & _
                     "" & bulan1 & ", " & bulan2 & ", " & tahun & ", " & rev & ", " & _
                     "'PM', " & dt.Cells(3).Value & ", " & nmDok & ", " & jnsDok & ", '" & ADD_QUOTE_ON_SQL(npwp.Trim) & _
                     "', '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', " & _
                     "'" & ADD_QUOTE_ON_SQL(dt.Cells(13).Value).ToUpper & "', '" & ADD_QUOTE_ON_SQL(noDok) & _
                     "', " & PENGHILANG_TITIK(dt.Cells(22).Value) & ", " & _
                     PENGHILANG_TITIK(dt.Cells(23).Value) & ", " & PENGHILANG_TITIK(dt.Cells(24).Value) & ", '" & ADD_QUOTE_ON_SQL(jnsDokPerolehan) & "', " & _
                     "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & V_U_NAME_LOGIN & "', '" & _
                     Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " & "'" & V_U_NAME_LOGIN & "', " & npwpOrTin & ", 0" & fieldContent & ")"

            cmd.CommandText = strSql
            rtAfc = cmd.ExecuteNonQuery()

            ' Under the same condition that added id_edit, the replaced record is zeroed and reset
            ' to fg_aktif 1 and fg_posting 0.
            If jnsDok = "7" And Double.Parse(rev) > 0 And idPengganti IsNot Nothing Then
                strSql = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=1, fg_posting = 0 WHERE id=?"
                cmd.CommandText = strSql
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@id", idPengganti)
                cmd.ExecuteNonQuery()
            End If

            Return True
        Catch ex As Exception
            errMsg = "DB command failed (save_pm). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes every stored row of one period and revision as an 18-column semicolon file, in the
    ''' layout pastingLine reads back. The period values are concatenated into the query, so they
    ''' must be numeric text. pb1 advances once per row and twice after writing, so its Maximum
    ''' needs room for the row count plus 2, or setting Value throws.
    ''' </summary>
    Public Function createCSVFaktur(ByRef errMsg As String, ByVal path As String, ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal rev As String, ByRef pb1 As ProgressBar) As Boolean
        Try
            Dim oleDA As New OleDb.OleDbDataAdapter("SELECT * FROM trx_bukti_potong WHERE masa_bln1=" & ms1 & " AND masa_bln2=" & ms2 & " AND masa_thn=" & msTh & " AND rev=" & rev, V_CONN)
            Dim dtB As New DataTable
            Dim strClient As String
            oleDA.Fill(dtB)

            strClient = ""
            Dim status As String
            Dim dRow As DataRow
            Dim i As Integer

            For i = 0 To dtB.Rows.Count - 1
                dRow = dtB.Rows(i)
                ' Status 1 selects the PK branches of the pars helpers, and status 2 selects the
                ' PM branches.
                status = IIf(dRow("jns_trans") = "PK", "1", "2")  ' PK = "1"; PM = "2"

                ' Column 2 uses ket for id_trans 4 and id_trans_dtl otherwise. parsDokGanti yields
                ' two fields, and parsTglDok yields two fields plus a trailing semicolon, which is
                ' why masa follows with no separator. A null jns_dok2 or jns_dok_pengganti becomes
                ' an empty string, and a null tgl_dok2 becomes a fixed date string. Example: ms1 1
                ' and ms2 3 give masa 0103.
                strClient = strClient & parsPKPM(status) & ";" & _
                    parsStat(status, dRow("id_trans"), IIf(dRow("id_trans") = "4", dRow("ket"), dRow("id_trans_dtl"))) & ";" & parsDok(status, dRow("jns_dok")) & ";" & _
                    dRow("npwp_or_tin") & ";" & dRow("npwp") & ";" & dRow("nama") & ";" & dRow("no_dok") & ";" & _
                    parsJnsDok(status, dRow("jns_dok"), IIf(IsDBNull(dRow("jns_dok2")), "", dRow("jns_dok2"))) & ";" & _
                    parsDokGanti(status, dRow("jns_dok"), IIf(IsDBNull(dRow("jns_dok_pengganti")), "", dRow("jns_dok_pengganti")), dRow("ket")) & ";" & _
                    parsTglDok(status, dRow("jns_dok"), dRow("tgl_dok"), IIf(IsDBNull(dRow("tgl_dok2")), "01-01-1990", dRow("tgl_dok2"))) & _
                    ms1.PadLeft(2, "0") & ms2.PadLeft(2, "0") & ";" & msTh.PadLeft(4, "0") & ";" & rev & ";" & dRow("dpp") & ";" & dRow("ppn") & ";" & dRow("ppnbm")

                strClient = strClient & vbCrLf
                pb1.Value = pb1.Value + 1
            Next

            ' All text is built in memory before the file is opened and overwritten, so a row that
            ' throws leaves any existing file untouched.
            Dim objWriter As New System.IO.StreamWriter(path, False)
            objWriter.WriteLine("Kode Pajak;Kode Status;Kode Dokumen;Flag VAT;NPWP / Nomor Paspor;Nama Lawan Transaksi;Nomor Faktur / Dokumen;Jenis Dokumen;Nomor Faktur Pengganti / Retur;Jenis Dokumen Dokumen Pengganti / Retur;Tanggal Faktur / Dokumen;Tanggal SSP;Masa Pajak;Tahun Pajak;Pembetulan;DPP;PPN;PPnBM")
            objWriter.Write(strClient)
            pb1.Value = pb1.Value + 1
            objWriter.Flush()
            objWriter.Close()
            objWriter.Dispose()
            pb1.Value = pb1.Value + 1
            Return True
        Catch ex As Exception
            errMsg = "Failed (file_handler). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same export with a Kode Transaksi column added after Kode Pajak, giving 19 columns;
    ''' pastingLine's 18-field check rejects such lines. It uses parsStatA and parsDokA, each of
    ''' which differs from its counterpart in one PM entry.
    ''' </summary>
    Public Function createCSVFakturA(ByRef errMsg As String, ByVal path As String, ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal rev As String, ByRef pb1 As ProgressBar) As Boolean
        Try
            Dim oleDA As New OleDb.OleDbDataAdapter("SELECT * FROM trx_bukti_potong WHERE masa_bln1=" & ms1 & " AND masa_bln2=" & ms2 & " AND masa_thn=" & msTh & " AND rev=" & rev, V_CONN)
            Dim dtB As New DataTable
            Dim strClient As String
            oleDA.Fill(dtB)

            strClient = ""
            Dim status As String
            Dim dRow As DataRow
            Dim i As Integer

            For i = 0 To dtB.Rows.Count - 1
                dRow = dtB.Rows(i)
                status = IIf(dRow("jns_trans") = "PK", "1", "2")  ' PK = "1"; PM = "2"

                strClient = strClient & parsPKPM(status) & ";" & _
                    parsTrans(status, dRow("id_trans")) & ";" & _
                    parsStatA(status, dRow("id_trans"), IIf(dRow("id_trans") = "4", dRow("ket"), dRow("id_trans_dtl"))) & ";" & parsDokA(status, dRow("jns_dok")) & ";" & _
                    dRow("npwp_or_tin") & ";" & dRow("npwp") & ";" & dRow("nama") & ";" & dRow("no_dok") & ";" & _
                    parsJnsDok(status, dRow("jns_dok"), IIf(IsDBNull(dRow("jns_dok2")), "", dRow("jns_dok2"))) & ";" & _
                    parsDokGanti(status, dRow("jns_dok"), IIf(IsDBNull(dRow("jns_dok_pengganti")), "", dRow("jns_dok_pengganti")), dRow("ket")) & ";" & _
                    parsTglDok(status, dRow("jns_dok"), dRow("tgl_dok"), IIf(IsDBNull(dRow("tgl_dok2")), "01-01-1990", dRow("tgl_dok2"))) & _
                    ms1.PadLeft(2, "0") & ms2.PadLeft(2, "0") & ";" & msTh.PadLeft(4, "0") & ";" & rev & ";" & dRow("dpp") & ";" & dRow("ppn") & ";" & dRow("ppnbm")

                strClient = strClient & vbCrLf
                pb1.Value = pb1.Value + 1
            Next

            Dim objWriter As New System.IO.StreamWriter(path, False)
            objWriter.WriteLine("Kode Pajak;Kode Transaksi;Kode Status;Kode Dokumen;Flag VAT;NPWP / Nomor Paspor;Nama Lawan Transaksi;Nomor Faktur / Dokumen;Jenis Dokumen;Nomor Faktur Pengganti / Retur;Jenis Dokumen Dokumen Pengganti / Retur;Tanggal Faktur / Dokumen;Tanggal SSP;Masa Pajak;Tahun Pajak;Pembetulan;DPP;PPN;PPnBM")
            ' WriteLine adds a line break after strClient, which already ends with one, so the
            ' file ends with an empty line.
            objWriter.WriteLine(strClient)
            pb1.Value = pb1.Value + 1
            objWriter.Flush()
            objWriter.Close()
            objWriter.Dispose()
            pb1.Value = pb1.Value + 1
            Return True
        Catch ex As Exception
            errMsg = "Failed (file_handler). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Maps status 1 to A and 2 to B. With Option Strict off, the string key converts to an array
    ''' index; unset slots return Nothing, and a key above 3 throws.
    ''' </summary>
    Private Function parsPKPM(ByVal key As String) As String
        Dim nm(3) As String
        nm("1") = "A"
        nm("2") = "B"
        Return nm(key)
    End Function

    ''' <summary>
    ''' Produces the Kode Transaksi column: PK id_trans 4 and 5 become 1 and 2, and PM 1 to 3 stay
    ''' unchanged. Other combinations return Nothing, which concatenates as empty text.
    ''' </summary>
    Private Function parsTrans(ByVal key1 As String, ByVal key2 As String) As String
        Dim nm(3, 6) As String
        nm("1", "4") = "1"
        nm("1", "5") = "2"

        nm("2", "1") = "1"
        nm("2", "2") = "2"
        nm("2", "3") = "3"
        Return nm(key1, key2)
    End Function

    ''' <summary>
    ''' The labels stored in ket return 1, 2 or 3 before the table is built. Otherwise the three
    ''' keys index the table, so key3 must be numeric and at most 13, or the conversion or indexing
    ''' throws into the caller's Catch. Example: PM, id_trans 1, detail 11 gives 2.
    ''' </summary>
    Private Function parsStat(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String) As String
        Dim nm(3, 6, 13) As String

        If key3 = "BKP" Then
            Return "1"
        ElseIf key3 = "BKP TB" Then
            Return "2"
        ElseIf key3 = "JKP" Then
            Return "3"
        End If

        nm("1", "5", "1") = "1"
        nm("1", "5", "2") = "2"
        nm("1", "5", "3") = "3"
        nm("1", "5", "4") = "4"
        nm("1", "5", "6") = "6"
        nm("1", "5", "7") = "7"
        nm("1", "5", "8") = "8"
        nm("1", "5", "9") = "9"
        nm("1", "5", "10") = "10"

        nm("2", "1", "10") = "1"
        nm("2", "1", "11") = "2"
        nm("2", "1", "12") = "3"
        ' PM id_trans 2 with detail 1 exports as 0 here, while parsStatA returns 1 for the same
        ' keys.
        nm("2", "2", "1") = "0"
        nm("2", "2", "3") = "3"
        nm("2", "2", "4") = "4"
        nm("2", "2", "6") = "6"
        nm("2", "2", "9") = "9"

        nm("2", "3", "1") = "1"
        nm("2", "3", "2") = "2"
        nm("2", "3", "3") = "3"
        nm("2", "3", "4") = "4"
        nm("2", "3", "6") = "6"
        nm("2", "3", "7") = "7"
        nm("2", "3", "8") = "8"
        nm("2", "3", "9") = "9"

        Return nm(key1, key2, key3)
    End Function

    ''' <summary>
    ''' Table used by createCSVFakturA. It matches parsStat except for the PM entry with id_trans 2
    ''' and detail 1.
    ''' </summary>
    Private Function parsStatA(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String) As String
        Dim nm(3, 6, 13) As String

        If key3 = "BKP" Then
            Return "1"
        ElseIf key3 = "BKP TB" Then
            Return "2"
        ElseIf key3 = "JKP" Then
            Return "3"
        End If

        nm("1", "5", "1") = "1"
        nm("1", "5", "2") = "2"
        nm("1", "5", "3") = "3"
        nm("1", "5", "4") = "4"
        nm("1", "5", "6") = "6"
        nm("1", "5", "7") = "7"
        nm("1", "5", "8") = "8"
        nm("1", "5", "9") = "9"
        nm("1", "5", "10") = "10"

        nm("2", "1", "10") = "1"
        nm("2", "1", "11") = "2"
        nm("2", "1", "12") = "3"
        nm("2", "2", "1") = "1"
        nm("2", "2", "3") = "3"
        nm("2", "2", "4") = "4"
        nm("2", "2", "6") = "6"
        nm("2", "2", "9") = "9"

        nm("2", "3", "1") = "1"
        nm("2", "3", "2") = "2"
        nm("2", "3", "3") = "3"
        nm("2", "3", "4") = "4"
        nm("2", "3", "6") = "6"
        nm("2", "3", "7") = "7"
        nm("2", "3", "8") = "8"
        nm("2", "3", "9") = "9"

        Return nm(key1, key2, key3)
    End Function

    ''' <summary>
    ''' Turns the stored jns_dok into the export kode dokumen. PK 7 goes back to 6, undoing the
    ''' mapping in pastingLine. PM 4, which pastingLine stores for every B line, exports as 1, the
    ''' only code the B branch accepts.
    ''' </summary>
    Private Function parsDok(ByVal key1 As String, ByVal key2 As String) As String
        Dim nm(3, 8) As String
        nm("1", "1") = "1"
        nm("1", "2") = "2"
        nm("1", "3") = "3"
        nm("1", "4") = "4"
        nm("1", "5") = "5"
        nm("1", "7") = "6"

        nm("2", "1") = "1"
        nm("2", "2") = "2"
        nm("2", "3") = "3"
        nm("2", "4") = "1"
        nm("2", "5") = "5"
        nm("2", "6") = "6"
        nm("2", "7") = "7"
        Return nm(key1, key2)
    End Function

    ''' <summary>
    ''' Differs from parsDok only in exporting PM 4 as 4.
    ''' </summary>
    Private Function parsDokA(ByVal key1 As String, ByVal key2 As String) As String
        Dim nm(3, 8) As String
        nm("1", "1") = "1"
        nm("1", "2") = "2"
        nm("1", "3") = "3"
        nm("1", "4") = "4"
        nm("1", "5") = "5"
        nm("1", "7") = "6"

        nm("2", "1") = "1"
        nm("2", "2") = "2"
        nm("2", "3") = "3"
        nm("2", "4") = "4"
        nm("2", "5") = "5"
        nm("2", "6") = "6"
        nm("2", "7") = "7"
        Return nm(key1, key2)
    End Function

    ''' <summary>
    ''' Returns the jenis dokumen column: 0 for PK kode 1, or kode 4 and 5 with jns_dok2 1, and for
    ''' PM kode 1, or kode 6 and 7 with jns_dok2 1; everything else gets 1. Example: a PK kode 4 row
    ''' imported with jenis 0 was stored with jns_dok2 1, so it exports as 0 again.
    ''' </summary>
    Private Function parsJnsDok(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String) As String
        Dim stat As String
        If key1 = "1" Then
            If key2 = "1" Or (key2 = "4" And key3 = "1") Or (key2 = "5" And key3 = "1") Then
                stat = "0"
            Else
                stat = "1"
            End If
        Else
            If key2 = "1" Or (key2 = "6" And key3 = "1") Or (key2 = "7" And key3 = "1") Then
                stat = "0"
            Else
                stat = "1"
            End If
        End If
        Return stat
    End Function

    ''' <summary>
    ''' Yields two columns, the replaced number and its type flag, for PK kode 2 and 5 or PM kode 4
    ''' and 7. Type 0 stays 0, and any other value, including an empty one from a null column,
    ''' becomes 1. Other rows get a lone semicolon, which still makes two empty columns.
    ''' </summary>
    Private Function parsDokGanti(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String, ByVal key4 As String) As String
        Dim stat As String
        If key1 = "1" Then
            If key2 = "2" Or key2 = "5" Then
                If key3 = "0" Then
                    stat = key4 & ";" & "0"
                Else
                    stat = key4 & ";" & "1"
                End If
            Else
                stat = ";"
            End If
        Else
            If key2 = "4" Or key2 = "7" Then
                If key3 = "0" Then
                    stat = key4 & ";" & "0"
                Else
                    stat = key4 & ";" & "1"
                End If
            Else
                stat = ";"
            End If
        End If
        Return stat
    End Function

    ''' <summary>
    ''' Yields the document-date and SSP-date columns followed by a semicolon. PK rows and most PM
    ''' rows put tgl_dok first with an empty SSP column. PM kode 2 adds tgl_dok2 as the SSP date,
    ''' and PM kode 3 writes tgl_dok only in the SSP column, because insertPMImporCSV stored the SSP
    ''' date there.
    ''' </summary>
    Private Function parsTglDok(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String, ByVal key4 As String) As String
        Dim stat As String
        If key1 = "1" Then
            stat = key3 & ";" & ";"
        Else
            If key2 = "2" Then
                stat = key3 & ";" & key4 & ";"
            ElseIf key2 = "3" Then
                stat = ";" & key3 & ";"
            Else
                stat = key3 & ";" & ";"
            End If
        End If
        Return stat
    End Function

End Class
