' Lists header records from trx_header_spt in a grid and opens the rows the user marks in report
' windows. On load, the form checks that a profile exists. If one does, it presets the period and
' year inputs and fills the grid through getSPT; if not, it disables the search, open and grid
' controls. btnCari builds a WHERE clause from the ticked filters and reloads through getSPT. That
' method adds an "induk" row for each header, plus "Lampiran A" and "Lampiran R" rows when
' cekFaktur reports a count above zero. btnOpen opens each marked row with the report container
' chosen by column 9.
Imports System.Data.OleDb

Public Class frmPrintForm

    Private Sub frmPrintForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objModCmn As common

        Try
            objModCmn = New common
            If objModCmn.isProfileExist Then 'cek keberadaan profil
                ' Index 0 stands for month 1, because btnCari adds 1 to SelectedIndex when it
                ' builds the filter.
                cbMasaPjk1.SelectedIndex = 0
                cbMasaPjk2.SelectedIndex = 0
                ' The year box starts with the current year in four digits, for example "2024".
                txtThnPjk.Text = Date.Now.ToString("yyyy")
                getSPT()
            Else
                MessageBox.Show("Silahkan buat Profil Wajib Pajak terlebih dahulu.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                chkMasa.Enabled = False
                chkThPjk.Enabled = False
                btnCari.Enabled = False
                btnOpen.Enabled = False
                dgSPT.Enabled = False
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed to load form. Message : " & ex.Message)
        End Try
    End Sub

    Private Sub chkMasa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMasa.CheckedChanged
        cbMasaPjk1.Enabled = chkMasa.Checked
        cbMasaPjk2.Enabled = chkMasa.Checked
    End Sub

    Private Sub chkThPjk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThPjk.CheckedChanged
        txtThnPjk.Enabled = chkThPjk.Checked
    End Sub

    ''' <summary>
    ''' opt is pasted unchanged between FROM and ORDER BY, so it must be empty or a complete WHERE
    ''' clause. With the default empty string, every header is loaded, sorted by year, first month,
    ''' then rev.
    ''' </summary>
    Private Sub getSPT(Optional ByVal opt As String = "")
        Dim dbCmdSPT As OleDbCommand
        Dim dbRdrSPT As OleDbDataReader = Nothing
        Dim bk As String
        Dim r As Integer = 0
        Dim RowSPT() As String
        Dim dbCmdSql As String
        Dim objModFaktur As faktur

        Try
            objModFaktur = New faktur

            dbCmdSql = "SELECT id, masa_bln1, masa_bln2, masa_thn, rev " & _
                        "FROM trx_header_spt " & _
                        opt & _
                        " ORDER BY masa_thn, masa_bln1, rev"
            dbCmdSPT = New OleDbCommand(dbCmdSql, V_CONN)
            dbRdrSPT = dbCmdSPT.ExecuteReader

            dgSPT.Rows.Clear()
            ' The one array is reused for every grid row. Each Rows.Add takes the array's current
            ' contents, so changing slots 1 and 9 afterwards makes the next row differ only in its
            ' type label and code.
            ReDim RowSPT(10)
            Do While dbRdrSPT.Read()
                r += 1

                ' Column 0 is the mark that CellClick toggles and btnOpen reads. The array is
                ' String, so each row starts unmarked with the text "False".
                RowSPT(0) = False

                ' When both months are equal, for example 3 and 3, one long month name is shown.
                ' When they differ, for example 1 and 3, two short names are joined by " - ". The
                ' year is then appended in both cases.
                If dbRdrSPT("masa_bln1") = dbRdrSPT("masa_bln2") Then
                    RowSPT(2) = INT_TO_MONTH(dbRdrSPT("masa_bln1").ToString, "long")
                Else
                    RowSPT(2) = INT_TO_MONTH(dbRdrSPT("masa_bln1").ToString, "short") & " - " & INT_TO_MONTH(dbRdrSPT("masa_bln2").ToString, "short")
                End If
                RowSPT(2) &= " - " & dbRdrSPT("masa_thn")
                RowSPT(3) = dbRdrSPT("rev")
                RowSPT(4) = dbRdrSPT("id")
                RowSPT(5) = dbRdrSPT("masa_bln1")
                RowSPT(6) = dbRdrSPT("masa_bln2")
                RowSPT(7) = ""
                RowSPT(8) = ""

                bk = ""
                RowSPT(1) = "SPT Induk"
                RowSPT(9) = "induk"

                dgSPT.Rows.Add(RowSPT)

                ' A Lampiran A row is added only when cekFaktur with "PK" returns more than zero.
                ' It keeps the same id, months and rev as the induk row above it.
                If objModFaktur.cekFaktur(bk, RowSPT(5), RowSPT(6), dbRdrSPT("masa_thn"), RowSPT(3), "PK", "5", "1", "0") > 0 Then
                    RowSPT(1) = "Lampiran A"
                    RowSPT(9) = "A"
                    dgSPT.Rows.Add(RowSPT)
                End If

                ' A Lampiran R row is tested the same way, using "PM" and "2".
                If objModFaktur.cekFaktur(bk, RowSPT(5), RowSPT(6), dbRdrSPT("masa_thn"), RowSPT(3), "PM", "2", "1", "0") > 0 Then
                    RowSPT(1) = "Lampiran R"
                    RowSPT(9) = "R"
                    dgSPT.Rows.Add(RowSPT)
                End If
            Loop

            ' The first row is selected only when at least one header was read, because an empty
            ' grid has no row 0.
            If r > 0 Then dgSPT.Rows(0).Selected = True
        Catch ex As Exception
            MessageBox.Show("DB command failed (get_formulir). Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' The reader is closed even when the loop fails. V_CONN itself stays open for other
            ' callers.
            If dbRdrSPT IsNot Nothing Then dbRdrSPT.Close()
        End Try
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        Dim opt As String = ""

        ' If the year filter is ticked and the year box is empty, the message is shown but opt
        ' stays empty, so the unfiltered list is still loaded below.
        If chkMasa.Checked Or chkThPjk.Checked Then
            If chkThPjk.Checked And txtThnPjk.Text.Trim = "" Then
                MessageBox.Show("Tahun Pajak tidak boleh kosong.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Else
                opt = "WHERE "

                If chkMasa.Checked And chkThPjk.Checked Then
                    ' SelectedIndex + 1 gives the month number, and Val gives the year as a
                    ' number, for example "2023" becomes 2023. Both values are concatenated
                    ' directly into the SQL text.
                    opt = opt & "masa_bln1 = " & cbMasaPjk1.SelectedIndex + 1 & " AND masa_bln2 = " & cbMasaPjk2.SelectedIndex + 1 & " AND masa_thn = " & Val(txtThnPjk.Text.Trim)
                ElseIf chkMasa.Checked And Not chkThPjk.Checked Then
                    opt = opt & "masa_bln1 = " & cbMasaPjk1.SelectedIndex + 1 & " AND masa_bln2 = " & cbMasaPjk2.SelectedIndex + 1
                ElseIf Not chkMasa.Checked And chkThPjk.Checked Then
                    opt = opt & "masa_thn = " & Val(txtThnPjk.Text.Trim)
                End If
            End If
        End If

        getSPT(opt)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtThnPjk_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThnPjk.KeyPress
        Call NUMBER_ONLY(e, False)
    End Sub

    Private Sub dgSPT_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSPT.CellClick
        ' A click on any cell of a row flips that row's mark. IIf returns False when the mark is
        ' set and True otherwise.
        dgSPT.Rows(dgSPT.CurrentRow.Index).Selected = True
        dgSPT.CurrentRow.Cells(0).Value = IIf(dgSPT.CurrentRow.Cells(0).Value, False, True)
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim r As Integer
        Dim frmRdlcRpt As frmReportContainer
        Dim frmCryRpt As frmReportContainerCry

        Try
            ' Every marked row opens its own window. Marking the induk and Lampiran A rows of one
            ' header therefore opens two windows.
            For r = 0 To dgSPT.RowCount - 1
                If dgSPT.Rows(r).Cells(0).Value Then
                    ' Induk rows go to frmReportContainer, while A and R rows go to
                    ' frmReportContainerCry. Each receives the type code and the header id from
                    ' column 4.
                    If dgSPT.Rows(r).Cells(9).Value = "induk" Then
                        frmRdlcRpt = New frmReportContainer
                        frmRdlcRpt.MdiParent = frmMain
                        frmRdlcRpt.WindowState = FormWindowState.Maximized
                        frmRdlcRpt.Show(dgSPT.Rows(r).Cells(9).Value, dgSPT.Rows(r).Cells(4).Value)
                    Else
                        frmCryRpt = New frmReportContainerCry
                        frmCryRpt.MdiParent = frmMain
                        frmCryRpt.WindowState = FormWindowState.Maximized
                        frmCryRpt.Show(dgSPT.Rows(r).Cells(9).Value, dgSPT.Rows(r).Cells(4).Value)
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception stops the loop, so windows already opened stay open and the remaining
            ' marked rows are skipped.
            SHOW_ERROR("Failed (click_print). Message : " & ex.Message)
        End Try
    End Sub
End Class
