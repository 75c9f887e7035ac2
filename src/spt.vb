Imports System.Data.OleDb

''' <summary>
''' The SPT (return) of a period and revision: trx_header_spt with its trx_induk_dm and
''' trx_induk_lamp rows. cekFaktur and the invoice sums come from faktur.
''' </summary>
Public Class spt
    Inherits faktur

    ''' <summary>
    ''' Makes (or, when it exists, brings up to date) the SPT of the period from its invoices:
    ''' header, induk figures of Bagian I, II and IV, attachment flags, and marks the invoices as
    ''' posted. A correction with no invoices of its own first copies those of the previous revision.
    ''' isNull makes the SPT of a period without invoices: only header and attachment row, the induk
    ''' is entered and saved in frmInduk.
    ''' </summary>
    Public Function postingFaktur(ByRef errMsg As String, ByVal ms1 As Integer, ByVal ms2 As Integer, ByVal th As String, ByVal rev As String, _
                                  ByVal isNull As Boolean) As Boolean
        Try
            Dim cmd As New OleDbCommand
            Dim dRes As OleDbDataReader
            Dim idSPT, idLama As String
            Dim tgl As String = Date.Now.ToString("dd/MM/yyyy HH:mm:ss")
            cmd.Connection = V_CONN

            idSPT = getIdSPT(ms1, ms2, th, rev)
            idLama = If(CInt(rev) > 0, getIdSPT(ms1, ms2, th, CInt(rev) - 1), "")
            Dim sptBaru As Boolean = (idSPT = "")

            If isNull Then
                If cekFaktur(errMsg, ms1, ms2, th, rev) > 0 Then
                    errMsg = "Masa Pajak ini mempunyai Faktur, silahkan gunakan menu Buat SPT PPN 1111 DM."
                    Return False
                ElseIf idSPT <> "" Then
                    errMsg = "SPT Masa Pajak ini sudah ada."
                    Return False
                End If
            Else
                ' pembetulan tanpa faktur: faktur pembetulan sebelumnya disalin ke pembetulan ini
                If idLama <> "" And cekFaktur(errMsg, ms1, ms2, th, rev) = 0 Then
                    If Not duplicateFaktur(errMsg, idLama) Then Return False
                End If
                If cekFaktur(errMsg, ms1, ms2, th, rev) = 0 And CInt(rev) = 0 Then
                    errMsg = "Data Faktur tidak ditemukan."
                    Return False
                End If
            End If

            'header
            If idSPT = "" Then
                cmd.CommandText = "INSERT INTO trx_header_spt (masa_bln1, masa_bln2, masa_thn, th_bk1, th_bk2, rev, user_created, date_created, user_update, date_update) " & _
                                  "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                cmd.Parameters.AddWithValue("@masa_bln1", ms1)
                cmd.Parameters.AddWithValue("@masa_bln2", ms2)
                cmd.Parameters.AddWithValue("@masa_thn", CInt(th))
                cmd.Parameters.AddWithValue("@th_bk1", "" & V_BK1)
                cmd.Parameters.AddWithValue("@th_bk2", "" & V_BK2)
                cmd.Parameters.AddWithValue("@rev", CInt(rev))
                cmd.Parameters.AddWithValue("@user_created", "" & V_U_NAME_LOGIN)
                cmd.Parameters.AddWithValue("@date_created", tgl)
                cmd.Parameters.AddWithValue("@user_update", "" & V_U_NAME_LOGIN)
                cmd.Parameters.AddWithValue("@date_update", tgl)
                cmd.ExecuteNonQuery()
                idSPT = getIdSPT(ms1, ms2, th, rev)

                cmd.Parameters.Clear()
                cmd.CommandText = "INSERT INTO trx_induk_lamp (id_spt, opsi1, opsi2, opsi3, opsi4, opsi5, opsi6) VALUES (?, '0,', '0,', '0,0', '0,0', '0,', '0,')"
                cmd.Parameters.AddWithValue("@id_spt", CInt(idSPT))
                cmd.ExecuteNonQuery()
            End If

            If Not isNull Then
                '--jumlah faktur lampiran A (PK id_trans 5), tanpa faktur yang sudah diganti
                Dim dpp, ppn, ppnbm As Double
                Dim prsnBarang, prsnJasa As Double
                Dim iibppn, iid3, ivjmlb, ivjmld As Double
                Dim nilaiIIf As String = ""
                errMsg = ""
                getSumFaktur(errMsg, dpp, ppn, ppnbm, "5", ms1, ms2, th, rev)
                If errMsg <> "" Then Return False

                'persen pedoman sesuai profil
                cmd.Parameters.Clear()
                cmd.CommandText = "SELECT flagpuku, flagku FROM ref_profile"
                dRes = cmd.ExecuteReader
                If Not dRes.HasRows Then
                    dRes.Close()
                    errMsg = "Data Profile Belum Di isi"
                    Return False
                End If
                dRes.Read()
                cmd.CommandText = "SELECT prsn_barang, prsn_jasa FROM ref_persen_puku WHERE id_prsn = ?"
                cmd.Parameters.AddWithValue("@id_prsn", IIf(dRes("flagpuku") = 0, 0, IIf(dRes("flagku") = 0, 1, 2)))
                dRes.Close()
                dRes = cmd.ExecuteReader
                If dRes.HasRows Then
                    dRes.Read()
                    prsnBarang = dRes("prsn_barang")
                    prsnJasa = dRes("prsn_jasa")
                End If
                dRes.Close()

                'isian induk dari pengguna yang dipertahankan pada posting ulang
                cmd.Parameters.Clear()
                cmd.CommandText = "SELECT iibppn, iid3, iif, ivjmlb, ivjmld FROM trx_induk_dm WHERE id_spt = ?"
                cmd.Parameters.AddWithValue("@id_spt", CInt(idSPT))
                dRes = cmd.ExecuteReader
                Dim indukAda As Boolean = dRes.HasRows
                If indukAda Then
                    dRes.Read()
                    iibppn = dRes("iibppn") : iid3 = dRes("iid3") : nilaiIIf = dRes("iif") & ""
                    ivjmlb = dRes("ivjmlb") : ivjmld = dRes("ivjmld")
                End If
                dRes.Close()

                ' Same figures as frmInduk.hitungBagI and hitungKBLB1: all of Lampiran A is
                ' Penyerahan Barang (I.A), 10% of it is II.A.1, and the percentage of that II.C.1.
                Dim iia1 As Double = Math.Floor(dpp * 10 / 100)
                Dim iic1 As Double = Math.Floor(iia1 * prsnBarang / 100)
                Dim iie As Double = iia1 - iibppn - iic1 - iid3
                Dim iig As String = IIf(nilaiIIf.Trim = "", "", iie - Val(nilaiIIf))
                Dim kb As Double = IIf(iig = "", iie, Val(iig))
                Dim ivjmle As Double = IIf(CInt(rev) = 0, 0, ppnbm - ivjmlb - ivjmld)

                cmd.Parameters.Clear()
                If indukAda Then
                    cmd.CommandText = "UPDATE trx_induk_dm SET iadpp = ?, ibdpp = 0, icjml = ?, iia1 = ?, iia2 = 0, iia3 = ?, " & _
                                      "iic1prsn = ?, iic1 = ?, iic2prsn = ?, iic2 = 0, iic3 = ?, iie = ?, iig = ?, " & _
                                      "kblb = ?, iiopti11 = ?, iiopti12 = ?, iiopti21 = ?, " & _
                                      "ivjmla = ?, ivjmlc = ?, ivjmle = ?, date_update = ?, user_update = ? WHERE id_spt = ?"
                Else
                    cmd.CommandText = "INSERT INTO trx_induk_dm (iadpp, ibdpp, icjml, iia1, iia2, iia3, " & _
                                      "iic1prsn, iic1, iic2prsn, iic2, iic3, iie, iig, " & _
                                      "kblb, iiopti11, iiopti12, iiopti21, " & _
                                      "ivjmla, ivjmlc, ivjmle, date_update, user_update, id_spt, " & _
                                      "iibppn, iid1, iid2tgl, iid2, iid3, iif, iihtgl, iihntpn, iiimspjk, iiopti22, iiopti17c, iiopti17cab, iiopti17d, iiopti17dab, " & _
                                      "iiijmla, iiijmlb, iiictgl, iiicntpn, ivjmlb, ivjmld, ivftgl, ivfntpn, tempatspt, tglspt, optkuasa, date_created, user_created) " & _
                                      "VALUES (?, 0, ?, ?, 0, ?, ?, ?, ?, 0, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
                                      "0, 0, '  -    ', 0, 0, '', '01/01/1990', '', '  -    ', 0, 0, 0, 0, 0, " & _
                                      "0, 0, '01/01/1990', '', 0, 0, '01/01/1990', '', '', ?, 0, ?, ?)"
                End If
                cmd.Parameters.AddWithValue("@iadpp", dpp)
                cmd.Parameters.AddWithValue("@icjml", dpp)
                cmd.Parameters.AddWithValue("@iia1", iia1)
                cmd.Parameters.AddWithValue("@iia3", iia1)
                cmd.Parameters.AddWithValue("@iic1prsn", prsnBarang)
                cmd.Parameters.AddWithValue("@iic1", iic1)
                cmd.Parameters.AddWithValue("@iic2prsn", prsnJasa)
                cmd.Parameters.AddWithValue("@iic3", iic1)
                cmd.Parameters.AddWithValue("@iie", iie)
                cmd.Parameters.AddWithValue("@iig", iig)
                ' KBLB as btSimpan stores it: 0 nihil, 1 kurang bayar, 2 lebih bayar with the
                ' options bayarSSPOpsiH sets.
                cmd.Parameters.AddWithValue("@kblb", IIf(kb = 0, 0, IIf(kb > 0, 1, 2)))
                cmd.Parameters.AddWithValue("@iiopti11", IIf(kb < 0 And CInt(rev) = 0, 1, 0))
                cmd.Parameters.AddWithValue("@iiopti12", IIf(kb < 0 And CInt(rev) > 0, 1, 0))
                cmd.Parameters.AddWithValue("@iiopti21", IIf(kb < 0, 1, 0))
                cmd.Parameters.AddWithValue("@ivjmla", ppnbm)
                cmd.Parameters.AddWithValue("@ivjmlc", ppnbm - ivjmlb)
                cmd.Parameters.AddWithValue("@ivjmle", ivjmle)
                cmd.Parameters.AddWithValue("@date_update", tgl)
                cmd.Parameters.AddWithValue("@user_update", "" & V_U_NAME_LOGIN)
                cmd.Parameters.AddWithValue("@id_spt", CInt(idSPT))
                If Not indukAda Then
                    cmd.Parameters.AddWithValue("@tglspt", Date.Now.ToString("dd/MM/yyyy"))
                    cmd.Parameters.AddWithValue("@date_created", tgl)
                    cmd.Parameters.AddWithValue("@user_created", "" & V_U_NAME_LOGIN)
                End If
                cmd.ExecuteNonQuery()

                'lampiran A dan R
                cmd.Parameters.Clear()
                cmd.CommandText = "UPDATE trx_induk_lamp SET opsi1 = ?, opsi2 = ? WHERE id_spt = ?"
                cmd.Parameters.AddWithValue("@opsi1", IIf(cekFaktur(errMsg, ms1, ms2, th, rev, "PK", "5", "-1", "0") > 0, "1,", "0,"))
                cmd.Parameters.AddWithValue("@opsi2", IIf(cekFaktur(errMsg, ms1, ms2, th, rev, "PM", "2", "-1", "0") > 0, "1,", "0,"))
                cmd.Parameters.AddWithValue("@id_spt", CInt(idSPT))
                cmd.ExecuteNonQuery()

                cmd.Parameters.Clear()
                cmd.CommandText = "UPDATE trx_bukti_potong SET fg_posting = 1 WHERE masa_bln1 = ? AND masa_bln2 = ? AND masa_thn = ? AND rev = ? AND fg_aktif = 0"
                cmd.Parameters.AddWithValue("@masa_bln1", ms1)
                cmd.Parameters.AddWithValue("@masa_bln2", ms2)
                cmd.Parameters.AddWithValue("@masa_thn", CInt(th))
                cmd.Parameters.AddWithValue("@rev", CInt(rev))
                cmd.ExecuteNonQuery()
            End If

            ' A new correction keeps the SSP of the SPT it corrects.
            If sptBaru And idLama <> "" Then
                Dim cSSP As New ssp
                If Not cSSP.duplicateSSP(errMsg, idLama, idSPT) Then Return False
                If Not cSSP.updateSSPInduk(errMsg, idSPT) Then Return False
            End If

            errMsg = "SPT berhasil dibuat."
            Return True
        Catch ex As Exception
            errMsg = "Failed (posting_spt). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when the SPT of the period has its induk; kodeKInduk gets its id and ntpn the NTPN of
    ''' its II.H payment.
    ''' </summary>
    Public Function sptExist(ByRef errMsg As String, ByVal ms1 As Integer, ByVal ms2 As Integer, ByVal th As String, ByVal rev As String, _
                             ByRef kodeKInduk As String, ByRef ntpn As String) As Boolean
        Try
            Dim cmd As New OleDbCommand
            Dim dRes As OleDbDataReader
            cmd.Connection = V_CONN
            cmd.CommandText = "SELECT h.id, i.iihntpn FROM trx_header_spt h, trx_induk_dm i " & _
                              "WHERE h.id = i.id_spt AND h.masa_bln1 = ? AND h.masa_bln2 = ? AND h.masa_thn = ? AND h.rev = ?"
            cmd.Parameters.AddWithValue("@masa_bln1", ms1)
            cmd.Parameters.AddWithValue("@masa_bln2", ms2)
            cmd.Parameters.AddWithValue("@masa_thn", CInt(th))
            cmd.Parameters.AddWithValue("@rev", CInt(rev))
            dRes = cmd.ExecuteReader
            sptExist = dRes.HasRows
            If dRes.Read() Then
                kodeKInduk = dRes("id").ToString
                ntpn = dRes("iihntpn") & ""
            End If
            dRes.Close()
        Catch ex As Exception
            errMsg = "Failed (spt_exist). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Compares the PPN kurang bayar of the SPT (II.G on a correction when filled, else II.E)
    ''' with the SSP PPN paid. False when the payments are less than it. ok is True when there is
    ''' something to pay, so the caller shows both amounts; berStr and sspStr get them.
    ''' </summary>
    Public Function sptKbSSP(ByRef errMsg As String, ByVal kodeKInduk As String, ByRef sspStr As String, ByRef berStr As String, ByRef ok As Boolean) As Boolean
        Try
            Dim cmd As New OleDbCommand
            Dim dRes As OleDbDataReader
            Dim kb As Double
            cmd.Connection = V_CONN
            cmd.CommandText = "SELECT h.rev, i.iie, i.iig FROM trx_header_spt h, trx_induk_dm i WHERE h.id = i.id_spt AND h.id = ?"
            cmd.Parameters.AddWithValue("@id", CInt(kodeKInduk))
            dRes = cmd.ExecuteReader
            dRes.Read()
            kb = IIf(dRes("rev") = 0 Or (dRes("iig") & "").Trim = "", dRes("iie"), Val(dRes("iig") & ""))
            dRes.Close()

            cmd.CommandText = "SELECT SUM(jumbayar) FROM trx_ssp WHERE jns_ssp = 1 AND id_spt = ?"
            dRes = cmd.ExecuteReader
            dRes.Read()
            sspStr = IIf(IsDBNull(dRes(0)), 0, dRes(0)).ToString
            dRes.Close()

            berStr = kb.ToString
            ok = kb > 0
            Return Not (kb > Double.Parse(sspStr))
        Catch ex As Exception
            errMsg = "Failed (spt_kb_ssp). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The id of the SPT of the period, or "" when there is none.
    ''' </summary>
    Public Function getIdSPT(ByVal ms1 As Integer, ByVal ms2 As Integer, ByVal th As String, ByVal rev As String) As String
        Dim cmd As New OleDbCommand
        cmd.Connection = V_CONN
        cmd.CommandText = "SELECT id FROM trx_header_spt WHERE masa_bln1 = ? AND masa_bln2 = ? AND masa_thn = ? AND rev = ?"
        cmd.Parameters.AddWithValue("@masa_bln1", ms1)
        cmd.Parameters.AddWithValue("@masa_bln2", ms2)
        cmd.Parameters.AddWithValue("@masa_thn", CInt(th))
        cmd.Parameters.AddWithValue("@rev", CInt(rev))
        Dim dRes As OleDbDataReader = cmd.ExecuteReader
        getIdSPT = If(dRes.Read(), dRes("id").ToString, "")
        dRes.Close()
    End Function
End Class
