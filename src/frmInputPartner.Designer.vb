<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputPartner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputPartner))
        Me.cbJnsWP = New System.Windows.Forms.ComboBox()
        Me.btSimpan = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtAlamat = New System.Windows.Forms.TextBox()
        Me.txtNMWP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbNpwpTin = New System.Windows.Forms.Label()
        Me.txtNPWP = New System.Windows.Forms.MaskedTextBox()
        Me.txtTin = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'cbJnsWP
        '
        Me.cbJnsWP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbJnsWP.FormattingEnabled = True
        Me.cbJnsWP.Location = New System.Drawing.Point(104, 83)
        Me.cbJnsWP.Name = "cbJnsWP"
        Me.cbJnsWP.Size = New System.Drawing.Size(286, 21)
        Me.cbJnsWP.TabIndex = 2
        Me.cbJnsWP.Visible = False
        '
        'btSimpan
        '
        Me.btSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSimpan.Image = CType(resources.GetObject("btSimpan.Image"), System.Drawing.Image)
        Me.btSimpan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSimpan.Location = New System.Drawing.Point(315, 127)
        Me.btSimpan.Name = "btSimpan"
        Me.btSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btSimpan.TabIndex = 5
        Me.btSimpan.Text = "Simpan"
        Me.btSimpan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSimpan.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(16, 111)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(374, 1)
        Me.Panel1.TabIndex = 15
        '
        'txtAlamat
        '
        Me.txtAlamat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlamat.Location = New System.Drawing.Point(104, 59)
        Me.txtAlamat.MaxLength = 255
        Me.txtAlamat.Name = "txtAlamat"
        Me.txtAlamat.Size = New System.Drawing.Size(286, 21)
        Me.txtAlamat.TabIndex = 1
        '
        'txtNMWP
        '
        Me.txtNMWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNMWP.Location = New System.Drawing.Point(104, 36)
        Me.txtNMWP.MaxLength = 50
        Me.txtNMWP.Name = "txtNMWP"
        Me.txtNMWP.Size = New System.Drawing.Size(286, 21)
        Me.txtNMWP.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Alamat"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Jenis Partner"
        Me.Label5.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Nama"
        '
        'lbNpwpTin
        '
        Me.lbNpwpTin.AutoSize = True
        Me.lbNpwpTin.Location = New System.Drawing.Point(13, 21)
        Me.lbNpwpTin.Name = "lbNpwpTin"
        Me.lbNpwpTin.Size = New System.Drawing.Size(48, 13)
        Me.lbNpwpTin.TabIndex = 12
        Me.lbNpwpTin.Text = "N.P.W.P"
        '
        'txtNPWP
        '
        Me.txtNPWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNPWP.Location = New System.Drawing.Point(104, 13)
        Me.txtNPWP.Mask = "00\.000\.000\.0-000\.000"
        Me.txtNPWP.Name = "txtNPWP"
        Me.txtNPWP.ReadOnly = True
        Me.txtNPWP.Size = New System.Drawing.Size(128, 21)
        Me.txtNPWP.TabIndex = 4
        '
        'txtTin
        '
        Me.txtTin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTin.Location = New System.Drawing.Point(104, 13)
        Me.txtTin.MaxLength = 50
        Me.txtTin.Name = "txtTin"
        Me.txtTin.ReadOnly = True
        Me.txtTin.Size = New System.Drawing.Size(128, 21)
        Me.txtTin.TabIndex = 20
        Me.txtTin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmInputPartner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 165)
        Me.Controls.Add(Me.cbJnsWP)
        Me.Controls.Add(Me.btSimpan)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtAlamat)
        Me.Controls.Add(Me.txtNMWP)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbNpwpTin)
        Me.Controls.Add(Me.txtNPWP)
        Me.Controls.Add(Me.txtTin)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputPartner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Data Lawan Transaksi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbJnsWP As System.Windows.Forms.ComboBox
    Friend WithEvents btSimpan As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents txtNMWP As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbNpwpTin As System.Windows.Forms.Label
    Friend WithEvents txtNPWP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtTin As System.Windows.Forms.TextBox
End Class
