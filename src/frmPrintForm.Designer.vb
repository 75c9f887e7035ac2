<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintForm))
        Me.thPjk = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bk2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.msPjk = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtThnPjk = New System.Windows.Forms.TextBox
        Me.no = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.rev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bk1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ms2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgSPT = New System.Windows.Forms.DataGridView
        Me.ms1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idForm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tp2 = New System.Windows.Forms.TabPage
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOpen = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnCari = New System.Windows.Forms.Button
        Me.cbMasaPjk2 = New System.Windows.Forms.ComboBox
        Me.cbMasaPjk1 = New System.Windows.Forms.ComboBox
        Me.chkThPjk = New System.Windows.Forms.CheckBox
        Me.chkMasa = New System.Windows.Forms.CheckBox
        Me.tc = New System.Windows.Forms.TabControl
        CType(Me.dgSPT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.SuspendLayout()
        '
        'thPjk
        '
        Me.thPjk.HeaderText = "Masa Pajak"
        Me.thPjk.Name = "thPjk"
        Me.thPjk.ReadOnly = True
        Me.thPjk.Width = 105
        '
        'bk2
        '
        Me.bk2.HeaderText = "bk2"
        Me.bk2.Name = "bk2"
        Me.bk2.ReadOnly = True
        Me.bk2.Visible = False
        '
        'msPjk
        '
        Me.msPjk.HeaderText = "Formulir"
        Me.msPjk.Name = "msPjk"
        Me.msPjk.ReadOnly = True
        Me.msPjk.Width = 120
        '
        'txtThnPjk
        '
        Me.txtThnPjk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtThnPjk.Enabled = False
        Me.txtThnPjk.Location = New System.Drawing.Point(94, 53)
        Me.txtThnPjk.MaxLength = 4
        Me.txtThnPjk.Name = "txtThnPjk"
        Me.txtThnPjk.Size = New System.Drawing.Size(59, 21)
        Me.txtThnPjk.TabIndex = 3
        '
        'no
        '
        Me.no.HeaderText = ""
        Me.no.Name = "no"
        Me.no.ReadOnly = True
        Me.no.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.no.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.no.Width = 30
        '
        'rev
        '
        Me.rev.HeaderText = "Pembetulan"
        Me.rev.Name = "rev"
        Me.rev.ReadOnly = True
        Me.rev.Width = 70
        '
        'bk1
        '
        Me.bk1.HeaderText = "bk1"
        Me.bk1.Name = "bk1"
        Me.bk1.ReadOnly = True
        Me.bk1.Visible = False
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'ms2
        '
        Me.ms2.HeaderText = "ms2"
        Me.ms2.Name = "ms2"
        Me.ms2.ReadOnly = True
        Me.ms2.Visible = False
        '
        'dgSPT
        '
        Me.dgSPT.AllowUserToAddRows = False
        Me.dgSPT.AllowUserToDeleteRows = False
        Me.dgSPT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSPT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.msPjk, Me.thPjk, Me.rev, Me.id, Me.ms1, Me.ms2, Me.bk1, Me.bk2, Me.idForm})
        Me.dgSPT.Location = New System.Drawing.Point(4, 101)
        Me.dgSPT.Name = "dgSPT"
        Me.dgSPT.ReadOnly = True
        Me.dgSPT.RowHeadersVisible = False
        Me.dgSPT.Size = New System.Drawing.Size(329, 252)
        Me.dgSPT.TabIndex = 3
        '
        'ms1
        '
        Me.ms1.HeaderText = "ms1"
        Me.ms1.Name = "ms1"
        Me.ms1.ReadOnly = True
        Me.ms1.Visible = False
        '
        'idForm
        '
        Me.idForm.HeaderText = ""
        Me.idForm.Name = "idForm"
        Me.idForm.ReadOnly = True
        Me.idForm.Visible = False
        '
        'tp2
        '
        Me.tp2.Controls.Add(Me.btnCancel)
        Me.tp2.Controls.Add(Me.btnOpen)
        Me.tp2.Controls.Add(Me.GroupBox1)
        Me.tp2.Controls.Add(Me.dgSPT)
        Me.tp2.Location = New System.Drawing.Point(4, 22)
        Me.tp2.Name = "tp2"
        Me.tp2.Padding = New System.Windows.Forms.Padding(3)
        Me.tp2.Size = New System.Drawing.Size(339, 390)
        Me.tp2.TabIndex = 1
        Me.tp2.Text = "Pencarian"
        Me.tp2.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(262, 359)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Keluar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpen.Location = New System.Drawing.Point(181, 359)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(75, 23)
        Me.btnOpen.TabIndex = 6
        Me.btnOpen.Text = "C&etak"
        Me.btnOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtThnPjk)
        Me.GroupBox1.Controls.Add(Me.btnCari)
        Me.GroupBox1.Controls.Add(Me.cbMasaPjk2)
        Me.GroupBox1.Controls.Add(Me.cbMasaPjk1)
        Me.GroupBox1.Controls.Add(Me.chkThPjk)
        Me.GroupBox1.Controls.Add(Me.chkMasa)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(329, 92)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Kriteria Pencarian"
        '
        'btnCari
        '
        Me.btnCari.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCari.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCari.Image = CType(resources.GetObject("btnCari.Image"), System.Drawing.Image)
        Me.btnCari.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCari.Location = New System.Drawing.Point(258, 20)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(56, 56)
        Me.btnCari.TabIndex = 4
        Me.btnCari.Text = "&Cari"
        Me.btnCari.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCari.UseVisualStyleBackColor = True
        '
        'cbMasaPjk2
        '
        Me.cbMasaPjk2.Enabled = False
        Me.cbMasaPjk2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMasaPjk2.FormattingEnabled = True
        Me.cbMasaPjk2.Items.AddRange(New Object() {"Januari", "Februari", "Maret", "April", "Mei", "Juni", "Juli", "Agustus", "September", "Oktober", "November", "Desember"})
        Me.cbMasaPjk2.Location = New System.Drawing.Point(175, 20)
        Me.cbMasaPjk2.Name = "cbMasaPjk2"
        Me.cbMasaPjk2.Size = New System.Drawing.Size(75, 21)
        Me.cbMasaPjk2.TabIndex = 1
        '
        'cbMasaPjk1
        '
        Me.cbMasaPjk1.Enabled = False
        Me.cbMasaPjk1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMasaPjk1.FormattingEnabled = True
        Me.cbMasaPjk1.Items.AddRange(New Object() {"Januari", "Februari", "Maret", "April", "Mei", "Juni", "Juli", "Agustus", "September", "Oktober", "November", "Desember"})
        Me.cbMasaPjk1.Location = New System.Drawing.Point(94, 21)
        Me.cbMasaPjk1.Name = "cbMasaPjk1"
        Me.cbMasaPjk1.Size = New System.Drawing.Size(75, 21)
        Me.cbMasaPjk1.TabIndex = 1
        '
        'chkThPjk
        '
        Me.chkThPjk.AutoSize = True
        Me.chkThPjk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkThPjk.Location = New System.Drawing.Point(8, 57)
        Me.chkThPjk.Name = "chkThPjk"
        Me.chkThPjk.Size = New System.Drawing.Size(82, 17)
        Me.chkThPjk.TabIndex = 2
        Me.chkThPjk.Text = "Tahun Pajak"
        Me.chkThPjk.UseVisualStyleBackColor = True
        '
        'chkMasa
        '
        Me.chkMasa.AutoSize = True
        Me.chkMasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkMasa.Location = New System.Drawing.Point(8, 25)
        Me.chkMasa.Name = "chkMasa"
        Me.chkMasa.Size = New System.Drawing.Size(77, 17)
        Me.chkMasa.TabIndex = 0
        Me.chkMasa.Text = "Masa Pajak"
        Me.chkMasa.UseVisualStyleBackColor = True
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tp2)
        Me.tc.Location = New System.Drawing.Point(0, 0)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(347, 416)
        Me.tc.TabIndex = 5
        '
        'frmPrintForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(346, 416)
        Me.Controls.Add(Me.tc)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintForm"
        Me.Text = "Cetak Formulir"
        CType(Me.dgSPT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents thPjk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bk2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents msPjk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtThnPjk As System.Windows.Forms.TextBox
    Friend WithEvents no As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents rev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bk1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ms2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgSPT As System.Windows.Forms.DataGridView
    Friend WithEvents ms1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idForm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tp2 As System.Windows.Forms.TabPage
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents cbMasaPjk2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbMasaPjk1 As System.Windows.Forms.ComboBox
    Friend WithEvents chkThPjk As System.Windows.Forms.CheckBox
    Friend WithEvents chkMasa As System.Windows.Forms.CheckBox
    Friend WithEvents tc As System.Windows.Forms.TabControl
End Class
