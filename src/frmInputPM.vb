Imports System.Data
Imports System.Data.OleDb
Imports eSPT._1111DM.mdlCommon
Imports eSPT._1111DM.mdlString

Public Class frmInputPM

    ''' <summary>
    ''' Row id passed in by ShowDialog; it defaults to "-1" for a new entry. In edit mode it is the
    ''' key for the SELECT in initEditForm and for the WHERE clause of sqlUpdatePm.
    ''' </summary>
    Private idFK As String
    ''' <summary>
    ''' Id of the row that a document-7 entry refers to. It is set from id_edit when an edit is
    ''' loaded, or from foundDok(4) during validation. inpPm uses it to lock or unlock that row.
    ''' </summary>
    Private idPengganti As String
    ''' <summary>
    ''' Picks UPDATE over INSERT in inpPm, decides whether Load calls initEditForm, and changes the
    ''' duplicate-number check in valInpPm.
    ''' </summary>
    Private editMode As Boolean

    ''' <summary>
    ''' Document type of the row as it was loaded. inpPm compares it with the current type to find
    ''' an edit that moved a row off type 7, so the row it used to reference is released.
    ''' </summary>
    Private dokEditAwal As String
    ''' <summary>
    ''' Document number as it was loaded. valInpPm tells noDokPMExist whether the number is
    ''' unchanged from this value.
    ''' </summary>
    Private noDokAwal As String
    ''' <summary>
    ''' Set to True right after the main INSERT or UPDATE succeeds and never reset. Even after
    ''' "Input lagi" empties the form, the close still reports Yes.
    ''' </summary>
    Private successInputEdit As Boolean = False

    Private inpSplitB2B3 As Boolean

    ' #### public method - begin
    Public Overloads Function ShowDialog(ByVal ms1 As String, ByVal ms2 As String, _
            ByVal msTh As String, ByVal rev As String, ByVal isEdit As Boolean, _
            Optional ByVal idEdit As String = "-1") As DialogResult

        ' The labels and flags are set before MyBase.ShowDialog because the Load handler, which
        ' runs inside that call, reads lbBln1, lbThMasa and editMode. If an exception occurs, the
        ' function ends without a Return and so gives the default DialogResult.None.
        Try
            lbBln1.Text = ms1
            lbBln2.Text = ms2
            lbThMasa.Text = msTh
            lbRev.Text = rev

            ' Turning the Boolean into "True" or "False" and back with CBool gives the same value
            ' as isEdit.
            editMode = CBool(isEdit.ToString) 'edit or new ?
            ' The id is kept as text; initEditForm converts it with CInt, so it must be a number
            ' when editing.
            idFK = idEdit 'id fk
            Return MyBase.ShowDialog()
        Catch ex As Exception
            onError("Failed to show form.", "err")
        End Try
    End Function

    Private Sub frmInputPm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Sets the form's DialogResult from successInputEdit as it closes, so the caller gets Yes
        ' if at least one save in this session succeeded, and No otherwise.
        If successInputEdit Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub
    Private Sub frmInputPm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters. getJnsTrans fills the combo and selects its first item, which starts the
        ' lookup chain. emptyForm then sets the default amounts and dates. initEditForm runs last
        ' so the stored values overwrite those defaults.
        getJnsTrans()
        emptyForm(False)

        If editMode Then initEditForm() 'edit mode
    End Sub
    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shows the message and disables Save. The "info" and "warn" kinds turn Save back on after the
    ''' message. Any other kind, including the default "err", leaves it disabled until a later
    ''' lookup (cekJnsTrans, getDtlTrans, getDocs, cekDocs, cekDokC, getNamaWPTrx and others) sets
    ''' btnSimpan.Enabled back to True.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btnSimpan.Enabled = False
        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
                btnSimpan.Enabled = True
            Case "warn"
                SHOW_WARNING(errMsg)
                btnSimpan.Enabled = True
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub
    ''' <summary>
    ''' Clears the amounts, the last serial segment and the replacement-number boxes. With
    ''' insertLagi True (after "Input lagi"), it keeps the partner, the dates and the first number
    ''' segments so the next entry can reuse them.
    ''' </summary>
    Private Sub emptyForm(Optional ByVal insertLagi As Boolean = False)
        txtDPP.Text = "0"
        txtPPN.Text = "0"
        txtPPnBM.Text = "0"

        ' PPnBM can only be typed when the global flag V_FG_PPNBB is set. Light yellow marks the
        ' box as read-only.
        txtPPnBM.ReadOnly = Not V_FG_PPNBB
        txtPPnBM.BackColor = IIf(txtPPnBM.ReadOnly, Color.LightYellow, Color.White)

        txtDok3.Text = ""
        txtDokLain.Text = ""

        dokC0.Text = ""
        dokC1.Text = ""
        dokC2.Text = ""
        dokC3.Text = ""


        If Not insertLagi Then
            txtDok1.Text = "000"
            ' The year segment takes characters 3–4 of the period year, so "2015" gives "15".
            txtDok2.Text = Mid(lbThMasa.Text, 3, 2)

            txtNPWP.Text = "" : txtNamaWP.Text = ""
            ' The default date is day 1 of the period's first month. If MONTH_TO_INT gives 3 and
            ' the year is "2015", the text becomes "01/03/2015". The SSP date copies it.
            dtDok.Text = "01/" & MONTH_TO_INT(lbBln1.Text, "short").ToString.PadLeft(2, "0"c) & "/" & lbThMasa.Text
            dtSSP.Text = dtDok.Text
        End If

        txtJnsTrans.Focus() : txtJnsTrans.SelectAll()
    End Sub

    ''' <summary>
    ''' Reads the row idFK together with the names of its transaction, detail and document. It then
    ''' writes into the code text boxes in parent-to-child order. Each assignment can fire that
    ''' box's TextChanged handler, which re-matches the code and reloads the list below it. A child
    ''' code set before its parent would therefore be wiped or rejected.
    ''' </summary>
    Private Sub initEditForm()
        Dim sqlstr As String

        Try
            Me.Text = "Edit Faktur Pengembalian BKP atau Pembatalan JKP"

            sqlstr = "SELECT tx.id_trans AS id_trx, rt.nm_transaksi AS nm_trx, tx.id_trans_dtl AS id_trx_dtl, rl.nm_transaksi AS nm_trx_dtl,  " & _
                     "tx.jns_dok AS id_dok, rd.nama_dokumen AS nm_dok, tx.jns_dok2 AS id_dok2,  " & _
                     "tx.npwp_or_tin AS nptin, tx.npwp AS npwp, tx.nama AS nama,  tx.no_dok AS no_dok, tx.tgl_dok AS tgl_dok, tx.dpp AS dpp, tx.ppn AS ppn, tx.ppnbm AS ppnbm,  " & _
                     "tx.jns_dok_pengganti AS dok_pengganti, tx.ket AS ket, tx.tgl_dok2 AS tgl_dok2, tx.id_edit AS id_edit  " & _
                     "FROM trx_bukti_potong tx, ref_trans rt, ref_trans_dtl rl, ref_fktr_pm rd  " & _
                     "WHERE tx.id = ? AND tx.id_trans = rt.id_transaksi AND tx.id_trans_dtl = rl.id_transaksi " & _
                     " AND tx.jns_dok = rd.id"

            Dim cmd As New OleDbCommand(sqlstr, V_CONN)
            cmd.Parameters.AddWithValue("?", CInt(idFK))
            Dim result As OleDbDataReader = cmd.ExecuteReader()

            If result.HasRows Then
                result.Read()

                cbJnsTrans.Text = result.Item("id_trx") & " - " & result.Item("nm_trx")
                txtJnsTrans.Text = result.Item("id_trx")
                cbDtlTrans.Text = result.Item("id_trx_dtl") & " - " & result.Item("nm_trx_dtl")
                txtDtlTrans.Text = result.Item("id_trx_dtl")
                cbDok.Text = result.Item("id_dok") & " - " & result.Item("nm_dok")
                txtDok.Text = result.Item("id_dok")

                dokEditAwal = result.Item("id_dok")
                ' A link to a replaced row is restored only for document 7, and only when id_edit
                ' is not null.
                If dokEditAwal = "7" And Not IsDBNull(result.Item("id_edit")) Then idPengganti = result.Item("id_edit")

                ' Assumes replacement-document ids start at 1 and appear in list order, so id_dok2
                ' = 2 selects index 1. The box is enabled only when changeViewDocs called
                ' addDokPengganti, which is for types 4, 6 and 7.
                If txtDokC.Enabled Then cbDokC.SelectedIndex = (result.Item("id_dok2") - 1)

                txtNPWP.Text = result.Item("npwp")
                txtNamaWP.Text = result.Item("nama")
                noDokAwal = result.Item("no_dok")
                Dim noSeriGanti As String = ""
                ' A number in the four-box layout is split back into its boxes. For example,
                ' "010.000-15.00000001" splits on "-" into "010.000" and "15.00000001", and each
                ' half splits on "." to give txtDok0 "010", txtDok1 "000", txtDok2 "15" and
                ' txtDok3 "00000001".
                If isFaktur() Then
                    Dim nDoks() As String = Split(result.Item("no_dok"), "-")
                    Dim nDok1() As String = Split(nDoks(0), ".")
                    Dim nDok2() As String = Split(nDoks(1), ".")
                    txtDok0.Text = nDok1(0) : txtDok1.Text = nDok1(1)
                    txtDok2.Text = nDok2(0) : txtDok3.Text = nDok2(1)
                Else
                    txtDokLain.Text = result.Item("no_dok")
                End If

                If result.Item("id_dok") = "4" Or result.Item("id_dok") = "7" Then 'nomor faktur diganti
                    ' For types 4 and 7, inpPm saves the replacement number in ket and the
                    ' single-box/four-box choice in jns_dok_pengganti. Both are read back here to
                    ' rebuild the replacement boxes.
                    fakturGantiLamaBaru(result.Item("dok_pengganti"), result.Item("ket"))
                End If

                ' Type 3 keeps its date in dtSSP, because changeViewDocs disables dtDok for it and
                ' inpPm saves dtSSP as tgl_dok. Type 2 also restores its second date, tgl_dok2,
                ' into dtSSP.
                If txtDok.Text <> 3 Then
                    dtDok.Text = result.Item("tgl_dok")
                    If dtSSP.Enabled And txtDok.Text = 2 Then dtSSP.Text = result.Item("tgl_dok2")
                Else
                    dtSSP.Text = result.Item("tgl_dok")
                End If

                txtDPP.Text = FORMAT_RUPIAH(result.Item("dpp"), False)
                txtPPN.Text = FORMAT_RUPIAH(result.Item("ppn"), True)
                txtPPnBM.Text = FORMAT_RUPIAH(result.Item("ppnbm"), True)
            Else
                onError("Missing data on DB (get_fm_edit).", "err")
            End If
            result.Close()
        Catch ex As Exception
            onError("Failed (get_fk_edit). Message : " & ex.Message, "err")
        End Try
    End Sub
    Private Function isFaktur() As Boolean
        ' And binds tighter than Or. The result is True for type 1, for type 6 or 7 when the
        ' replacement code is "1", and False otherwise. This decides whether the number is four
        ' boxes or the free-text box.
        Return IIf(txtDok.Text = "1" Or txtDok.Text = "6" And txtDokC.Text = "1" Or txtDok.Text = "7" And txtDokC.Text = "1", True, False)
    End Function

    Private Sub getJnsTrans()
        Dim sqlstr As String

        Try
            ' The query is limited to 'PM' rows with id_transaksi 2, so the combo only ever offers
            ' that transaction id.
            sqlstr = "SELECT id_transaksi, no_trans, nm_transaksi FROM ref_trans WHERE jns_trans = 'PM' " & _
                       "and id_transaksi = 2 ORDER BY no_trans"

            Dim cmd As New OleDbCommand(sqlstr, V_CONN)
            Dim result As OleDbDataReader = cmd.ExecuteReader()

            txtJnsTrans.Text = ""
            cbJnsTrans.Items.Clear()

            If result.HasRows Then  'ada data
                While result.Read()
                    cbJnsTrans.Items.Add(result.Item("id_transaksi") & " - " & result.Item("nm_transaksi"))
                End While
                ' The reader is closed before SelectedIndex is set. Selecting an item fires the
                ' chain that runs further queries on V_CONN.
                result.Close()
                ' Selecting index 0 raises SelectedIndexChanged, which writes the id into
                ' txtJnsTrans and starts cekJnsTrans.
                cbJnsTrans.SelectedIndex = 0
            Else
                result.Close()
                onError("Missing data on DB (get_trans).", "err")
            End If
        Catch ex As Exception
            onError("Failed (get_trans). Message : " & ex.Message, "err")
        End Try
    End Sub
    Private Sub cbJnsTrans_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbJnsTrans.SelectedIndexChanged
        Dim temp() As String
        ' Items are stored as "id - name", so splitting on " - " puts the id in temp(0). For
        ' example, "2 - Name" gives "2".
        temp = Split(cbJnsTrans.Items(cbJnsTrans.SelectedIndex), " - ")
        txtJnsTrans.Text = temp(0)

    End Sub
    Private Sub txtJnsTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJnsTrans.KeyPress
        ' KeyPress runs before the key's character is inserted. Selecting all the text first means
        ' each key replaces the whole box, so the code is always the last character typed.
        NUMBER_ONLY(e, False)
        txtJnsTrans.SelectAll()

        If e.KeyChar = ChrW(Keys.Enter) Then
            txtDtlTrans.Focus() : txtDtlTrans.SelectAll()
        End If
    End Sub

    Private Sub txtJnsTrans_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.Leave

    End Sub
    Private Sub txtJnsTrans_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.TextChanged
        ' Also runs when code sets the text. A blank box, such as after cekJnsTrans clears it,
        ' does not run the check.
        If txtJnsTrans.Text.Trim <> "" Then cekJnsTrans()
    End Sub

    ''' <summary>
    ''' Looks for the typed id among the combo items by trimmed text. A match selects that item and
    ''' reloads the detail list. No match shows an info message, clears the box and returns focus to
    ''' it.
    ''' </summary>
    Private Sub cekJnsTrans()
        Dim temp() As String
        Dim flTrx As Boolean
        Try
            btnSimpan.Enabled = True
            flTrx = False
            For i As Integer = 0 To cbJnsTrans.Items.Count - 1
                temp = Split(cbJnsTrans.Items(i).ToString(), " - ")
                If txtJnsTrans.Text.Trim() = temp(0).Trim() Then
                    flTrx = True
                    cbJnsTrans.SelectedIndex = i
                    Exit For
                End If
            Next
            If flTrx = False Then
                onError("Jenis Transaksi tidak tersedia.", "info")
                txtJnsTrans.Text = ""
                txtJnsTrans.Focus()
            Else
                getDtlTrans()
            End If
        Catch ex As Exception
            onError("Failed (cek_trans). Message : " & ex.Message, "err")
        End Try

    End Sub

    Private Sub getDtlTrans()
        Dim sqlstr As String

        Try
            btnSimpan.Enabled = True

            ' Joins the mapping table with the detail names for the chosen transaction. CInt turns
            ' a non-numeric code into an exception, which the Catch reports.
            sqlstr = "SELECT mp.id_trans_dtl, tr.nm_transaksi FROM map_trans_dtl mp, ref_trans_dtl tr " & _
                     "WHERE mp.id_trans = ? AND id_trans_dtl = id_transaksi " & _
                     " ORDER BY id_trans_dtl"
            Dim cmd As New OleDbCommand(sqlstr, V_CONN)
            cmd.Parameters.AddWithValue("?", CInt(txtJnsTrans.Text.Trim))
            Dim result As OleDbDataReader = cmd.ExecuteReader()
            txtDtlTrans.Text = ""
            cbDtlTrans.Items.Clear()
            If result.HasRows Then  'ada data
                While result.Read()
                    cbDtlTrans.Items.Add(result.Item("id_trans_dtl") & " - " & result.Item("nm_transaksi"))
                End While
                ' Selecting the first detail writes its id into txtDtlTrans, which runs
                ' cekDtlTrans and then getDocs.
                cbDtlTrans.SelectedIndex = 0

            Else
                onError("Missing data on DB (get_detail).", "err")
            End If
            result.Close()
        Catch ex As Exception
            onError("Failed (get_detail). Message : " & ex.Message, "err")
        End Try

    End Sub

    Private Sub cbDtlTrans_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDtlTrans.SelectedIndexChanged
        Dim temp() As String
        temp = Split(cbDtlTrans.Items(cbDtlTrans.SelectedIndex), " - ")
        txtDtlTrans.Text = temp(0)
    End Sub
    Private Sub txtDtlTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDtlTrans.KeyPress
        ' For transaction 1, detail codes have two digits. The text is only selected once it
        ' already holds two characters, so typing "1" then "0" builds "10", and a third key starts
        ' over. For other transactions each key replaces the code.
        NUMBER_ONLY(e, False)
        If txtJnsTrans.Text = "1" Then
            If txtDtlTrans.Text.Length = 2 Then txtDtlTrans.SelectAll()
        Else
            txtDtlTrans.SelectAll()
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            txtDok.Focus() : txtDok.SelectAll()
        End If
    End Sub

    Private Sub txtDtlTrans_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.Leave
        ' For transaction 1, a one-digit code left behind when focus moves is rejected and
        ' cleared.
        If txtJnsTrans.Text = "1" And txtDtlTrans.Text.Length <> 2 Then
            onError("Detail Transaksi tidak tersedia.", "info")
            txtDtlTrans.Text = "" : txtDtlTrans.Focus()
        End If
    End Sub

    Private Sub txtDtlTrans_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.TextChanged
        If txtDtlTrans.Text.Trim() <> "" Then
            ' For transaction 1, matching waits for the second digit so that the "1" of "10" is
            ' not rejected as an unknown code.
            If txtJnsTrans.Text = "1" Then
                If txtDtlTrans.Text.Length = 2 Then cekDtlTrans()
            Else : cekDtlTrans()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches the detail code against the combo in the same way as cekJnsTrans. On success it
    ''' reloads the document list and recomputes the first number segment.
    ''' </summary>
    Private Sub cekDtlTrans()
        Dim temp() As String
        Dim flTrx As Boolean
        Try
            btnSimpan.Enabled = True
            flTrx = False
            For i As Integer = 0 To cbDtlTrans.Items.Count - 1
                temp = Split(cbDtlTrans.Items(i).ToString(), " - ")
                If txtDtlTrans.Text.Trim() = temp(0).Trim() Then
                    flTrx = True
                    cbDtlTrans.SelectedIndex = i
                    Exit For
                End If
            Next
            If flTrx = False Then
                onError("Detail Transaksi tidak tersedia.", "info")
                txtDtlTrans.Text = ""
                txtDtlTrans.Focus()
            Else
                getDocs()
                ' The first segment is "0", then the detail code, then "1" for type 7 or "0"
                ' otherwise. Detail "1" with type 7 gives "011". Detail "1" with type 4 gives
                ' "010".
                txtDok0.Text = "0" & txtDtlTrans.Text & IIf(txtDok.Text = "7", "1", "0")
            End If
        Catch ex As Exception
            onError("Failed (cek_detail). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Sub getDocs()
        Dim sqlstr As String

        Try
            btnSimpan.Enabled = True

            ' The query is also limited to mp.id_dok = 4, so for any transaction/detail pair the
            ' list holds type 4 only.
            sqlstr = "SELECT mp.id_dok, rf.nama_dokumen FROM map_trans_dok mp, ref_fktr_pm rf " & _
                     "WHERE mp.id_trans = ?" & _
                     " AND mp.id_trans_dtl = ? and mp.id_dok = 4 " & _
                     " AND id_dok = id  ORDER BY id_dok"
            Dim cmd As New OleDbCommand(sqlstr, V_CONN)
            ' OleDb matches "?" placeholders by position. The transaction parameter must be added
            ' before the detail parameter, in the order the placeholders appear.
            cmd.Parameters.AddWithValue("?", CInt(txtJnsTrans.Text.Trim))
            cmd.Parameters.AddWithValue("?", CInt(txtDtlTrans.Text.Trim))
            Dim result As OleDbDataReader = cmd.ExecuteReader()

            txtDok.Text = ""
            cbDok.Items.Clear()
            If result.HasRows Then  'ada data
                While result.Read()
                    cbDok.Items.Add(result.Item("id_dok") & " - " & result.Item("nama_dokumen"))
                End While
                ' Selecting the first document writes its id into txtDok. Through cekDocs this
                ' runs changeViewDocs for that type.
                cbDok.SelectedIndex = 0

            Else
                onError("Missing data on DB (get_docs).", "err")
            End If
            result.Close()
        Catch ex As Exception
            onError("Failed (get_docs). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Sub cbDok_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDok.SelectedIndexChanged
        Dim temp() As String
        temp = Split(cbDok.Items(cbDok.SelectedIndex), " - ")
        txtDok.Text = temp(0)
    End Sub

    Private Sub txtDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok.KeyPress
        NUMBER_ONLY(e, False)
        txtDok.SelectAll()

        If e.KeyChar = ChrW(Keys.Enter) Then
            txtNPWP.Focus() : txtNPWP.SelectAll()
        End If
    End Sub

    Private Sub txtDok_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.Leave

    End Sub

    Private Sub txtDok_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.TextChanged
        If txtDok.Text.Trim() <> "" Then cekDocs()
    End Sub

    ''' <summary>
    ''' Matches the document code against cbDok. On success it passes the trimmed text to
    ''' changeViewDocs, where it is converted to Integer.
    ''' </summary>
    Private Sub cekDocs()
        Dim temp() As String
        Dim flTrx As Boolean
        Try
            btnSimpan.Enabled = True
            flTrx = False
            For i As Integer = 0 To cbDok.Items.Count - 1
                temp = Split(cbDok.Items(i).ToString(), " - ")
                If txtDok.Text.Trim() = temp(0).Trim() Then
                    flTrx = True
                    cbDok.SelectedIndex = i
                    Exit For
                End If
            Next
            If flTrx = False Then
                onError("Dokumen tidak tersedia.", "info")
                txtDok.Text = "" : txtDok.Focus()
            Else
                changeViewDocs(txtDok.Text.Trim)
            End If
        Catch ex As Exception
            onError("Failed (cek_docs). Message : " & ex.Message, "err")
        End Try
    End Sub

    ''' <summary>
    ''' First puts every control back to the default layout: four-box number, NPWP lookup on, name
    ''' read-only, amounts editable, SSP date off. Then it applies the changes for the chosen type.
    ''' Because of this reset, switching types never carries over a layout from the previous type.
    ''' </summary>
    Private Sub changeViewDocs(ByVal dok As Integer)
        Try
            txtDokC.Enabled = False : txtDokC.Text = ""
            cbDokC.Text = "" : cbDokC.Items.Clear() : cbDokC.Enabled = False
            txtNPWP.ReadOnly = False : Button1.Enabled = True
            txtNamaWP.ReadOnly = True
            txtDok0.Visible = True : txtDok1.Visible = True : txtDok2.Visible = True : txtDok3.Visible = True
            txtDokLain.Visible = False : txtFGantiDok.Visible = False

            dokC0.Visible = True : dokC1.Visible = True : dokC2.Visible = True : dokC3.Visible = True
            dokC0.Enabled = False : dokC1.Enabled = False : dokC2.Enabled = False : dokC3.Enabled = False
            txtFGantiDok.Visible = False

            lbDok.Text = "Nomor Dokumen" : lblTgkDok.Text = "Tanggal Dokumen" : dtDok.Enabled = True
            dtSSP.Enabled = False

            txtDPP.ReadOnly = False : txtPPN.ReadOnly = False


            ' Separators are stripped and Math.Abs makes each amount non-negative. This undoes a
            ' sign flip from an earlier type 4 before the new type's rule runs. For example, -1000
            ' becomes 1000.
            txtDPP.Text = FORMAT_RUPIAH(Math.Abs(PENGHILANG_TITIK(txtDPP.Text) * 1), False)
            txtPPN.Text = FORMAT_RUPIAH(Math.Abs(PENGHILANG_TITIK(txtPPN.Text) * 1), True)
            txtPPnBM.Text = FORMAT_RUPIAH(Math.Abs(PENGHILANG_TITIK(txtPPnBM.Text) * 1), True)

            Label16.Text = "No. Seri yang Diganti"
            Select Case dok
                ' Types 2 to 5 all switch to the free-text number box (see the end of this Case).
                ' Type 2 has the name typed by hand and uses PIB labels plus the SSP date. Type 3
                ' keeps only the SSP date. Type 5 changes nothing else.
                Case 2, 3, 4, 5
                    If dok = 2 Then
                        txtNPWP.ReadOnly = True : txtNamaWP.ReadOnly = False : Button1.Enabled = False
                        lbDok.Text = "Nomor PIB" : lblTgkDok.Text = "Tanggal PIB"
                        dtSSP.Enabled = True
                    ElseIf dok = 3 Then
                        txtNPWP.ReadOnly = True : txtNamaWP.ReadOnly = False : Button1.Enabled = False
                        dtDok.Enabled = False : dtSSP.Enabled = True
                    ElseIf dok = 4 Then
                        ' Type 4 stores negative amounts. For example, a DPP of 1000 becomes
                        ' -1000, and the same happens to PPN and PPnBM.
                        txtDPP.Text = FORMAT_RUPIAH(PENGHILANG_TITIK(txtDPP.Text) * -1, False)
                        txtPPN.Text = FORMAT_RUPIAH(PENGHILANG_TITIK(txtPPN.Text) * -1, True)
                        txtPPnBM.Text = FORMAT_RUPIAH(PENGHILANG_TITIK(txtPPnBM.Text) * -1, True)
                        Label16.Text = "No. Seri yang Diretur"
                        Label10.Text = "Dok. yang Diretur"
                        ' addDokPengganti loads the replacement list and, through cekDokC, sets
                        ' which number boxes are visible. The dokC boxes are enabled only after
                        ' that.
                        addDokPengganti()
                        dokC0.Enabled = True : dokC1.Enabled = True : dokC2.Enabled = True : dokC3.Enabled = True
                    End If
                    txtDokLain.Visible = True : txtDok0.Visible = False : txtDok1.Visible = False : txtDok2.Visible = False : txtDok3.Visible = False
                Case 6
                    ' Type 6 forces zero amounts and locks DPP and PPN. valInpPm accepts a DPP of
                    ' "0" only for this type.
                    txtDPP.Text = "0" : txtPPN.Text = "0" : txtPPnBM.Text = "0"
                    txtDPP.ReadOnly = True : txtPPN.ReadOnly = True
                    Label10.Text = "Dok. yang Batal"
                    addDokPengganti()
                Case 7
                    Label10.Text = "Dok. yang Diganti"
                    addDokPengganti()
                    dokC0.Enabled = True : dokC1.Enabled = True : dokC2.Enabled = True : dokC3.Enabled = True
                Case Else
                    'jenis transaksi lain
            End Select
            ' Recomputed here because txtDok may have changed since cekDtlTrans last set it.
            ' Detail "1" with type 7 gives "011".
            txtDok0.Text = "0" & txtDtlTrans.Text & IIf(txtDok.Text = "7", "1", "0")
        Catch ex As Exception
            onError("Failed (change_docs). Message : " & ex.Message, "err")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the replacement-document list and enables its code box and combo. It is called only
    ''' for types 4, 6 and 7. For all other types changeViewDocs leaves txtDokC empty and disabled.
    ''' </summary>
    Private Sub addDokPengganti()
        Dim sqlstr As String

        Try
            btnSimpan.Enabled = True

            sqlstr = "SELECT *  FROM ref_dok_pengganti ORDER BY id"
            Dim cmd As New OleDbCommand(sqlstr, V_CONN)
            Dim result As OleDbDataReader = cmd.ExecuteReader()

            txtDokC.Enabled = True : cbDokC.Enabled = True
            cbDokC.Items.Clear()
            If result.HasRows Then  'ada data
                While result.Read()
                    cbDokC.Items.Add(result.Item("id") & " - " & result.Item("nm_dok"))
                End While
                ' Selecting the first entry writes its id into txtDokC, and cekDokC then applies
                ' the matching visibility.
                cbDokC.SelectedIndex = 0

            Else
                onError("Missing data on DB (get_docs_change).", "err")
            End If
            result.Close()
        Catch ex As Exception
            onError("Failed (get_docs_change). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Sub cbDokC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDokC.SelectedIndexChanged
        ' Stops when nothing is selected, for example after the list has been cleared.
        If cbDokC.SelectedIndex < 0 Then Exit Sub
        Dim temp() As String
        temp = Split(cbDokC.Items(cbDokC.SelectedIndex), " - ")
        txtDokC.Text = temp(0)
    End Sub
    Private Sub txtDokC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDokC.KeyPress
        NUMBER_ONLY(e, False)
        txtDokC.SelectAll()

        If e.KeyChar = ChrW(Keys.Enter) Then
            txtNPWP.Focus() : txtNPWP.SelectAll()
        End If
    End Sub

    Private Sub txtDokC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.Leave

    End Sub

    Private Sub txtDokC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.TextChanged
        If txtDokC.Text.Trim <> "" Then cekDokC()
    End Sub

    ''' <summary>
    ''' Matches the replacement code and then sets the layout. For type 6, the main number is four
    ''' boxes when the code is 1 and free text otherwise, and the replacement boxes are shown but
    ''' disabled. For type 4, the main number is always free text, and the replacement is four boxes
    ''' when the code is 1 or the single txtFGantiDok box otherwise. For other types, both numbers
    ''' follow the code: four boxes for 1, free text and single box otherwise.
    ''' </summary>
    Private Sub cekDokC()
        Dim temp() As String
        Dim flTrx As Boolean
        Try
            btnSimpan.Enabled = True

            If txtDokC.Enabled And txtDokC.Text <> "" Then
                flTrx = False
                For i As Integer = 0 To cbDokC.Items.Count - 1
                    temp = Split(cbDokC.Items(i).ToString(), " - ")
                    If txtDokC.Text.Trim() = temp(0).Trim() Then
                        flTrx = True
                        cbDokC.SelectedIndex = i
                        Exit For
                    End If
                Next
                If flTrx = False Then
                    onError("Dokumen Batal/Pengganti tidak tersedia.", "info")
                    txtDokC.Text = "" : txtDokC.Focus()
                Else
                    If txtDok.Text = "6" Then
                        dokC0.Visible = True : dokC1.Visible = True : dokC2.Visible = True : dokC3.Visible = True
                        dokC0.Enabled = False : dokC1.Enabled = False : dokC2.Enabled = False : dokC3.Enabled = False
                        txtFGantiDok.Visible = False
                        ' The trimmed text is compared with the number 1, so "1" matches after
                        ' conversion.
                        If txtDokC.Text.Trim = 1 Then
                            txtDok0.Visible = True : txtDok1.Visible = True : txtDok2.Visible = True : txtDok3.Visible = True : txtDokLain.Visible = False
                        Else
                            txtDok0.Visible = False : txtDok1.Visible = False : txtDok2.Visible = False : txtDok3.Visible = False : txtDokLain.Visible = True
                        End If
                    ElseIf txtDok.Text = "4" Then
                        ' The visibility set here drives later steps: valInpPm checks
                        ' txtDok1.Visible, getNoDok and the SQL builders check
                        ' txtFGantiDok.Visible, and jns_dok_pengganti is saved as "2" or "0" from
                        ' it.
                        txtDok0.Visible = False : txtDok1.Visible = False : txtDok2.Visible = False : txtDok3.Visible = False : txtDokLain.Visible = True
                        If txtDokC.Text.Trim = 1 Then
                            txtFGantiDok.Visible = False
                            dokC0.Visible = True : dokC1.Visible = True : dokC2.Visible = True : dokC3.Visible = True
                        Else
                            dokC0.Visible = False : dokC1.Visible = False : dokC2.Visible = False : dokC3.Visible = False
                            txtFGantiDok.Visible = True
                        End If
                    Else
                        If txtDokC.Text.Trim = 1 Then
                            txtDok0.Visible = True : txtDok1.Visible = True : txtDok2.Visible = True : txtDok3.Visible = True : txtDokLain.Visible = False
                            txtFGantiDok.Visible = False
                            dokC0.Visible = True : dokC1.Visible = True : dokC2.Visible = True : dokC3.Visible = True
                        Else
                            txtDok0.Visible = False : txtDok1.Visible = False : txtDok2.Visible = False : txtDok3.Visible = False : txtDokLain.Visible = True
                            dokC0.Visible = False : dokC1.Visible = False : dokC2.Visible = False : dokC3.Visible = False
                            txtFGantiDok.Visible = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            onError("Failed (cek_docs2). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Sub chkGanti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fakturGantiLamaBaru(IIf(txtFGantiDok.Visible, "2", "0"))
    End Sub

    ''' <summary>
    ''' With "0", shows the four replacement boxes. A given number is split on "." and its middle
    ''' part on "-". For example, "010.000-15.00000001" gives parts "010", "000-15" and "00000001",
    ''' so the boxes become "010", "000", "15" and "00000001". With "2", shows the single box. A
    ''' nomorFaktur of "-1" keeps what the boxes already hold.
    ''' </summary>
    Private Sub fakturGantiLamaBaru(ByVal pilihan As String, Optional ByVal nomorFaktur As String = "-1")
        Select Case pilihan
            Case "0" 'faktur pengganti
                dokC0.Visible = True : dokC1.Visible = True : dokC2.Visible = True : dokC3.Visible = True
                txtFGantiDok.Visible = False

                If nomorFaktur = "-1" Then
                    dokC0.Text = dokC0.Text : dokC1.Text = dokC1.Text
                    dokC2.Text = dokC2.Text : dokC3.Text = dokC3.Text
                Else
                    Try
                        Dim nDoks() As String = Split(nomorFaktur, ".")
                        Dim nDoks2() As String = Split(nDoks(1), "-")
                        dokC0.Text = nDoks(0)
                        dokC1.Text = nDoks2(0)
                        dokC2.Text = nDoks2(1)
                        dokC3.Text = nDoks(2)
                    Catch ex As Exception
                        SHOW_ERROR("Format nomor Faktur Pengganti (" & nomorFaktur & ") SALAH")
                    End Try
                End If
            Case "2" 'faktur diganti
                dokC0.Visible = False : dokC1.Visible = False : dokC2.Visible = False : dokC3.Visible = False
                txtFGantiDok.Visible = True
                txtFGantiDok.Text = IIf(nomorFaktur = "-1", txtFGantiDok.Text, nomorFaktur)
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The picker starts with the current name. On OK, the chosen NPWP is read from
        ' V_NPWP_LOOKUP and the name is looked up again through getNamaWPTrx.
        Dim fInp As New frmPickWP

        If fInp.ShowDialog(False, txtNamaWP.Text.Trim) = Windows.Forms.DialogResult.OK Then
            txtNPWP.Text = V_NPWP_LOOKUP
            getNamaWPTrx()
            txtNamaWP.Focus() : txtNamaWP.SelectAll()
        Else
            onError("Anda belum memilih Lawan Traksaksi.", "warn")
        End If

        fInp.Dispose() : fInp = Nothing
    End Sub
    Private Sub txtNPWP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Leave
        Dim tin As String = Replace(Replace(txtNPWP.Text.Trim, ".", ""), "-", "").Trim
        If tin = "" Then
            If txtJnsTrans.Text <> "1" Then txtNamaWP.Text = ""
        Else
            getNamaWPTrx()
        End If
    End Sub

    ''' <summary>
    ''' Needs exactly 15 digits after stripping and a passing cekNPWP on the first 9. It then reads
    ''' the partner name from ref_partner, limited to npwp_or_tin = 0. The name is cleared first, so
    ''' any failure leaves it blank, and valInpPm then refuses to save.
    ''' </summary>
    Private Sub getNamaWPTrx()
        Dim myLib As common

        Dim tin As String = Replace(Replace(txtNPWP.Text.Trim, ".", ""), "-", "").Trim
        Dim sqlstr As String

        Try
            myLib = New common
            btnSimpan.Enabled = True : txtNamaWP.Text = ""

            If Len(tin) = 15 And myLib.cekNPWP(Mid(tin, 1, 9), "", "") Then
                sqlstr = "SELECT nama_wp_partner FROM ref_partner WHERE npwp_partner = ? " & _
                        " AND npwp_or_tin = 0"

                Dim cmd As New OleDbCommand(sqlstr, V_CONN)
                cmd.Parameters.AddWithValue("?", tin)
                Dim result As OleDbDataReader = cmd.ExecuteReader()

                If result.HasRows Then  'ada data
                    result.Read()
                    txtNamaWP.Text = result.Item("nama_wp_partner")
                    result.Close()
                Else
                    result.Close()
                    ' When the partner is unknown, frmInputPartner opens with the typed NPWP. If
                    ' it returns Yes, this method calls itself to read the newly saved name.
                    Dim fPart As New frmInputPartner
                    If fPart.ShowDialog(False, txtNPWP.Text.Trim, "false", False) <> Windows.Forms.DialogResult.Yes Then
                        onError("Anda belum menginput data Lawan Traksaksi.", "warn")
                    Else
                        getNamaWPTrx()
                    End If
                    fPart.Dispose()
                    fPart = Nothing
                End If
            Else
                onError("NPWP salah.", "info")
            End If
        Catch ex As Exception
            onError("Failed (get_partner). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' The numbers are built once here, and the same strings go to both validation and saving.
        Dim noFaktur As Boolean = isFaktur()
        Dim nomorDok As String = getNoDok(False)
        Dim nomorDokC As String = getNoDok(True)

        If valInpPm(noFaktur, nomorDok, nomorDokC) Then
            inpPm(nomorDok, nomorDokC)
        End If
    End Sub

    ''' <summary>
    ''' The main number in four-box form is padded to 3.3-2.8 digits. For example, "10", "1", "5"
    ''' and "123" give "010.001-05.00000123". Otherwise it is the trimmed free text. The replacement
    ''' number is the single box's text when that box is visible, or the four dokC boxes in the same
    ''' padded format.
    ''' </summary>
    Private Function getNoDok(Optional ByVal getPengganti As Boolean = False) As String
        Dim noDok As String = ""
        If Not getPengganti Then
            Dim noFaktur As Boolean = isFaktur()
            noDok = IIf(noFaktur, txtDok0.Text.PadLeft(3, "0"c) & "." & _
                                System.Convert.ToString(txtDok1.Text.PadLeft(3, "0"c)) & "-" & _
                                System.Convert.ToString(txtDok2.Text.PadLeft(2, "0"c)) & "." & _
                                System.Convert.ToString(txtDok3.Text.PadLeft(8, "0"c)), txtDokLain.Text.Trim())
        Else
            If txtFGantiDok.Visible = True Then
                noDok = txtFGantiDok.Text.Trim()
            Else
                noDok = System.Convert.ToString(dokC0.Text.PadLeft(3, "0"c)) & "." & _
                        System.Convert.ToString(dokC1.Text.PadLeft(3, "0"c)) & "-" & _
                        System.Convert.ToString(dokC2.Text.PadLeft(2, "0"c)) & "." & _
                        System.Convert.ToString(dokC3.Text.PadLeft(8, "0"c))
            End If
        End If

        Return noDok
    End Function

    ''' <summary>
    ''' Splits the date on "/" and uses part 1 as the month and part 2 as the year. An empty date
    ''' always shows the "Dokumen" message, even for the SSP date.
    ''' </summary>
    Private Function valTglDokPm(ByVal tglDok As Boolean, ByVal tanggal As String) As Boolean
        Dim pcah() As String = Split(tanggal, "/")
        Dim jnsTgl As String = IIf(tglDok, "Dokumen", "SSP")

        If tanggal.Trim = "" Then
            SHOW_WARNING("Tanggal Dokumen tidak boleh kosong.")
            Return False
        ElseIf (Double.Parse(pcah(2)) > Double.Parse(lbThMasa.Text) Or Double.Parse(pcah(1)) > Double.Parse(MONTH_TO_INT(lbBln2.Text, "short")) And Double.Parse(pcah(2)) = Double.Parse(lbThMasa.Text)) And txtDtlTrans.Text = "10" Then
            SHOW_WARNING("Tanggal " & jnsTgl & " tidak boleh melewati masa pelaporan.")
            Return False
        ElseIf Double.Parse(pcah(2)) = Double.Parse(lbThMasa.Text) And MONTH_TO_INT(lbBln1.Text, "short") > 3 And Double.Parse(pcah(1)) < (MONTH_TO_INT(lbBln1.Text, "short") - 3) Then
            SHOW_WARNING("Tanggal " & jnsTgl & " melebihi yang ditetapkan.")
            Return False
        ElseIf (Double.Parse(pcah(2)) + 1) = Double.Parse(lbThMasa.Text) And MONTH_TO_INT(lbBln1.Text, "short") <= 3 And Double.Parse(pcah(1)) < (9 + MONTH_TO_INT(lbBln1.Text, "short")) Then
            SHOW_WARNING("Tanggal " & jnsTgl & " melebihi yang ditetapkan.")
            Return False
        ElseIf Double.Parse(pcah(2)) + 1 < Double.Parse(lbThMasa.Text) Then
            SHOW_WARNING("Tanggal " & jnsTgl & " melebihi yang ditetapkan.")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a warning and focuses the
    ''' field: codes, replacement code for types 6/7, resolved partner name, number segments, dates,
    ''' type-7 reference, duplicate number, then amounts. Any exception, such as Double.Parse on bad
    ''' text, is reported as "err" and Save is disabled.
    ''' </summary>
    Private Function valInpPm(ByVal isFPS As Boolean, ByVal noDok As String, ByVal noDokC As String) As Boolean
        Dim dok As String = ""
        Dim foundDok(5) As String
        Try
            Dim [lib] As New faktur

            If txtJnsTrans.Text.Trim = "" Then
                SHOW_WARNING("Pilih Jenis Transaksi.")
                txtJnsTrans.Focus() : txtJnsTrans.SelectAll()
                Return False
            ElseIf txtDtlTrans.Text.Trim = "" Then
                SHOW_WARNING("Pilih Detail Transaksi.")
                txtDtlTrans.Focus() : txtDtlTrans.SelectAll()
                Return False
            ElseIf txtDok.Text.Trim = "" Then
                SHOW_WARNING("Pilih Dokumen Transaksi.")
                txtDok.Focus() : txtDok.SelectAll()
                Return False
            ElseIf (txtDok.Text = "6" Or txtDok.Text = "7") And txtDokC.Text.Trim = "" Then
                SHOW_WARNING("Pilih Dokumen Batal/Pengganti.")
                txtDokC.Focus() : txtDokC.SelectAll()
                Return False
            ElseIf txtNamaWP.Text.Trim = "" Then
                SHOW_WARNING("Lawan Transaksi tidak terdaftar.")
                txtNPWP.Focus() : txtNPWP.SelectAll()
                Return False
            ElseIf txtDok1.Visible Then
                ' th1 is the century part of the period year. With period "2015", a year segment
                ' of "16" gives 2016 and is rejected as later, "13" gives a gap of 2 and is
                ' rejected, and "14" or "15" pass.
                Dim sTh As String = lbThMasa.Text, th1 As String
                th1 = Mid(sTh, 1, 2)
                If txtDok1.Text.Trim = "" Or txtDok2.Text.Trim = "" Or txtDok3.Text.Trim = "" Then
                    SHOW_WARNING("Nomor Dokumen salah.")
                    txtDok1.Focus() : txtDok1.SelectAll() : Return False
                ElseIf Double.Parse(th1 & txtDok2.Text) > Double.Parse(sTh) Then
                    SHOW_WARNING("Digit Tahun Faktur tidak boleh lebih besar dari tahun pelaporan.")
                    txtDok2.Focus() : txtDok2.SelectAll() : Return False
                ElseIf (Double.Parse(sTh) - Double.Parse(th1 & txtDok2.Text)) > 1 Then
                    SHOW_WARNING("Digit Tahun Faktur tidak boleh lebih dari 1 tahun pelaporan.")
                    txtDok2.Focus() : txtDok2.SelectAll() : Return False
                ElseIf (Double.Parse(txtDok3.Text.Trim())) = 0 Then
                    SHOW_WARNING("Nomor seri Faktur tidak boleh 0.")
                    txtDok3.Focus() : txtDok3.SelectAll() : Return False
                End If
            Else
                If txtDokLain.Text.Trim = "" Then
                    SHOW_WARNING("Nomor Dokumen tidak boleh kosong.")
                    txtDokLain.Focus() : txtDokLain.SelectAll() : Return False
                End If
            End If

            ' In these one-line Ifs, Focus and Return both belong to the inner If. A disabled date
            ' picker is not checked.
            If dtDok.Enabled Then If Not valTglDokPm(True, dtDok.Text.Trim()) Then dtDok.Focus() : Return False
            If dtSSP.Enabled Then If Not valTglDokPm(False, dtSSP.Text.Trim()) Then dtSSP.Focus() : Return False

            If txtDok.Text = "7" Then 'pengganti
                ' Slots 0–3 carry the period start month, end month, year and revision to
                ' noDokPMExist. The array is passed as a reference, so the value read from slot 4
                ' below is whatever is there after that call.
                foundDok(0) = MONTH_TO_INT(lbBln1.Text, "short")
                foundDok(1) = MONTH_TO_INT(lbBln2.Text, "short")
                foundDok(2) = lbThMasa.Text
                foundDok(3) = lbRev.Text

                ' And does not short-circuit, so noDokPMExist runs even when the revision is 0. A
                ' missing replaced number only blocks saving when the revision is above 0.
                If Double.Parse(lbRev.Text) > 0 And Not [lib].noDokPMExist(foundDok, noDokC, "", True, "", False) Then
                    SHOW_WARNING("Nomor Dokumen yang diganti tidak terdaftar.")
                    If txtFGantiDok.Visible Then txtFGantiDok.Focus() : txtFGantiDok.SelectAll() Else dokC0.Focus() : dokC0.SelectAll()
                    Return False
                Else
                    idPengganti = foundDok(4)
                End If
            End If

            ' The duplicate check runs only for four-box numbers. The last argument is True when
            ' editing without changing the number, so noDokPMExist knows the number is unchanged
            ' from the loaded one.
            If isFPS And [lib].noDokPMExist(foundDok, noDok, Replace(Replace(txtNPWP.Text, ".", ""), "-", ""), False, txtJnsTrans.Text, IIf(editMode And noDok = noDokAwal, True, False)) Then
                SHOW_WARNING("Nomor Dokumen sudah pernah direkam.")
                txtDok3.Focus() : txtDok3.SelectAll()
                Return False
            ElseIf (txtDok.Text <> "6" And txtDPP.Text.Trim = "0" Or txtDPP.Text.Trim = "" Or txtDPP.Text.Trim = "(0)") Then
                SHOW_WARNING("DPP tidak boleh kosong / nol.")
                txtDPP.Focus() : txtDPP.SelectAll()
                Return False
            ElseIf txtPPN.Text.Trim = "" Then
                SHOW_WARNING("PPN tidak boleh kosong.")
                txtPPN.Focus() : txtPPN.SelectAll()
                Return False
            ElseIf txtPPnBM.Text.Trim = "" Then
                SHOW_WARNING("PPnBM tidak boleh kosong.")
                txtPPnBM.Focus() : txtPPnBM.SelectAll()
                Return False
            End If

            Return True
        Catch ex As Exception
            onError("Failed (validating). Message : " & ex.Message, "err")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the INSERT with values joined into the text, except ket, which is the one "?" that
    ''' inpPm binds. add1 and add2 grow together so the extra columns and values stay in the same
    ''' order.
    ''' </summary>
    Private Function sqlInsertPm(ByVal noDok As String, ByVal dtlTrx As String, ByVal dok As String _
                               , ByVal tglDok As String, ByVal ket As String, ByVal tin As String _
                               , ByVal nama As String, ByVal isTin As String, ByVal idGanti As String _
                               , Optional ByVal splitB2B3 As Boolean = False) As String
        Dim add1, add2 As String : add1 = "" : add2 = ""
        Dim dppPpn As Double = 0

        If txtDok.Text = "4" Or txtDok.Text = "6" Or txtDok.Text = "7" Then
            ' Types 4, 6 and 7 add jns_dok2. Types 4 and 7 also add jns_dok_pengganti. Type 7 with
            ' a revision above 0 also adds id_edit. For example, type 7 with code 1, four boxes,
            ' revision 1 and idGanti 55 gives ", jns_dok2, jns_dok_pengganti, id_edit" with values
            ' ", 1, 0, 55".
            add1 = ", jns_dok2" : add2 = ", " & txtDokC.Text

            If txtDok.Text = "4" Or txtDok.Text = "7" Then
                add1 = add1 & ", jns_dok_pengganti" : add2 = add2 & ", " & IIf(txtFGantiDok.Visible, "2", "0")
                If (txtDok.Text = "7" And Double.Parse(lbRev.Text) > 0) Then
                    add1 = add1 & ", id_edit" : add2 = add2 & ", " & idGanti
                End If
            End If
        ElseIf txtDok.Text = "2" Then
            add1 = ", tgl_dok2" : add2 = ", '" & dtSSP.Text & "'"
        End If

        ' With splitB2B3, ppn becomes DPP × V_TARIF_PPN / 100 minus the typed PPN. With DPP 1000,
        ' a rate of 10 and PPN 60, that is 100 − 60 = 40. Without it, the typed PPN is saved.
        If splitB2B3 Then dppPpn = (Double.Parse(PENGHILANG_TITIK(txtDPP.Text)) * V_TARIF_PPN / 100) - Double.Parse(PENGHILANG_TITIK(txtPPN.Text)) _
        Else dppPpn = Double.Parse(PENGHILANG_TITIK(txtPPN.Text))

        Return "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl" & _
                ", jns_dok, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, date_created, user_created, date_update," & _
                " user_update, npwp_or_tin, fg_posting" & add1 & ") VALUES (" & _
                     "" & MONTH_TO_INT(lbBln1.Text, "short") & ", " & _
                     "" & MONTH_TO_INT(lbBln2.Text, "short") & ", " & _
                     "" & lbThMasa.Text & ", " & _
                     "" & lbRev.Text & ", " & _
                       "'PM', " & _
                     IIf(splitB2B3 = False, txtJnsTrans.Text, IIf(txtJnsTrans.Text = "2", "3", "2")) & ", " & _
                     "" & dtlTrx & ", " & _
                     "" & dok & ", " & _
                       "'" & tin.Trim() & "', " & _
                       "'" & ADD_QUOTE_ON_SQL(nama.Trim()).ToUpper() & "', " & _
                       "'" & ADD_QUOTE_ON_SQL(getNoDok(False)).ToUpper() & "', " & _
                       "'" & tglDok & "', " & _
                       "" & PENGHILANG_TITIK(txtDPP.Text) & ", " & _
                       "" & dppPpn & ", " & _
                       "" & PENGHILANG_TITIK(txtPPnBM.Text) & ", " & _
                       "?, " & _
                       "'" & System.DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " & _
                       "'" & V_U_NAME_LOGIN & "', " & _
                       "'" & System.DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " & _
                       "'" & V_U_NAME_LOGIN & "', " & _
                       "" & isTin & ", " & _
                       "0" & add2 & ")"
    End Function

    ''' <summary>
    ''' The SET clause mirrors the insert: the same optional columns are added as name = value pairs
    ''' under the same type rules. ket is bound through "?". The created stamp and user are left
    ''' unchanged, and fg_posting is reset to 0. The row is chosen by idTrx.
    ''' </summary>
    Private Function sqlUpdatePm(ByVal idTrx As String, ByVal dtlTrx As String, ByVal dok As String _
                               , ByVal tglDok As String, ByVal ket As String, ByVal tin As String _
                               , ByVal nama As String, ByVal isTin As String, ByVal idGanti As String) As String
        Dim add1 As String : add1 = ""
        If txtDok.Text = "4" Or txtDok.Text = "6" Or txtDok.Text = "7" Then
            add1 = ", jns_dok2 = " & txtDokC.Text

            If txtDok.Text = "4" Or txtDok.Text = "7" Then
                add1 = add1 & ", jns_dok_pengganti = " & IIf(txtFGantiDok.Visible, "2", "0")
                If (txtDok.Text = "7" And Double.Parse(lbRev.Text) > 0) Then
                    add1 = add1 & ", id_edit = " & idGanti
                End If
            End If
        ElseIf txtDok.Text = "2" Then
            add1 = ", tgl_dok2 = '" & dtSSP.Text & "'"
        End If
        Return "UPDATE trx_bukti_potong tx SET " & _
                        " id_trans = " & txtJnsTrans.Text & _
                        ", id_trans_dtl = " & dtlTrx & _
                        ", jns_dok = " & dok & _
                        ",  npwp = '" & tin.Trim() & "'" & _
                        ", nama = '" & ADD_QUOTE_ON_SQL(nama.Trim()).ToUpper() & "'" & _
                        ", no_dok = '" & ADD_QUOTE_ON_SQL(getNoDok(False)).ToUpper() & "'" & _
                        ",  tgl_dok = '" & tglDok & "'" & _
                        ", dpp = " & PENGHILANG_TITIK(txtDPP.Text) & _
                        ", ppn = " & PENGHILANG_TITIK(txtPPN.Text) & _
                        ",  ppnbm = " & PENGHILANG_TITIK(txtPPnBM.Text) & _
                        ", ket = ?" & _
                        ", date_update = '" & System.DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & "'" & _
                        ",  user_update = '" & V_U_NAME_LOGIN & "'" & _
                        ", npwp_or_tin = " & isTin & ", fg_posting = 0" & add1 & _
                        " WHERE tx.id = " & idTrx
    End Function
    ''' <summary>
    ''' Works out the saved values, runs the INSERT or UPDATE with ket bound, and then runs up to
    ''' one follow-up update on the referenced row.
    ''' </summary>
    Private Sub inpPm(ByVal noDok As String, ByVal noDokC As String)
        Dim sqlstr As String

        Try
            Dim cmd As New OleDbCommand
            cmd.Connection = V_CONN
            Dim dtlTrx, dok, tglDok, ket, idGanti As String
            Dim n As Integer, tin As String = ""

            dtlTrx = txtDtlTrans.Text : dok = txtDok.Text
            ' Type 3 saves the SSP date as tgl_dok, because its document date picker is disabled.
            tglDok = IIf(txtDok.Text = "3", dtSSP.Text, dtDok.Text)
            ket = ""
            ' For transaction 1, ket records the chosen detail by combo position: 0, 1 or 2. For
            ' other transactions it stays blank unless the next steps set it.
            If txtJnsTrans.Text = "1" Then
                Select Case cbDtlTrans.SelectedIndex
                    Case 0
                        ket = "BKP"
                    Case 1
                        ket = "BKP TB"
                    Case 2
                        ket = "JKP"
                End Select
            End If
            idGanti = idPengganti
            ' In this one-line If, both statements after Then and both after Else belong to their
            ' branch. Types 2 and 3 save a blank NPWP with npwp_or_tin 1. Others save the stripped
            ' NPWP with 0. n is reused later for the row count.
            If txtDok.Text = 2 Or txtDok.Text = 3 Then tin = "" : n = 1 Else tin = Replace(Replace(txtNPWP.Text.Trim(), ".", ""), "-", "").Trim : n = 0

            ' For types 4 and 7, ket holds the replacement number. initEditForm reads it back from
            ' ket.
            If txtDok.Text = "4" Or txtDok.Text = "7" Then ket = noDokC 'nomor dok pengganti

            If editMode Then
                sqlstr = sqlUpdatePm(idFK, dtlTrx, dok, tglDok, ket, tin, txtNamaWP.Text, n, idGanti)
            Else
                sqlstr = sqlInsertPm(noDok, dtlTrx, dok, tglDok, ket, tin, txtNamaWP.Text, n, idGanti, False)
            End If
            cmd.CommandText = sqlstr
            cmd.Parameters.AddWithValue("?", ket)
            n = cmd.ExecuteNonQuery()
            ' Set right after the main command, so the caller sees Yes even if a later update in
            ' this method throws.
            successInputEdit = True

            ' For type 7 with a revision above 0, the referenced row has its amounts zeroed and is
            ' marked fg_aktif 1 and fg_locked 1. Clearing the parameters drops the ket value so
            ' the single "?" binds to the id.
            If (txtDok.Text = "7" And Double.Parse(lbRev.Text) > 0) Then    ' dok pengganti
                sqlstr = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=1, fg_locked = 1, fg_posting = 0 WHERE id=?"
                cmd.CommandText = sqlstr : cmd.Parameters.Clear() : cmd.Parameters.AddWithValue("?", CInt(idPengganti)) : cmd.ExecuteNonQuery()
            End If

            ' An edit that moves a row off type 7, with a revision above 0, sets fg_aktif and
            ' fg_locked back to 0 on the row it referenced.
            If editMode And dokEditAwal <> txtDok.Text And Double.Parse(lbRev.Text) > 0 Then
                If dokEditAwal = "7" Then    ' dok pengganti
                    sqlstr = "UPDATE trx_bukti_potong SET fg_aktif=0, fg_locked = 0 WHERE id=?"
                    cmd.CommandText = sqlstr : cmd.Parameters.Clear() : cmd.Parameters.AddWithValue("?", CInt(idPengganti)) : cmd.ExecuteNonQuery()
                End If
            End If

            If Not editMode Then
                If MessageBox.Show("Data berhasil disimpan." & vbCrLf & vbCrLf & "Input lagi ?", _
                                    "Informasi", MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Information, _
                                    MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    ' "Input lagi" keeps the form open and calls emptyForm(True), so the partner,
                    ' dates and leading number segments carry over.
                    emptyForm(True)
                Else
                    Me.Close()
                End If
            Else
                MessageBox.Show("Data berhasil disimpan.", _
                                "Informasi", MessageBoxButtons.OK, _
                                MessageBoxIcon.Information, _
                                MessageBoxDefaultButton.Button1)
                Me.Close()
            End If

        Catch ex As Exception
            onError("DB command failed (save_pm). Message : " & ex.Message, "err")
        End Try

    End Sub

    Private Sub txtDPP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Enter
        ' Separators are stripped for editing. The Leave handler formats the value again.
        txtDPP.Text = PENGHILANG_TITIK(txtDPP.Text) : txtDPP.SelectAll()
    End Sub

    Private Sub txtDPP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPP.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = ChrW(Keys.Enter) Then txtPPN.Focus() : txtPPN.SelectAll()
    End Sub

    ''' <summary>
    ''' When DPP is numeric, PPN is recalculated as floor(DPP × V_TARIF_PPN / 100). With a rate of
    ''' 10, 1050 gives 105. With a rate of 11, 1050 gives 115.5, floored to 115. For type 4, a
    ''' positive DPP is first wrapped in parentheses. Non-numeric text skips the calculation but is
    ''' still reformatted.
    ''' </summary>
    Private Sub txtDPP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Leave
        Try
            If IsNumeric(txtDPP.Text) Then
                If txtDok.Text = "4" And txtDPP.Text > 0 Then txtDPP.Text = "(" & txtDPP.Text & ")" ' retur
                If txtDPP.Text = 0 Then
                    txtPPN.Text = 0
                Else
                    txtPPN.Text = FORMAT_RUPIAH(Math.Floor(txtDPP.Text * V_TARIF_PPN / 100), True)
                End If
            End If
            txtDPP.Text = FORMAT_RUPIAH(txtDPP.Text, False)
        Catch ex As Exception
            onError("Failed (math_ppn). Message : " & ex.Message, "err")
        End Try
    End Sub

    Private Sub txtPPN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPN.Leave
        ' A blank PPN becomes "0". For type 4, a positive value is shown formatted inside
        ' parentheses.
        If txtPPN.Text.Trim = "" Then txtPPN.Text = "0"
        If txtDok.Text = "4" And txtPPN.Text > 0 Then  ' retur
            txtPPN.Text = "(" & FORMAT_RUPIAH(txtPPN.Text, True) & ")"
        Else
            txtPPN.Text = FORMAT_RUPIAH(txtPPN.Text, True)
        End If
    End Sub

    Private Sub txtPPN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPPN.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Enter) Then
            txtPPnBM.Focus() : txtPPnBM.SelectAll()
        End If
    End Sub

    Private Sub txtPPN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPN.Enter
        txtPPN.Text = PENGHILANG_TITIK(txtPPN.Text) : txtPPN.SelectAll()
    End Sub

    Private Sub txtNPWP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Enter
        txtNPWP.SelectAll()
    End Sub

    Private Sub txtDok1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok1.Enter
        txtDok1.SelectAll()
    End Sub

    Private Sub txtDok2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Enter
        txtDok2.SelectAll()
    End Sub

    Private Sub txtDok3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Enter
        txtDok3.SelectAll()
    End Sub

    Private Sub txtPPnBM_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Enter
        txtPPnBM.Text = PENGHILANG_TITIK(txtPPnBM.Text) : txtPPnBM.SelectAll()
    End Sub

    Private Sub txtPPnBM_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Leave
        ' Same rule as PPN: blank becomes "0", and a positive type 4 value is wrapped in
        ' parentheses.
        If txtPPnBM.Text.Trim = "" Then txtPPnBM.Text = "0"
        If txtDok.Text = "4" And txtPPnBM.Text > 0 Then  ' retur
            txtPPnBM.Text = "(" & FORMAT_RUPIAH(txtPPnBM.Text, True) & ")"
        Else
            txtPPnBM.Text = FORMAT_RUPIAH(txtPPnBM.Text, True)
        End If
    End Sub

    Private Sub txtPPnBM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPPnBM.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = ChrW(Keys.Enter) Then btnSimpan.Focus()
    End Sub

    Private Sub txtJnsTrans_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.Enter
        txtJnsTrans.SelectAll()
    End Sub
    Private Sub txtJnsTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.Click
        txtJnsTrans.SelectAll()
    End Sub
    Private Sub txtDtlTrans_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.Enter
        txtDtlTrans.SelectAll()
    End Sub
    Private Sub txtDtlTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.Click
        txtDtlTrans.SelectAll()
    End Sub

    Private Sub txtDok_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.Enter
        txtDok.SelectAll()
    End Sub
    Private Sub txtDok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.Click
        txtDok.SelectAll()
    End Sub

    Private Sub txtDokC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.Enter
        txtDokC.SelectAll()
    End Sub
    Private Sub txtDokC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.Click
        txtDokC.SelectAll()
    End Sub

    Private Sub txtNPWP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Click
        txtNPWP.SelectAll()
    End Sub

    Private Sub txtDok1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok1.Click
        txtDok1.SelectAll()
    End Sub
    Private Sub txtDok2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Click
        txtDok2.SelectAll()
    End Sub
    Private Sub txtDok3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Click
        txtDok3.SelectAll()
    End Sub
    Private Sub txtDPP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Click
        ' Clicking an amount box also strips separators, in the same way as entering it.
        txtDPP.Text = PENGHILANG_TITIK(txtDPP.Text) : txtDPP.SelectAll()
    End Sub
    Private Sub txtPPN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPN.Click
        txtPPN.Text = PENGHILANG_TITIK(txtPPN.Text) : txtPPN.SelectAll()
    End Sub
    Private Sub txtPPnBM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Click
        txtPPnBM.Text = PENGHILANG_TITIK(txtPPnBM.Text) : txtPPnBM.SelectAll()
    End Sub

    Private Sub txtDok3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Leave
        ' The serial segment is padded to 8 digits, so "123" becomes "00000123". The padding here
        ' matches getNoDok.
        txtDok3.Text = txtDok3.Text.PadLeft(8, "0"c)
    End Sub
    Private Sub txtDok2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Leave
        txtDok2.Text = txtDok2.Text.PadLeft(2, "0"c)
    End Sub
    Private Sub txtDok1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok1.Leave
        ' The middle segment is padded to 3 digits, but only when it is editable.
        If Not txtDok1.ReadOnly Then txtDok1.Text = txtDok1.Text.PadLeft(3, "0"c)
    End Sub

    Private Sub txtNPWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter moves to the name box when it is editable (types 2 and 3). Otherwise it moves
            ' to the number: the free-text box or txtDok1. txtDok0 is skipped because it is
            ' computed.
            If txtNamaWP.ReadOnly Then
                If txtDokLain.Visible Then
                    txtDokLain.Focus() : txtDokLain.SelectAll()
                Else
                    txtDok1.Focus() : txtDok1.SelectAll()
                End If
            Else
                txtNamaWP.Focus() : txtNamaWP.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtDok1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok1.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Enter) Then txtDok2.Focus() : txtDok2.SelectAll()
    End Sub
    Private Sub txtDok2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok2.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Enter) Then txtDok3.Focus() : txtDok3.SelectAll()
    End Sub
    Private Sub txtDok3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok3.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Enter) Then

            ' Enter goes to the first replacement box that is visible and enabled. If there is
            ' none, it goes to the single replacement box, then the document date, and lastly the
            ' SSP date when the document date is disabled (type 3).
            If dokC0.Enabled And dokC0.Visible Then
                dokC0.Focus() : dokC0.Select()
            ElseIf txtFGantiDok.Enabled And txtFGantiDok.Visible Then
                txtFGantiDok.Focus() : txtFGantiDok.Select()
            ElseIf dtDok.Enabled Then
                dtDok.Focus() : dtDok.Select()
            Else : dtSSP.Focus() : dtSSP.Select()
            End If
        End If
    End Sub
    Private Sub txtDokLain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDokLain.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then

            If dokC0.Enabled And dokC0.Visible Then
                dokC0.Focus() : dokC0.Select()
            ElseIf txtFGantiDok.Enabled And txtFGantiDok.Visible Then
                txtFGantiDok.Focus() : txtFGantiDok.Select()
            ElseIf dtDok.Enabled Then
                dtDok.Focus() : dtDok.Select()
            Else : dtSSP.Focus() : dtSSP.Select()
            End If
        End If
    End Sub

    Private Sub txtFGantiDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFGantiDok.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then dtDok.Focus() : dtDok.Select()
    End Sub
    Private Sub dtDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDok.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' The SSP date is next only when it is enabled (types 2 and 3). Otherwise focus goes
            ' to DPP.
            If dtSSP.Enabled Then
                dtSSP.Focus() : dtSSP.Select()
            Else
                txtDPP.Focus() : txtDPP.Select()
            End If
        End If
    End Sub
    Private Sub dtSSP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtSSP.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then txtDPP.Focus() : txtDPP.Select()

    End Sub

    Private Sub txtNamaWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNamaWP.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            If txtDokLain.Visible Then
                txtDokLain.Focus() : txtDokLain.SelectAll()
            Else
                txtDok1.Focus() : txtDok1.SelectAll()
            End If
        End If
    End Sub

    Private Sub cbJnsTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbJnsTrans.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter moves on only when an item is selected.
            If cbJnsTrans.SelectedIndex <> -1 Then txtDtlTrans.Focus() : txtDtlTrans.SelectAll()
        End If
    End Sub

    Private Sub cbDtlTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDtlTrans.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            If cbDtlTrans.SelectedIndex <> -1 Then txtDok.Focus() : txtDok.SelectAll()
        End If
    End Sub
    Private Sub cbDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDok.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            If cbDok.SelectedIndex <> -1 Then txtNPWP.Focus() : txtNPWP.SelectAll()
        End If
    End Sub
    Private Sub cbDokC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDokC.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            If cbDokC.SelectedIndex <> -1 Then txtNPWP.Focus() : txtNPWP.SelectAll()
        End If
    End Sub


    Private Sub dokC0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC0.Click
        dokC0.SelectAll()
    End Sub
    Private Sub dokC0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC0.Enter
        dokC0.SelectAll()
    End Sub
    Private Sub dokC0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC0.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Enter) Then dokC1.Focus() : dokC1.SelectAll()
    End Sub
    Private Sub dokC0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC0.Leave
        ' The replacement boxes are padded to 3, 3, 2 and 8 digits on leave, matching the format
        ' getNoDok builds.
        dokC0.Text = dokC0.Text.PadLeft(3, "0"c)
    End Sub

    Private Sub dokC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC1.Click
        dokC1.SelectAll()
    End Sub
    Private Sub dokC1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC1.Enter
        dokC1.SelectAll()
    End Sub
    Private Sub dokC1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC1.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Enter) Then
            dokC2.Focus() : dokC2.SelectAll()
        End If
    End Sub
    Private Sub dokC1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC1.Leave
        dokC1.Text = dokC1.Text.PadLeft(3, "0"c)
    End Sub

    Private Sub dokC2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC2.Click
        dokC2.SelectAll()
    End Sub
    Private Sub dokC2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC2.Enter
        dokC2.SelectAll()
    End Sub
    Private Sub dokC2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC2.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Enter) Then
            dokC3.Focus() : dokC3.SelectAll()
        End If
    End Sub
    Private Sub dokC2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC2.Leave
        dokC2.Text = dokC2.Text.PadLeft(2, "0"c)
    End Sub

    Private Sub dokC3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC3.Click
        dokC3.SelectAll()
    End Sub
    Private Sub dokC3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC3.Enter
        dokC3.SelectAll()
    End Sub
    Private Sub dokC3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC3.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Enter) Then
            dtDok.Focus()
        End If
    End Sub
    Private Sub dokC3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC3.Leave
        dokC3.Text = dokC3.Text.PadLeft(8, "0"c)
    End Sub

    ''' <summary>
    ''' Reads amounts from the first row whose number equals the replacement number, skipping
    ''' id_trans 1. If no row is found, the amounts are set to zero.
    ''' </summary>
    Private Sub getDppRefPengganti()
        Dim sqlstr As String

        Try
            sqlstr = "SELECT dpp, ppn, ppnbm FROM trx_bukti_potong WHERE no_dok = ? AND id_trans <> 1"

            Dim cmd As New OleDbCommand(sqlstr, V_CONN)
            cmd.Parameters.AddWithValue("?", getNoDok(True))
            Dim result As OleDbDataReader = cmd.ExecuteReader()

            If result.HasRows Then
                result.Read()

                txtDPP.Text = FORMAT_RUPIAH(result.Item("dpp"), False)
                txtPPN.Text = FORMAT_RUPIAH(result.Item("ppn"), False)
                txtPPnBM.Text = FORMAT_RUPIAH(result.Item("ppnbm"), False)
            Else
                txtDPP.Text = 0 : txtPPN.Text = 0
                txtPPnBM.Text = 0
            End If
            result.Close()
        Catch ex As Exception
            SHOW_ERROR("Failed (get_ref_pengganti). Message : " & ex.Message)
        End Try
    End Sub
    Private Sub txtFGantiDok_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFGantiDok.Leave

    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        ' Opens help through common.openHelp with an empty topic.
        Dim myLib As New common
        myLib.openHelp("")
    End Sub


End Class
