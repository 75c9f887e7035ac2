<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportPartner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportPartner))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.noErr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txPath = New System.Windows.Forms.TextBox
        Me.dgErr = New System.Windows.Forms.DataGridView
        Me.baris_ke = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.errMsg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.jnsWP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btHelp = New System.Windows.Forms.Button
        Me.btKeluar = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.npwp_or_tin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.kdPos = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgLoad = New System.Windows.Forms.DataGridView
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.npwp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nama = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.alamat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.telp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btBrowse = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btImport = New System.Windows.Forms.Button
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        CType(Me.dgErr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'noErr
        '
        Me.noErr.HeaderText = "No."
        Me.noErr.Name = "noErr"
        Me.noErr.Width = 30
        '
        'txPath
        '
        Me.txPath.BackColor = System.Drawing.Color.LightYellow
        Me.txPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPath.Location = New System.Drawing.Point(214, 12)
        Me.txPath.Name = "txPath"
        Me.txPath.ReadOnly = True
        Me.txPath.Size = New System.Drawing.Size(456, 21)
        Me.txPath.TabIndex = 7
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
        Me.dgErr.Size = New System.Drawing.Size(750, 169)
        Me.dgErr.TabIndex = 4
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
        Me.errMsg.Width = 500
        '
        'jnsWP
        '
        Me.jnsWP.HeaderText = "Jenis Lawan Transaksi"
        Me.jnsWP.Name = "jnsWP"
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = CType(resources.GetObject("btHelp.Image"), System.Drawing.Image)
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(679, 493)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 11
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(603, 493)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btKeluar.TabIndex = 10
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dgErr)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 298)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(750, 189)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Daftar Hasil Load yang Salah"
        '
        'npwp_or_tin
        '
        Me.npwp_or_tin.HeaderText = "npwp_or_tin"
        Me.npwp_or_tin.Name = "npwp_or_tin"
        Me.npwp_or_tin.Visible = False
        '
        'kdPos
        '
        Me.kdPos.HeaderText = "Kode Pos"
        Me.kdPos.Name = "kdPos"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dgLoad)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 37)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(750, 255)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Daftar Hasil Load yang Valid"
        '
        'dgLoad
        '
        Me.dgLoad.AllowUserToAddRows = False
        Me.dgLoad.AllowUserToDeleteRows = False
        Me.dgLoad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLoad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLoad.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.npwp, Me.nama, Me.alamat, Me.telp, Me.kdPos, Me.npwp_or_tin, Me.jnsWP})
        Me.dgLoad.Location = New System.Drawing.Point(0, 20)
        Me.dgLoad.Name = "dgLoad"
        Me.dgLoad.RowHeadersVisible = False
        Me.dgLoad.Size = New System.Drawing.Size(750, 235)
        Me.dgLoad.TabIndex = 4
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
        '
        'nama
        '
        Me.nama.HeaderText = "Nama"
        Me.nama.Name = "nama"
        '
        'alamat
        '
        Me.alamat.HeaderText = "Alamat"
        Me.alamat.Name = "alamat"
        '
        'telp
        '
        Me.telp.HeaderText = "Telepon"
        Me.telp.Name = "telp"
        '
        'btBrowse
        '
        Me.btBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBrowse.Location = New System.Drawing.Point(676, 12)
        Me.btBrowse.Name = "btBrowse"
        Me.btBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btBrowse.TabIndex = 6
        Me.btBrowse.Text = "Browse File"
        Me.btBrowse.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(131, 20)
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
        Me.btImport.Location = New System.Drawing.Point(526, 493)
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
        Me.pb1.Location = New System.Drawing.Point(4, 492)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(516, 23)
        Me.pb1.TabIndex = 14
        '
        'ComboBox1
        '
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Import dari CSV", "Import dari Database 1107"})
        Me.ComboBox1.Location = New System.Drawing.Point(9, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(113, 21)
        Me.ComboBox1.TabIndex = 15
        '
        'frmImportPartner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(759, 527)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.txPath)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btKeluar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btBrowse)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btImport)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportPartner"
        Me.Text = "Import Data Lawan Transaksi"
        CType(Me.dgErr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgLoad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents noErr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txPath As System.Windows.Forms.TextBox
    Friend WithEvents dgErr As System.Windows.Forms.DataGridView
    Friend WithEvents baris_ke As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents errMsg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jnsWP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents npwp_or_tin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdPos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgLoad As System.Windows.Forms.DataGridView
    Friend WithEvents no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents alamat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btBrowse As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btImport As System.Windows.Forms.Button
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
End Class
