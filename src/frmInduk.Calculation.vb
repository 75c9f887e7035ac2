Imports System.Math
Imports System.Data.SqlClient

Partial Public Class frmInduk
    Inherits System.Windows.Forms.Form

    ' PENGHITUNGAN BAGIAN INFORMASI KEUANGAN
    Sub hitungBagI()
        ' The 10% of Ia is floored and written to txIIa1 before the next statement reads it back,
        ' so every later figure is based on the floored value; Ia = 1001 gives 100.1, shown as
        ' 100.
        txIa.Text = FORMAT_RUPIAH(txIa.Text, False) : ppnIIa1 = Double.Parse(PENGHILANG_TITIK(txIa.Text)) * 10 / 100 : txIIa1.Text = FORMAT_RUPIAH(Math.Floor(ppnIIa1), False)
        ' Comparing the text with 0 is numeric, so a zero Ia leaves the percentage label blank.
        ' IIc1 is txIIa1's floored value times prsnIIc1 percent, floored again; with IIa1 = 100
        ' and prsnIIc1 = 50 it is 50.
        txIIc1prsn.Text = IIf(txIa.Text = 0, "", prsnIIc1) : ppnIIc1 = Double.Parse(PENGHILANG_TITIK(txIIa1.Text)) * prsnIIc1 / 100 : txIIc1.Text = FORMAT_RUPIAH(Math.Floor(ppnIIc1), False)
        ' Ic is the plain sum of the two formatted base amounts, computed after Ib has been
        ' reformatted so both are read the same way.
        txIb.Text = FORMAT_RUPIAH(txIb.Text, False) : jmlIc = Double.Parse(PENGHILANG_TITIK(txIa.Text)) + Double.Parse(PENGHILANG_TITIK(txIb.Text))
        ppnIIa2 = Double.Parse(PENGHILANG_TITIK(txIb.Text)) * 10 / 100 : txIIa2.Text = FORMAT_RUPIAH(Math.Floor(ppnIIa2), False) : txIc.Text = FORMAT_RUPIAH(jmlIc, False)
        txIIc2prsn.Text = IIf(txIb.Text = 0, "", prsnIIc2) : ppnIIc2 = Double.Parse(PENGHILANG_TITIK(txIIa2.Text)) * prsnIIc2 / 100 : txIIc2.Text = FORMAT_RUPIAH(Math.Floor(ppnIIc2), False)
        ' Both totals add the floored displayed parts, not the raw products: Ia = 1001 and Ib =
        ' 1001 give IIa3 = 100 + 100 = 200 rather than 200.2.
        ppnIIc3 = Double.Parse(PENGHILANG_TITIK(txIIc1.Text)) + Double.Parse(PENGHILANG_TITIK(txIIc2.Text)) : txIIc3.Text = FORMAT_RUPIAH(ppnIIc3, False)
        ppnIIa3 = Double.Parse(PENGHILANG_TITIK(txIIa1.Text)) + Double.Parse(PENGHILANG_TITIK(txIIa2.Text)) : txIIa3.Text = FORMAT_RUPIAH(ppnIIa3, False)
    End Sub

    ''' <summary>
    ''' hitungBagI must run first because hitungKBLB1 and hitungLKBN2 read the txIIa3 and txIIc3 it
    ''' writes; opsiKBLBPembetulan runs last, so its ubahOpsiH call is the final one made.
    ''' Non-numeric text skips the whole chain and leaves every field as it was.
    ''' </summary>
    Private Sub txIb_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txIb.Leave

        Try
            If IsNumeric(txIb.Text) Then
                hitungBagI()
                hitungKBLB1()
                hitungLKBN2()
                opsiKBLBPembetulan()
            End If
        Catch ex As Exception
            ' If any parse fails, the error is shown and Ib is reset to "0", but nothing is
            ' recalculated, so the dependent fields keep their old values.
            txIb.Text = "0"
            SHOW_ERROR("Failed (hitung_ib). Message : " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' As in the other KeyPress handlers, NUMBER_ONLY filters the key first and Chr(13), the Enter
    ''' key, moves on; from the Ic total it switches TabControl1 to its second page (index 1).
    ''' </summary>
    Private Sub txIc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIc.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then TabControl1.SelectedIndex = 1
    End Sub

    Private Sub txIIa1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIa1.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIIa2.Select()
    End Sub

    Private Sub txIIa2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIa2.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIIa3.Focus()
    End Sub

    Private Sub txIIa3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIa3.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIIb.Select()
    End Sub

    ' PENGHITUNGAN BAGIAN II KBLB OPSI A
    Private Sub txIIb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIb.Enter
        ' The separators are removed on entry so the user edits the bare number; hitungKBLB1,
        ' called from the Leave handler, formats it again.
        txIIb.Text = PENGHILANG_TITIK(txIIb.Text)
        txIIb.SelectAll()
    End Sub

    Private Sub txIIb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIb.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIIc1.Focus() : txIIc1.Select()
    End Sub

    ''' <summary>
    ''' Computes IIe = IIa3 − IIb − IIc3 − IId3 and, when IIf has a value, IIg from it, then hands
    ''' the old and new result to bayarSSPOpsiH. It reads txIIa3 and txIIc3 as hitungBagI last left
    ''' them.
    ''' </summary>
    Sub hitungKBLB1()
        Dim kosong_a As Boolean = False, kosong_n As Boolean = False
        Dim nilaiAkhirKbLb As Double, nilaiAwalKbLb As Double

        ' Blank fields become "0" so Double.Parse can read them. Only IIf's blank state is
        ' remembered in kosong_a, so IIf and IIg can be cleared again at the end.
        If txIIb.Text.Trim = "" Then txIIb.Text = "0"
        If txIId3.Text.Trim = "" Then txIId3.Text = "0"
        If txIIf.Text.Trim = "" Then kosong_a = True : txIIf.Text = "0"
        If txIIg.Text.Trim = "" Then txIIg.Text = "0" : kosong_n = True

        ' The old IIe is captured before it is overwritten; when rev is not positive, this is the
        ' before value passed to bayarSSPOpsiH.
        nilaiAwalKbLb = Double.Parse(PENGHILANG_TITIK(txIIe.Text))
        ' For example, IIa3 = 1000, IIb = 200, IIc3 = 100 and IId3 = 50 give IIe = 650.
        nilaiAkhirKbLb = Double.Parse(PENGHILANG_TITIK(txIIa3.Text)) - Double.Parse(PENGHILANG_TITIK(txIIb.Text)) - _
                 Double.Parse(PENGHILANG_TITIK(txIIc3.Text)) - Double.Parse(PENGHILANG_TITIK(txIId3.Text))
        txIIb.Text = FORMAT_RUPIAH(txIIb.Text, False)
        txIIe.Text = FORMAT_RUPIAH(nilaiAkhirKbLb, False)

        ' With a positive rev, the before value is the old IIg and the after value is the new IIe
        ' minus IIf; IIe = 650 and IIf = 400 give IIg = 250.
        If rev > 0 Then
            nilaiAwalKbLb = Double.Parse(PENGHILANG_TITIK(txIIg.Text))
            nilaiAkhirKbLb = Double.Parse(PENGHILANG_TITIK(txIIe.Text)) - Double.Parse(PENGHILANG_TITIK(txIIf.Text))
            ' When IIf was blank on entry, both IIf and IIg are shown empty instead of 0.
            txIIf.Text = IIf(kosong_a = False, FORMAT_RUPIAH(txIIf.Text, False), "")
            txIIg.Text = IIf(kosong_a = False, FORMAT_RUPIAH(nilaiAkhirKbLb, False), "")
        Else
            txIIf.Text = IIf(kosong_a = False, FORMAT_RUPIAH(txIIf.Text, False), "")
            ' In this branch IIg simply repeats the new IIe result, unless IIf was blank.
            txIIg.Text = IIf(kosong_a = False, FORMAT_RUPIAH(nilaiAkhirKbLb, False), "")
        End If

        ' FUNGSI UNTUK PEMBAYARAN SSP OPSI H
        bayarSSPOpsiH(nilaiAwalKbLb, nilaiAkhirKbLb)
    End Sub

    ''' <summary>
    ''' IIb does not feed section I, so hitungBagI is not rerun; only section II and the options are
    ''' refreshed.
    ''' </summary>
    Private Sub txIIb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIb.Leave
        hitungKBLB1()
        hitungLKBN2()
        opsiKBLBPembetulan()
    End Sub

    ' PENGHITUNGAN BAGIAN II KBKB ATAS KREDIT OPSI A
    Private Sub txIIc1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIc1.Enter
        ' Unlike IIb, the IIc fields keep their separators on entry; the text is only selected so
        ' typing replaces it.
        txIIc1.SelectAll()
    End Sub

    Private Sub txIIc1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIc1.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIIc2.Focus() : txIIc2.Select()
    End Sub

    Private Sub txIIc1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIc1.Leave
        ' This only reformats the field; IIc3 and the section II results are not recomputed here.
        If IsNumeric(txIIc1.Text) Then txIIc1.Text = FORMAT_RUPIAH(txIIc1.Text, False)
    End Sub
    Private Sub txIIc2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIc2.Enter
        txIIc2.SelectAll()
    End Sub

    Private Sub txIIc2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIc2.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIIc3.Focus() : txIIc3.Select()
    End Sub

    Private Sub txIIc2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIc2.Leave
        If IsNumeric(txIIc2.Text) Then txIIc2.Text = FORMAT_RUPIAH(txIIc2.Text, False)
    End Sub
    Private Sub txIIc3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIc3.Enter
        txIIc3.SelectAll()
    End Sub

    Private Sub txIIc3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIc3.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIId1.Focus() : txIId1.Select()
    End Sub

    Private Sub txIIc3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIc3.Leave
        If IsNumeric(txIIc3.Text) Then txIIc3.Text = FORMAT_RUPIAH(txIIc3.Text, False)
    End Sub
    ' PENGHITUNGAN BAGIAN II KBKB ATAS PEROLEHAN AKTIVA/BIAYA/PEMASUKAN LAINNYA OPSI A
    Private Sub txIId1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIId1.Enter
        txIId1.Text = PENGHILANG_TITIK(txIId1.Text)
        txIId1.SelectAll()
    End Sub

    Private Sub txIId1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIId1.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then mtxIId2tgl.Focus() : mtxIId2tgl.Select()
    End Sub

    Private Sub txIId1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIId1.Leave
        If IsNumeric(txIId1.Text) Then
            txIId1.Text = FORMAT_RUPIAH(txIId1.Text, False)
            ' IId3 is the sum of the two displayed parts, written before hitungLKBN2 reads it for
            ' IIe.
            ppnIId3 = Double.Parse(PENGHILANG_TITIK(txIId1.Text)) + Double.Parse(PENGHILANG_TITIK(txIId2.Text))
            txIId3.Text = FORMAT_RUPIAH(ppnIId3, False)

            hitungLKBN2()
            opsiKBLBPembetulan()
        End If
    End Sub
    ''' <summary>
    ''' The masked date box gets no NUMBER_ONLY filter; Enter only moves focus to the second amount.
    ''' </summary>
    Private Sub mtxIId2tgl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mtxIId2tgl.KeyPress
        If e.KeyChar = Chr(13) Then txIId2.Focus() : txIId2.Select()
    End Sub

    Private Sub txIId2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIId2.Enter
        txIId2.Text = PENGHILANG_TITIK(txIId2.Text)
        txIId2.SelectAll()
    End Sub

    Private Sub txIId2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIId2.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIId3.Focus() : txIId3.Select()
    End Sub

    Private Sub txIId2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIId2.Leave
        If IsNumeric(txIId2.Text) Then
            txIId2.Text = FORMAT_RUPIAH(txIId2.Text, False)
            ' Mirrors txIId1_Leave, so IId3 is correct whichever of the two parts was edited last.
            ppnIId3 = Double.Parse(PENGHILANG_TITIK(txIId1.Text)) + Double.Parse(PENGHILANG_TITIK(txIId2.Text))
            txIId3.Text = FORMAT_RUPIAH(ppnIId3, False)

            hitungLKBN2()
            opsiKBLBPembetulan()
        End If
    End Sub
    Private Sub txIId3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIId3.Enter
        txIId3.SelectAll()
    End Sub

    Private Sub txIId3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIId3.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIIe.Focus() : txIIe.Select()
    End Sub

    ''' <summary>
    ''' Repeats hitungKBLB1 step for step. When it runs right after hitungKBLB1 with unchanged
    ''' inputs and rev not positive, the old IIe it captures already equals the new result, so
    ''' bayarSSPOpsiH gets equal values and changes nothing.
    ''' </summary>
    Sub hitungLKBN2()
        Dim kosong_a As Boolean = False, kosong_n As Boolean = False
        Dim nilaiAkhirKbLb As Double, nilaiAwalKbLb As Double

        If txIIb.Text.Trim = "" Then txIIb.Text = "0"
        If txIId3.Text.Trim = "" Then txIId3.Text = "0"
        If txIIf.Text.Trim = "" Then kosong_a = True : txIIf.Text = "0"
        If txIIg.Text.Trim = "" Then txIIg.Text = "0" : kosong_n = True

        nilaiAwalKbLb = Double.Parse(PENGHILANG_TITIK(txIIe.Text))
        nilaiAkhirKbLb = Double.Parse(PENGHILANG_TITIK(txIIa3.Text)) - Double.Parse(PENGHILANG_TITIK(txIIb.Text)) - _
                 Double.Parse(PENGHILANG_TITIK(txIIc3.Text)) - Double.Parse(PENGHILANG_TITIK(txIId3.Text))
        txIIb.Text = FORMAT_RUPIAH(txIIb.Text, False)
        txIIe.Text = FORMAT_RUPIAH(nilaiAkhirKbLb, False)

        If rev > 0 Then
            nilaiAwalKbLb = Double.Parse(PENGHILANG_TITIK(txIIg.Text))
            nilaiAkhirKbLb = Double.Parse(PENGHILANG_TITIK(txIIe.Text)) - Double.Parse(PENGHILANG_TITIK(txIIf.Text))
            txIIf.Text = IIf(kosong_a = False, FORMAT_RUPIAH(txIIf.Text, False), "")
            txIIg.Text = IIf(kosong_a = False, FORMAT_RUPIAH(nilaiAkhirKbLb, False), "")
        Else
            txIIf.Text = IIf(kosong_a = False, FORMAT_RUPIAH(txIIf.Text, False), "")
            txIIg.Text = IIf(kosong_a = False, FORMAT_RUPIAH(nilaiAkhirKbLb, False), "")
        End If

        ' FUNGSI UNTUK PEMBAYARAN SSP OPSI H
        bayarSSPOpsiH(nilaiAwalKbLb, nilaiAkhirKbLb)
    End Sub

    Private Sub txIId3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIId3.Leave
        ' Unlike the IId1 and IId2 handlers, this does not call opsiKBLBPembetulan afterwards.
        hitungLKBN2()
    End Sub

    ' PENGHITUNGAN BAGIAN II LKBN2 OPSI A

    Private Sub txIIe_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIe.Enter
    End Sub

    Private Sub txIIe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIe.KeyPress
        NUMBER_ONLY(e, False)
        ' Enter on IIe switches TabControl1 to its third page (index 2).
        If e.KeyChar = Chr(13) Then TabControl1.SelectedIndex = 2
    End Sub

    Private Sub txIIe_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIe.Leave
        If IsNumeric(txIIe.Text) Then txIIe.Text = FORMAT_RUPIAH(txIIe.Text, False)
    End Sub

    Private Sub txIIf_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIf.Enter
        txIIf.Text = PENGHILANG_TITIK(txIIf.Text)
        txIIf.SelectAll()
    End Sub

    Private Sub txIIf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIf.KeyPress
        ' IIf is the only field here that passes True to NUMBER_ONLY, and hitungKBLB3 tidies a
        ' leading minus sign in it.
        NUMBER_ONLY(e, True)
        If e.KeyChar = Chr(13) Then txIIg.Focus() : txIIg.Select()
    End Sub

    ''' <summary>
    ''' Recomputes only IIg = IIe − IIf from the IIe already shown, without rebuilding IIe, and
    ''' passes the old IIg and the new result to bayarSSPOpsiH.
    ''' </summary>
    Sub hitungKBLB3()
        Dim kosong_a As Boolean = False, kosong_n As Boolean = False
        Dim nilaiAkhirKbLb As Double, nilaiAwalKbLb As Double

        Try
            If txIIf.Text.Trim = "" Then kosong_a = True : txIIf.Text = "0"
            If txIIg.Text.Trim = "" Then txIIg.Text = "0" : kosong_n = True

            ' A text starting with "-" loses every other "-" and keeps one at the front, so
            ' "-12-3" becomes "-123".
            If Mid(txIIf.Text, 1, 1) = "-" Then txIIf.Text = "-" & Replace(txIIf.Text, "-", "")

            ' For non-numeric text, both values stay 0, so bayarSSPOpsiH receives equal values and
            ' does nothing.
            If IsNumeric(txIIf.Text) Then
                nilaiAwalKbLb = Double.Parse(PENGHILANG_TITIK(txIIg.Text))
                nilaiAkhirKbLb = Double.Parse(PENGHILANG_TITIK(txIIe.Text)) - Double.Parse(PENGHILANG_TITIK(txIIf.Text))
                txIIf.Text = IIf(kosong_a = False, FORMAT_RUPIAH(txIIf.Text, False), "")
                txIIg.Text = IIf(kosong_a = False, FORMAT_RUPIAH(nilaiAkhirKbLb, False), "")
            End If

            ' FUNGSI UNTUK PEMBAYARAN SSP OPSI H
            bayarSSPOpsiH(nilaiAwalKbLb, nilaiAkhirKbLb)
        Catch ex As Exception
            ' Any failure silently resets IIf to "0" with no message and no further recalculation.
            txIIf.Text = "0"
        End Try
    End Sub

    Private Sub txIIf_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIf.Leave
        ' hitungKBLB3 updates IIg first, so opsiKBLBPembetulan judges the sign of the new IIg.
        hitungKBLB3()
        opsiKBLBPembetulan()
    End Sub

    Private Sub txIIg_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIg.Enter
        txIIg.Text = PENGHILANG_TITIK(txIIg.Text)
        txIIg.SelectAll()
    End Sub

    Private Sub txIIg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIg.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIIg.Focus() : txIIg.Select()
    End Sub

    ''' <summary>
    ''' Sets the options from the sign of IIg, or of IIe when IIg is blank: 0 passes "0", a positive
    ''' value "1" and a negative value "2", with different second to fourth flags for the negative
    ''' case.
    ''' </summary>
    Sub opsiKBLBPembetulan()
        If txIIg.Text.Trim <> "" Then
            ' IIg is reformatted here because txIIg_Leave reaches this routine with the
            ' unformatted text left by txIIg_Enter.
            txIIg.Text = FORMAT_RUPIAH(txIIg.Text, False)
            If Double.Parse(PENGHILANG_TITIK(txIIg.Text)) >= 0 Then
                ubahOpsiH(IIf(Double.Parse(PENGHILANG_TITIK(txIIg.Text)) = 0, "0", "1"), "0", "0", "0", "  -    ", "0", "0", "0", "0", "0")
            Else
                ubahOpsiH("2", "0", "1", "1", "  -    ", "0", "0", "0", "0", "0")
            End If
        Else
            ' IIg is blank when hitungKBLB1 or hitungKBLB3 cleared it because IIf was empty, so
            ' IIe decides instead.
            If Double.Parse(PENGHILANG_TITIK(txIIe.Text)) >= 0 Then
                ubahOpsiH(IIf(Double.Parse(PENGHILANG_TITIK(txIIe.Text)) = 0, "0", "1"), "0", "0", "0", "  -    ", "0", "0", "0", "0", "0")
            Else
                ubahOpsiH("2", "0", "1", "1", "  -    ", "0", "0", "0", "0", "0")
            End If
        End If
    End Sub

    Private Sub txIIg_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIg.Leave
        ' An edited IIg only changes the options; IIe and IIf are not recomputed from it.
        opsiKBLBPembetulan()
    End Sub

    Private Sub txIIIa_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIIa.Enter
        txIIIa.SelectAll()
    End Sub

    Private Sub txIIIa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIIa.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIIIb.Focus() : txIIIb.Select()
    End Sub

    Private Sub txIIIa_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIIa.Leave
        ' The section III amounts have no derived fields and are only reformatted.
        If IsNumeric(txIIIa.Text) Then txIIIa.Text = FORMAT_RUPIAH(txIIIa.Text, False)
    End Sub

    Private Sub txIIIb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIIb.Enter
        txIIIb.SelectAll()
    End Sub

    Private Sub txIIIb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIIIb.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIIIcTgl.Focus() : txIIIcTgl.Select()
    End Sub

    Private Sub txIIIb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIIIb.Leave
        If IsNumeric(txIIIb.Text) Then txIIIb.Text = FORMAT_RUPIAH(txIIIb.Text, False)
    End Sub

    Private Sub txIVa_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIVa.Enter
        txIVa.Text = PENGHILANG_TITIK(txIVa.Text)
        txIVa.SelectAll()
    End Sub

    Private Sub txIVa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIVa.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIVb.Focus() : txIVb.Select()
    End Sub

    Private Sub txIVa_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIVa.Leave
        If IsNumeric(txIVa.Text) Then
            txIVa.Text = FORMAT_RUPIAH(txIVa.Text, False)
            ' IVc = IVa − IVb, for example 1000 − 300 = 700; the same formula in txIVb_Leave keeps
            ' it right whichever input changes.
            ppnbmIVc = Double.Parse(PENGHILANG_TITIK(txIVa.Text)) - Double.Parse(PENGHILANG_TITIK(txIVb.Text))
            txIVc.Text = FORMAT_RUPIAH(ppnbmIVc, False)
            ' IVe = IVc − IVd is refreshed only once IVd has text; with IVd = 200 the example
            ' gives 500.
            If txIVd.Text <> "" Then
                ppnbmIVe = Double.Parse(PENGHILANG_TITIK(txIVc.Text)) - Double.Parse(PENGHILANG_TITIK(txIVd.Text))
                txIVe.Text = FORMAT_RUPIAH(ppnbmIVe, False)
            End If
        End If
    End Sub
    Private Sub txIVb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIVb.Enter
        txIVb.Text = PENGHILANG_TITIK(txIVb.Text)
        txIVb.SelectAll()
    End Sub

    Private Sub txIVb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIVb.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIVc.Focus() : txIVc.Select()
    End Sub

    Private Sub txIVb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIVb.Leave
        If IsNumeric(txIVb.Text) Then
            txIVb.Text = FORMAT_RUPIAH(txIVb.Text, False)
            ppnbmIVc = Double.Parse(PENGHILANG_TITIK(txIVa.Text)) - Double.Parse(PENGHILANG_TITIK(txIVb.Text))
            txIVc.Text = FORMAT_RUPIAH(ppnbmIVc, False)
            If txIVd.Text <> "" Then
                ppnbmIVe = Double.Parse(PENGHILANG_TITIK(txIVc.Text)) - Double.Parse(PENGHILANG_TITIK(txIVd.Text))
                txIVe.Text = FORMAT_RUPIAH(ppnbmIVe, False)
            End If
        End If
    End Sub
    Private Sub txIVc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIVc.Enter
        txIVc.SelectAll()
    End Sub

    Private Sub txIVc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIVc.KeyPress
        NUMBER_ONLY(e, False)
    End Sub

    Private Sub txIVc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIVc.Leave
        If IsNumeric(txIVc.Text) Then txIVc.Text = FORMAT_RUPIAH(txIVc.Text, False)
    End Sub
    Private Sub txIVd_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIVd.Enter
        txIVd.Text = PENGHILANG_TITIK(txIVd.Text)
        txIVd.SelectAll()
    End Sub

    Private Sub txIVd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIVd.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIVe.Focus() : txIVe.Select()
    End Sub

    Private Sub txIVd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIVd.Leave
        If IsNumeric(txIVd.Text) Then
            txIVd.Text = FORMAT_RUPIAH(txIVd.Text, False)
            ' IVe is taken from the displayed IVc, so it follows the last IVa and IVb
            ' recalculation.
            ppnbmIVe = Double.Parse(PENGHILANG_TITIK(txIVc.Text)) - Double.Parse(PENGHILANG_TITIK(txIVd.Text))
            txIVe.Text = FORMAT_RUPIAH(ppnbmIVe, False)
        End If
    End Sub
    Private Sub txIVe_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIVe.Enter
        txIVe.SelectAll()
    End Sub

    Private Sub txIVe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txIVe.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then txIVfTgl.Focus() : txIVfTgl.Select()
    End Sub

    Private Sub txIVe_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txIVe.Leave
        If IsNumeric(txIVe.Text) Then txIVe.Text = FORMAT_RUPIAH(txIVe.Text, False)
    End Sub

    ' FUNGSI UNTUK PEMBAYARAN SSP OPSI H
    Private Sub bayarSSPOpsiH(ByVal nilaiAwalKbLb As Double, ByVal nilaiAkhirKbLb As Double)

        ' Acts only when the value changed. Values of the same sign that both stay above or both
        ' stay below zero fall through every branch and leave the options untouched.
        If nilaiAwalKbLb <> nilaiAkhirKbLb Then
            ' And binds tighter than Or, so this is three cases: 0 to positive, negative to zero
            ' or positive, and positive to zero. For example, −100 to 0 passes "0", and 0 to 500
            ' passes "1".
            If nilaiAwalKbLb = 0 And nilaiAkhirKbLb > 0 Or nilaiAwalKbLb < 0 And nilaiAkhirKbLb >= 0 _
                    Or nilaiAwalKbLb > 0 And nilaiAkhirKbLb = 0 Then
                ubahOpsiH(IIf(nilaiAkhirKbLb = 0, "0", "1"), "0", "0", "0", "  -    ", "0", "0", "0", "0", "0")
            ElseIf nilaiAwalKbLb >= 0 And nilaiAkhirKbLb < 0 Then
                If rev = "0" Then
                    ubahOpsiH("2", "1", "0", "1", "  -    ", "0", "0", "0", "0", "0")
                Else
                    ubahOpsiH("2", "0", "1", "1", "  -    ", "0", "0", "0", "0", "0")
                End If
            End If
        End If
    End Sub

    Private Sub cbIIi11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIIi11.Click
        ' With a positive rev, checking IIi11 unchecks IIi12a and unchecking it checks IIi12a, and
        ' IIi12b is always cleared; otherwise IIi11 cannot be unchecked.
        If rev > 0 Then
            cbIIi12a.Checked = Not cbIIi11.Checked : cbIIi12b.Checked = False
        Else
            cbIIi11.Checked = True
        End If
    End Sub

    Private Sub cbIIi12a_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIIi12a.Click
        ' Clicking either IIi12 box unchecks IIi11 and sets the other IIi12 box to the opposite
        ' state, so exactly one of the pair stays checked.
        cbIIi11.Checked = False : cbIIi12b.Checked = Not cbIIi12a.Checked
    End Sub

    Private Sub cbIIi12b_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIIi12b.Click
        cbIIi11.Checked = False : cbIIi12a.Checked = Not cbIIi12b.Checked
    End Sub

    Private Sub cbIIi21a_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIIi21a.Click
        ' Checking IIi21a clears IIi21b, IIi22, the period text and the 17c/17d boxes, then
        ' disables the 17c/17d boxes. Unchecking it does nothing, and this handler never enables
        ' them again.
        If cbIIi21a.Checked Then
            cbIIi21b.Checked = False
            mtxIIiMsKom.Text = ""
            cbIIi22.Checked = False
            cbII17c.Checked = False
            cbII17c1.Checked = False
            cbII17c2.Checked = False
            cbII17d.Checked = False
            cb17d1.Checked = False
            cbII17d2.Checked = False
            cbII17c.Enabled = False
            cbII17c1.Enabled = False
            cbII17c2.Enabled = False
            cbII17d.Enabled = False
            cb17d1.Enabled = False
            cbII17d2.Enabled = False
        End If
    End Sub

    Private Sub cbIIi21b_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIIi21b.Click
        ' Same as cbIIi21a_Click except that mtxIIiMsKom keeps its text.
        If cbIIi21b.Checked Then
            cbIIi21a.Checked = False
            cbIIi22.Checked = False
            cbII17c.Checked = False
            cbII17c1.Checked = False
            cbII17c2.Checked = False
            cbII17d.Checked = False
            cb17d1.Checked = False
            cbII17d2.Checked = False
            cbII17c.Enabled = False
            cbII17c1.Enabled = False
            cbII17c2.Enabled = False
            cbII17d.Enabled = False
            cb17d1.Enabled = False
            cbII17d2.Enabled = False
        End If
    End Sub
End Class
