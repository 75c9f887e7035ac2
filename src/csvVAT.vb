' Parses one comma-separated VAT Refund line of exactly 13 fields into an array with slots 0 to
' 25, or returns False with a message in errParsing. Fields are checked in order and the first
' failure stops parsing: the three NPWP parts, which must join to V_NPWP, then passport, name,
' invoice number, document date, DPP and PPN. Slots 2 to 9 get fixed codes and labels, several
' slots get empty strings, and fields 3 and 12 are never read.
Partial Public Class csvVAT
    Inherits eSPT._1111DM.csv

    Public Function pastingLine(ByRef errMsg As String, strLine As String, ByRef arrSukses() As String, ByRef errParsing As String) As Boolean
        Try
            ReDim arrSukses(25)
            Dim cm As New common
            Dim fx As New faktur
            Dim s() As String = Split(strLine, ",")

            If s.Count = 13 Then

                ' The first part must be nine numeric characters after trimming and must pass
                ' cekNPWP; the second and third parts must each be three numeric characters.
                If (Not IsNumeric(s(0))) Or (s(0).Trim.Length <> 9) Then
                    errParsing = "Format NPWP-1 salah : " & s(0)
                    Return False
                End If
                If cm.cekNPWP(s(0), "", "") = False Then
                    errParsing = "Format NPWP salah : " & s(0)
                    Return False
                End If

                If (Not IsNumeric(s(1))) Or (s(1).Trim.Length <> 3) Then
                    errParsing = "Format NPWP-2 salah : " & s(1)
                    Return False
                End If

                If (Not IsNumeric(s(2))) Or (s(2).Trim.Length <> 3) Then
                    errParsing = "Format NPWP-3 salah : " & s(2)
                    Return False
                End If

                ' format npwp contoh : 01.234.555.6-888.123
                ' =================================================================================
                If (s(0) & s(1) & s(2)) <> V_NPWP Then
                    ' The three untrimmed parts are joined and compared with V_NPWP, so a line
                    ' belonging to another taxpayer is rejected.
                    errParsing = "Data Transaksi pada CSV tidak sesuai untuk NPWP pada eSPT ini : " & FORMAT_NPWP(s(0) & s(1) & s(2))
                    Return False
                End If
                arrSukses(1) = FORMAT_NPWP(s(0) & s(1) & s(2))
                arrSukses(1) = "PK"
                arrSukses(2) = "PK"
                arrSukses(3) = "5" ' "Penyerahan Dalam Negeri Dengan Faktur Pajak" => ambil default
                arrSukses(4) = "Penyerahan Dalam Negeri Dengan Faktur Pajak"
                arrSukses(5) = "6" ' "Penyerahan Lainnya" => ambil default
                arrSukses(6) = "Penyerahan Lainnya"
                arrSukses(7) = "1" ' "Faktur Pajak" => special for csv
                arrSukses(8) = "Faktur Pajak"
                arrSukses(9) = "1"

                ' ===========================
                If s(4).Trim = "" Then
                    errParsing = "Nomor Paspor tidak boleh kosong."
                    Return False
                End If
                arrSukses(10) = s(4)

                ' ===========================
                If s(5).Trim = "" Then
                    errParsing = "Nama Lawan Transaksi tidak boleh kosong."
                    Return False
                End If
                arrSukses(11) = s(5)
                arrSukses(12) = "0"

                ' s(6) is split after its third character, then s(7) and s(8) are added. For
                ' example, s(6) = 060001, s(7) = 20 and s(8) = 12345678 give 060.001-20.12345678,
                ' and the check below then finds 6 as the second character of s(6).
                Dim nofaktur As String = Mid(s(6), 1, 3) & "." & Mid(s(6), 4, 3) & "-" & s(7) & "." & s(8)

                If Not fx.validasiFakturBaru(nofaktur) Then
                    errParsing = "Format faktur salah : " & nofaktur
                    Return False
                End If

                ' Beyond the format check above, only codes whose second character is 6 are
                ' accepted.
                If Not Mid(s(6), 2, 1) = "6" Then
                    errParsing = "Kode Faktur bukan untuk transaksi VAT Refund : " & nofaktur
                    Return False
                End If
                arrSukses(13) = nofaktur
                arrSukses(14) = ""
                arrSukses(15) = ""

                If s(11).Trim = "" Then
                    errParsing = "Tanggal Dokumen kosong"
                    Return False
                End If
                If Not validasiTgl(s(11)) Then
                    errParsing = "Format Tanggal Dokumen salah : " & s(11)
                    Return False
                End If
                ' Once validasiTgl accepts the date, only its first 10 characters are kept.
                arrSukses(16) = Mid(s(11), 1, 10)
                arrSukses(17) = ""
                arrSukses(18) = "" ' no faktur pajak pengganti
                arrSukses(19) = ""
                arrSukses(20) = ""
                arrSukses(21) = "" 'Mata Uang

                If Not IsNumeric(s(9)) Then
                    errParsing = "Format DPP salah : " & s(9)
                    Return False
                End If
                ' DPP and PPN must each be numeric and strictly above zero, so 0 or -5 is
                ' rejected. Each is stored as the output of FORMAT_RUPIAH with False as its second
                ' argument.
                If Double.Parse(s(9)) <= 0 Then
                    errParsing = "DPP harus lebih besar dari NOL : " & s(9)
                    Return False
                End If
                arrSukses(22) = FORMAT_RUPIAH(s(9), False)

                If Not IsNumeric(s(10)) Then
                    errParsing = "Format PPN salah : " & s(10)
                    Return False
                End If
                If Double.Parse(s(10)) <= 0 Then
                    errParsing = "PPN harus lebih besar dari NOL : " & s(10)
                    Return False
                End If
                arrSukses(23) = FORMAT_RUPIAH(s(10), False)
                arrSukses(24) = "0" ' PPN NON VAT

                Return True
            Else
                errParsing = "Format CSV VAT Refund tidak dikenali : " & strLine
                Return False
            End If
        Catch ex As Exception
            ' Any exception ends in a False return, with its message placed in errParsing.
            errParsing = "Failed (parsing_line). Message : " & ex.Message
            Return False
        End Try
    End Function

End Class
