<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateCSV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateCSV))
        Me.cbMs2 = New System.Windows.Forms.ComboBox()
        Me.cbMs1 = New System.Windows.Forms.ComboBox()
        Me.txRev = New System.Windows.Forms.TextBox()
        Me.txTh = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnTrans2 = New System.Windows.Forms.Panel()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.pnTrans2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbMs2
        '
        Me.cbMs2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMs2.FormattingEnabled = True
        Me.cbMs2.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "Apr", "Mei", "Jun", "Jul", "Agu", "Sep", "Okt", "Nov", "Des"})
        Me.cbMs2.Location = New System.Drawing.Point(190, 8)
        Me.cbMs2.Name = "cbMs2"
        Me.cbMs2.Size = New System.Drawing.Size(61, 21)
        Me.cbMs2.TabIndex = 1
        '
        'cbMs1
        '
        Me.cbMs1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMs1.FormattingEnabled = True
        Me.cbMs1.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "Apr", "Mei", "Jun", "Jul", "Agu", "Sep", "Okt", "Nov", "Des"})
        Me.cbMs1.Location = New System.Drawing.Point(123, 8)
        Me.cbMs1.Name = "cbMs1"
        Me.cbMs1.Size = New System.Drawing.Size(61, 21)
        Me.cbMs1.TabIndex = 0
        '
        'txRev
        '
        Me.txRev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txRev.Location = New System.Drawing.Point(123, 55)
        Me.txRev.MaxLength = 2
        Me.txRev.Name = "txRev"
        Me.txRev.Size = New System.Drawing.Size(21, 21)
        Me.txRev.TabIndex = 3
        Me.txRev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txTh
        '
        Me.txTh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txTh.Location = New System.Drawing.Point(123, 32)
        Me.txTh.MaxLength = 4
        Me.txTh.Name = "txTh"
        Me.txTh.Size = New System.Drawing.Size(42, 21)
        Me.txTh.TabIndex = 2
        Me.txTh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Pembetulan ke"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Tahun Pajak"
        '
        'btnSimpan
        '
        Me.btnSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSimpan.Image = Global.eSPT._1111DM.My.Resources.Resources.Save_16x16
        Me.btnSimpan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSimpan.Location = New System.Drawing.Point(112, 130)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btnSimpan.TabIndex = 4
        Me.btnSimpan.Text = "&Simpan"
        Me.btnSimpan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Masa Pajak"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(193, 130)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Keluar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnTrans2
        '
        Me.pnTrans2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnTrans2.Controls.Add(Me.cbMs2)
        Me.pnTrans2.Controls.Add(Me.cbMs1)
        Me.pnTrans2.Controls.Add(Me.txRev)
        Me.pnTrans2.Controls.Add(Me.txTh)
        Me.pnTrans2.Controls.Add(Me.Label10)
        Me.pnTrans2.Controls.Add(Me.Label7)
        Me.pnTrans2.Controls.Add(Me.Label5)
        Me.pnTrans2.Location = New System.Drawing.Point(3, 5)
        Me.pnTrans2.Name = "pnTrans2"
        Me.pnTrans2.Size = New System.Drawing.Size(265, 91)
        Me.pnTrans2.TabIndex = 7
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(3, 101)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(265, 23)
        Me.pb1.TabIndex = 8
        '
        'frmCreateCSV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 159)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pnTrans2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCreateCSV"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lapor Data"
        Me.pnTrans2.ResumeLayout(False)
        Me.pnTrans2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbMs2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbMs1 As System.Windows.Forms.ComboBox
    Friend WithEvents txRev As System.Windows.Forms.TextBox
    Friend WithEvents txTh As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnTrans2 As System.Windows.Forms.Panel
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
End Class
