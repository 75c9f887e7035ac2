<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDaftarSSP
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lbJudul = New System.Windows.Forms.Label
        Me.dg = New System.Windows.Forms.DataGridView
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.jenis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.kdmap = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.kdJnsByr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ntpn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.jumbayar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tglsetor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idSSP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.jnsSSP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btUbah = New System.Windows.Forms.Button
        Me.btHapus = New System.Windows.Forms.Button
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
        Me.lbJudul.Size = New System.Drawing.Size(186, 16)
        Me.lbJudul.TabIndex = 0
        Me.lbJudul.Text = "Daftar Surat Setoran Pajak"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.jenis, Me.kdmap, Me.kdJnsByr, Me.ntpn, Me.jumbayar, Me.tglsetor, Me.idSSP, Me.jnsSSP})
        Me.dg.Location = New System.Drawing.Point(8, 32)
        Me.dg.MultiSelect = False
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(700, 300)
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
        'jenis
        '
        Me.jenis.HeaderText = "Jenis SSP"
        Me.jenis.Name = "jenis"
        Me.jenis.Width = 150
        '
        'kdmap
        '
        Me.kdmap.HeaderText = "Kode Akun Pajak"
        Me.kdmap.Name = "kdmap"
        Me.kdmap.Width = 80
        '
        'kdJnsByr
        '
        Me.kdJnsByr.HeaderText = "Kode Jenis Setoran"
        Me.kdJnsByr.Name = "kdJnsByr"
        Me.kdJnsByr.Width = 80
        '
        'ntpn
        '
        Me.ntpn.HeaderText = "NTPN"
        Me.ntpn.Name = "ntpn"
        Me.ntpn.Width = 130
        '
        'jumbayar
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.jumbayar.DefaultCellStyle = DataGridViewCellStyle2
        Me.jumbayar.HeaderText = "Jumlah Pembayaran"
        Me.jumbayar.Name = "jumbayar"
        Me.jumbayar.Width = 120
        '
        'tglsetor
        '
        Me.tglsetor.HeaderText = "Tanggal Setor"
        Me.tglsetor.Name = "tglsetor"
        Me.tglsetor.Width = 90
        '
        'idSSP
        '
        Me.idSSP.HeaderText = "id"
        Me.idSSP.Name = "idSSP"
        Me.idSSP.Visible = False
        '
        'jnsSSP
        '
        Me.jnsSSP.HeaderText = "jns_ssp"
        Me.jnsSSP.Name = "jnsSSP"
        Me.jnsSSP.Visible = False
        '
        'btUbah
        '
        Me.btUbah.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btUbah.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUbah.Location = New System.Drawing.Point(402, 340)
        Me.btUbah.Name = "btUbah"
        Me.btUbah.Size = New System.Drawing.Size(75, 23)
        Me.btUbah.TabIndex = 2
        Me.btUbah.Text = "&Ubah"
        Me.btUbah.UseVisualStyleBackColor = True
        '
        'btHapus
        '
        Me.btHapus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHapus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHapus.Location = New System.Drawing.Point(479, 340)
        Me.btHapus.Name = "btHapus"
        Me.btHapus.Size = New System.Drawing.Size(75, 23)
        Me.btHapus.TabIndex = 3
        Me.btHapus.Text = "&Hapus"
        Me.btHapus.UseVisualStyleBackColor = True
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(556, 340)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btKeluar.TabIndex = 4
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Location = New System.Drawing.Point(633, 340)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 5
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'frmDaftarSSP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 372)
        Me.Controls.Add(Me.lbJudul)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.btUbah)
        Me.Controls.Add(Me.btHapus)
        Me.Controls.Add(Me.btKeluar)
        Me.Controls.Add(Me.btHelp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmDaftarSSP"
        Me.Text = "Daftar Surat Setoran Pajak"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbJudul As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jenis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdmap As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdJnsByr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ntpn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jumbayar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tglsetor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idSSP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jnsSSP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btUbah As System.Windows.Forms.Button
    Friend WithEvents btHapus As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
End Class
