' Loads the tax profile flags to pick which percentage row applies, shows that row's goods and
' services percentages, and lets the user edit and save them. Loading reads ref_profile and then
' ref_persen_puku over the shared connection. Ubah unlocks the two text boxes, and Simpan
' validates both before an UPDATE keyed on idPrsn. The save depends on the idPrsn chosen during
' load. isEditMode follows the inputs' enabled state and decides whether Keluar asks to save
' first.
Imports System.Data.OleDb

Public Class frmPersen

    ''' <summary>
    ''' True from Ubah until a save changes at least one row; Keluar reads it to decide whether to
    ''' prompt.
    ''' </summary>
    Private isEditMode As Boolean = False

    ''' <summary>
    ''' Row key: 0 when flagpuku is 0, 1 when flagku is 0, otherwise 2; it stays 0 if no profile row
    ''' exists.
    ''' </summary>
    Private idPrsn As Integer
    Private puku_flag As Integer
    Private ku_flag As Integer

    Private Sub frmPersen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        getPersen()
    End Sub

    Private Sub getPersen()
        Try
            Dim dbcmd As OleDbCommand = New OleDbCommand
            Dim dbRead As OleDbDataReader
            Dim sqlText As String

            ' One command serves both queries, so the first reader is closed before the second
            ' query runs on the same connection.
            dbcmd.Connection = mdlCommon.V_CONN

            'PuKu on ref_profile
            sqlText = "SELECT flagpuku, flagku FROM ref_profile"
            dbcmd.CommandText = sqlText
            dbRead = dbcmd.ExecuteReader

            If dbRead.HasRows Then
                ' Only the first profile row is used; any further rows are ignored.
                dbRead.Read()
                puku_flag = dbRead.Item("flagpuku")
                ku_flag = dbRead.Item("flagku")

                'menentukan nilai variablel
                If puku_flag = 0 Then
                    'PUKU 
                    idPrsn = puku_flag
                    cbPU.Checked = True
                    cbKu.Checked = False
                Else
                    'KU
                    cbKu.Checked = True
                    cbPU.Checked = False
                    ' Any nonzero flagku takes the jewellery branch, and the raw flag becomes the
                    ' combo index, so flagku 1 gives index 1 and idPrsn 2.
                    If ku_flag = 0 Then
                        'KU => kendaraan bermotor bekas secara eceran
                        cmbKU.SelectedIndex = ku_flag
                        idPrsn = 1
                    Else
                        'KU => emas perhiasan secara eceran
                        cmbKU.SelectedIndex = ku_flag
                        idPrsn = 2
                    End If
                End If
            Else
                ' The percentage query still runs after this message, using idPrsn's current value
                ' (0 on first load).
                MessageBox.Show("Data Profile Wajib Pajak belum dibuat")
            End If
            dbRead.Close()

            'PERSEN
            sqlText = "SELECT * FROM ref_persen_puku WHERE id_prsn = " & idPrsn
            ' idPrsn is an Integer, so the concatenated SQL holds only digits.
            dbcmd.CommandText = sqlText
            dbRead = dbcmd.ExecuteReader

            If dbRead.HasRows Then
                dbRead.Read()
                ' Both values are converted implicitly to text; a null column throws and goes to
                ' the Catch.
                txPrsnBrng.Text = dbRead.Item("prsn_barang")
                txPrsnJs.Text = dbRead.Item("prsn_jasa")
            Else
                MessageBox.Show("Data Persen Tidak ada")
            End If
            dbRead.Close()

        Catch ex As Exception
            ' An exception in either query stops the load here, so later boxes may stay empty.
            MessageBox.Show("Failed (ref_persen). Message : " & ex.Message)
        End Try
    End Sub

    '============================BUTTON
    Private Sub btnUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUbah.Click
        disableEnableInput(True)
        txPrsnBrng.Focus()
        txPrsnBrng.SelectAll()
    End Sub
    ''' <summary>
    ''' The Simpan button, both boxes and isEditMode are always set together, so they stay in step.
    ''' </summary>
    Private Sub disableEnableInput(ByRef boleh As Boolean)
        btnSimpan.Enabled = boleh

        txPrsnBrng.Enabled = boleh
        txPrsnJs.Enabled = boleh

        isEditMode = boleh
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        simpanPrsn()
    End Sub
    Private Sub simpanPrsn()
        If nilaiPrsn() Then
            simpanToDb()
        End If
    End Sub
    Private Function nilaiPrsn() As Boolean
        Dim nilai As Double
        Dim prsnBrng As String
        prsnBrng = txPrsnBrng.Text
        If prsnBrng.ToString.Trim = "" Then
            MessageBox.Show("Nilai Persen Penyerahan Barang belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            txPrsnBrng.Focus()
            txPrsnBrng.SelectAll()
            Return False
        ElseIf Not (Double.TryParse(prsnBrng.ToString.Trim, nilai) AndAlso nilai > -1 AndAlso nilai < 101) Then
            MessageBox.Show("Nilai Persen Penyerahan Barang Harus Diisi 0 s.d. 100.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            txPrsnBrng.Focus()
            txPrsnBrng.SelectAll()
            Return False
        End If
        prsnBrng = Nothing

        Dim prsnJs As String
        prsnJs = txPrsnJs.Text
        If prsnJs.ToString.Trim = "" Then
            MessageBox.Show("Nilai Persen Penyerahan Jasa belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            txPrsnJs.Focus()
            txPrsnJs.SelectAll()
            Return False
        ElseIf Not (Double.TryParse(prsnJs.ToString.Trim, nilai) AndAlso nilai > -1 AndAlso nilai < 101) Then
            MessageBox.Show("Nilai Persen Penyerahan Jasa Harus Diisi 0 s.d. 100.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            txPrsnJs.Focus()
            txPrsnJs.SelectAll()
            Return False
        End If
        prsnJs = Nothing

        ' Reached only when both boxes hold text that parsed and passed the range check.
        Return True
    End Function
    Private Sub simpanToDb()
        Try
            Dim dbcmd As OleDbCommand = New OleDbCommand
            dbcmd.Connection = mdlCommon.V_CONN

            Dim sqlText As String

            'PERSEN
            sqlText = "UPDATE ref_persen_puku SET " & _
                    "prsn_barang=?" & _
                    ", prsn_jasa=?" & _
                    " WHERE id_prsn=?"

            dbcmd.CommandText = sqlText
            ' OleDb binds ? markers by position, not by name, so the three parameters must be
            ' added in the same order as the markers.
            dbcmd.Parameters.AddWithValue("@prsn_barang", Double.Parse(txPrsnBrng.Text.Trim))
            dbcmd.Parameters.AddWithValue("@prsn_jasa", Double.Parse(txPrsnJs.Text.Trim))
            dbcmd.Parameters.AddWithValue("@id_prsn", idPrsn)
            Dim jmlData As Integer = dbcmd.ExecuteNonQuery

            ' Zero rows means no record has this id_prsn; edit mode then stays on and the user is
            ' warned.
            If jmlData > 0 Then
                disableEnableInput(False)
                MessageBox.Show("Data Berhasil disimpan.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show("Tidak ada data yang tersimpan.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception
            MessageBox.Show("DB command failed (ref_persen_puku). Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    Private Sub txPrsnBrng_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txPrsnBrng.KeyPress
        mdlString.NUMBER_ONLY(e, False)
        ' Enter (Chr 13) moves to the services box so both values can be typed in turn.
        If e.KeyChar = Chr(13) Then
            txPrsnJs.Focus()
            txPrsnJs.SelectAll()
        End If
    End Sub
    Private Sub txPrsnJs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txPrsnJs.KeyPress
        mdlString.NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            ' Enter here hands focus to Simpan, so a second Enter saves.
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKeluar.Click
        ' Outside edit mode the form closes without asking.
        If isEditMode = False Then
            Me.Close()
        Else
            'ada perubahan data tapi belum disimpan
            Dim answer As Integer
            answer = MessageBox.Show("Simpan perubahan data ?", "Konfirmasi", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            ' Yes saves but keeps the form open; after a successful save edit mode is off, so the
            ' next Keluar closes at once. Cancel leaves everything as it is.
            If answer = vbYes Then
                simpanPrsn()
            ElseIf answer = vbNo Then
                Me.Close()
            End If
        End If
    End Sub
End Class
