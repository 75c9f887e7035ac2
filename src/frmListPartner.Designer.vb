<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListPartner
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lbJudul = New System.Windows.Forms.Label
        Me.dg = New System.Windows.Forms.DataGridView
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.npwp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nama = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.alamat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.kdPos = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.telp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.jnsWP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.npwp_partner = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.npwp_or_tin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btTambahNPWP = New System.Windows.Forms.Button
        Me.btTambahPaspor = New System.Windows.Forms.Button
        Me.btUbah = New System.Windows.Forms.Button
        Me.btKeluar = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbJudul
        '
        Me.lbJudul.AutoSize = True
        Me.lbJudul.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJudul.Location = New System.Drawing.Point(8, 9)
        Me.lbJudul.Name = "lbJudul"
        Me.lbJudul.Size = New System.Drawing.Size(170, 16)
        Me.lbJudul.TabIndex = 0
        Me.lbJudul.Text = "Daftar Lawan Transaksi"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.npwp, Me.nama, Me.alamat, Me.kdPos, Me.telp, Me.jnsWP, Me.npwp_partner, Me.npwp_or_tin})
        Me.dg.Location = New System.Drawing.Point(8, 32)
        Me.dg.MultiSelect = False
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(740, 340)
        Me.dg.TabIndex = 1
        '
        'no
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.no.DefaultCellStyle = DataGridViewCellStyle1
        Me.no.HeaderText = "No."
        Me.no.Name = "no"
        Me.no.Width = 30
        '
        'npwp
        '
        Me.npwp.HeaderText = "NPWP / No. Paspor"
        Me.npwp.Name = "npwp"
        Me.npwp.Width = 130
        '
        'nama
        '
        Me.nama.HeaderText = "Nama"
        Me.nama.Name = "nama"
        Me.nama.Width = 180
        '
        'alamat
        '
        Me.alamat.HeaderText = "Alamat"
        Me.alamat.Name = "alamat"
        Me.alamat.Width = 180
        '
        'kdPos
        '
        Me.kdPos.HeaderText = "Kode Pos"
        Me.kdPos.Name = "kdPos"
        Me.kdPos.Width = 60
        '
        'telp
        '
        Me.telp.HeaderText = "Telepon"
        Me.telp.Name = "telp"
        Me.telp.Width = 80
        '
        'jnsWP
        '
        Me.jnsWP.HeaderText = "Jenis Lawan Transaksi"
        Me.jnsWP.Name = "jnsWP"
        Me.jnsWP.Width = 90
        '
        'npwp_partner
        '
        Me.npwp_partner.HeaderText = "npwp_partner"
        Me.npwp_partner.Name = "npwp_partner"
        Me.npwp_partner.Visible = False
        '
        'npwp_or_tin
        '
        Me.npwp_or_tin.HeaderText = "npwp_or_tin"
        Me.npwp_or_tin.Name = "npwp_or_tin"
        Me.npwp_or_tin.Visible = False
        '
        'btTambahNPWP
        '
        Me.btTambahNPWP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btTambahNPWP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btTambahNPWP.Location = New System.Drawing.Point(346, 380)
        Me.btTambahNPWP.Name = "btTambahNPWP"
        Me.btTambahNPWP.Size = New System.Drawing.Size(90, 23)
        Me.btTambahNPWP.TabIndex = 2
        Me.btTambahNPWP.Text = "Tambah &NPWP"
        Me.btTambahNPWP.UseVisualStyleBackColor = True
        '
        'btTambahPaspor
        '
        Me.btTambahPaspor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btTambahPaspor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btTambahPaspor.Location = New System.Drawing.Point(438, 380)
        Me.btTambahPaspor.Name = "btTambahPaspor"
        Me.btTambahPaspor.Size = New System.Drawing.Size(90, 23)
        Me.btTambahPaspor.TabIndex = 3
        Me.btTambahPaspor.Text = "Tambah &Paspor"
        Me.btTambahPaspor.UseVisualStyleBackColor = True
        '
        'btUbah
        '
        Me.btUbah.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btUbah.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUbah.Location = New System.Drawing.Point(530, 380)
        Me.btUbah.Name = "btUbah"
        Me.btUbah.Size = New System.Drawing.Size(70, 23)
        Me.btUbah.TabIndex = 4
        Me.btUbah.Text = "&Ubah"
        Me.btUbah.UseVisualStyleBackColor = True
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(602, 380)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(70, 23)
        Me.btKeluar.TabIndex = 5
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Location = New System.Drawing.Point(674, 380)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(74, 23)
        Me.btHelp.TabIndex = 6
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'frmListPartner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(756, 412)
        Me.Controls.Add(Me.lbJudul)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.btTambahNPWP)
        Me.Controls.Add(Me.btTambahPaspor)
        Me.Controls.Add(Me.btUbah)
        Me.Controls.Add(Me.btKeluar)
        Me.Controls.Add(Me.btHelp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmListPartner"
        Me.Text = "Referensi Lawan Transaksi"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbJudul As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents alamat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdPos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jnsWP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwp_partner As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwp_or_tin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btTambahNPWP As System.Windows.Forms.Button
    Friend WithEvents btTambahPaspor As System.Windows.Forms.Button
    Friend WithEvents btUbah As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
End Class
