<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPickWP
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCari = New System.Windows.Forms.TextBox
        Me.btCari = New System.Windows.Forms.Button
        Me.dg = New System.Windows.Forms.DataGridView
        Me.npwp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nama = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.alamat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.kode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btPilih = New System.Windows.Forms.Button
        Me.btBatal = New System.Windows.Forms.Button
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nama Lawan Transaksi"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCari
        '
        Me.txtCari.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCari.Location = New System.Drawing.Point(148, 12)
        Me.txtCari.MaxLength = 50
        Me.txtCari.Name = "txtCari"
        Me.txtCari.Size = New System.Drawing.Size(300, 21)
        Me.txtCari.TabIndex = 1
        '
        'btCari
        '
        Me.btCari.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCari.Location = New System.Drawing.Point(454, 11)
        Me.btCari.Name = "btCari"
        Me.btCari.Size = New System.Drawing.Size(94, 23)
        Me.btCari.TabIndex = 2
        Me.btCari.Text = "&Cari"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.npwp, Me.nama, Me.alamat, Me.kode})
        Me.dg.Location = New System.Drawing.Point(12, 42)
        Me.dg.MultiSelect = False
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(536, 250)
        Me.dg.TabIndex = 3
        '
        'npwp
        '
        Me.npwp.HeaderText = "N.P.W.P"
        Me.npwp.Name = "npwp"
        Me.npwp.ReadOnly = True
        Me.npwp.Width = 130
        '
        'nama
        '
        Me.nama.HeaderText = "Nama"
        Me.nama.Name = "nama"
        Me.nama.ReadOnly = True
        Me.nama.Width = 200
        '
        'alamat
        '
        Me.alamat.HeaderText = "Alamat"
        Me.alamat.Name = "alamat"
        Me.alamat.ReadOnly = True
        Me.alamat.Width = 200
        '
        'kode
        '
        Me.kode.HeaderText = "kode"
        Me.kode.Name = "kode"
        Me.kode.ReadOnly = True
        Me.kode.Visible = False
        '
        'btPilih
        '
        Me.btPilih.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPilih.Location = New System.Drawing.Point(354, 300)
        Me.btPilih.Name = "btPilih"
        Me.btPilih.Size = New System.Drawing.Size(94, 23)
        Me.btPilih.TabIndex = 4
        Me.btPilih.Text = "&Pilih"
        '
        'btBatal
        '
        Me.btBatal.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btBatal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBatal.Location = New System.Drawing.Point(454, 300)
        Me.btBatal.Name = "btBatal"
        Me.btBatal.Size = New System.Drawing.Size(94, 23)
        Me.btBatal.TabIndex = 5
        Me.btBatal.Text = "&Batal"
        '
        'frmPickWP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btBatal
        Me.ClientSize = New System.Drawing.Size(560, 335)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCari)
        Me.Controls.Add(Me.btCari)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.btPilih)
        Me.Controls.Add(Me.btBatal)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPickWP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pilih Lawan Transaksi"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCari As System.Windows.Forms.TextBox
    Friend WithEvents btCari As System.Windows.Forms.Button
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents npwp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents alamat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btPilih As System.Windows.Forms.Button
    Friend WithEvents btBatal As System.Windows.Forms.Button
End Class
