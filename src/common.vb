Imports System.Data.OleDb

''' <summary>
''' Helpers shared by the forms: the tariffs and the profile/SPT header read at login and by the
''' SPT forms, the NPWP check digit, the date rule of PM documents, the user table and the help.
''' </summary>
Public Class common

    ''' <summary>
    ''' The PPN tariff in percent (10 gives PPN = DPP * 10 / 100), from ref_tarif. F_LOGIN keeps it
    ''' in V_TARIF_PPN; a failure is left to F_LOGIN's own error handling.
    ''' </summary>
    Public Function getTarifPPN() As Integer
        Dim cmd As New OleDbCommand("SELECT tarif_ppn FROM ref_tarif", V_CONN)
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        Dim tarif As Integer = 0
        If dr.HasRows Then
            dr.Read()
            tarif = CInt(dr("tarif_ppn"))
        End If
        dr.Close()
        Return tarif
    End Function

    ''' <summary>
    ''' The lowest PPN of a VAT refund invoice (Rupiah), from ref_tarif, where frmRefVAT sets it.
    ''' F_LOGIN keeps it in V_VAT_REFUND.
    ''' </summary>
    Public Function getTarifVAT() As Double
        Dim cmd As New OleDbCommand("SELECT tarif_vat FROM ref_tarif", V_CONN)
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        Dim tarif As Double = 0
        If dr.HasRows Then
            dr.Read()
            tarif = CDbl(dr("tarif_vat"))
        End If
        dr.Close()
        Return tarif
    End Function

    ''' <summary>
    ''' The taxpayer profile as text: 0 NPWP (15 digits), 1 address, 2 name, 3 phone, 4 KLU,
    ''' 5 mobile, 6 city, 7 signer's name, 8 signer's position, 9 proxy's name, 10 proxy's position.
    ''' </summary>
    Public Function getInfo(ByRef errMsg As String, ByRef info() As String) As Boolean
        Try
            errMsg = "0"
            Dim cmd As New OleDbCommand("SELECT npwp, alamat, nama_wp_profile, telepon, klu, no_hp, kota_wp," & _
                                        " nmpemimpin, jabpemimpin, nmpjspt, jabpjspt FROM ref_profile", V_CONN)
            Dim dr As OleDbDataReader = cmd.ExecuteReader()
            If dr.HasRows Then
                dr.Read()
                ReDim info(10)
                For i As Integer = 0 To 10
                    info(i) = dr(i).ToString
                Next
                dr.Close()
                Return True
            Else
                dr.Close()
                errMsg = "Profil Wajib Pajak belum ada."
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The header of SPT id as text: 0 first month, 1 last month, 2 year, 3 and 4 the book year
    ''' months, 5 revision.
    ''' </summary>
    Public Function getHeader(ByRef errMsg As String, ByRef header() As String, ByVal id As String) As Boolean
        Try
            errMsg = "0"
            Dim cmd As New OleDbCommand("SELECT masa_bln1, masa_bln2, masa_thn, th_bk1, th_bk2, rev FROM trx_header_spt WHERE id = ?", V_CONN)
            cmd.Parameters.AddWithValue("@id", id)
            Dim dr As OleDbDataReader = cmd.ExecuteReader()
            If dr.HasRows Then
                dr.Read()
                ReDim header(5)
                For i As Integer = 0 To 5
                    header(i) = dr(i).ToString
                Next
                dr.Close()
                Return True
            Else
                dr.Close()
                errMsg = "SPT tidak ditemukan."
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' npwp is the first 9 digits of an NPWP; the 9th is the check digit of the first 8 (Luhn:
    ''' every second digit from the right of the 8 doubled, the sum with the check digit ends in 0).
    ''' kdKpp and kdCabang, when given, must be 3 digits each.
    ''' </summary>
    Public Function cekNPWP(ByVal npwp As String, ByVal kdKpp As String, ByVal kdCabang As String) As Boolean
        If Not (npwp Like "#########") Then Return False
        If kdKpp <> "" And Not (kdKpp Like "###") Then Return False
        If kdCabang <> "" And Not (kdCabang Like "###") Then Return False

        Dim jml As Integer = 0
        For i As Integer = 1 To 8
            Dim d As Integer = CInt(Mid(npwp, i, 1))
            If i Mod 2 = 0 Then
                d = d * 2
                If d > 9 Then d = d - 9
            End If
            jml = jml + d
        Next
        Return (10 - jml Mod 10) Mod 10 = CInt(Mid(npwp, 9, 1))
    End Function

    Public Function isProfileExist() As Boolean
        Dim cmd As New OleDbCommand("SELECT npwp FROM ref_profile", V_CONN)
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        Dim ada As Boolean = dr.HasRows
        dr.Close()
        Return ada
    End Function

    ''' <summary>
    ''' The rule of frmInputPM.valTglDokPm for a date (dd/MM/yyyy) of a PM document or its SSP
    ''' (jenis "Dokumen" / "SSP"): not after the period when kdTrans is "10", and not more than
    ''' three months before the first month of the period.
    ''' </summary>
    Public Function validasiTglPM(ByRef errMsg As String, ByVal tgl As String, ByVal jenis As String, ByVal kdTrans As String, _
                                  ByVal bulan1 As Integer, ByVal bulan2 As Integer, ByVal tahun As Integer) As Boolean
        Try
            If tgl.Trim = "" Then
                errMsg = "Tanggal " & jenis & " tidak boleh kosong."
                Return False
            End If
            Dim pcah() As String = Split(tgl, "/")
            Dim bln As Integer = CInt(pcah(1))
            Dim thn As Integer = CInt(pcah(2))

            If (thn > tahun Or bln > bulan2 And thn = tahun) And kdTrans = "10" Then
                errMsg = "Tanggal " & jenis & " (" & tgl & ") tidak boleh melewati masa pelaporan."
                Return False
            ElseIf (thn = tahun And bulan1 > 3 And bln < bulan1 - 3) Or _
                   (thn + 1 = tahun And bulan1 <= 3 And bln < 9 + bulan1) Or _
                   (thn + 1 < tahun) Then
                errMsg = "Tanggal " & jenis & " (" & tgl & ") melebihi yang ditetapkan."
                Return False
            End If
            Return True
        Catch ex As Exception
            errMsg = "Failed (validasi_tgl_pm). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when uName can be added: not empty and not in ref_user yet.
    ''' </summary>
    Public Function unameOke(ByRef errMsg As String, ByVal uName As String) As Boolean
        Try
            errMsg = "0"
            If uName.Trim = "" Then
                errMsg = "Username tidak boleh kosong."
                Return False
            End If
            Dim cmd As New OleDbCommand("SELECT uname FROM ref_user WHERE uname = ?", V_CONN)
            cmd.Parameters.AddWithValue("@uname", uName.Trim)
            Dim dr As OleDbDataReader = cmd.ExecuteReader()
            Dim ada As Boolean = dr.HasRows
            dr.Close()
            If ada Then errMsg = "Username sudah terdaftar."
            Return Not ada
        Catch ex As Exception
            errMsg = "Failed (uname_oke). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds an active user. The password is kept the way F_LOGIN compares it (ADD_QUOTE_ON_SQL).
    ''' </summary>
    Public Function tambahUname(ByVal uName As String, ByVal passWd As String) As Boolean
        Try
            Dim cmd As New OleDbCommand("INSERT INTO ref_user (uname, upwd, uaktif, nm_user) VALUES (?, ?, 1, ?)", V_CONN)
            cmd.Parameters.AddWithValue("@uname", uName.Trim)
            cmd.Parameters.AddWithValue("@upwd", ADD_QUOTE_ON_SQL(passWd))
            cmd.Parameters.AddWithValue("@nm_user", uName.Trim)
            Return cmd.ExecuteNonQuery() > 0
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens help\eSPT1111DM.htm beside the program with the system's viewer (on Unix, the desktop's
    ''' xdg-open). Every caller passes "" for topic: the help is one page.
    ''' </summary>
    Public Sub openHelp(ByVal topic As String)
        Try
            Dim file As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "help", "eSPT1111DM.htm")
            If Not IO.File.Exists(file) Then
                SHOW_ERROR("File bantuan tidak ditemukan : " & file)
                Exit Sub
            End If
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start(New ProcessStartInfo("xdg-open", """" & file & """") With {.UseShellExecute = False})
            Else
                Process.Start(file)
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (open_help). Message : " & ex.Message)
        End Try
    End Sub
End Class
