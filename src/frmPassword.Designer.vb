<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPassword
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
        Me.pwdLama = New System.Windows.Forms.TextBox
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.pwdBaru = New System.Windows.Forms.TextBox
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.pwdKonf = New System.Windows.Forms.TextBox
        Me.OK = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(31, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(220, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Password Lama"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pwdLama
        '
        Me.pwdLama.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pwdLama.Location = New System.Drawing.Point(33, 34)
        Me.pwdLama.Name = "pwdLama"
        Me.pwdLama.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.pwdLama.Size = New System.Drawing.Size(220, 21)
        Me.pwdLama.TabIndex = 1
        '
        'UsernameLabel
        '
        Me.UsernameLabel.Location = New System.Drawing.Point(31, 74)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(220, 23)
        Me.UsernameLabel.TabIndex = 2
        Me.UsernameLabel.Text = "Password Baru"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pwdBaru
        '
        Me.pwdBaru.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pwdBaru.Location = New System.Drawing.Point(33, 94)
        Me.pwdBaru.Name = "pwdBaru"
        Me.pwdBaru.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.pwdBaru.Size = New System.Drawing.Size(220, 21)
        Me.pwdBaru.TabIndex = 3
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Location = New System.Drawing.Point(31, 118)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(220, 23)
        Me.PasswordLabel.TabIndex = 4
        Me.PasswordLabel.Text = "Konfirmasi"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pwdKonf
        '
        Me.pwdKonf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pwdKonf.Location = New System.Drawing.Point(33, 138)
        Me.pwdKonf.Name = "pwdKonf"
        Me.pwdKonf.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.pwdKonf.Size = New System.Drawing.Size(220, 21)
        Me.pwdKonf.TabIndex = 5
        '
        'OK
        '
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Location = New System.Drawing.Point(56, 190)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(94, 23)
        Me.OK.TabIndex = 6
        Me.OK.Text = "&OK"
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel.Location = New System.Drawing.Point(159, 190)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(94, 23)
        Me.Cancel.TabIndex = 7
        Me.Cancel.Text = "&Batal"
        '
        'frmPassword
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(284, 227)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pwdLama)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Controls.Add(Me.pwdBaru)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.pwdKonf)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Cancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPassword"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ganti Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pwdLama As System.Windows.Forms.TextBox
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents pwdBaru As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents pwdKonf As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
End Class
