''' <summary>
''' Runs the application's main window. It starts hidden, and a one-shot timer later shows it, but
''' only lets work continue if the system short date pattern is dd/MM/yyyy. Menu handlers either
''' open dialogs modally and dispose them, or host list and input forms as MDI children, making the
''' window an MDI container on first use. Login state moves through shared globals: choosing a
''' database and logging in leads to enableMenu, which sets the active menus and V_IS_LOGIN. Logout
''' closes the database connection and disables the menus again. Both closing the form and the exit
''' menu go through keluarAplikasi, which closes the database before exiting.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Only arms Timer1 and hides the form. The visible startup and the date-format check happen on
    ''' the first tick, after Load has finished.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Timer1.Enabled = True
            Me.StatusStrip1.Items(0).Text = String.Format("Version {0}", My.Application.Info.Version.ToString) + " Update : " + V_TGL_COMPILE + " | " + My.Application.Info.Copyright
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show("Error on Application Load. Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Acts as a deferred startup step: the timer is switched off first, so this body runs once per
    ''' Load.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Show()
        Me.Focus()

        'check winreg date format
        If Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern <> "dd/MM/yyyy" Then
            ' The comparison is exact, so a culture whose pattern is d/M/yyyy or dd-MM-yyyy fails.
            ' Any check that parses or formats dates as day/month/year depends on this exact
            ' pattern.
            SHOW_WARNING("Format tanggal pada sistem tidak sesuai." & vbNewLine & "Silahkan ubah ke Regional Indonesia atau format dd/MM/yyyy'.")
            ' Closing raises FormClosed, which calls keluarAplikasi, so a wrong date format ends
            ' the whole application rather than just hiding this window.
            Me.Close()
        End If

    End Sub

    Private Sub LogoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoutToolStripMenuItem.Click
        'dispose mdiparent
        If logout() Then Me.IsMdiContainer = False

    End Sub

    ''' <summary>
    ''' Returns True only when no MDI child is open and the database connection was closed. On
    ''' success, enableMenu(False) greys out the session menus and sets V_IS_LOGIN to False.
    ''' </summary>
    Private Function logout() As Boolean
        If (Me.MdiChildren.Length > 0) Then
            MessageBox.Show("Masih ada window yang terbuka.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return False
        End If

        Dim cErr As String = ""
        ' cErr is passed in empty and holds the text shown in the failure message when the close
        ' does not succeed.
        If F_CLOSE_DB(cErr) Then

            'enable menu logout
            enableMenu(False)

            Return True
        Else
            MessageBox.Show("Gagal menutup koneksi DB. Message : " & cErr, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return False
        End If
    End Function

    Private Sub KeluarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeluarToolStripMenuItem.Click
        keluarAplikasi()
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        keluarAplikasi()
    End Sub

    ''' <summary>
    ''' Shared by the exit menu and FormClosed, so the database is closed on both paths before
    ''' Application.Exit.
    ''' </summary>
    Public Sub keluarAplikasi()
        Dim cErr As String = ""
        Try
            If F_CLOSE_DB(cErr) Then
                Application.Exit()
            Else
                'langsung exit
                If MessageBox.Show("Gagal menutup koneksi DB. " & cErr & ". Apakah anda ingin tetap keluar ?", "Konfirmasi", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                    Application.Exit()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error on Menu Keluar. Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub SettingSPTPPN1111DMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingSPTPPN1111DMToolStripMenuItem.Click
        Dim frm As New frmSettingSPT
        ' frmSettingSPT takes a Boolean through its own ShowDialog overload. This item passes
        ' True, while the delete-SPT item passes False.
        frm.ShowDialog(True)
        ' Runs whatever the dialog returned, so the SPT-dependent menus are refreshed from
        ' V_ID_SPT_OPEN after any change made in the settings dialog.
        enableMenu(True)
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub ProfilWajibPajakToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfilWajibPajakToolStripMenuItem.Click
        tampilkanFormProfile()
    End Sub

    Private Sub tampilkanFormProfile()
        Dim frm As New frmProfile
        ' The result is kept in a local, so the form can be disposed before the result is checked.
        Dim dRes = frm.ShowDialog()
        frm.Dispose()
        frm = Nothing

        'check dRes
        If dRes = DialogResult.Yes Then
            ' Only a Yes result from the profile form unlocks the full menu set and updates the
            ' caption with V_NMWP.
            enableMenu(True, False)
        End If

    End Sub

    Private Sub KoneksiDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KoneksiDatabaseToolStripMenuItem.Click
        bukaPilihanKoneksi()
    End Sub

    Private Sub bukaPilihanKoneksi()
        Dim IsLoggedIn As Boolean

        ' When a session is active, switching databases is allowed only after the user confirms
        ' and logout succeeds. Either refusal leaves the current session untouched.
        If V_IS_LOGIN Then
            'jika masih login, logout dulu
            If MessageBox.Show("Dengan memilih database lain, session saat ini akan otomatis logout." & vbNewLine & "Apakah ingin logout ?", _
                               "Perhatian", _
                               MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Question, _
                               MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                If Not logout() Then
                    Exit Sub
                End If

                Dim frmDB As New frmDbChoose
                ' A fresh frmDbChoose instance is created and disposed here. The not-logged-in
                ' branch below uses the form's default instance instead.
                IsLoggedIn = (frmDB.ShowDialog = DialogResult.OK)
                If IsLoggedIn Then
                    'enableMenu
                    setMenu()
                End If
                frmDB.Dispose()
                frmDB = Nothing
            End If ' MessageBox
        Else
            IsLoggedIn = (frmDbChoose.ShowDialog = DialogResult.OK)
            If IsLoggedIn Then
                'enableMenu
                setMenu()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs the login dialog after a database was chosen. OK gives the full menus. Yes enables only
    ''' Setting and Logout, then opens the profile form, which can unlock the rest. Any other result
    ''' disables the menus.
    ''' </summary>
    Private Sub setMenu()
        Dim frmL As New frmLogin
        Dim dResL = frmL.ShowDialog()
        frmL.Dispose()
        frmL = Nothing

        If dResL = Windows.Forms.DialogResult.OK Then
            'enableMenu
            enableMenu(True, False)
        ElseIf dResL = Windows.Forms.DialogResult.Yes Then
            'buka form profile
            enableMenu(True, True)
            ' If the profile form returns Yes, tampilkanFormProfile upgrades the partial menu from
            ' the previous line to the full set.
            tampilkanFormProfile()
        Else
            'disableMenu
            enableMenu(False, False)
        End If
    End Sub

    ''' <summary>
    ''' inp turns the menus on or off. When noProfile is True, only Setting and Logout change and
    ''' the caption is left as it was.
    ''' </summary>
    Private Sub enableMenu(ByVal inp As Boolean, Optional ByVal noProfile As Boolean = False)
        If Not noProfile Then
            'jika tidak ada profil wp, hanya menu tertentu yang bisa dibuka
            Me.Text = "e-SPT Pajak Pertambahan Nilai 1111 DM [Wajib Pajak : " & V_NMWP & "]"

            SettingToolStripMenuItem.Enabled = inp
            SettingSPTPPN1111DMToolStripMenuItem.Enabled = inp
            InputDataToolStripMenuItem.Enabled = inp
            ToolsToolStripMenuItem.Enabled = inp
            SPTToolStripMenuItem.Enabled = inp
            LogoutToolStripMenuItem.Enabled = inp
        Else
            SettingToolStripMenuItem.Enabled = inp
            LogoutToolStripMenuItem.Enabled = inp
        End If


        '****jika session open SPT ada, maka bisa membuat buat faktur/lampiran/ssp
        If Not V_ID_SPT_OPEN = Nothing Or inp = False Then
            ' These three items change only when an SPT is open (V_ID_SPT_OPEN is not Nothing) or
            ' when disabling. So enableMenu(True) with no SPT open leaves them in their current
            ' state.
            LampiranToolStripMenuItem.Enabled = inp
            IndukSPT1111DMToolStripMenuItem.Enabled = inp
            SuratSetoranPajakToolStripMenuItem.Enabled = inp
        End If

        ' In the code shown, this is the only place V_IS_LOGIN is set. bukaPilihanKoneksi reads it
        ' to decide whether to log out first.
        V_IS_LOGIN = inp
    End Sub

    Private Sub SPTNonTransaksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SPTNonTransaksiToolStripMenuItem.Click
        Dim frm As New frmPostingNull
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub InformasiAplikasiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformasiAplikasiToolStripMenuItem.Click
        Dim frm As New frmInfo
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub SettingNilaiPersenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingNilaiPersenToolStripMenuItem.Click
        Dim frm As New frmPersen
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub BuatSPTPPN1111DMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuatSPTPPN1111DMToolStripMenuItem.Click
        Dim frm As New frmPosting
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub FakturPajakToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FakturPajakToolStripMenuItem1.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim frmchild As New frmImportFaktur
        ' If a child with this form's Name is already open, focusChild brings it forward and the
        ' new instance is never shown. Otherwise the new instance becomes a child. With zero
        ' children, focusChild also returns False.
        If Me.MdiChildren.Length > 0 And focusChild(frmchild.Name) Then
            'do nothing
        Else
            frmchild.MdiParent = Me
            frmchild.Show()
        End If
    End Sub

    Private Sub GantiPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GantiPasswordToolStripMenuItem.Click
        Dim frm As New frmPassword
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub BuatCSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuatCSVToolStripMenuItem.Click
        Dim frm As New frmCreateCSV
        ' One form serves three export items. The string passed to its ShowDialog overload
        ' ("createCSV", "eksporFaktur" or "eksporFaktur1111") selects the mode.
        frm.ShowDialog("createCSV")
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub FakturPajakToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FakturPajakToolStripMenuItem2.Click
        Dim frm As New frmCreateCSV
        frm.ShowDialog("eksporFaktur")
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub FakturPajakLampiranAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FakturPajakLampiranAToolStripMenuItem.Click
        Dim frm As New frmCreateCSV
        frm.ShowDialog("eksporFaktur1111")
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub FakturVATRefundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FakturVATRefundToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim frmchild As New frmImportVAT
        If Me.MdiChildren.Length > 0 And focusChild(frmchild.Name) Then
            'do nothing
        Else
            frmchild.MdiParent = Me
            frmchild.Show()
        End If
    End Sub

    Private Sub NomorFakturToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NomorFakturToolStripMenuItem.Click
        Dim frm As New frmRefFaktur
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub LampiranInduk1111ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LampiranInduk1111ToolStripMenuItem.Click
        Dim frm As New frmRefVAT
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub TambahUsernameToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TambahUsernameToolStripMenuItem.Click
        Dim frm As New frmTambahUser
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Function focusChild(ByVal frmName As String) As Boolean
        Dim isMatch As Boolean = False

        ' Walks children in MdiChildren order and focuses only the first whose Name matches. An
        ' empty array skips the loop and returns False.
        For i As Integer = 1 To Me.MdiChildren.Length
            If Me.MdiChildren(i - 1).Name = frmName Then
                Me.MdiChildren(i - 1).Focus()
                isMatch = True
                Exit For
            End If
        Next

        Return isMatch
    End Function

    Private Sub PajakKeluaranToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PajakKeluaranToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim d As New frmDaftarFaktur
        d.MdiParent = Me
        ' There is no focusChild check here, so each click opens another list window. The PK and
        ' PM items share frmDaftarFaktur and differ only in the code passed to Show.
        d.Show("PK")
    End Sub

    Private Sub FakturPajakToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FakturPajakToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim d As New frmDaftarFaktur
        d.MdiParent = Me
        d.Show("PM")
    End Sub

    Private Sub Lampiran1111ADMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lampiran1111ADMToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim d As New frmLampDaftar
        d.MdiParent = Me
        ' The A and R items share frmLampDaftar and differ only in the code passed to its Show
        ' overload.
        d.Show("A")
    End Sub

    Private Sub Lampiran1111RDMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lampiran1111RDMToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim d As New frmLampDaftar
        d.MdiParent = Me
        d.Show("R")
    End Sub

    Private Sub IndukSPT1111DMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndukSPT1111DMToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim frm As New frmInduk
        If Me.MdiChildren.Length > 0 And focusChild(frm.Name) Then
            'do nothing
        Else
            frm.MdiParent = Me
            frm.Show()
        End If
    End Sub

    Private Sub SSPPPNYangTelahDibayarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSPPPNYangTelahDibayarToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim d As New frmInputSSP
        d.MdiParent = Me
        ' The three SSP items share frmInputSSP. They pass "1", "2" or "3" as the first argument,
        ' with False and "-1" in every case, and open a new window on each click.
        d.Show("1", False, "-1")
    End Sub

    Private Sub SSPPPnBMYangTelahDibayarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSPPPnBMYangTelahDibayarToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim d As New frmInputSSP
        d.MdiParent = Me
        d.Show("2", False, "-1")
    End Sub

    Private Sub SSPAtasKegiatanMembangunSendiriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSPAtasKegiatanMembangunSendiriToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim d As New frmInputSSP
        d.MdiParent = Me
        d.Show("3", False, "-1")
    End Sub

    Private Sub DaftarSuratSetoranPajakToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaftarSuratSetoranPajakToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim frmchild As New frmDaftarSSP
        If Me.MdiChildren.Length > 0 And focusChild(frmchild.Name) Then
            'do nothing
        Else
            frmchild.MdiParent = Me
            frmchild.Show()
        End If
    End Sub

    Private Sub HapusSPTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HapusSPTToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If

        'tampilkan form setting dlu
        Dim fSet As New frmSettingSPT
        fSet.ShowDialog(False)
        ' With no SPT open any more, the SPT menus go off; the rest stay on.
        If V_ID_SPT_OPEN = Nothing Then
            ' enableMenu(True) alone would skip the SPT items because V_ID_SPT_OPEN is Nothing.
            ' Calling it with False first is what actually turns those items off before the rest
            ' are re-enabled.
            enableMenu(False)
            enableMenu(True)
        End If
        fSet.Dispose()
        fSet = Nothing
    End Sub

    Private Sub CetakSPTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CetakSPTToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If

        Dim frmchild As New frmPrintForm
        If Me.MdiChildren.Length > 0 And focusChild(frmchild.Name) Then
            'do nothing
        Else
            frmchild.MdiParent = Me
            frmchild.Show()
        End If
    End Sub

    Private Sub LawanTransaksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LawanTransaksiToolStripMenuItem.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim frmchild As New frmImportPartner
        If Me.MdiChildren.Length > 0 And focusChild(frmchild.Name) Then
            'do nothing
        Else
            frmchild.MdiParent = Me
            frmchild.Show()
        End If
    End Sub

    Private Sub LawanTransaksiToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LawanTransaksiToolStripMenuItem1.Click
        If Not Me.IsMdiContainer Then
            Me.IsMdiContainer = True
        End If
        Dim frmchild As New frmListPartner
        If Me.MdiChildren.Length > 0 And focusChild(frmchild.Name) Then
            'do nothing
        Else
            frmchild.MdiParent = Me
            frmchild.Show()
        End If
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ' A new common instance is created on each click only to call openHelp.
        Dim frmCommon As New common
        frmCommon.openHelp("")
    End Sub
End Class
