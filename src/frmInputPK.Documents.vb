' Arranges the document-entry part of frmInputPK and builds the document numbers it saves.
' changeViewDocs resets the number, amount and replacement-document controls, then reshapes them
' for the chosen document type; addDokPengganti fills cbDokC from ref_dok_pengganti. cekDokC
' checks the code in txtDokC against that list and decides whether the own and the replaced number
' are typed as four padded parts or as one free-text field. getNoDok later reads that same
' visibility to build the number string. getNamaWPTrx looks up the counterparty name in
' ref_partner by NPWP or TIN, and btnSimpan_Click validates with valInpPk before saving with
' inpPk.
Imports eSPT._1111DM.Common
Partial Public Class frmInputPK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every call starts from the same reset state, so switching types never leaves a previous
    ''' type's labels, enabled fields or replacement list behind; dok values outside 2 to 6 get only
    ''' the reset.
    ''' </summary>
    Private Sub changeViewDocs(ByVal dok As Integer)
        Try
            'Reset
            txtDokC.Enabled = False
            txtDokC.BackColor = Color.LightYellow
            ' Clearing the text raises txtDokC_TextChanged, but the empty text keeps cekDokC from
            ' running.
            txtDokC.Text = ""
            cbDokC.Text = ""
            cbDokC.Items.Clear()
            cbDokC.Enabled = False
            cbDokC.BackColor = Color.LightYellow
            chkTin.Checked = False
            chkTin.Enabled = False
            ' chkTin is re-enabled only when txtDtlTrans is "6"; for any other value the TIN
            ' option stays off.
            If txtDtlTrans.Text = "6" Then chkTin.Enabled = True

            txtDok0.Visible = True
            txtDok1.Visible = True
            txtDok2.Visible = True
            txtDok3.Visible = True
            txtDokLain.Visible = False

            dokC0.Enabled = False
            dokC0.BackColor = Color.LightYellow
            dokC1.Enabled = False
            dokC1.BackColor = Color.LightYellow
            dokC2.Enabled = False
            dokC2.BackColor = Color.LightYellow
            dokC3.Enabled = False
            dokC3.BackColor = Color.LightYellow
            dokC0.Visible = True
            dokC1.Visible = True
            dokC2.Visible = True
            dokC3.Visible = True

            txtGantiDok.Visible = False
            txtDPP.ReadOnly = False
            txtDPP.BackColor = Color.White
            txtPPN.ReadOnly = False
            txtPPN.BackColor = Color.White

            ' Math.Abs first turns the amounts back to positive, so the negation for dok 2 is not
            ' applied twice. For example, 1000 becomes -1000 on choosing 2, and choosing 2 again
            ' gives 1000 then -1000 rather than 1000.
            txtDPP.Text = FORMAT_RUPIAH(Math.Abs(PENGHILANG_TITIK(txtDPP.Text) * 1), False)
            txtPPN.Text = FORMAT_RUPIAH(Math.Abs(PENGHILANG_TITIK(txtPPN.Text) * 1), True)
            txtPPnBM.Text = FORMAT_RUPIAH(Math.Abs(PENGHILANG_TITIK(txtPPnBM.Text) * 1), True)

            Label16.Text = "No. Seri yang Diganti"
            ' Types 2, 3 and 6 switch the own number to the single txtDokLain field. Only 2 also
            ' negates the amounts and opens the replacement list. Type 4 zeroes and locks DPP and
            ' PPN. Type 5 keeps the four-part number and opens the replacement list.
            Select Case dok
                Case 2, 3, 6
                    If dok = 2 Then
                        txtDPP.Text = FORMAT_RUPIAH(PENGHILANG_TITIK(txtDPP.Text) * -1, False)
                        txtPPN.Text = FORMAT_RUPIAH(PENGHILANG_TITIK(txtPPN.Text) * -1, True)
                        txtPPnBM.Text = FORMAT_RUPIAH(PENGHILANG_TITIK(txtPPnBM.Text) * -1, True)
                        Label10.Text = "Dok. yang Diretur"
                        Label16.Text = "No. Seri yang Diretur"
                        addDokPengganti()
                        dokC0.Enabled = True
                        dokC0.BackColor = Color.White
                        dokC1.Enabled = True
                        dokC1.BackColor = Color.White
                        dokC2.Enabled = True
                        dokC2.BackColor = Color.White
                        dokC3.Enabled = True
                        dokC3.BackColor = Color.White
                    End If
                    txtDokLain.Visible = True
                    txtDok0.Visible = False
                    txtDok1.Visible = False
                    txtDok2.Visible = False
                    txtDok3.Visible = False

                Case 4
                    ' txtPPnBM is zeroed here but, unlike DPP and PPN, is not made read-only.
                    txtDPP.Text = "0"
                    txtPPN.Text = "0"
                    txtPPnBM.Text = "0"
                    txtDPP.ReadOnly = True
                    txtDPP.BackColor = Color.LightYellow
                    txtPPN.ReadOnly = True
                    txtPPN.BackColor = Color.LightYellow
                    Label10.Text = "Dok. yang Batal"
                    addDokPengganti()
                Case 5
                    Label10.Text = "Dok. yang Diganti"
                    addDokPengganti()
                    dokC0.Enabled = True
                    dokC0.BackColor = Color.White
                    dokC1.Enabled = True
                    dokC1.BackColor = Color.White
                    dokC2.Enabled = True
                    dokC2.BackColor = Color.White
                    dokC3.Enabled = True
                    dokC3.BackColor = Color.White
            End Select

            ' The first number part is "0", then txtDtlTrans, then "1" when txtDok is "5" and "0"
            ' otherwise. For example, txtDtlTrans "6" with txtDok "5" gives "061".
            txtDok0.Text = "0" & txtDtlTrans.Text & IIf(txtDok.Text = "5", "1", "0")

        Catch ex As Exception
            onError("Failed (change_docs). Message : " & ex.Message, "err")
        End Try
    End Sub
    ''' <summary>
    ''' txtDokC and cbDokC are enabled before the list is filled. The SelectedIndex = 0 below then
    ''' flows through cbDokC_SelectedIndexChanged into txtDokC_TextChanged, and cekDokC only acts
    ''' while txtDokC is enabled.
    ''' </summary>
    Private Sub addDokPengganti()
        Try
            btnSimpan.Enabled = True
            Dim v_sql As String = "SELECT * " & _
            " FROM ref_dok_pengganti" & _
            " ORDER BY id"
            Dim sql_com As New OleDb.OleDbCommand(v_sql, V_CONN)
            Dim dr_com As OleDb.OleDbDataReader = sql_com.ExecuteReader
            txtDokC.Enabled = True
            txtDokC.BackColor = Color.White
            cbDokC.Enabled = True
            cbDokC.BackColor = Color.White
            cbDokC.Items.Clear()
            If dr_com.HasRows Then
                While dr_com.Read
                    ' Each item is stored as "id - nm_dok"; cbDokC_SelectedIndexChanged and
                    ' cekDokC both split on " - " to recover the id.
                    cbDokC.Items.Add(dr_com.Item("id") & " - " & dr_com.Item("nm_dok"))
                End While
                ' Selecting the first row writes its id into txtDokC, which runs cekDokC and so
                ' sets the initial layout for that code.
                cbDokC.SelectedIndex = 0
            Else
                ' An empty table leaves cbDokC without items and txtDokC empty, but both stay
                ' enabled.
                onError("Missing data on DB (get_docs_change).", "err")
            End If
            dr_com.Close()
        Catch ex As Exception
            onError("Failed (get_docs_change). Message : " & ex.Message, "err")
        End Try
    End Sub
    Private Sub cbDokC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDokC.SelectedIndexChanged
        ' SelectedIndex is -1 when the list is cleared or nothing is chosen; without this guard
        ' the Items lookup would fail.
        If cbDokC.SelectedIndex < 0 Then Exit Sub
        Dim r_data() As String = Split(cbDokC.Items(cbDokC.SelectedIndex), " - ")
        txtDokC.Text = r_data(0)
    End Sub
    Private Sub txtDokC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDokC.KeyPress
        ' NUMBER_ONLY is given the key event before the Enter check, so the text is selected after
        ' every key press.
        NUMBER_ONLY(e, False)
        txtDokC.SelectAll()
        If e.KeyChar = Chr(13) Then
            txtNPWP.Focus()
            txtNPWP.SelectAll()
        End If
    End Sub
    Private Sub txtDokC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.Leave
    End Sub
    Private Sub txtDokC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.TextChanged
        If txtDokC.Text.Trim <> "" Then
            cekDokC()
        End If
    End Sub
    ''' <summary>
    ''' btnSimpan is re-enabled on every call. A code that matches no id clears txtDokC and returns
    ''' focus to it; a match also syncs cbDokC to that row.
    ''' </summary>
    Private Sub cekDokC()
        Try
            btnSimpan.Enabled = True
            If txtDokC.Enabled And txtDokC.Text <> "" Then
                Dim is_data_ready As Boolean = False
                For i As Integer = 0 To cbDokC.Items.Count() - 1
                    Dim r_data() As String = Split(cbDokC.Items(i).ToString, " - ")
                    If txtDokC.Text.Trim = r_data(0).Trim Then
                        is_data_ready = True
                        cbDokC.SelectedIndex = i
                        Exit For
                    End If
                Next
                If Not is_data_ready Then
                    onError("Dokumen Batal/Pengganti tidak tersedia.", "info")
                    txtDokC.Text = ""
                    txtDokC.Focus()
                Else
                    ' The layout depends on txtDok and on whether the code is 1. Code 1 means the
                    ' number is typed as four parts and any other code means one free-text field.
                    ' For type 4 this applies to the own number, with the replaced-number parts
                    ' shown but locked. For type 2 it applies to the replaced number, while the
                    ' own number is always free text. For every other type it applies to both.
                    If txtDok.Text = "4" Then
                        dokC0.Visible = True
                        dokC1.Visible = True
                        dokC2.Visible = True
                        dokC3.Visible = True
                        dokC0.Enabled = False
                        dokC0.BackColor = Color.LightYellow
                        dokC1.Enabled = False
                        dokC1.BackColor = Color.LightYellow
                        dokC2.Enabled = False
                        dokC2.BackColor = Color.LightYellow
                        dokC3.Enabled = False
                        dokC3.BackColor = Color.LightYellow
                        txtGantiDok.Visible = False

                        ' The trimmed text is compared with the number 1, so the comparison is
                        ' numeric.
                        If txtDokC.Text.Trim = 1 Then
                            txtDok0.Visible = True
                            txtDok1.Visible = True
                            txtDok2.Visible = True
                            txtDok3.Visible = True
                            txtDokLain.Visible = False
                        Else
                            txtDok0.Visible = False
                            txtDok1.Visible = False
                            txtDok2.Visible = False
                            txtDok3.Visible = False
                            txtDokLain.Visible = True
                        End If
                    ElseIf txtDok.Text = "2" Then
                        txtDok0.Visible = False
                        txtDok1.Visible = False
                        txtDok2.Visible = False
                        txtDok3.Visible = False
                        txtDokLain.Visible = True

                        If txtDokC.Text.Trim = 1 Then
                            txtGantiDok.Visible = False
                            dokC0.Visible = True
                            dokC1.Visible = True
                            dokC2.Visible = True
                            dokC3.Visible = True
                        Else
                            dokC0.Visible = False
                            dokC1.Visible = False
                            dokC2.Visible = False
                            dokC3.Visible = False
                            txtGantiDok.Visible = True
                        End If
                    Else
                        If txtDokC.Text.Trim = 1 Then
                            txtDok0.Visible = True
                            txtDok1.Visible = True
                            txtDok2.Visible = True
                            txtDok3.Visible = True
                            txtDokLain.Visible = False
                            txtGantiDok.Visible = False
                            dokC0.Visible = True
                            dokC1.Visible = True
                            dokC2.Visible = True
                            dokC3.Visible = True
                        Else
                            txtDok0.Visible = False
                            txtDok1.Visible = False
                            txtDok2.Visible = False
                            txtDok3.Visible = False
                            txtDokLain.Visible = True
                            dokC0.Visible = False
                            dokC1.Visible = False
                            dokC2.Visible = False
                            dokC3.Visible = False
                            txtGantiDok.Visible = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            onError("Failed (cek_docs2). Message : " & ex.Message, "err")
        End Try
    End Sub
    ''' <summary>
    ''' pilihan "0" shows the four replaced-number parts and "2" shows the single txtGantiDok field;
    ''' any other value changes nothing. The default "-1" for nomorFaktur keeps whatever is already
    ''' typed.
    ''' </summary>
    Private Sub fakturGantiLamaBaru(ByVal pilihan As String, Optional ByVal nomorFaktur As String = "-1")
        Select Case pilihan
            Case "0"
                dokC0.Visible = True
                dokC1.Visible = True
                dokC2.Visible = True
                dokC3.Visible = True
                txtGantiDok.Visible = False
                If nomorFaktur = "-1" Then
                    dokC0.Text = dokC0.Text
                    dokC1.Text = dokC1.Text
                    dokC2.Text = dokC2.Text
                    dokC3.Text = dokC3.Text
                Else
                    Try
                        ' The expected form is the one getNoDok builds, such as
                        ' "010.000-24.00000001". Splitting on "." gives "010", "000-24" and
                        ' "00000001", and the middle part splits on "-" into "000" and "24".
                        Dim splitstring() As String = Split(nomorFaktur, ".")
                        Dim splitangka() As String = Split(splitstring(1), "-")
                        dokC0.Text = splitstring(0)                 'Kode Transaksi
                        dokC1.Text = splitangka(0)              'Kode Cabang
                        dokC2.Text = splitangka(1)              'Tahun Pajak
                        dokC3.Text = splitstring(2)          'Nomor Faktur
                    Catch ex As Exception
                        ' Fewer than three dot parts, or no "-" in the middle part, makes the
                        ' indexing throw; the parts assigned before that point keep their new
                        ' text.
                        SHOW_ERROR("Format nomor Faktur Pengganti (" & nomorFaktur & ") SALAH")
                    End Try
                End If
            Case "2"
                dokC0.Visible = False
                dokC1.Visible = False
                dokC2.Visible = False
                dokC3.Visible = False
                txtGantiDok.Visible = True
                txtGantiDok.Text = IIf(nomorFaktur = "-1", txtGantiDok.Text, nomorFaktur)
        End Select
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With New frmPickWP
            ' The dialog is told whether a TIN or an NPWP is wanted. On OK the picked value is
            ' taken from V_NPWP_LOOKUP into the matching field, and the name is then reloaded
            ' through getNamaWPTrx.
            If .ShowDialog(chkTin.Checked, txtNamaWP.Text.Trim) = Windows.Forms.DialogResult.OK Then
                If chkTin.Checked = True Then
                    txtTin.Text = V_NPWP_LOOKUP
                Else
                    txtNPWP.Text = V_NPWP_LOOKUP
                End If
                getNamaWPTrx()
                txtNamaWP.Focus()
                txtNamaWP.SelectAll()
            Else
                onError("Anda belum memilih Lawan Traksaksi.", "warn")
            End If
            .Dispose()
        End With
    End Sub
    Private Sub txtNPWP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNPWP.Leave
        txtNamaWP.ReadOnly = True
        If Replace(Replace(txtNPWP.Text.Trim, ".", ""), "-", "").Trim = "" Then
            txtNamaWP.Text = ""
        Else
            getNamaWPTrx()
        End If
    End Sub
    Private Sub txtTin_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTin.Leave
        If txtTin.Text.Trim = "" Then
            txtNamaWP.Text = ""
        Else
            getNamaWPTrx()
        End If
    End Sub
    Private Sub getNamaWPTrx()
        Dim key_npwp As String = IIf(chkTin.Checked, txtTin.Text.Trim, _
                                     Replace(Replace(txtNPWP.Text.Trim, ".", ""), "-", "").Trim)
        Try
            Dim cls_com As New Common
            btnSimpan.Enabled = True
            txtNamaWP.Text = ""
            ' For this all-zero NPWP no lookup is done; the name is cleared and unlocked so it can
            ' be typed by hand.
            If txtNPWP.Text = "00.000.000.0-000.000" Then
                txtNamaWP.ReadOnly = False
                txtNamaWP.BackColor = Color.White
            Else
                txtNamaWP.ReadOnly = True
                txtNamaWP.BackColor = Color.LightYellow
                ' An NPWP key must have 15 characters and pass cls_com.cekNPWP on its first 9. A
                ' TIN only needs to be non-empty.
                If ((Len(key_npwp) = 15 And cls_com.cekNPWP(Mid(key_npwp, 1, 9), "", "") And Not chkTin.Checked) Or _
                    (Len(txtTin.Text.Trim) <> 0 And chkTin.Checked)) Then
                    Dim v_sql As String = "SELECT nama_wp_partner FROM ref_partner" & _
                        " WHERE npwp_partner = ? " & _
                        " AND npwp_or_tin = " & IIf(chkTin.Checked, "1", "0")
                    Dim sql_com As New OleDb.OleDbCommand(v_sql, V_CONN)
                    sql_com.Parameters.AddWithValue("@npwp_partner", key_npwp)
                    Dim dr_com As OleDb.OleDbDataReader = sql_com.ExecuteReader
                    If dr_com.HasRows Then
                        dr_com.Read()
                        txtNamaWP.Text = dr_com.Item("nama_wp_partner")
                        dr_com.Close()
                    Else
                        dr_com.Close()
                        ' When no partner row exists, frmInputPartner is opened with the current
                        ' NPWP and TIN. A Yes result re-runs this lookup, so the dialog appears
                        ' again if the row is still not found.
                        With New frmInputPartner
                            If (.ShowDialog(chkTin.Checked, txtNPWP.Text.Trim, txtTin.Text.Trim, False) = _
                                Windows.Forms.DialogResult.Yes) = False Then
                                onError("Anda belum menginput data Lawan Traksaksi.", "warn")
                            Else
                                getNamaWPTrx()
                            End If
                            .Dispose()
                        End With
                    End If
                Else
                    onError("NPWP/Nomor Paspor salah.", "info")
                End If
            End If

        Catch ex As Exception
            onError("Failed (get_partner). Message : " & ex.Message, "err")
        End Try
    End Sub
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Dim v_jenisFK As Boolean = isFaktur()
        Dim no_bukti As String = getNoDok(False)

        ' The record is saved only when valInpPk accepts the document kind from isFaktur and the
        ' own number built by getNoDok(False).
        If valInpPk(v_jenisFK, no_bukti) = True Then
            inpPk()
        End If
    End Sub
    ''' <summary>
    ''' Passing getPengganti = True returns the replaced number instead of the own one. Each of the
    ''' four parts is left-padded to 3, 3, 2 and 8 characters; for example "1", "2", "24" and "123"
    ''' give "001.002-24.00000123". PadLeft never shortens a longer part.
    ''' </summary>
    Private Function getNoDok(Optional ByVal getPengganti As Boolean = False) As String
        Dim no_dok As String = ""
        ' When txtJnsTrans is "4" or txtDtlTrans is "10", the number comes from the PEB field if
        ' cbKetEks has its first entry selected. Otherwise it joins dokEks1 and dokEks2 with "-",
        ' whatever getPengganti is.
        If txtJnsTrans.Text = "4" Or txtDtlTrans.Text = "10" Then
            no_dok = IIf(cbKetEks.SelectedIndex = 0, txtNoPEB.Text, dokEks1.Text & "-" & dokEks2.Text)
        Else
            If Not getPengganti Then
                Dim v_jenisFK As Boolean = isFaktur()

                no_dok = IIf(v_jenisFK, _
                             txtDok0.Text.PadLeft(3, "0") & "." & txtDok1.Text.PadLeft(3, "0") & "-" & txtDok2.Text.PadLeft(2, "0") & "." & txtDok3.Text.PadLeft(8, "0"), _
                             txtDokLain.Text.Trim)

            ElseIf txtGantiDok.Visible = True Then
                no_dok = txtGantiDok.Text.Trim
            Else
                no_dok = dokC0.Text.PadLeft(3, "0") & "." & dokC1.Text.PadLeft(3, "0") & "-" & dokC2.Text.PadLeft(2, "0") & "." & dokC3.Text.PadLeft(8, "0")
            End If
        End If
        Return no_dok
    End Function
End Class
