' Lets the user pick a CSV file, parses its lines into a grid of accepted rows and a grid of
' rejected rows, then imports the accepted rows for a chosen tax period, year and revision. Browse
' calls loadFile, which fills dgLoad and dgErr and is the only place that enables the Import
' button. Import first checks the period fields with valMasaImport. It then writes the period,
' year and revision into every loaded row before validating and inserting each row. Failures
' replace the contents of dgErr, and the button is disabled again after the run.
Imports System.IO
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports System.Math
Public Class frmImportVAT

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub btBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBrowse.Click
        Dim filePath As String = ""
        Dim fileName As String = ""
        Try
            'pilih file
            Dim openFD As New OpenFileDialog
            openFD.Title = "Open File"
            openFD.Filter = "CSV Files|*.csv"
            openFD.FilterIndex = 1
            openFD.RestoreDirectory = True
            ' If the dialog is cancelled, filePath stays empty, so txPath is blanked, nothing is
            ' loaded and both grids keep their earlier rows.
            If openFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filePath = openFD.FileName
                Dim fil As FileInfo = New FileInfo(filePath)
                fileName = fil.Name
            End If
            txPath.Text = filePath

            'load file
            If Not (filePath.Trim = "") Then
                ' Both grids are cleared before loading so that rows from a previous file never
                ' mix with the new results.
                dgLoad.Rows.Clear()
                dgErr.Rows.Clear()
                loadFile(filePath)
            End If

        Catch ex As Exception
            SHOW_ERROR("Failed (browse_file). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub loadFile(ByVal stFilePath As String)
        Try
            Dim arrListFile As New List(Of String)
            Dim csv As csvVAT = New csvVAT
            Dim err_msg As String = ""
            ' arrsatuan is the four-cell row for dgErr. arrstkode (26 cells) is filled by
            ' pastingLine for each accepted line and is reused from one line to the next.
            Dim arrsatuan As String() = New String(3) {}
            Dim arrstkode As String() = New String(25) {}
            Dim err_msg_csv As String = ""
            Dim it, valid, invalid As Integer

            If csv.readCSVImport(err_msg, arrListFile, stFilePath) = True Then
                ' Item 0 of the list is never parsed, so the reported count, the progress maximum
                ' and the loop all cover items 1 to Count-1; for example, a 5-line file reports 4
                ' rows.
                SHOW_INFO("Jumlah Data : " & arrListFile.Count - 1 & " baris")
                invalid = 0 : valid = 0
                pb1.Minimum = 0 : pb1.Maximum = arrListFile.Count - 1 : pb1.Value = 0
                'looping tiap row untuk check validasi sebelum diinsert
                For it = 1 To arrListFile.Count - 1
                    If csv.pastingLine(err_msg, arrListFile.Item(it), arrstkode, err_msg_csv) = True Then
                        valid += 1
                        ' Column 0 is overwritten with a running count of accepted rows, so dgLoad
                        ' is numbered 1, 2, 3… regardless of the file line.
                        arrstkode(0) = valid
                        dgLoad.Rows.Add(arrstkode)  'dataGrid valid
                    Else
                        invalid += 1
                        arrsatuan(0) = invalid
                        ' The second error cell holds the list index. Because item 0 is skipped,
                        ' this is the data-row number, not the physical file line.
                        arrsatuan(1) = it
                        arrsatuan(2) = err_msg_csv
                        dgErr.Rows.Add(arrsatuan)  'dataGrid invalid
                    End If
                    pb1.Value = pb1.Value + 1
                Next
                ' Import is enabled whenever the file was read, even when no line was accepted.
                btImport.Enabled = True
            Else
                SHOW_ERROR(err_msg)
            End If

        Catch ex As Exception
            SHOW_ERROR("Failed (load_file). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub btImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImport.Click
        Dim csv As csvFaktur
        Dim arrsatuan As String()
        Dim err_msg As String
        Dim err_msg_csv As String
        Dim invalid As Integer
        Dim it As Integer

        Try
            If valMasaImport() = True Then
                arrsatuan = New String(3) {}
                csv = New csvFaktur
                err_msg = ""
                err_msg_csv = ""
                invalid = 0
                ' Load-time errors are discarded, so dgErr lists only this run's validation
                ' and insert failures.
                dgErr.Rows.Clear() : pb1.Minimum = 0
                pb1.Maximum = dgLoad.RowCount : pb1.Value = 0
                For it = 0 To dgLoad.RowCount - 1 Step 1
                    err_msg = ""
                    ' The period code joins the two month positions as two-digit numbers; for
                    ' example, the first and third entries give "0103". Cells 18, 19 and 21 are
                    ' set before validation so the checks and the insert see the chosen period.
                    dgLoad.Rows(it).Cells(18).Value = (cbMasa1.SelectedIndex + 1).ToString.PadLeft(2, "0") & (cbMasa2.SelectedIndex + 1).ToString.PadLeft(2, "0")
                    dgLoad.Rows(it).Cells(19).Value = txtTh.Text
                    dgLoad.Rows(it).Cells(21).Value = txtRev.Text

                    If csv.validasiImportCSV(err_msg, dgLoad.Rows(it), err_msg_csv) = False Then
                        invalid += 1
                        arrsatuan(0) = invalid
                        ' it + 1 gives the 1-based grid row that failed.
                        arrsatuan(1) = it + 1
                        arrsatuan(2) = err_msg
                        dgErr.Rows.Add(arrsatuan)  'dataGrid invalid
                    Else
                        err_msg = ""
                        ' A row whose insert reports an error is counted as failed, so "Berhasil
                        ' Load" is every row that passed validation and was inserted.
                        csv.insertPKImporCSV(err_msg, dgLoad.Rows(it), err_msg_csv)
                        If err_msg <> "" Then
                            invalid += 1
                            arrsatuan(0) = invalid
                            arrsatuan(1) = it + 1
                            arrsatuan(2) = err_msg
                            dgErr.Rows.Add(arrsatuan)  'dataGrid invalid
                        End If
                    End If
                    pb1.Value = pb1.Value + 1
                Next
                SHOW_INFO("Hasil Import CSV VAT Refund : " & vbCrLf & _
                          "Jumlah Data = " & dgLoad.Rows.Count & " baris" & vbCrLf & _
                          "Berhasil Load = " & (dgLoad.Rows.Count - invalid) & " baris" & vbCrLf & _
                          "Gagal Load = " & invalid & " baris")
                ' After a run, Import stays disabled until another file is loaded through Browse.
                btImport.Enabled = False
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (click_import). Message : " & ex.Message)
            btImport.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Checks each field in order, focusing the first bad one and returning False. A year must be 4
    ''' characters and at least 2011; a revision must be 0 or more.
    ''' </summary>
    Private Function valMasaImport() As Boolean
        Dim retval As Boolean
        Try
            If cbMasa1.SelectedIndex = -1 Then
                SHOW_ERROR("Pilih Masa Pajak 1")
                cbMasa1.Focus() : cbMasa1.SelectAll()
                retval = False : Exit Function
            ElseIf cbMasa2.SelectedIndex = -1 Then
                SHOW_ERROR("Pilih Masa Pajak 2")
                cbMasa2.Focus() : cbMasa2.SelectAll()
                retval = False : Exit Function
            ElseIf txtTh.Text.Trim = "" Or Not txtTh.Text.Length = 4 Or Double.Parse(txtTh.Text) < 2011 Then 'koreksi 2011-08-22
                SHOW_ERROR("Tahun Pajak salah.")
                txtTh.Focus() : txtTh.SelectAll()
                retval = False : Exit Function
            ElseIf txtRev.Text.Trim = "" Or Double.Parse(txtRev.Text) < 0 Then 'koreksi 2011-08-22
                txtRev.Focus() : txtRev.SelectAll()
                SHOW_ERROR("Pembetulan salah.")
                retval = False : Exit Function
            Else
                retval = True
            End If

        Catch ex As Exception
            SHOW_ERROR("Failed (validasi_masa). Message : " & ex.Message)
            retval = False
        End Try : Return retval
    End Function

    ''' <summary>
    ''' Both combos hold months 1 to 12 in order, so SelectedIndex + 1 is the month number used by
    ''' the import. The defaults (first month, current year, revision 0) pass valMasaImport without
    ''' edits.
    ''' </summary>
    Private Sub frmImportVAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        For i As Integer = 1 To 12
            cbMasa1.Items.Add(INT_TO_MONTH(i, "short"))
        Next
        cbMasa1.SelectedIndex = 0

        For i As Integer = 1 To 12
            cbMasa2.Items.Add(INT_TO_MONTH(i, "short"))
        Next
        cbMasa2.SelectedIndex = 0
        txtTh.Text = Now.Date.ToString("yyyy")
        txtRev.Text = "0"
    End Sub

    ''' <summary>
    ''' Enter moves focus along cbMasa1, cbMasa2, txtTh, txtRev and then the Import button.
    ''' </summary>
    Private Sub cbMasa1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasa1.KeyPress
        If e.KeyChar = Chr(13) Then
            cbMasa2.Focus() : cbMasa2.SelectAll()
        End If
    End Sub

    Private Sub cbMasa2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasa2.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTh.Focus() : txtTh.SelectAll()
        End If
    End Sub

    Private Sub txtTh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh.KeyPress
        ' NUMBER_ONLY runs before the Enter check, on the same key event.
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txtRev.Focus() : txtRev.SelectAll()
        End If
    End Sub

    Private Sub txtRev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRev.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            btImport.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After the user sorts a grid, column 0 is renumbered in display order, so the sequence
    ''' numbers set during load or import stay consecutive.
    ''' </summary>
    Private Sub dgLoad_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgLoad.Sorted
        For i As Integer = 0 To dgLoad.Rows.Count - 1
            dgLoad.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    Private Sub dgErr_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgErr.Sorted
        For i As Integer = 0 To dgErr.Rows.Count - 1
            dgErr.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        ' Opens help through the common class with an empty argument.
        Dim obj As common = New common
        obj.openHelp("")
    End Sub
End Class
