' Collects a reporting period (two month selectors, a year and a revision number) and writes one
' of three CSV exports into a folder the user picks: an SPT report, an invoice export, or an
' invoice attachment export. The mode string given to the ShowDialog overload is stored in
' opsiForm, and both Load and the save button read it, so it picks the window title, icon and
' button image as well as the export routine. Each export first checks that data exists for the
' period, then builds the file name from the period and sizes pb1 from a record count. It then
' hands the path and pb1 to a CSV writer, and if the writer returns False the shared sql string is
' shown as the error.
Imports System.IO
Public Class frmCreateCSV

    ''' <summary>
    ''' Mode selector, set only by the ShowDialog overload; "createCSV" and "eksporFaktur" are
    ''' matched exactly, and any other value, including Nothing when the plain ShowDialog is used,
    ''' selects the 1111 attachment export.
    ''' </summary>
    Dim opsiForm As String

    ''' <summary>
    ''' The mode is stored before the base ShowDialog runs, so the Load handler already sees it when
    ''' the form first appears.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal opsi As String) As DialogResult
        opsiForm = opsi
        Return MyBase.ShowDialog()
    End Function

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Select Case opsiForm
            Case "createCSV"
                createCSVSPT()
            Case "eksporFaktur"
                createCSVFaktur()
            Case Else
                createCSV1111()
        End Select
    End Sub

    ''' <summary>
    ''' Months are passed as SelectedIndex + 1, so the first combo entry becomes 1; the same sql
    ''' variable goes to every helper and becomes the error text when the writer fails.
    ''' </summary>
    Private Sub createCSV1111()
        Try
            Dim dataFaktur As New faktur
            Dim csvFak As New csvFaktur

            Dim sql As String = ""
            Dim fileName As String = ""
            If dataFaktur.cekFakturA(sql, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, txTh.Text, txRev.Text, "-1", "-1") > 0 Then
                ' The folder dialog is only opened once cekFakturA reports at least one record, so
                ' an empty period never prompts for a folder.
                Using fd As New System.Windows.Forms.FolderBrowserDialog()
                With fd
                    .RootFolder = Environment.SpecialFolder.Desktop
                    .SelectedPath = "C:\"
                    .Description = "Pilih direktori penyimpanan Ekspor data Faktur"
                    If .ShowDialog = DialogResult.OK Then
                        fileName = .SelectedPath
                        ' The preset root "C:\" already ends in a separator, while a chosen folder
                        ' such as "D:\Out" does not and becomes "D:\Out\".
                        If (.SelectedPath.ToUpper <> "C:\") Then fileName &= "\"
                        ' Example: indexes 0 and 2, year "2023", revision "1" give
                        ' DataFaktur_1111DM_Lampiran_AR_0103202301.csv; the revision is padded to
                        ' two digits but the year is used as typed.
                        fileName &= "DataFaktur_1111DM_Lampiran_AR_" & (cbMs1.SelectedIndex + 1).ToString.PadLeft(2, "0") & (cbMs2.SelectedIndex + 1).ToString.PadLeft(2, "0") & _
                                    txTh.Text & txRev.Text.PadLeft(2, "0") & ".csv"

                        pb1.Minimum = 0
                        ' The writer advances pb1 itself, so its maximum is the count from
                        ' countFakturPostingA plus two extra steps.
                        pb1.Maximum = dataFaktur.countFakturPostingA(sql, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, txTh.Text, txRev.Text, False) + 2
                        pb1.Value = 0


                        If csvFak.createCSVFakturA(sql, fileName, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, txTh.Text, txRev.Text, pb1) Then
                            SHOW_INFO("File berhasil dibuat.")
                        Else
                            SHOW_ERROR(sql)
                        End If
                    End If
                End With
                End Using
            Else
                SHOW_WARNING("Data Faktur Tidak Ditemukan !")
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (create_csv). Message : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as createCSV1111, but it uses cekFaktur, countFakturPosting and createCSVFaktur,
    ''' and the file name has no "_Lampiran_AR_" part.
    ''' </summary>
    Private Sub createCSVFaktur()
        Try
            Dim dataFaktur As New faktur
            Dim csvFak As New csvFaktur

            Dim sql As String = ""
            Dim fileName As String = ""
            If dataFaktur.cekFaktur(sql, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, txTh.Text, txRev.Text, "-1", "-1", "-1", "-1") > 0 Then
                Dim fd As New System.Windows.Forms.FolderBrowserDialog()
                With fd
                    .RootFolder = Environment.SpecialFolder.Desktop
                    .SelectedPath = "C:\"
                    .Description = "Pilih direktori penyimpanan Ekspor data Faktur"
                    If .ShowDialog = DialogResult.OK Then
                        fileName = .SelectedPath
                        If (.SelectedPath.ToUpper <> "C:\") Then fileName &= "\"
                        fileName &= "DataFaktur_1111DM_" & (cbMs1.SelectedIndex + 1).ToString.PadLeft(2, "0") & (cbMs2.SelectedIndex + 1).ToString.PadLeft(2, "0") & _
                                    txTh.Text & txRev.Text.PadLeft(2, "0") & ".csv"

                        pb1.Minimum = 0
                        pb1.Maximum = dataFaktur.countFakturPosting(sql, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, txTh.Text, txRev.Text, False) + 2
                        pb1.Value = 0


                        If csvFak.createCSVFaktur(sql, fileName, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, txTh.Text, txRev.Text, pb1) Then
                            SHOW_INFO("File berhasil dibuat.")
                        Else
                            SHOW_ERROR(sql)
                        End If
                    End If
                End With
            Else
                SHOW_WARNING("Data Faktur Tidak Ditemukan !")
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (create_csv). Message : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when sptExist succeeds, which also fills kodeKInduk and NTPN; sptKbSSP then fills
    ''' sspStr, berStr and the ok flag, and a False result from it stops the export with the
    ''' unpaid-amount warning.
    ''' </summary>
    Private Sub createCSVSPT()

        Try
            Dim dataFaktur As New faktur
            Dim csvLapor As New csv
            Dim dataSpt As New spt
            Dim sql As String = ""
            Dim kodeKInduk As String = ""
            Dim fileName As String = ""
            Dim NTPN As String = ""

            Dim ok As Boolean = False
            Dim sspStr As String = ""
            Dim berStr As String = ""

            If dataSpt.sptExist(sql, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, txTh.Text, txRev.Text, kodeKInduk, NTPN) Then
                If dataSpt.sptKbSSP(sql, kodeKInduk, sspStr, berStr, ok) Then
                    Dim dlgResult As Integer
                    ' When ok is True the user must confirm the two amounts first; when it is
                    ' False the dialog is skipped and the export goes ahead as if Yes had been
                    ' chosen.
                    If ok Then
                        Dim strMsg As String
                        strMsg = "Jumlah Kurang Bayar : Rp. " & FORMAT_RUPIAH(berStr, False) & vbNewLine & _
                                 "Jumlah Bayar SSP : Rp. " & FORMAT_RUPIAH(sspStr, False) & vbNewLine & vbNewLine & _
                                 "Apakah sudah benar ?"
                        dlgResult = MessageBox.Show(strMsg, "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    Else
                        dlgResult = Windows.Forms.DialogResult.Yes
                    End If

                    If dlgResult = Windows.Forms.DialogResult.Yes Then

                        Dim fd As New System.Windows.Forms.FolderBrowserDialog()
                        With fd
                            .RootFolder = Environment.SpecialFolder.Desktop
                            .SelectedPath = "C:\"
                            .Description = "Pilih direktori penyimpanan CSV"
                            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                                fileName = .SelectedPath
                                If (.SelectedPath.ToUpper <> "C:\") Then fileName &= "\"

                                ' The name starts with the global V_NPWP, then the period and a
                                ' fixed suffix; indexes 0 and 0, year "2023" and revision "0" give
                                ' V_NPWP & "0101202300F1232050111.csv".
                                fileName &= V_NPWP & (cbMs1.SelectedIndex + 1).ToString.PadLeft(2, "0") & (cbMs2.SelectedIndex + 1).ToString.PadLeft(2, "0") & _
                                        txTh.Text & txRev.Text.PadLeft(2, "0") & "F1232050111.csv"

                                pb1.Minimum = 0
                                ' This count is taken with True instead of False, and nine extra
                                ' steps are added for the report writer.
                                pb1.Maximum = dataFaktur.countFakturPosting(sql, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, txTh.Text, txRev.Text, True) + 9
                                pb1.Value = 0


                                ' The writer gets kodeKInduk from sptExist rather than the period
                                ' fields, so it can only run after that lookup has succeeded.
                                If csvLapor.createCSVLapor(sql, fileName, kodeKInduk, pb1) Then
                                    SHOW_INFO("File CSV berhasil dibuat.")
                                Else
                                    SHOW_ERROR(sql)
                                End If
                            End If
                        End With
                    End If

                Else
                    SHOW_WARNING("Jumlah Kurang Bayar masih lebih besar dari Pembayaran !" & vbNewLine & vbNewLine & _
                                 "Silahkan Input SSP.")
                End If
            Else
                SHOW_WARNING("Data SPT 1111 Tidak Ditemukan !")
            End If

        Catch ex As Exception
            SHOW_ERROR("Failed (create_csv). Message : " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Despite its name this handles the year box: NUMBER_ONLY filters the key, and Enter moves to
    ''' the revision box with its text selected.
    ''' </summary>
    Private Sub txtDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txTh.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txRev.Focus()
            txRev.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The icon is loaded from the icons folder next to the executable, and ExtractAssociatedIcon
    ''' needs that file to exist.
    ''' </summary>
    Private Sub frmCreateCSV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iconDir As String = My.Application.Info.DirectoryPath & "\icons\"
        Select Case opsiForm
            Case "createCSV"
                Me.Text = "Lapor Data"
                iconDir &= "Archive.ico"
                btnSimpan.Image = My.Resources.Save_16x16
            Case "eksporFaktur"
                Me.Text = "Ekspor Data Faktur"
                iconDir &= "Upload.ico"
                btnSimpan.Image = My.Resources.Upload_24x24
            Case Else
                Me.Text = "Ekspor Data Faktur 1111"
                iconDir &= "Upload.ico"
                btnSimpan.Image = My.Resources.Upload_24x24
        End Select

        Me.Icon = System.Drawing.Icon.ExtractAssociatedIcon(iconDir)
        ' Defaults are the first month entry, the current four-digit year and revision 0; setting
        ' cbMs1 also syncs cbMs2 through its change handler.
        cbMs1.SelectedIndex = 0
        cbMs2.SelectedIndex = 0
        txTh.Text = Now.ToString("yyyy")
        txRev.Text = "0"
    End Sub

    ''' <summary>
    ''' The two month combos are kept equal; the echo from setting cbMs2 stops because assigning the
    ''' same index raises no further change event.
    ''' </summary>
    Private Sub cbMs1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMs1.SelectedIndexChanged
        ' A cleared selection (-1) is not copied, so clearing one combo leaves the other as it
        ' was.
        If cbMs1.SelectedIndex = -1 Then Exit Sub
        cbMs2.SelectedIndex = cbMs1.SelectedIndex
    End Sub

    ''' <summary>
    ''' Mirror of the cbMs1 handler, so choosing an end month also moves the start month to the same
    ''' entry.
    ''' </summary>
    Private Sub cbMs2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMs2.SelectedIndexChanged
        If cbMs2.SelectedIndex = -1 Then Exit Sub
        cbMs1.SelectedIndex = cbMs2.SelectedIndex
    End Sub

    Private Sub cbMs1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMs1.KeyPress
        ' Enter only advances when a month is selected, forming the chain cbMs1, cbMs2, year,
        ' revision, save button.
        If e.KeyChar = Chr(13) And cbMs1.SelectedIndex <> -1 Then
            cbMs2.Focus()
            cbMs2.SelectAll()
        End If
    End Sub

    Private Sub cbMs2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMs2.KeyPress
        If e.KeyChar = Chr(13) And cbMs2.SelectedIndex <> -1 Then
            txTh.Focus()
            txTh.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Enter here only moves focus to the save button; the export starts when the button is then
    ''' activated.
    ''' </summary>
    Private Sub txRev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txRev.KeyPress
        If e.KeyChar = Chr(13) Then
            btnSimpan.Focus()
        End If
    End Sub
End Class
