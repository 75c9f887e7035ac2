<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPersen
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txPrsnJs = New System.Windows.Forms.TextBox
        Me.txPrsnBrng = New System.Windows.Forms.TextBox
        Me.cmbKU = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbKu = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbPU = New System.Windows.Forms.CheckBox
        Me.btnSimpan = New System.Windows.Forms.Button
        Me.btnUbah = New System.Windows.Forms.Button
        Me.btnKeluar = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.txPrsnJs)
        Me.Panel1.Controls.Add(Me.txPrsnBrng)
        Me.Panel1.Controls.Add(Me.cmbKU)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cbKu)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cbPU)
        Me.Panel1.Location = New System.Drawing.Point(3, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(380, 111)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(23, 67)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 1)
        Me.Panel2.TabIndex = 8
        '
        'txPrsnJs
        '
        Me.txPrsnJs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPrsnJs.Enabled = False
        Me.txPrsnJs.Location = New System.Drawing.Point(302, 74)
        Me.txPrsnJs.MaxLength = 3
        Me.txPrsnJs.Name = "txPrsnJs"
        Me.txPrsnJs.Size = New System.Drawing.Size(38, 21)
        Me.txPrsnJs.TabIndex = 7
        Me.txPrsnJs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txPrsnBrng
        '
        Me.txPrsnBrng.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPrsnBrng.Enabled = False
        Me.txPrsnBrng.Location = New System.Drawing.Point(130, 74)
        Me.txPrsnBrng.MaxLength = 3
        Me.txPrsnBrng.Name = "txPrsnBrng"
        Me.txPrsnBrng.Size = New System.Drawing.Size(38, 21)
        Me.txPrsnBrng.TabIndex = 6
        Me.txPrsnBrng.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbKU
        '
        Me.cmbKU.Enabled = False
        Me.cmbKU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbKU.FormattingEnabled = True
        Me.cmbKU.Items.AddRange(New Object() {"Penyerahan Kendaraan Bermotor Bekas Secara Eceran", "Penyerahan Emas Perhiasan Secara Eceran"})
        Me.cmbKU.Location = New System.Drawing.Point(18, 31)
        Me.cmbKU.Name = "cmbKU"
        Me.cmbKU.Size = New System.Drawing.Size(345, 21)
        Me.cmbKU.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(199, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Penyerahan Jasa :"
        '
        'cbKu
        '
        Me.cbKu.AutoSize = True
        Me.cbKu.Enabled = False
        Me.cbKu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbKu.Location = New System.Drawing.Point(202, 8)
        Me.cbKu.Name = "cbKu"
        Me.cbKu.Size = New System.Drawing.Size(161, 17)
        Me.cbKu.TabIndex = 2
        Me.cbKu.Text = "Berdasarkan Kegiatan Usaha"
        Me.cbKu.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Penyerahan Barang :"
        '
        'cbPU
        '
        Me.cbPU.AutoSize = True
        Me.cbPU.Enabled = False
        Me.cbPU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPU.Location = New System.Drawing.Point(18, 8)
        Me.cbPU.Name = "cbPU"
        Me.cbPU.Size = New System.Drawing.Size(169, 17)
        Me.cbPU.TabIndex = 1
        Me.cbPU.Text = "Berdasarkan Peredaran Usaha"
        Me.cbPU.UseVisualStyleBackColor = True
        '
        'btnSimpan
        '
        Me.btnSimpan.Enabled = False
        Me.btnSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSimpan.Location = New System.Drawing.Point(146, 122)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btnSimpan.TabIndex = 2
        Me.btnSimpan.Text = "Simpan"
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btnUbah
        '
        Me.btnUbah.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUbah.Location = New System.Drawing.Point(227, 122)
        Me.btnUbah.Name = "btnUbah"
        Me.btnUbah.Size = New System.Drawing.Size(75, 23)
        Me.btnUbah.TabIndex = 3
        Me.btnUbah.Text = "Ubah"
        Me.btnUbah.UseVisualStyleBackColor = True
        '
        'btnKeluar
        '
        Me.btnKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKeluar.Location = New System.Drawing.Point(308, 122)
        Me.btnKeluar.Name = "btnKeluar"
        Me.btnKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btnKeluar.TabIndex = 4
        Me.btnKeluar.Text = "Keluar"
        Me.btnKeluar.UseVisualStyleBackColor = True
        '
        'frmPersen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 148)
        Me.Controls.Add(Me.btnKeluar)
        Me.Controls.Add(Me.btnUbah)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPersen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Persentase Pedoman Penghitungan Pengkreditan Pajak Masukan"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbPU As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbKu As System.Windows.Forms.CheckBox
    Friend WithEvents cmbKU As System.Windows.Forms.ComboBox
    Friend WithEvents txPrsnBrng As System.Windows.Forms.TextBox
    Friend WithEvents txPrsnJs As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnUbah As System.Windows.Forms.Button
    Friend WithEvents btnKeluar As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
