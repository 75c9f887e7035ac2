<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRefFaktur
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNoFaktur = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNoPaspor = New System.Windows.Forms.TextBox
        Me.btSimpan = New System.Windows.Forms.Button
        Me.btKeluar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(330, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nomor Seri Faktur Pajak Berikutnya"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(210, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Lawan Transaksi ber-NPWP"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoFaktur
        '
        Me.txtNoFaktur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoFaktur.Location = New System.Drawing.Point(228, 42)
        Me.txtNoFaktur.MaxLength = 8
        Me.txtNoFaktur.Name = "txtNoFaktur"
        Me.txtNoFaktur.Size = New System.Drawing.Size(114, 21)
        Me.txtNoFaktur.TabIndex = 2
        Me.txtNoFaktur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(210, 21)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Lawan Transaksi dengan Nomor Paspor"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoPaspor
        '
        Me.txtNoPaspor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoPaspor.Location = New System.Drawing.Point(228, 70)
        Me.txtNoPaspor.MaxLength = 8
        Me.txtNoPaspor.Name = "txtNoPaspor"
        Me.txtNoPaspor.Size = New System.Drawing.Size(114, 21)
        Me.txtNoPaspor.TabIndex = 4
        Me.txtNoPaspor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btSimpan
        '
        Me.btSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSimpan.Location = New System.Drawing.Point(148, 106)
        Me.btSimpan.Name = "btSimpan"
        Me.btSimpan.Size = New System.Drawing.Size(94, 23)
        Me.btSimpan.TabIndex = 5
        Me.btSimpan.Text = "&Simpan"
        '
        'btKeluar
        '
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(248, 106)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(94, 23)
        Me.btKeluar.TabIndex = 6
        Me.btKeluar.Text = "&Keluar"
        '
        'frmRefFaktur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btKeluar
        Me.ClientSize = New System.Drawing.Size(356, 141)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNoFaktur)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNoPaspor)
        Me.Controls.Add(Me.btSimpan)
        Me.Controls.Add(Me.btKeluar)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRefFaktur"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Referensi Nomor Faktur"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNoFaktur As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNoPaspor As System.Windows.Forms.TextBox
    Friend WithEvents btSimpan As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
End Class
