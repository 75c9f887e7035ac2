' Lets the user pick a CSV file, parse its lines into a preview grid, and then save each previewed
' row as a tax invoice record. Browsing reads the file through csvFaktur. Lines that parse go into
' dgLoad, and lines that fail go into dgErr with their line index and message. Import then
' validates and inserts every dgLoad row, rebuilding dgErr from the validation and save failures.
' It can also pass each row to csvPartner to update counterparts. btImport is enabled after a load
' reads the file and disabled after an import attempt, so a load must come first.
Imports System.IO

Public Class frmImportFaktur

  Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
    Me.Close()
  End Sub

  Private Sub btBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBrowse.Click
    Dim location As String = ""
    Dim fileName As String = ""
    Try
      Dim myOpenFile As New OpenFileDialog
      myOpenFile.Title = "Open File"
      myOpenFile.Filter = "CSV Files|*.csv"
      myOpenFile.FilterIndex = 1
      myOpenFile.RestoreDirectory = True

      If myOpenFile.ShowDialog() = DialogResult.OK Then
        location = myOpenFile.FileName

        Dim fileRec As New FileInfo(location)
        fileName = fileRec.Name
      End If

      txPath.Text = location

      ' Cancelling the dialog leaves location empty, so txPath is cleared and both grids keep
      ' their earlier contents.
      If location.Trim <> "" Then
        dgLoad.Rows.Clear()
        dgErr.Rows.Clear()

        Call loadFile(location)
      End If

    Catch ex As Exception
      SHOW_ERROR("Failed (browse_file). Message : " & ex.Message)
    End Try
  End Sub

  Private Sub loadFile(ByVal stFilePath As String)
    Try
      Dim listLine As New List(Of String)
      Dim importCSV As New csvFaktur
      Dim strMsg As String = ""
      Dim arr_De(3) As String
      Dim arr_Ins(25) As String
      Dim stErrMsg As String = ""

      If importCSV.readCSVImport(strMsg, listLine, stFilePath) Then
        ' Element 0 is treated as the header, so Count - 1 is the number of data rows; a file of
        ' 65,002 lines holds 65,001 data rows and is rejected.
        If listLine.Count - 1 > 65000 Then
          SHOW_ERROR("Jumlah Data melebihi batas maksimal 65.000 baris !")
          Return
        End If

        SHOW_INFO("Jumlah Data : " & listLine.Count - 1 & " baris")

        Dim countError As Integer = 0
        Dim countInsert As Integer = 0
        pb1.Minimum = 0
        pb1.Maximum = listLine.Count - 1
        pb1.Value = 0
        ' Starting at 1 skips the header, so the index recorded for a failed line is also its
        ' data-row number.
        For i As Integer = 1 To listLine.Count - 1
          If importCSV.pastingLine(strMsg, listLine(i), arr_Ins, stErrMsg) Then
            countInsert += 1

            ' The same arr_Ins array is reused for every line, and slot 0 is overwritten with the
            ' running count of rows that parsed.
            arr_Ins(0) = countInsert
            dgLoad.Rows.Add(arr_Ins)
          Else
            countError += 1

            arr_De(0) = countError
            arr_De(1) = i
            arr_De(2) = stErrMsg
            dgErr.Rows.Add(arr_De)
          End If

          pb1.Value += 1
        Next

        btImport.Enabled = True
      Else
        SHOW_ERROR(strMsg)
      End If
    Catch ex As Exception
      SHOW_ERROR("Failed (load_file). Message : " & ex.Message)
    End Try
  End Sub

  Private Sub btImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImport.Click
    Try
      Dim arr_De(3) As String
      Dim importCSV As New csvFaktur
      Dim strMsg As String = ""
      Dim countError As Integer = 0
      Dim code As Integer

      dgErr.Rows.Clear()

      pb1.Minimum = 0
      ' Maximum equals the row count because the bar advances one step per row, whether the row
      ' succeeds or fails.
      pb1.Maximum = dgLoad.RowCount
      pb1.Value = 0
      For i As Integer = 0 To dgLoad.RowCount - 1
        strMsg = ""
        Dim stID_Header As String = Nothing
        ' Validation fills stID_Header, and the insert call below receives it.
        If Not importCSV.validasiImportCSV(strMsg, dgLoad.Rows(i), stID_Header) Then
          countError += 1
          arr_De(0) = countError
          arr_De(1) = i + 1
          arr_De(2) = strMsg
          dgErr.Rows.Add(arr_De)
        Else
          strMsg = ""
          Dim insertOk As Boolean
          ' Only the exact value "PK" in column 1 takes the PK insert; any other value goes to the
          ' PM insert.
          If dgLoad.Rows(i).Cells(1).Value = "PK" Then
            insertOk = importCSV.insertPKImporCSV(strMsg, dgLoad.Rows(i), stID_Header)
          Else
            insertOk = importCSV.insertPMImporCSV(strMsg, dgLoad.Rows(i), stID_Header)
          End If
          If Not insertOk Then
            countError += 1
            arr_De(0) = countError
            arr_De(1) = i + 1
            arr_De(2) = strMsg
            dgErr.Rows.Add(arr_De)
          End If
        End If

        pb1.Value += 1
      Next

      ' The success count is the row count minus validation and save failures.
      SHOW_INFO("Hasil Import CSV Faktur Pajak : " &
                vbCrLf & "Jumlah Data = " & dgLoad.Rows.Count & " baris" &
                vbCrLf & "Berhasil Load = " & dgLoad.Rows.Count - countError & " baris" &
                vbCrLf & "Gagal Load = " & countError & " baris")

      ' Button2 makes No the default, so pressing Enter skips the counterpart update.
      code = MessageBox.Show("Update data lawan transaksi ?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
      If code = DialogResult.Yes Then
        updateLawanTransaksi()
      End If

      btImport.Enabled = False
    Catch ex As Exception
      SHOW_ERROR("Failed (click_import). Message : " & ex.Message)
      btImport.Enabled = False
    End Try
  End Sub

  ''' <summary>
  ''' Failures are appended to dgErr after the import errors and numbered from 1 again, so error
  ''' numbers can repeat within the grid.
  ''' </summary>
  Private Sub updateLawanTransaksi()
    Try
      Dim arr_De(3) As String
      Dim importCSV As New csvPartner
      Dim strMsg As String = ""
      Dim count As Integer = 0
      pb1.Minimum = 0
      pb1.Maximum = dgLoad.RowCount
      pb1.Value = 0
      For i As Integer = 0 To dgLoad.RowCount - 1
        strMsg = ""
        If Not importCSV.updateFromCSVFaktur(strMsg, dgLoad.Rows(i)) Then
          count += 1
          arr_De(0) = count
          arr_De(1) = i + 1
          arr_De(2) = strMsg
          dgErr.Rows.Add(arr_De)
        End If

        pb1.Value += 1
      Next

      SHOW_INFO("Hasil Update Lawan Transaksi : " &
                vbCrLf & "Gagal diupdate = " & count)

    Catch ex As Exception
      SHOW_ERROR("Failed (sync_partner). Message : " & ex.Message)
      btImport.Enabled = False
    End Try
  End Sub

  ''' <summary>
  ''' After a sort, column 0 is rewritten as 1, 2, 3… so the numbering follows the displayed order
  ''' instead of the load order.
  ''' </summary>
  Private Sub dgLoad_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgLoad.Sorted
    Dim i As Integer = 0
    While i <= dgLoad.Rows.Count - 1
      dgLoad.Rows(i).Cells(0).Value = i + 1
      i += 1
    End While
  End Sub

  ''' <summary>
  ''' Rewrites column 0 in display order, which replaces the error numbers that were set when the
  ''' rows were added.
  ''' </summary>
  Private Sub dgErr_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgErr.Sorted
    Dim i As Integer = 0
    While i <= dgErr.Rows.Count - 1
      dgErr.Rows(i).Cells(0).Value = i + 1
      i += 1
    End While
  End Sub

  Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
    Dim help As New common
    help.openHelp("")
  End Sub
End Class
