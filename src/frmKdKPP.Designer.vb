<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKdKPP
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
        Me.lbNPWP = New System.Windows.Forms.Label
        Me.txtKppNPWP = New System.Windows.Forms.TextBox
        Me.txtCabNPWP = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbNPPKP = New System.Windows.Forms.Label
        Me.txtKppNPPKP = New System.Windows.Forms.TextBox
        Me.txtCabNPPKP = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSimpan = New System.Windows.Forms.Button
        Me.btnBatal = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "NPWP"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbNPWP
        '
        Me.lbNPWP.Location = New System.Drawing.Point(78, 38)
        Me.lbNPWP.Name = "lbNPWP"
        Me.lbNPWP.Size = New System.Drawing.Size(90, 21)
        Me.lbNPWP.TabIndex = 1
        Me.lbNPWP.Text = "..."
        Me.lbNPWP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKppNPWP
        '
        Me.txtKppNPWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKppNPWP.Location = New System.Drawing.Point(172, 38)
        Me.txtKppNPWP.MaxLength = 3
        Me.txtKppNPWP.Name = "txtKppNPWP"
        Me.txtKppNPWP.Size = New System.Drawing.Size(40, 21)
        Me.txtKppNPWP.TabIndex = 2
        Me.txtKppNPWP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCabNPWP
        '
        Me.txtCabNPWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCabNPWP.Location = New System.Drawing.Point(218, 38)
        Me.txtCabNPWP.MaxLength = 3
        Me.txtCabNPWP.Name = "txtCabNPWP"
        Me.txtCabNPWP.Size = New System.Drawing.Size(40, 21)
        Me.txtCabNPWP.TabIndex = 3
        Me.txtCabNPWP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 21)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "NPPKP"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbNPPKP
        '
        Me.lbNPPKP.Location = New System.Drawing.Point(78, 66)
        Me.lbNPPKP.Name = "lbNPPKP"
        Me.lbNPPKP.Size = New System.Drawing.Size(90, 21)
        Me.lbNPPKP.TabIndex = 5
        Me.lbNPPKP.Text = "..."
        Me.lbNPPKP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKppNPPKP
        '
        Me.txtKppNPPKP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKppNPPKP.Location = New System.Drawing.Point(172, 66)
        Me.txtKppNPPKP.MaxLength = 3
        Me.txtKppNPPKP.Name = "txtKppNPPKP"
        Me.txtKppNPPKP.Size = New System.Drawing.Size(40, 21)
        Me.txtKppNPPKP.TabIndex = 6
        Me.txtKppNPPKP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCabNPPKP
        '
        Me.txtCabNPPKP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCabNPPKP.Location = New System.Drawing.Point(218, 66)
        Me.txtCabNPPKP.MaxLength = 3
        Me.txtCabNPPKP.Name = "txtCabNPPKP"
        Me.txtCabNPPKP.Size = New System.Drawing.Size(40, 21)
        Me.txtCabNPPKP.TabIndex = 7
        Me.txtCabNPPKP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 21)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Kode KPP dan Kode Cabang"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSimpan
        '
        Me.btnSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSimpan.Location = New System.Drawing.Point(64, 102)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(94, 23)
        Me.btnSimpan.TabIndex = 9
        Me.btnSimpan.Text = "&Simpan"
        '
        'btnBatal
        '
        Me.btnBatal.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnBatal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBatal.Location = New System.Drawing.Point(164, 102)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(94, 23)
        Me.btnBatal.TabIndex = 10
        Me.btnBatal.Text = "&Batal"
        '
        'frmKdKPP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnBatal
        Me.ClientSize = New System.Drawing.Size(274, 137)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbNPWP)
        Me.Controls.Add(Me.txtKppNPWP)
        Me.Controls.Add(Me.txtCabNPWP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbNPPKP)
        Me.Controls.Add(Me.txtKppNPPKP)
        Me.Controls.Add(Me.txtCabNPPKP)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnBatal)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKdKPP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ubah Kode KPP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbNPWP As System.Windows.Forms.Label
    Friend WithEvents txtKppNPWP As System.Windows.Forms.TextBox
    Friend WithEvents txtCabNPWP As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbNPPKP As System.Windows.Forms.Label
    Friend WithEvents txtKppNPPKP As System.Windows.Forms.TextBox
    Friend WithEvents txtCabNPPKP As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBatal As System.Windows.Forms.Button
End Class
