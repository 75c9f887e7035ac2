''' <summary>
''' Parses partner CSV lines and keeps table ref_partner in step with partner data taken from
''' invoice grid rows. pastingLine splits a semicolon line, validates the ID against the type flag
''' in its last field and fills an array, reporting failures through errParsing. updateFromCSVFaktur
''' reads one grid row, looks the partner up with getLawanTransaksi, then has insertLawanTransaksi
''' either insert a new row or rewrite the NPWP and name of an existing one. All queries use the
''' shared connection V_CONN, and the ExecuteNonQuery in insertLawanTransaksi needs that connection
''' already open.
''' </summary>
Public Class csvPartner
    Inherits eSPT._1111DM.csv

    ''' <summary>
    ''' The line must have exactly six fields: ID, name, three values copied unchanged to slots 3 to
    ''' 5, and a type flag. arrSukses is sized to slots 0 to 8, but only slots 1 to 7 are set. For
    ''' example, "012345556888123;Name;x;y;z;0" gives slot 1 the formatted NPWP, slot 6 "0" and slot
    ''' 7 "Wajib Pajak".
    ''' </summary>
    Public Function pastingLine(ByRef errMsg As String, strLine As String, ByRef arrSukses() As String, ByRef errParsing As String) As Boolean
        Try
            Dim cm As New common
            ReDim arrSukses(8)
            Dim fx As New faktur
            Dim s() As String = Split(strLine, ";")

            If s.Count = 6 Then

                ' validate NPWP / nomor paspor
                ' ================================================================
                If s(5) = "0" Then
                    ' Type 0 needs a numeric ID that is 15 characters after trimming, and its
                    ' first nine characters must pass cekNPWP; any single failure rejects the
                    ' line.
                    If (Not IsNumeric(s(0))) Or (s(0).Trim.Length <> 15) Or (cm.cekNPWP(Mid(s(0).Trim, 1, 9), "", "") = False) Then
                        errParsing = "Format NPWP salah : " & s(0)
                        Return False
                    End If
                    arrSukses(1) = FORMAT_NPWP(s(0))
                Else
                    ' Any flag other than 0 lands here, so the ID only has to be non-blank. A flag
                    ' such as 2 is rejected later, at the label step.
                    If s(0).Trim = "" Then
                        errParsing = "Nomor Paspor tidak boleh kosong."
                        Return False
                    End If
                    arrSukses(1) = s(0)
                End If

                ' validate Lawan Transaksi
                ' ================================================================
                If s(1).Trim = "" Then
                    errParsing = "Nama Lawan Transaksi tidak boleh KOSONG."
                    Return False
                End If
                arrSukses(2) = s(1)
                arrSukses(3) = s(2)
                arrSukses(4) = s(3)
                arrSukses(5) = s(4)

                If s(5) = "0" Then
                    arrSukses(7) = "Wajib Pajak"
                ElseIf s(5) = "1" Then
                    arrSukses(7) = "Turis Asing"
                Else
                    errParsing = "Jenis Lawan Transaksi tidak dikenali : " & s(5)
                    Return False
                End If
                arrSukses(6) = s(5)

                Return True
            Else
                errParsing = "Format CSV Lawan Transaksi tidak dikenali : " & strLine
                Return False
            End If
        Catch ex As Exception
            errParsing = "Failed (parsing_line). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one ref_partner row matches both the NPWP and the numeric flag.
    ''' Every exception, including CInt failing on a non-numeric tin, returns False, so an error
    ''' looks the same as a partner that is not found.
    ''' </summary>
    Function cekPartnerAda(npwp As String, tin As String) As Boolean
        Try
            Dim cmdSel As New OleDb.OleDbCommand("SELECT npwp_partner FROM ref_partner WHERE npwp_partner = ? AND npwp_or_tin = ?", V_CONN)
            ' OleDb binds ? markers by position, not by name, so the AddWithValue calls here and
            ' in insertLawanTransaksi must follow the order of the markers.
            cmdSel.Parameters.AddWithValue("npwp_partner", If(npwp, ""))
            cmdSel.Parameters.AddWithValue("npwp_or_tin", CInt(tin))
            Dim da As New OleDb.OleDbDataAdapter(cmdSel)
            Dim dt As New DataTable
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cell 9 holds the type flag, cell 10 the NPWP or TIN and cell 11 the name, which is cut to 50
    ''' characters. Returns False with errMsg set when either the lookup or the save fails.
    ''' </summary>
    Public Function updateFromCSVFaktur(ByRef errMsg As String, dt As DataGridViewRow) As Boolean
        Try
            ' And binds tighter than Or, so this condition returns early for a flag-0 row with
            ' that exact cell 10 value, or for any row whose cell 10 is blank, whatever its flag.
            If dt.Cells(9).Value = "0" And dt.Cells(10).Value = "00.000.000.0-000.000" Or dt.Cells(10).Value.Trim = "" Then Return True
            Dim t As New Data.DataTable
            Dim tin As String = dt.Cells(9).Value
            Dim npname As String = Mid(dt.Cells(11).Value, 1, 50)
            Dim npwp As String = IIf(tin = "0", Replace(Replace(dt.Cells(10).Value, ".", ""), "-", ""), dt.Cells(10).Value)

            ' cek di table ref_partner, kalo belum ada. insert baru
            If Not getLawanTransaksi(errMsg, t, "WHERE npwp_partner ='" & ADD_QUOTE_ON_SQL(npwp) & "' AND npwp_or_tin = " & CInt(tin)) Then Return False

            Dim Res As Boolean
            If t.Rows.Count = 0 Then
                Res = insertLawanTransaksi(npwp, npname, "", "", "", tin)
            Else
                ' An existing row takes the update path limited to NPWP and name, matched on the
                ' same NPWP, so the stored address, postal code and phone stay unchanged.
                Res = insertLawanTransaksi(npwp, npname, "", "", "", tin, True, npwp, True)
            End If

            If Res = False Then
                errMsg = "Save failed (save_partner)"
                Return False
            End If

            Return True
        Catch ex As Exception
            errMsg = "Failed (update_partner_from_csv). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds one of three statements: an INSERT with jenis_wp_partner fixed at 0, a full UPDATE
    ''' that also resets jenis_wp_partner and sets npwp_or_tin, or an UPDATE of NPWP and name only.
    ''' Both updates find the row by npwpOld alone. Returns True when at least one row is affected.
    ''' Returns False otherwise, or after an exception is shown through SHOW_ERROR.
    ''' </summary>
    Function insertLawanTransaksi(npwp As String, nmwp As String, alamat As String, kdpos As String, telp As String, npwpOrTin As String, Optional editMode As Boolean = False, Optional npwpOld As String = "KOSONG", Optional onlyNPWPnName As Boolean = False)
        Try
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = V_CONN

            Dim strSQL As String
            If editMode = True Then
                If onlyNPWPnName Then
                    strSQL = "UPDATE ref_partner  SET npwp_partner = ?, nama_wp_partner = ? WHERE npwp_partner = ?"
                    cmd.Parameters.AddWithValue("npwp_partner", If(npwp, ""))
                    cmd.Parameters.AddWithValue("nama_wp_partner", nmwp.Trim)
                    cmd.Parameters.AddWithValue("npwp_old", If(npwpOld, ""))
                Else
                    strSQL = "UPDATE ref_partner  SET npwp_partner = ?, nama_wp_partner = ?, alamat_partner = ?, kode_pos_partner = ?, telepon_partner = ?, jenis_wp_partner = 0, npwp_or_tin = ? WHERE npwp_partner = ?"
                    cmd.Parameters.AddWithValue("npwp_partner", If(npwp, ""))
                    cmd.Parameters.AddWithValue("nama_wp_partner", nmwp.Trim)
                    cmd.Parameters.AddWithValue("alamat_partner", If(alamat, ""))
                    cmd.Parameters.AddWithValue("kode_pos_partner", If(kdpos, ""))
                    cmd.Parameters.AddWithValue("telepon_partner", If(telp, ""))
                    cmd.Parameters.AddWithValue("npwp_or_tin", CInt(npwpOrTin))
                    cmd.Parameters.AddWithValue("npwp_old", If(npwpOld, ""))
                End If
            Else
                strSQL = "INSERT INTO ref_partner (npwp_partner, nama_wp_partner, alamat_partner, jenis_wp_partner, npwp_or_tin, kode_pos_partner, telepon_partner) VALUES (?, ?, ?, 0, ?, ?, ?)"
                cmd.Parameters.AddWithValue("npwp_partner", If(npwp, ""))
                cmd.Parameters.AddWithValue("nama_wp_partner", If(nmwp, ""))
                cmd.Parameters.AddWithValue("alamat_partner", If(alamat, ""))
                cmd.Parameters.AddWithValue("npwp_or_tin", CInt(npwpOrTin))
                cmd.Parameters.AddWithValue("kode_pos_partner", If(kdpos, ""))
                cmd.Parameters.AddWithValue("telepon_partner", If(telp, ""))
            End If
            cmd.CommandText = strSQL
            Dim i As Integer = cmd.ExecuteNonQuery
            If i > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            SHOW_ERROR("Save failed (save_partner). Message : " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' opsi is pasted after the table name as raw SQL, so callers pass a whole clause that starts
    ''' with WHERE; the empty default returns every row. errMsg is cleared on entry, and dt is
    ''' replaced by a new table before the fill.
    ''' </summary>
    Function getLawanTransaksi(ByRef errMsg As String, ByRef dt As Data.DataTable, Optional opsi As String = "") As Boolean
        errMsg = ""
        Try
            Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM ref_partner " & opsi, V_CONN)
            dt = New Data.DataTable
            da.Fill(dt)
            Return True
        Catch ex As Exception
            errMsg = "Failed (c_get_partner). Message : " & ex.Message
            Return False
        End Try
    End Function

End Class
