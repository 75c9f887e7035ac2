' Imports partner records into the application's partner store in two stages, loading first and
' importing second. The combo box picks the source: a CSV file read through csvPartner, or the
' partner_info table of an Access database read over Jet OLE DB. Browsing a file fills dgLoad with
' parsed rows and dgErr with rejected lines, then enables the import button. Importing walks
' dgLoad, checks each partner through cekPartnerAda, writes it with insertLawanTransaksi, and logs
' failures in dgErr. Both stages drive the shared progress bar pb1.
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports oledb = System.Data.OleDb
Imports System.Data

Public Class frmImportPartner

    Private Sub btKeluar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub frmImportPartner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub btBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBrowse.Click
        Dim filePath As String = ""
        Dim fileName As String = ""

        Try
            Dim fd As New OpenFileDialog

            fd.Title = "Open File"
            ' The dialog filter follows the combo box, so index 0 shows only .csv files and any
            ' other index shows only .mdb files.
            fd.Filter = IIf(ComboBox1.SelectedIndex = 0, "CSV Files|*.csv", "DB 1107 Files|*.mdb")
            fd.FilterIndex = 1
            fd.RestoreDirectory = True

            ' If the dialog is cancelled, filePath stays empty, so txPath is cleared and the grids
            ' keep their old rows.
            If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filePath = fd.FileName

                Dim fInfo As New FileInfo(filePath)

                fileName = fInfo.Name
            End If

            txPath.Text = filePath

            If Not filePath.Trim = "" Then
                ' Both grids are emptied before a new load, so rows from an earlier file never mix
                ' with the new one.
                dgLoad.Rows.Clear()
                dgErr.Rows.Clear()

                loadFile(filePath)
            End If

        Catch ex As Exception
            SHOW_ERROR("Failed (browse_file). Message : " + ex.Message)
        End Try

    End Sub

    Private Sub loadFile(ByVal stFilePath As String)
        Dim retValue As Boolean, i As Integer

        Try
            Dim msg As String = ""
            Dim content(3) As String, arr(8) As String
            Dim totErr As Integer = 0
            Dim totCorrect As Integer = 0

            If ComboBox1.SelectedIndex = 0 Then
                Dim oCSVImportPartner As New csvPartner
                Dim stList As List(Of String)
                Dim strErrMsg As String = ""

                stList = New List(Of String)

                retValue = oCSVImportPartner.readCSVImport(msg, stList, stFilePath)

                If retValue = True Then
                    ' Item 0 of stList is skipped as a header, so the reported count and the bar
                    ' maximum are Count - 1. For example, 4 items give 3 data rows and a bar that
                    ' ends at 3.
                    Call SHOW_INFO("Jumlah Data : " + (stList.Count - 1).ToString + " baris")

                    pb1.Minimum = 0
                    pb1.Maximum = stList.Count - 1
                    pb1.Value = 0

                    For i = 1 To stList.Count - 1
                        ' The same arr buffer is refilled for every line. Column 0 is then
                        ' overwritten with a running count of good rows, so the numbering has no
                        ' gaps where lines were rejected.
                        retValue = oCSVImportPartner.pastingLine(msg, stList.Item(i), arr, strErrMsg)

                        If retValue = True Then
                            totCorrect = totCorrect + 1
                            arr(0) = totCorrect.ToString
                            dgLoad.Rows.Add(arr)
                        Else
                            totErr = totErr + 1
                            content(0) = totErr.ToString
                            ' Column 1 keeps the data-line index i, counted after the header, so
                            ' the user can find the bad line even after dgErr is renumbered.
                            content(1) = i.ToString
                            content(2) = strErrMsg
                            dgErr.Rows.Add(content)
                        End If

                        pb1.Value = pb1.Value + 1
                    Next

                    ' The import button is enabled even when every line was rejected.
                    Me.btImport.Enabled = True
                Else
                    Call SHOW_ERROR(msg)
                End If
            Else
                Dim connString, query As String
                Dim koneksi As New oledb.OleDbConnection
                Dim adapter As oledb.OleDbDataAdapter
                Dim record As New DataTable

                connString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & stFilePath & _
                             """;Persist Security Info=True;Jet OLEDB:Database Password=<db-password>"

                koneksi.ConnectionString = connString
                koneksi.Open()
                ' The inner Try/Finally closes the connection whether the query, the fill or a row
                ' conversion fails. The outer Catch then reports the error.
                Try

                query = "SELECT * FROM partner_info"
                adapter = New oledb.OleDbDataAdapter(query, koneksi)

                adapter.Fill(record)

                Call SHOW_INFO("Jumlah Data : " + record.Rows.Count.ToString + " record")

                pb1.Minimum = 0
                pb1.Maximum = record.Rows.Count
                pb1.Value = 0

                For i = 0 To record.Rows.Count - 1

                    ' Null address, phone and postal code become empty strings. Column 6 is always
                    ' "0" for database rows, so on import their NPWP has its dots and dashes
                    ' stripped.
                    arr(0) = (i + 1).ToString
                    arr(1) = FORMAT_NPWP(record.Rows(i).Item("npwp_partner"))
                    arr(2) = record.Rows(i).Item("nama_wp_partner")
                    arr(3) = IIf(IsDBNull(record.Rows(i).Item("alamat_partner")), "", record.Rows(i).Item("alamat_partner"))
                    arr(4) = IIf(IsDBNull(record.Rows(i).Item("telepon_partner")), "", record.Rows(i).Item("telepon_partner"))
                    arr(5) = IIf(IsDBNull(record.Rows(i).Item("kode_pos_partner")), "", record.Rows(i).Item("kode_pos_partner"))
                    arr(6) = "0"
                    arr(7) = "Wajib Pajak"

                    dgLoad.Rows.Add(arr)

                    pb1.Value = pb1.Value + 1

                Next

                Me.btImport.Enabled = True

                Finally
                    koneksi.Close()
                End Try
            End If

        Catch ex As Exception
            SHOW_ERROR("Failed (load_file). Message : " + ex.Message)
        End Try

    End Sub

    Private Sub btImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImport.Click
        Try
            Dim content(3) As String, strNPWP, strNama As String
            Dim oCSVImportPartner As New csvPartner
            Dim res As Boolean
            Dim totErr As Integer = 0
            Dim row As DataGridViewRow

            dgErr.Rows.Clear()

            pb1.Minimum = 0
            pb1.Maximum = dgLoad.RowCount
            pb1.Value = 0

            For i As Integer = 0 To dgLoad.RowCount - 1
                row = dgLoad.Rows(i)

                ' The name is cut to its first 50 characters before saving.
                strNama = Mid(row.Cells(2).Value, 1, 50)
                strNPWP = IIf(row.Cells(6).Value = "1", row.Cells(1).Value, Replace(Replace(row.Cells(1).Value, ".", ""), "-", "").Trim)

                ' The lookup result is passed on to the insert as its existing-partner flag, and an
                ' existing partner is updated under its own number.
                res = oCSVImportPartner.cekPartnerAda(strNPWP, row.Cells(6).Value)


                ' The cleaned NPWP is passed twice: once as the partner key and once as the number
                ' an existing partner is updated under. Address, postal code and phone come from
                ' columns 3, 5 and 4, in that order.
                If Not oCSVImportPartner.insertLawanTransaksi(strNPWP, strNama, _
                                                              row.Cells(3).Value, row.Cells(5).Value, row.Cells(4).Value, _
                                                              row.Cells(6).Value, res, strNPWP, False) Then
                    totErr = totErr + 1

                    content(0) = totErr.ToString
                    content(1) = (i + 1).ToString
                    content(2) = "Tidak ada data yang tersimpan."

                    dgErr.Rows.Add(content)
                End If

                pb1.Value = pb1.Value + 1

            Next

            ' The success count is the total rows minus the failures counted in this run.
            Call SHOW_INFO("Hasil Import CSV Lawan Transaksi : " + vbCrLf + _
                           "Jumlah Data = " + dgLoad.Rows.Count.ToString + " baris" + vbCrLf + _
                           "Berhasil Load = " + (dgLoad.Rows.Count - totErr).ToString + " baris" + vbCrLf + _
                           "Gagal Load = " + totErr.ToString + " baris")

            ' The button stays disabled after an import, whether it succeeded or failed, until a
            ' new file is loaded.
            btImport.Enabled = False

        Catch ex As Exception
            SHOW_ERROR("Failed (click_import). Message : " + ex.Message)
            btImport.Enabled = False
        End Try

    End Sub

    ''' <summary>
    ''' Sorting reorders rows but not their numbers, so column 0 is rewritten to follow the display
    ''' order.
    ''' </summary>
    Private Sub dgLoad_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgLoad.Sorted
        For i As Integer = 0 To dgLoad.Rows.Count - 1
            dgLoad.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Only the counter in column 0 is renumbered. The original line index in column 1 is left
    ''' unchanged.
    ''' </summary>
    Private Sub dgErr_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgErr.Sorted
        For i As Integer = 0 To dgErr.Rows.Count - 1
            dgErr.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim obs As New common

        obs.openHelp("")
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Only indexes 0 and 1 change the label. Any other index leaves the previous text in
        ' place.
        If ComboBox1.SelectedIndex = 0 Then
            Label1.Text = "Lokasi File CSV"
        ElseIf ComboBox1.SelectedIndex = 1 Then
            Label1.Text = "Lokasi DB 1107"
        End If
    End Sub

End Class
