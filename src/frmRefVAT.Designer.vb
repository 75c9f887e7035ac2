<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRefVAT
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
        Me.txtVAT = New System.Windows.Forms.TextBox
        Me.btSimpan = New System.Windows.Forms.Button
        Me.btKeluar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PPN Minimal VAT Refund (Rupiah)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVAT
        '
        Me.txtVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAT.Location = New System.Drawing.Point(208, 14)
        Me.txtVAT.MaxLength = 20
        Me.txtVAT.Name = "txtVAT"
        Me.txtVAT.Size = New System.Drawing.Size(134, 21)
        Me.txtVAT.TabIndex = 1
        Me.txtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btSimpan
        '
        Me.btSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSimpan.Location = New System.Drawing.Point(148, 50)
        Me.btSimpan.Name = "btSimpan"
        Me.btSimpan.Size = New System.Drawing.Size(94, 23)
        Me.btSimpan.TabIndex = 2
        Me.btSimpan.Text = "&Simpan"
        '
        'btKeluar
        '
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(248, 50)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(94, 23)
        Me.btKeluar.TabIndex = 3
        Me.btKeluar.Text = "&Keluar"
        '
        'frmRefVAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btKeluar
        Me.ClientSize = New System.Drawing.Size(356, 85)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtVAT)
        Me.Controls.Add(Me.btSimpan)
        Me.Controls.Add(Me.btKeluar)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRefVAT"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Batasan VAT Refund"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVAT As System.Windows.Forms.TextBox
    Friend WithEvents btSimpan As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
End Class
