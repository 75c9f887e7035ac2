<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportFaktur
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportFaktur))
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.th_bk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txPath = New System.Windows.Forms.TextBox()
        Me.th_pjk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ms_pjk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dok_ganti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tgl_dok2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dpp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tgl_dok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ppn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btKeluar = New System.Windows.Forms.Button()
        Me.ppnbm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btHelp = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgErr = New System.Windows.Forms.DataGridView()
        Me.noErr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.baris_ke = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.errMsg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kd_dok2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jns_trans = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.no_dok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pkpm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgLoad = New System.Windows.Forms.DataGridView()
        Me.id_trans = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nm_trans = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_trans_dtl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nm_dtl_trans = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jns_dok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nm_dok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tin_or_npwp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.npwp_tin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nama = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kd_dok1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btBrowse = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btImport = New System.Windows.Forms.Button()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgErr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'th_bk
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.th_bk.DefaultCellStyle = DataGridViewCellStyle1
        Me.th_bk.HeaderText = "Tahun Buku"
        Me.th_bk.Name = "th_bk"
        Me.th_bk.Width = 50
        '
        'txPath
        '
        Me.txPath.BackColor = System.Drawing.Color.LightYellow
        Me.txPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPath.Location = New System.Drawing.Point(96, 10)
        Me.txPath.Name = "txPath"
        Me.txPath.ReadOnly = True
        Me.txPath.Size = New System.Drawing.Size(456, 21)
        Me.txPath.TabIndex = 7
        '
        'th_pjk
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.th_pjk.DefaultCellStyle = DataGridViewCellStyle2
        Me.th_pjk.HeaderText = "Tahun Pajak"
        Me.th_pjk.Name = "th_pjk"
        Me.th_pjk.Width = 40
        '
        'rev
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.rev.DefaultCellStyle = DataGridViewCellStyle3
        Me.rev.HeaderText = "Rev."
        Me.rev.Name = "rev"
        Me.rev.Width = 30
        '
        'ms_pjk
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ms_pjk.DefaultCellStyle = DataGridViewCellStyle4
        Me.ms_pjk.HeaderText = "Masa Pajak"
        Me.ms_pjk.Name = "ms_pjk"
        Me.ms_pjk.Width = 50
        '
        'dok_ganti
        '
        Me.dok_ganti.HeaderText = "No. Dok. yg Diganti/diretur"
        Me.dok_ganti.Name = "dok_ganti"
        '
        'tgl_dok2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.tgl_dok2.DefaultCellStyle = DataGridViewCellStyle5
        Me.tgl_dok2.HeaderText = "Tgl. SSP"
        Me.tgl_dok2.Name = "tgl_dok2"
        Me.tgl_dok2.Width = 80
        '
        'dpp
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dpp.DefaultCellStyle = DataGridViewCellStyle6
        Me.dpp.HeaderText = "DPP"
        Me.dpp.Name = "dpp"
        '
        'tgl_dok
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.tgl_dok.DefaultCellStyle = DataGridViewCellStyle7
        Me.tgl_dok.HeaderText = "Tgl. Dokumen"
        Me.tgl_dok.Name = "tgl_dok"
        Me.tgl_dok.Width = 80
        '
        'ppn
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ppn.DefaultCellStyle = DataGridViewCellStyle8
        Me.ppn.HeaderText = "PPN"
        Me.ppn.Name = "ppn"
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(609, 493)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btKeluar.TabIndex = 10
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'ppnbm
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ppnbm.DefaultCellStyle = DataGridViewCellStyle9
        Me.ppnbm.HeaderText = "PPnBM"
        Me.ppnbm.Name = "ppnbm"
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = CType(resources.GetObject("btHelp.Image"), System.Drawing.Image)
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(685, 493)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 11
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dgErr)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 298)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(755, 189)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Daftar Hasil Load yang Salah"
        '
        'dgErr
        '
        Me.dgErr.AllowUserToAddRows = False
        Me.dgErr.AllowUserToDeleteRows = False
        Me.dgErr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgErr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgErr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.noErr, Me.baris_ke, Me.errMsg})
        Me.dgErr.Location = New System.Drawing.Point(0, 20)
        Me.dgErr.Name = "dgErr"
        Me.dgErr.RowHeadersVisible = False
        Me.dgErr.Size = New System.Drawing.Size(755, 169)
        Me.dgErr.TabIndex = 4
        '
        'noErr
        '
        Me.noErr.HeaderText = "No."
        Me.noErr.Name = "noErr"
        Me.noErr.Width = 30
        '
        'baris_ke
        '
        Me.baris_ke.HeaderText = "Baris Ke-"
        Me.baris_ke.Name = "baris_ke"
        Me.baris_ke.Width = 80
        '
        'errMsg
        '
        Me.errMsg.HeaderText = "Deskripsi Kesalahan"
        Me.errMsg.Name = "errMsg"
        Me.errMsg.Width = 550
        '
        'kd_dok2
        '
        Me.kd_dok2.HeaderText = "kd_dok2"
        Me.kd_dok2.Name = "kd_dok2"
        Me.kd_dok2.Visible = False
        '
        'jns_trans
        '
        Me.jns_trans.HeaderText = "jns_trans"
        Me.jns_trans.Name = "jns_trans"
        Me.jns_trans.Visible = False
        '
        'no_dok
        '
        Me.no_dok.HeaderText = "Nomor Dokumen"
        Me.no_dok.Name = "no_dok"
        '
        'no
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.no.DefaultCellStyle = DataGridViewCellStyle10
        Me.no.HeaderText = "No."
        Me.no.Name = "no"
        Me.no.Width = 30
        '
        'pkpm
        '
        Me.pkpm.HeaderText = "Kode Pajak"
        Me.pkpm.Name = "pkpm"
        Me.pkpm.Width = 40
        '
        'dgLoad
        '
        Me.dgLoad.AllowUserToAddRows = False
        Me.dgLoad.AllowUserToDeleteRows = False
        Me.dgLoad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLoad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLoad.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.jns_trans, Me.pkpm, Me.id_trans, Me.nm_trans, Me.id_trans_dtl, Me.nm_dtl_trans, Me.jns_dok, Me.nm_dok, Me.tin_or_npwp, Me.npwp_tin, Me.nama, Me.kd_dok1, Me.no_dok, Me.kd_dok2, Me.dok_ganti, Me.tgl_dok, Me.tgl_dok2, Me.ms_pjk, Me.th_pjk, Me.th_bk, Me.rev, Me.dpp, Me.ppn, Me.ppnbm})
        Me.dgLoad.Location = New System.Drawing.Point(0, 20)
        Me.dgLoad.Name = "dgLoad"
        Me.dgLoad.RowHeadersVisible = False
        Me.dgLoad.Size = New System.Drawing.Size(755, 235)
        Me.dgLoad.TabIndex = 4
        '
        'id_trans
        '
        Me.id_trans.HeaderText = "id_trans"
        Me.id_trans.Name = "id_trans"
        Me.id_trans.Visible = False
        '
        'nm_trans
        '
        Me.nm_trans.HeaderText = "Kode Transaksi"
        Me.nm_trans.Name = "nm_trans"
        '
        'id_trans_dtl
        '
        Me.id_trans_dtl.HeaderText = "id_trans_dtl"
        Me.id_trans_dtl.Name = "id_trans_dtl"
        Me.id_trans_dtl.Visible = False
        '
        'nm_dtl_trans
        '
        Me.nm_dtl_trans.HeaderText = "Kode Status"
        Me.nm_dtl_trans.Name = "nm_dtl_trans"
        '
        'jns_dok
        '
        Me.jns_dok.HeaderText = "jns_dok"
        Me.jns_dok.Name = "jns_dok"
        Me.jns_dok.Visible = False
        '
        'nm_dok
        '
        Me.nm_dok.HeaderText = "Kode Dokumen"
        Me.nm_dok.Name = "nm_dok"
        '
        'tin_or_npwp
        '
        Me.tin_or_npwp.HeaderText = "tin_or_npwp"
        Me.tin_or_npwp.Name = "tin_or_npwp"
        Me.tin_or_npwp.Visible = False
        '
        'npwp_tin
        '
        Me.npwp_tin.HeaderText = "NPWP / No. Paspor"
        Me.npwp_tin.Name = "npwp_tin"
        '
        'nama
        '
        Me.nama.HeaderText = "Lawan Transaksi"
        Me.nama.Name = "nama"
        '
        'kd_dok1
        '
        Me.kd_dok1.HeaderText = "kd_dok1"
        Me.kd_dok1.Name = "kd_dok1"
        Me.kd_dok1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dgLoad)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 37)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(755, 255)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Daftar Hasil Load yang Valid"
        '
        'btBrowse
        '
        Me.btBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBrowse.Location = New System.Drawing.Point(558, 10)
        Me.btBrowse.Name = "btBrowse"
        Me.btBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btBrowse.TabIndex = 6
        Me.btBrowse.Text = "Browse File"
        Me.btBrowse.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Lokasi File CSV"
        '
        'btImport
        '
        Me.btImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btImport.Image = CType(resources.GetObject("btImport.Image"), System.Drawing.Image)
        Me.btImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btImport.Location = New System.Drawing.Point(532, 493)
        Me.btImport.Name = "btImport"
        Me.btImport.Size = New System.Drawing.Size(75, 23)
        Me.btImport.TabIndex = 9
        Me.btImport.Text = "&Import"
        Me.btImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btImport.UseVisualStyleBackColor = True
        '
        'pb1
        '
        Me.pb1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb1.Location = New System.Drawing.Point(5, 492)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(521, 23)
        Me.pb1.TabIndex = 14
        '
        'frmImportFaktur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btKeluar
        Me.ClientSize = New System.Drawing.Size(764, 527)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.txPath)
        Me.Controls.Add(Me.btKeluar)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btBrowse)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btImport)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportFaktur"
        Me.Text = "Import Data Faktur Pajak"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgErr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgLoad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents th_bk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txPath As System.Windows.Forms.TextBox
    Friend WithEvents th_pjk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ms_pjk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dok_ganti As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tgl_dok2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tgl_dok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ppn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents ppnbm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgErr As System.Windows.Forms.DataGridView
    Friend WithEvents noErr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents baris_ke As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents errMsg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kd_dok2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jns_trans As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents no_dok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pkpm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgLoad As System.Windows.Forms.DataGridView
    Friend WithEvents id_trans As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nm_trans As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_trans_dtl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nm_dtl_trans As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jns_dok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nm_dok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tin_or_npwp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwp_tin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kd_dok1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btBrowse As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btImport As System.Windows.Forms.Button
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar

End Class
