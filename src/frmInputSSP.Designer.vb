<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputSSP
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
        Me.lbJudul = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtKdMAP = New System.Windows.Forms.TextBox
        Me.txtKdJnsByr = New System.Windows.Forms.TextBox
        Me.txtNTPN = New System.Windows.Forms.TextBox
        Me.txtJumBayar = New System.Windows.Forms.TextBox
        Me.dtTglSetor = New System.Windows.Forms.DateTimePicker
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btSimpan = New System.Windows.Forms.Button
        Me.btBatal = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbJudul
        '
        Me.lbJudul.AutoSize = True
        Me.lbJudul.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJudul.Location = New System.Drawing.Point(13, 12)
        Me.lbJudul.Name = "lbJudul"
        Me.lbJudul.Size = New System.Drawing.Size(180, 16)
        Me.lbJudul.TabIndex = 0
        Me.lbJudul.Text = "SSP PPN Yang Telah Dibayar"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Kode Akun Pajak"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Kode Jenis Setoran"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "NTPN"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Jumlah Pembayaran"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Tanggal Setor"
        '
        'txtKdMAP
        '
        Me.txtKdMAP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKdMAP.Location = New System.Drawing.Point(130, 42)
        Me.txtKdMAP.MaxLength = 6
        Me.txtKdMAP.Name = "txtKdMAP"
        Me.txtKdMAP.Size = New System.Drawing.Size(70, 21)
        Me.txtKdMAP.TabIndex = 6
        '
        'txtKdJnsByr
        '
        Me.txtKdJnsByr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKdJnsByr.Location = New System.Drawing.Point(130, 65)
        Me.txtKdJnsByr.MaxLength = 3
        Me.txtKdJnsByr.Name = "txtKdJnsByr"
        Me.txtKdJnsByr.Size = New System.Drawing.Size(40, 21)
        Me.txtKdJnsByr.TabIndex = 7
        '
        'txtNTPN
        '
        Me.txtNTPN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNTPN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNTPN.Location = New System.Drawing.Point(130, 88)
        Me.txtNTPN.MaxLength = 16
        Me.txtNTPN.Name = "txtNTPN"
        Me.txtNTPN.Size = New System.Drawing.Size(150, 21)
        Me.txtNTPN.TabIndex = 8
        '
        'txtJumBayar
        '
        Me.txtJumBayar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJumBayar.Location = New System.Drawing.Point(130, 111)
        Me.txtJumBayar.MaxLength = 20
        Me.txtJumBayar.Name = "txtJumBayar"
        Me.txtJumBayar.Size = New System.Drawing.Size(150, 21)
        Me.txtJumBayar.TabIndex = 9
        Me.txtJumBayar.Text = "0"
        Me.txtJumBayar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtTglSetor
        '
        Me.dtTglSetor.CustomFormat = "dd/MM/yyyy"
        Me.dtTglSetor.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTglSetor.Location = New System.Drawing.Point(130, 134)
        Me.dtTglSetor.Name = "dtTglSetor"
        Me.dtTglSetor.Size = New System.Drawing.Size(100, 21)
        Me.dtTglSetor.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(16, 166)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(264, 1)
        Me.Panel1.TabIndex = 11
        '
        'btSimpan
        '
        Me.btSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSimpan.Location = New System.Drawing.Point(124, 176)
        Me.btSimpan.Name = "btSimpan"
        Me.btSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btSimpan.TabIndex = 12
        Me.btSimpan.Text = "&Simpan"
        Me.btSimpan.UseVisualStyleBackColor = True
        '
        'btBatal
        '
        Me.btBatal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBatal.Location = New System.Drawing.Point(205, 176)
        Me.btBatal.Name = "btBatal"
        Me.btBatal.Size = New System.Drawing.Size(75, 23)
        Me.btBatal.TabIndex = 13
        Me.btBatal.Text = "&Batal"
        Me.btBatal.UseVisualStyleBackColor = True
        '
        'frmInputSSP
        '
        Me.AcceptButton = Me.btSimpan
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(296, 210)
        Me.Controls.Add(Me.lbJudul)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtKdMAP)
        Me.Controls.Add(Me.txtKdJnsByr)
        Me.Controls.Add(Me.txtNTPN)
        Me.Controls.Add(Me.txtJumBayar)
        Me.Controls.Add(Me.dtTglSetor)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btSimpan)
        Me.Controls.Add(Me.btBatal)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputSSP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Surat Setoran Pajak"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbJudul As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtKdMAP As System.Windows.Forms.TextBox
    Friend WithEvents txtKdJnsByr As System.Windows.Forms.TextBox
    Friend WithEvents txtNTPN As System.Windows.Forms.TextBox
    Friend WithEvents txtJumBayar As System.Windows.Forms.TextBox
    Friend WithEvents dtTglSetor As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btSimpan As System.Windows.Forms.Button
    Friend WithEvents btBatal As System.Windows.Forms.Button
End Class
