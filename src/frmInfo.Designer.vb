<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfo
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
        Me.lbNama = New System.Windows.Forms.Label
        Me.lbVersi = New System.Windows.Forms.Label
        Me.lbHakCipta = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbDbFile = New System.Windows.Forms.Label
        Me.OK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbNama
        '
        Me.lbNama.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNama.Location = New System.Drawing.Point(12, 12)
        Me.lbNama.Name = "lbNama"
        Me.lbNama.Size = New System.Drawing.Size(360, 23)
        Me.lbNama.TabIndex = 0
        Me.lbNama.Text = "e-SPT PPN 1111 DM"
        Me.lbNama.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbVersi
        '
        Me.lbVersi.Location = New System.Drawing.Point(12, 38)
        Me.lbVersi.Name = "lbVersi"
        Me.lbVersi.Size = New System.Drawing.Size(360, 20)
        Me.lbVersi.TabIndex = 1
        Me.lbVersi.Text = "Versi"
        Me.lbVersi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbHakCipta
        '
        Me.lbHakCipta.Location = New System.Drawing.Point(12, 60)
        Me.lbHakCipta.Name = "lbHakCipta"
        Me.lbHakCipta.Size = New System.Drawing.Size(360, 20)
        Me.lbHakCipta.TabIndex = 2
        Me.lbHakCipta.Text = "Hak Cipta"
        Me.lbHakCipta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Database"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbDbFile
        '
        Me.lbDbFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbDbFile.Location = New System.Drawing.Point(12, 110)
        Me.lbDbFile.Name = "lbDbFile"
        Me.lbDbFile.Size = New System.Drawing.Size(360, 36)
        Me.lbDbFile.TabIndex = 4
        Me.lbDbFile.Text = "-"
        '
        'OK
        '
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Location = New System.Drawing.Point(278, 158)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(94, 23)
        Me.OK.TabIndex = 5
        Me.OK.Text = "&OK"
        '
        'frmInfo
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OK
        Me.ClientSize = New System.Drawing.Size(384, 193)
        Me.Controls.Add(Me.lbNama)
        Me.Controls.Add(Me.lbVersi)
        Me.Controls.Add(Me.lbHakCipta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbDbFile)
        Me.Controls.Add(Me.OK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informasi Aplikasi"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbNama As System.Windows.Forms.Label
    Friend WithEvents lbVersi As System.Windows.Forms.Label
    Friend WithEvents lbHakCipta As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbDbFile As System.Windows.Forms.Label
    Friend WithEvents OK As System.Windows.Forms.Button
End Class
