<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KoneksiDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.KeluarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InputDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PajakKeluaranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FakturPajakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.SPTNonTransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuatSPTPPN1111DMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProfilWajibPajakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingSPTPPN1111DMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndukSPT1111DMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LampiranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Lampiran1111ADMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Lampiran1111RDMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.SuratSetoranPajakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DaftarSuratSetoranPajakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.SSPPPNYangTelahDibayarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SSPPPnBMYangTelahDibayarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SSPAtasKegiatanMembangunSendiriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.HapusSPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CetakSPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuatCSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.TambahUsernameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GantiPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.EksportDataFakturToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FakturPajakToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.FakturPajakLampiranAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FakturPajakToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FakturVATRefundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LawanTransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.ReferensiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NomorFakturToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LawanTransaksiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LampiranInduk1111ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingNilaiPersenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.InformasiAplikasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramToolStripMenuItem, Me.InputDataToolStripMenuItem, Me.SettingToolStripMenuItem, Me.SPTToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ToolStripMenuItem8})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(703, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ProgramToolStripMenuItem
        '
        Me.ProgramToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KoneksiDatabaseToolStripMenuItem, Me.LogoutToolStripMenuItem, Me.ToolStripMenuItem1, Me.KeluarToolStripMenuItem})
        Me.ProgramToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgramToolStripMenuItem.Image = My.Resources.Resources.computer16
        Me.ProgramToolStripMenuItem.Name = "ProgramToolStripMenuItem"
        Me.ProgramToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.ProgramToolStripMenuItem.Text = "&Program"
        '
        'KoneksiDatabaseToolStripMenuItem
        '
        Me.KoneksiDatabaseToolStripMenuItem.Name = "KoneksiDatabaseToolStripMenuItem"
        Me.KoneksiDatabaseToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.KoneksiDatabaseToolStripMenuItem.Text = "Koneksi &Database"
        '
        'LogoutToolStripMenuItem
        '
        Me.LogoutToolStripMenuItem.Enabled = False
        Me.LogoutToolStripMenuItem.Image = CType(resources.GetObject("LogoutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LogoutToolStripMenuItem.Name = "LogoutToolStripMenuItem"
        Me.LogoutToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.LogoutToolStripMenuItem.Text = "&Logout"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(169, 6)
        '
        'KeluarToolStripMenuItem
        '
        Me.KeluarToolStripMenuItem.Image = CType(resources.GetObject("KeluarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KeluarToolStripMenuItem.Name = "KeluarToolStripMenuItem"
        Me.KeluarToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.KeluarToolStripMenuItem.Text = "&Keluar Aplikasi"
        '
        'InputDataToolStripMenuItem
        '
        Me.InputDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PajakKeluaranToolStripMenuItem, Me.FakturPajakToolStripMenuItem, Me.ToolStripMenuItem2, Me.SPTNonTransaksiToolStripMenuItem, Me.BuatSPTPPN1111DMToolStripMenuItem})
        Me.InputDataToolStripMenuItem.Enabled = False
        Me.InputDataToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputDataToolStripMenuItem.Image = My.Resources.Resources.edit16
        Me.InputDataToolStripMenuItem.Name = "InputDataToolStripMenuItem"
        Me.InputDataToolStripMenuItem.Size = New System.Drawing.Size(94, 20)
        Me.InputDataToolStripMenuItem.Text = "&Input Data"
        '
        'PajakKeluaranToolStripMenuItem
        '
        Me.PajakKeluaranToolStripMenuItem.Name = "PajakKeluaranToolStripMenuItem"
        Me.PajakKeluaranToolStripMenuItem.Size = New System.Drawing.Size(333, 22)
        Me.PajakKeluaranToolStripMenuItem.Text = "Pajak &Keluaran"
        '
        'FakturPajakToolStripMenuItem
        '
        Me.FakturPajakToolStripMenuItem.Name = "FakturPajakToolStripMenuItem"
        Me.FakturPajakToolStripMenuItem.Size = New System.Drawing.Size(333, 22)
        Me.FakturPajakToolStripMenuItem.Text = "Daftar Pengembalian BKP Dan Pembatalan JKP"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(330, 6)
        '
        'SPTNonTransaksiToolStripMenuItem
        '
        Me.SPTNonTransaksiToolStripMenuItem.Name = "SPTNonTransaksiToolStripMenuItem"
        Me.SPTNonTransaksiToolStripMenuItem.Size = New System.Drawing.Size(333, 22)
        Me.SPTNonTransaksiToolStripMenuItem.Text = "SPT &Tanpa Rincian Faktur"
        '
        'BuatSPTPPN1111DMToolStripMenuItem
        '
        Me.BuatSPTPPN1111DMToolStripMenuItem.Name = "BuatSPTPPN1111DMToolStripMenuItem"
        Me.BuatSPTPPN1111DMToolStripMenuItem.Size = New System.Drawing.Size(333, 22)
        Me.BuatSPTPPN1111DMToolStripMenuItem.Text = "Buat &SPT PPN 1111 DM"
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfilWajibPajakToolStripMenuItem, Me.SettingSPTPPN1111DMToolStripMenuItem})
        Me.SettingToolStripMenuItem.Enabled = False
        Me.SettingToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingToolStripMenuItem.Image = My.Resources.Resources.application16
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        Me.SettingToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.SettingToolStripMenuItem.Text = "Se&tting"
        '
        'ProfilWajibPajakToolStripMenuItem
        '
        Me.ProfilWajibPajakToolStripMenuItem.Image = CType(resources.GetObject("ProfilWajibPajakToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProfilWajibPajakToolStripMenuItem.Name = "ProfilWajibPajakToolStripMenuItem"
        Me.ProfilWajibPajakToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ProfilWajibPajakToolStripMenuItem.Text = "Profil &Wajib Pajak"
        '
        'SettingSPTPPN1111DMToolStripMenuItem
        '
        Me.SettingSPTPPN1111DMToolStripMenuItem.Enabled = False
        Me.SettingSPTPPN1111DMToolStripMenuItem.Image = CType(resources.GetObject("SettingSPTPPN1111DMToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingSPTPPN1111DMToolStripMenuItem.Name = "SettingSPTPPN1111DMToolStripMenuItem"
        Me.SettingSPTPPN1111DMToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SettingSPTPPN1111DMToolStripMenuItem.Text = "&Setting SPT PPN 1111 DM"
        '
        'SPTToolStripMenuItem
        '
        Me.SPTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndukSPT1111DMToolStripMenuItem, Me.LampiranToolStripMenuItem, Me.ToolStripMenuItem3, Me.SuratSetoranPajakToolStripMenuItem, Me.ToolStripMenuItem4, Me.HapusSPTToolStripMenuItem, Me.CetakSPTToolStripMenuItem, Me.BuatCSVToolStripMenuItem})
        Me.SPTToolStripMenuItem.Enabled = False
        Me.SPTToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SPTToolStripMenuItem.Image = My.Resources.Resources.documents16
        Me.SPTToolStripMenuItem.Name = "SPTToolStripMenuItem"
        Me.SPTToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.SPTToolStripMenuItem.Text = "&SPT"
        '
        'IndukSPT1111DMToolStripMenuItem
        '
        Me.IndukSPT1111DMToolStripMenuItem.Enabled = False
        Me.IndukSPT1111DMToolStripMenuItem.Name = "IndukSPT1111DMToolStripMenuItem"
        Me.IndukSPT1111DMToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.IndukSPT1111DMToolStripMenuItem.Text = "&Induk SPT 1111 DM"
        '
        'LampiranToolStripMenuItem
        '
        Me.LampiranToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Lampiran1111ADMToolStripMenuItem, Me.Lampiran1111RDMToolStripMenuItem})
        Me.LampiranToolStripMenuItem.Enabled = False
        Me.LampiranToolStripMenuItem.Name = "LampiranToolStripMenuItem"
        Me.LampiranToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.LampiranToolStripMenuItem.Text = "&Lampiran SPT 1111 DM"
        '
        'Lampiran1111ADMToolStripMenuItem
        '
        Me.Lampiran1111ADMToolStripMenuItem.Name = "Lampiran1111ADMToolStripMenuItem"
        Me.Lampiran1111ADMToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.Lampiran1111ADMToolStripMenuItem.Text = "Lampiran 1111 A DM"
        '
        'Lampiran1111RDMToolStripMenuItem
        '
        Me.Lampiran1111RDMToolStripMenuItem.Name = "Lampiran1111RDMToolStripMenuItem"
        Me.Lampiran1111RDMToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.Lampiran1111RDMToolStripMenuItem.Text = "Lampiran 1111 R DM"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(200, 6)
        '
        'SuratSetoranPajakToolStripMenuItem
        '
        Me.SuratSetoranPajakToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaftarSuratSetoranPajakToolStripMenuItem, Me.ToolStripMenuItem7, Me.SSPPPNYangTelahDibayarToolStripMenuItem, Me.SSPPPnBMYangTelahDibayarToolStripMenuItem, Me.SSPAtasKegiatanMembangunSendiriToolStripMenuItem})
        Me.SuratSetoranPajakToolStripMenuItem.Enabled = False
        Me.SuratSetoranPajakToolStripMenuItem.Name = "SuratSetoranPajakToolStripMenuItem"
        Me.SuratSetoranPajakToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.SuratSetoranPajakToolStripMenuItem.Text = "&Surat Setoran Pajak"
        '
        'DaftarSuratSetoranPajakToolStripMenuItem
        '
        Me.DaftarSuratSetoranPajakToolStripMenuItem.Image = CType(resources.GetObject("DaftarSuratSetoranPajakToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DaftarSuratSetoranPajakToolStripMenuItem.Name = "DaftarSuratSetoranPajakToolStripMenuItem"
        Me.DaftarSuratSetoranPajakToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.DaftarSuratSetoranPajakToolStripMenuItem.Text = "Daftar Surat Setoran Pajak"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(286, 6)
        '
        'SSPPPNYangTelahDibayarToolStripMenuItem
        '
        Me.SSPPPNYangTelahDibayarToolStripMenuItem.Name = "SSPPPNYangTelahDibayarToolStripMenuItem"
        Me.SSPPPNYangTelahDibayarToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.SSPPPNYangTelahDibayarToolStripMenuItem.Text = "SSP PPN Yang Telah Dibayar"
        '
        'SSPPPnBMYangTelahDibayarToolStripMenuItem
        '
        Me.SSPPPnBMYangTelahDibayarToolStripMenuItem.Name = "SSPPPnBMYangTelahDibayarToolStripMenuItem"
        Me.SSPPPnBMYangTelahDibayarToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.SSPPPnBMYangTelahDibayarToolStripMenuItem.Text = "SSP PPnBM Yang Telah Dibayar"
        '
        'SSPAtasKegiatanMembangunSendiriToolStripMenuItem
        '
        Me.SSPAtasKegiatanMembangunSendiriToolStripMenuItem.Name = "SSPAtasKegiatanMembangunSendiriToolStripMenuItem"
        Me.SSPAtasKegiatanMembangunSendiriToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.SSPAtasKegiatanMembangunSendiriToolStripMenuItem.Text = "SSP Atas Kegiatan Membangun Sendiri"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(200, 6)
        '
        'HapusSPTToolStripMenuItem
        '
        Me.HapusSPTToolStripMenuItem.Image = CType(resources.GetObject("HapusSPTToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HapusSPTToolStripMenuItem.Name = "HapusSPTToolStripMenuItem"
        Me.HapusSPTToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HapusSPTToolStripMenuItem.Text = "&Hapus SPT"
        '
        'CetakSPTToolStripMenuItem
        '
        Me.CetakSPTToolStripMenuItem.Image = CType(resources.GetObject("CetakSPTToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CetakSPTToolStripMenuItem.Name = "CetakSPTToolStripMenuItem"
        Me.CetakSPTToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.CetakSPTToolStripMenuItem.Text = "&Cetak SPT"
        '
        'BuatCSVToolStripMenuItem
        '
        Me.BuatCSVToolStripMenuItem.Image = CType(resources.GetObject("BuatCSVToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BuatCSVToolStripMenuItem.Name = "BuatCSVToolStripMenuItem"
        Me.BuatCSVToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.BuatCSVToolStripMenuItem.Text = "Buat CS&V"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem10, Me.ToolStripMenuItem5, Me.EksportDataFakturToolStripMenuItem, Me.IToolStripMenuItem, Me.ToolStripMenuItem6, Me.ReferensiToolStripMenuItem, Me.ToolStripMenuItem9, Me.InformasiAplikasiToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Enabled = False
        Me.ToolsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolsToolStripMenuItem.Image = My.Resources.Resources.configure16
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.ToolsToolStripMenuItem.Text = "T&ools"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TambahUsernameToolStripMenuItem, Me.GantiPasswordToolStripMenuItem})
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(172, 22)
        Me.ToolStripMenuItem10.Text = "Username"
        '
        'TambahUsernameToolStripMenuItem
        '
        Me.TambahUsernameToolStripMenuItem.Image = My.Resources.Resources.Add_16x16
        Me.TambahUsernameToolStripMenuItem.Name = "TambahUsernameToolStripMenuItem"
        Me.TambahUsernameToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.TambahUsernameToolStripMenuItem.Text = "&Tambah Username"
        '
        'GantiPasswordToolStripMenuItem
        '
        Me.GantiPasswordToolStripMenuItem.Image = CType(resources.GetObject("GantiPasswordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GantiPasswordToolStripMenuItem.Name = "GantiPasswordToolStripMenuItem"
        Me.GantiPasswordToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.GantiPasswordToolStripMenuItem.Text = "Ganti &Password"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(169, 6)
        '
        'EksportDataFakturToolStripMenuItem
        '
        Me.EksportDataFakturToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FakturPajakToolStripMenuItem2, Me.FakturPajakLampiranAToolStripMenuItem})
        Me.EksportDataFakturToolStripMenuItem.Image = CType(resources.GetObject("EksportDataFakturToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EksportDataFakturToolStripMenuItem.Name = "EksportDataFakturToolStripMenuItem"
        Me.EksportDataFakturToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.EksportDataFakturToolStripMenuItem.Text = "&Eksport Data"
        '
        'FakturPajakToolStripMenuItem2
        '
        Me.FakturPajakToolStripMenuItem2.Name = "FakturPajakToolStripMenuItem2"
        Me.FakturPajakToolStripMenuItem2.Size = New System.Drawing.Size(241, 22)
        Me.FakturPajakToolStripMenuItem2.Text = "Faktur Pajak"
        '
        'FakturPajakLampiranAToolStripMenuItem
        '
        Me.FakturPajakLampiranAToolStripMenuItem.Name = "FakturPajakLampiranAToolStripMenuItem"
        Me.FakturPajakLampiranAToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.FakturPajakLampiranAToolStripMenuItem.Text = "Faktur Pajak Lampiran A dan R"
        '
        'IToolStripMenuItem
        '
        Me.IToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FakturPajakToolStripMenuItem1, Me.FakturVATRefundToolStripMenuItem, Me.LawanTransaksiToolStripMenuItem})
        Me.IToolStripMenuItem.Image = CType(resources.GetObject("IToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IToolStripMenuItem.Name = "IToolStripMenuItem"
        Me.IToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.IToolStripMenuItem.Text = "&Import Data"
        '
        'FakturPajakToolStripMenuItem1
        '
        Me.FakturPajakToolStripMenuItem1.Name = "FakturPajakToolStripMenuItem1"
        Me.FakturPajakToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.FakturPajakToolStripMenuItem1.Text = "&Faktur Pajak"
        '
        'FakturVATRefundToolStripMenuItem
        '
        Me.FakturVATRefundToolStripMenuItem.Name = "FakturVATRefundToolStripMenuItem"
        Me.FakturVATRefundToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.FakturVATRefundToolStripMenuItem.Text = "Faktur Pajak &Khusus"
        '
        'LawanTransaksiToolStripMenuItem
        '
        Me.LawanTransaksiToolStripMenuItem.Name = "LawanTransaksiToolStripMenuItem"
        Me.LawanTransaksiToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.LawanTransaksiToolStripMenuItem.Text = "&Lawan Transaksi"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(169, 6)
        '
        'ReferensiToolStripMenuItem
        '
        Me.ReferensiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NomorFakturToolStripMenuItem, Me.LawanTransaksiToolStripMenuItem1, Me.LampiranInduk1111ToolStripMenuItem, Me.SettingNilaiPersenToolStripMenuItem})
        Me.ReferensiToolStripMenuItem.Name = "ReferensiToolStripMenuItem"
        Me.ReferensiToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ReferensiToolStripMenuItem.Text = "&Referensi"
        '
        'NomorFakturToolStripMenuItem
        '
        Me.NomorFakturToolStripMenuItem.Name = "NomorFakturToolStripMenuItem"
        Me.NomorFakturToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.NomorFakturToolStripMenuItem.Text = "Nomor &Faktur"
        '
        'LawanTransaksiToolStripMenuItem1
        '
        Me.LawanTransaksiToolStripMenuItem1.Name = "LawanTransaksiToolStripMenuItem1"
        Me.LawanTransaksiToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.LawanTransaksiToolStripMenuItem1.Text = "&Lawan Transaksi"
        '
        'LampiranInduk1111ToolStripMenuItem
        '
        Me.LampiranInduk1111ToolStripMenuItem.Name = "LampiranInduk1111ToolStripMenuItem"
        Me.LampiranInduk1111ToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.LampiranInduk1111ToolStripMenuItem.Text = "Batasan VAT Refund"
        '
        'SettingNilaiPersenToolStripMenuItem
        '
        Me.SettingNilaiPersenToolStripMenuItem.Name = "SettingNilaiPersenToolStripMenuItem"
        Me.SettingNilaiPersenToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.SettingNilaiPersenToolStripMenuItem.Text = "Setting &Nilai Persen"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(169, 6)
        '
        'InformasiAplikasiToolStripMenuItem
        '
        Me.InformasiAplikasiToolStripMenuItem.Image = CType(resources.GetObject("InformasiAplikasiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InformasiAplikasiToolStripMenuItem.Name = "InformasiAplikasiToolStripMenuItem"
        Me.InformasiAplikasiToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.InformasiAplikasiToolStripMenuItem.Text = "Informasi &Aplikasi"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem8.Text = "?"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 470)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(703, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(153, 17)
        Me.ToolStripStatusLabel1.Text = "Aplikasi SPT PPN 1111 DM"
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.espt_pasti
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(703, 492)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "e-SPT Pajak Pertambahan Nilai 1111 DM"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KoneksiDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KeluarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents InputDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PajakKeluaranToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FakturPajakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SPTNonTransaksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfilWajibPajakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingSPTPPN1111DMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndukSPT1111DMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LampiranToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lampiran1111ADMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lampiran1111RDMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SuratSetoranPajakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HapusSPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CetakSPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuatCSVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EksportDataFakturToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InformasiAplikasiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents DaftarSuratSetoranPajakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SSPPPNYangTelahDibayarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SSPPPnBMYangTelahDibayarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SSPAtasKegiatanMembangunSendiriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuatSPTPPN1111DMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FakturPajakToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FakturVATRefundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LawanTransaksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReferensiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LawanTransaksiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LampiranInduk1111ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomorFakturToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingNilaiPersenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TambahUsernameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GantiPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FakturPajakToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FakturPajakLampiranAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
