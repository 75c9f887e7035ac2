<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputPM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputPM))
        Me.txtFGantiDok = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btHelp = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtDok = New System.Windows.Forms.DateTimePicker
        Me.Button1 = New System.Windows.Forms.Button
        Me.cbDokC = New System.Windows.Forms.ComboBox
        Me.cbJnsTrans = New System.Windows.Forms.ComboBox
        Me.txtJnsTrans = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbBln2 = New System.Windows.Forms.Label
        Me.lbBln1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbThMasa = New System.Windows.Forms.Label
        Me.lbRev = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNamaWP = New System.Windows.Forms.TextBox
        Me.dokC3 = New System.Windows.Forms.TextBox
        Me.txtDok3 = New System.Windows.Forms.TextBox
        Me.dokC2 = New System.Windows.Forms.TextBox
        Me.dokC1 = New System.Windows.Forms.TextBox
        Me.txtDok2 = New System.Windows.Forms.TextBox
        Me.txtDok1 = New System.Windows.Forms.TextBox
        Me.txtDokC = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtPPN = New System.Windows.Forms.TextBox
        Me.btnSimpan = New System.Windows.Forms.Button
        Me.txtPPnBM = New System.Windows.Forms.TextBox
        Me.pnTrans2 = New System.Windows.Forms.Panel
        Me.dokC0 = New System.Windows.Forms.TextBox
        Me.txtDok0 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblTgkDok = New System.Windows.Forms.Label
        Me.lbDok = New System.Windows.Forms.Label
        Me.lbNoTrx = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtNPWP = New System.Windows.Forms.MaskedTextBox
        Me.txtDokLain = New System.Windows.Forms.TextBox
        Me.txtDPP = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.btKeluar = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbDtlTrans = New System.Windows.Forms.ComboBox
        Me.txtDtlTrans = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cbDok = New System.Windows.Forms.ComboBox
        Me.txtDok = New System.Windows.Forms.TextBox
        Me.dtSSP = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnTrans2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFGantiDok
        '
        Me.txtFGantiDok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFGantiDok.Location = New System.Drawing.Point(122, 106)
        Me.txtFGantiDok.MaxLength = 255
        Me.txtFGantiDok.Name = "txtFGantiDok"
        Me.txtFGantiDok.Size = New System.Drawing.Size(145, 21)
        Me.txtFGantiDok.TabIndex = 19
        Me.txtFGantiDok.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(59, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = ":"
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = CType(resources.GetObject("btHelp.Image"), System.Drawing.Image)
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(356, 442)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 12
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(86, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 14)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = ":"
        '
        'dtDok
        '
        Me.dtDok.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDok.Location = New System.Drawing.Point(123, 130)
        Me.dtDok.Name = "dtDok"
        Me.dtDok.Size = New System.Drawing.Size(91, 21)
        Me.dtDok.TabIndex = 20
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(257, 36)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 21)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cbDokC
        '
        Me.cbDokC.Enabled = False
        Me.cbDokC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDokC.FormattingEnabled = True
        Me.cbDokC.Location = New System.Drawing.Point(147, 10)
        Me.cbDokC.Name = "cbDokC"
        Me.cbDokC.Size = New System.Drawing.Size(261, 21)
        Me.cbDokC.TabIndex = 5
        '
        'cbJnsTrans
        '
        Me.cbJnsTrans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbJnsTrans.FormattingEnabled = True
        Me.cbJnsTrans.Location = New System.Drawing.Point(147, 10)
        Me.cbJnsTrans.Name = "cbJnsTrans"
        Me.cbJnsTrans.Size = New System.Drawing.Size(261, 21)
        Me.cbJnsTrans.TabIndex = 1
        '
        'txtJnsTrans
        '
        Me.txtJnsTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJnsTrans.Location = New System.Drawing.Point(123, 11)
        Me.txtJnsTrans.MaxLength = 1
        Me.txtJnsTrans.Name = "txtJnsTrans"
        Me.txtJnsTrans.Size = New System.Drawing.Size(21, 21)
        Me.txtJnsTrans.TabIndex = 0
        Me.txtJnsTrans.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Jenis Transaksi"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightYellow
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.lbBln2)
        Me.Panel2.Controls.Add(Me.lbBln1)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.lbThMasa)
        Me.Panel2.Controls.Add(Me.lbRev)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(1, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(430, 46)
        Me.Panel2.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(95, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 14)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "s.d."
        '
        'lbBln2
        '
        Me.lbBln2.AutoSize = True
        Me.lbBln2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBln2.Location = New System.Drawing.Point(119, 5)
        Me.lbBln2.Name = "lbBln2"
        Me.lbBln2.Size = New System.Drawing.Size(34, 14)
        Me.lbBln2.TabIndex = 14
        Me.lbBln2.Text = "bln2"
        Me.lbBln2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbBln1
        '
        Me.lbBln1.AutoSize = True
        Me.lbBln1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBln1.Location = New System.Drawing.Point(68, 5)
        Me.lbBln1.Name = "lbBln1"
        Me.lbBln1.Size = New System.Drawing.Size(34, 14)
        Me.lbBln1.TabIndex = 4
        Me.lbBln1.Text = "bln1"
        Me.lbBln1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(150, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 14)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "-"
        '
        'lbThMasa
        '
        Me.lbThMasa.AutoSize = True
        Me.lbThMasa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbThMasa.Location = New System.Drawing.Point(158, 5)
        Me.lbThMasa.Name = "lbThMasa"
        Me.lbThMasa.Size = New System.Drawing.Size(60, 14)
        Me.lbThMasa.TabIndex = 2
        Me.lbThMasa.Text = "thnMasa"
        Me.lbThMasa.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbRev
        '
        Me.lbRev.AutoSize = True
        Me.lbRev.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRev.Location = New System.Drawing.Point(96, 25)
        Me.lbRev.Name = "lbRev"
        Me.lbRev.Size = New System.Drawing.Size(15, 14)
        Me.lbRev.TabIndex = 5
        Me.lbRev.Text = "0"
        Me.lbRev.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(-1, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 14)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Pembetulan Ke"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-1, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Masa Pajak"
        '
        'txtNamaWP
        '
        Me.txtNamaWP.BackColor = System.Drawing.Color.LightYellow
        Me.txtNamaWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNamaWP.Location = New System.Drawing.Point(123, 61)
        Me.txtNamaWP.MaxLength = 50
        Me.txtNamaWP.Name = "txtNamaWP"
        Me.txtNamaWP.ReadOnly = True
        Me.txtNamaWP.Size = New System.Drawing.Size(285, 21)
        Me.txtNamaWP.TabIndex = 8
        '
        'dokC3
        '
        Me.dokC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dokC3.Location = New System.Drawing.Point(226, 106)
        Me.dokC3.MaxLength = 8
        Me.dokC3.Name = "dokC3"
        Me.dokC3.Size = New System.Drawing.Size(77, 21)
        Me.dokC3.TabIndex = 18
        Me.dokC3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDok3
        '
        Me.txtDok3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDok3.Location = New System.Drawing.Point(226, 83)
        Me.txtDok3.MaxLength = 8
        Me.txtDok3.Name = "txtDok3"
        Me.txtDok3.Size = New System.Drawing.Size(77, 21)
        Me.txtDok3.TabIndex = 12
        Me.txtDok3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dokC2
        '
        Me.dokC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dokC2.Location = New System.Drawing.Point(196, 106)
        Me.dokC2.MaxLength = 2
        Me.dokC2.Name = "dokC2"
        Me.dokC2.Size = New System.Drawing.Size(28, 21)
        Me.dokC2.TabIndex = 17
        Me.dokC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dokC1
        '
        Me.dokC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dokC1.Location = New System.Drawing.Point(152, 106)
        Me.dokC1.MaxLength = 3
        Me.dokC1.Name = "dokC1"
        Me.dokC1.Size = New System.Drawing.Size(42, 21)
        Me.dokC1.TabIndex = 16
        Me.dokC1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDok2
        '
        Me.txtDok2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDok2.Location = New System.Drawing.Point(196, 83)
        Me.txtDok2.MaxLength = 2
        Me.txtDok2.Name = "txtDok2"
        Me.txtDok2.Size = New System.Drawing.Size(28, 21)
        Me.txtDok2.TabIndex = 11
        Me.txtDok2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDok1
        '
        Me.txtDok1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDok1.Location = New System.Drawing.Point(152, 83)
        Me.txtDok1.MaxLength = 3
        Me.txtDok1.Name = "txtDok1"
        Me.txtDok1.Size = New System.Drawing.Size(42, 21)
        Me.txtDok1.TabIndex = 10
        Me.txtDok1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDokC
        '
        Me.txtDokC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDokC.Enabled = False
        Me.txtDokC.Location = New System.Drawing.Point(123, 11)
        Me.txtDokC.MaxLength = 2
        Me.txtDokC.Name = "txtDokC"
        Me.txtDokC.Size = New System.Drawing.Size(21, 21)
        Me.txtDokC.TabIndex = 4
        Me.txtDokC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cbJnsTrans)
        Me.Panel1.Controls.Add(Me.txtJnsTrans)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(1, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(430, 47)
        Me.Panel1.TabIndex = 6
        Me.Panel1.Visible = False
        '
        'txtPPN
        '
        Me.txtPPN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPPN.Location = New System.Drawing.Point(265, 33)
        Me.txtPPN.MaxLength = 50
        Me.txtPPN.Name = "txtPPN"
        Me.txtPPN.Size = New System.Drawing.Size(160, 21)
        Me.txtPPN.TabIndex = 1
        Me.txtPPN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSimpan
        '
        Me.btnSimpan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSimpan.Image = CType(resources.GetObject("btnSimpan.Image"), System.Drawing.Image)
        Me.btnSimpan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSimpan.Location = New System.Drawing.Point(204, 442)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btnSimpan.TabIndex = 9
        Me.btnSimpan.Text = "&Simpan"
        Me.btnSimpan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'txtPPnBM
        '
        Me.txtPPnBM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPPnBM.Location = New System.Drawing.Point(265, 56)
        Me.txtPPnBM.MaxLength = 50
        Me.txtPPnBM.Name = "txtPPnBM"
        Me.txtPPnBM.Size = New System.Drawing.Size(160, 21)
        Me.txtPPnBM.TabIndex = 2
        Me.txtPPnBM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnTrans2
        '
        Me.pnTrans2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnTrans2.Controls.Add(Me.dokC3)
        Me.pnTrans2.Controls.Add(Me.dokC1)
        Me.pnTrans2.Controls.Add(Me.dokC2)
        Me.pnTrans2.Controls.Add(Me.dokC0)
        Me.pnTrans2.Controls.Add(Me.txtDok0)
        Me.pnTrans2.Controls.Add(Me.Button1)
        Me.pnTrans2.Controls.Add(Me.cbDokC)
        Me.pnTrans2.Controls.Add(Me.txtNamaWP)
        Me.pnTrans2.Controls.Add(Me.txtDok3)
        Me.pnTrans2.Controls.Add(Me.txtDok2)
        Me.pnTrans2.Controls.Add(Me.txtDok1)
        Me.pnTrans2.Controls.Add(Me.txtDokC)
        Me.pnTrans2.Controls.Add(Me.Label13)
        Me.pnTrans2.Controls.Add(Me.Label16)
        Me.pnTrans2.Controls.Add(Me.lblTgkDok)
        Me.pnTrans2.Controls.Add(Me.lbDok)
        Me.pnTrans2.Controls.Add(Me.lbNoTrx)
        Me.pnTrans2.Controls.Add(Me.Label10)
        Me.pnTrans2.Controls.Add(Me.txtNPWP)
        Me.pnTrans2.Controls.Add(Me.txtFGantiDok)
        Me.pnTrans2.Controls.Add(Me.dtDok)
        Me.pnTrans2.Controls.Add(Me.txtDokLain)
        Me.pnTrans2.Location = New System.Drawing.Point(1, 112)
        Me.pnTrans2.Name = "pnTrans2"
        Me.pnTrans2.Size = New System.Drawing.Size(430, 225)
        Me.pnTrans2.TabIndex = 7
        '
        'dokC0
        '
        Me.dokC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dokC0.Location = New System.Drawing.Point(122, 106)
        Me.dokC0.MaxLength = 3
        Me.dokC0.Name = "dokC0"
        Me.dokC0.Size = New System.Drawing.Size(28, 21)
        Me.dokC0.TabIndex = 23
        Me.dokC0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDok0
        '
        Me.txtDok0.BackColor = System.Drawing.Color.LightYellow
        Me.txtDok0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDok0.Location = New System.Drawing.Point(122, 83)
        Me.txtDok0.MaxLength = 3
        Me.txtDok0.Name = "txtDok0"
        Me.txtDok0.ReadOnly = True
        Me.txtDok0.Size = New System.Drawing.Size(28, 21)
        Me.txtDok0.TabIndex = 22
        Me.txtDok0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Nama Lawan Trx."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 111)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "No. Seri yang Diganti"
        '
        'lblTgkDok
        '
        Me.lblTgkDok.AutoSize = True
        Me.lblTgkDok.Location = New System.Drawing.Point(11, 135)
        Me.lblTgkDok.Name = "lblTgkDok"
        Me.lblTgkDok.Size = New System.Drawing.Size(92, 13)
        Me.lblTgkDok.TabIndex = 1
        Me.lblTgkDok.Text = "Tanggal Dokumen"
        '
        'lbDok
        '
        Me.lbDok.AutoSize = True
        Me.lbDok.Location = New System.Drawing.Point(11, 87)
        Me.lbDok.Name = "lbDok"
        Me.lbDok.Size = New System.Drawing.Size(85, 13)
        Me.lbDok.TabIndex = 1
        Me.lbDok.Text = "Nomor Dokumen"
        '
        'lbNoTrx
        '
        Me.lbNoTrx.AutoSize = True
        Me.lbNoTrx.Location = New System.Drawing.Point(11, 40)
        Me.lbNoTrx.Name = "lbNoTrx"
        Me.lbNoTrx.Size = New System.Drawing.Size(105, 13)
        Me.lbNoTrx.TabIndex = 1
        Me.lbNoTrx.Text = "N.P.W.P Lawan Trx."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Dok. yang Diganti"
        '
        'txtNPWP
        '
        Me.txtNPWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNPWP.Location = New System.Drawing.Point(123, 36)
        Me.txtNPWP.Mask = "00\.000\.000\.0-000\.000"
        Me.txtNPWP.Name = "txtNPWP"
        Me.txtNPWP.Size = New System.Drawing.Size(128, 21)
        Me.txtNPWP.TabIndex = 6
        Me.txtNPWP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDokLain
        '
        Me.txtDokLain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDokLain.Location = New System.Drawing.Point(122, 83)
        Me.txtDokLain.MaxLength = 255
        Me.txtDokLain.Name = "txtDokLain"
        Me.txtDokLain.Size = New System.Drawing.Size(145, 21)
        Me.txtDokLain.TabIndex = 13
        Me.txtDokLain.Visible = False
        '
        'txtDPP
        '
        Me.txtDPP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDPP.Location = New System.Drawing.Point(265, 10)
        Me.txtDPP.MaxLength = 50
        Me.txtDPP.Name = "txtDPP"
        Me.txtDPP.Size = New System.Drawing.Size(160, 21)
        Me.txtDPP.TabIndex = 0
        Me.txtDPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txtPPnBM)
        Me.Panel3.Controls.Add(Me.txtPPN)
        Me.Panel3.Controls.Add(Me.txtDPP)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Location = New System.Drawing.Point(1, 343)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(430, 92)
        Me.Panel3.TabIndex = 8
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(225, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Pajak Penjualan Atas Barang Mewah (PPnBM)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(11, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(152, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Pajak Pertambahan Nilai (PPN)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(151, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Dasar Pengenaan Pajak (DPP)"
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(280, 442)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btKeluar.TabIndex = 11
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Location = New System.Drawing.Point(1, 60)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(430, 47)
        Me.Panel4.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(68, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(292, 14)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Daftar Pengembalian BKP dan Pembatalan JKP"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Detail Transaksi"
        Me.Label5.Visible = False
        '
        'cbDtlTrans
        '
        Me.cbDtlTrans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDtlTrans.FormattingEnabled = True
        Me.cbDtlTrans.Location = New System.Drawing.Point(152, 120)
        Me.cbDtlTrans.Name = "cbDtlTrans"
        Me.cbDtlTrans.Size = New System.Drawing.Size(261, 21)
        Me.cbDtlTrans.TabIndex = 35
        Me.cbDtlTrans.Visible = False
        '
        'txtDtlTrans
        '
        Me.txtDtlTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDtlTrans.Location = New System.Drawing.Point(128, 121)
        Me.txtDtlTrans.MaxLength = 2
        Me.txtDtlTrans.Name = "txtDtlTrans"
        Me.txtDtlTrans.Size = New System.Drawing.Size(21, 21)
        Me.txtDtlTrans.TabIndex = 33
        Me.txtDtlTrans.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDtlTrans.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Dokumen Transaksi"
        Me.Label7.Visible = False
        '
        'cbDok
        '
        Me.cbDok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDok.FormattingEnabled = True
        Me.cbDok.Location = New System.Drawing.Point(152, 145)
        Me.cbDok.Name = "cbDok"
        Me.cbDok.Size = New System.Drawing.Size(261, 21)
        Me.cbDok.TabIndex = 32
        '
        'txtDok
        '
        Me.txtDok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDok.Location = New System.Drawing.Point(127, 146)
        Me.txtDok.MaxLength = 2
        Me.txtDok.Name = "txtDok"
        Me.txtDok.Size = New System.Drawing.Size(21, 21)
        Me.txtDok.TabIndex = 31
        Me.txtDok.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDok.Visible = False
        '
        'dtSSP
        '
        Me.dtSSP.Enabled = False
        Me.dtSSP.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSSP.Location = New System.Drawing.Point(128, 172)
        Me.dtSSP.Name = "dtSSP"
        Me.dtSSP.Size = New System.Drawing.Size(91, 21)
        Me.dtSSP.TabIndex = 37
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 177)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Tanggal SSP"
        '
        'frmInputPM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(433, 472)
        Me.Controls.Add(Me.pnTrans2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbDtlTrans)
        Me.Controls.Add(Me.txtDtlTrans)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cbDok)
        Me.Controls.Add(Me.txtDok)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btKeluar)
        Me.Controls.Add(Me.dtSSP)
        Me.Controls.Add(Me.Label12)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputPM"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input Faktur Pengembalian BKP atau Pembatalan JKP"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnTrans2.ResumeLayout(False)
        Me.pnTrans2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFGantiDok As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtDok As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cbDokC As System.Windows.Forms.ComboBox
    Friend WithEvents cbJnsTrans As System.Windows.Forms.ComboBox
    Friend WithEvents txtJnsTrans As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbBln2 As System.Windows.Forms.Label
    Friend WithEvents lbBln1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbThMasa As System.Windows.Forms.Label
    Friend WithEvents lbRev As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNamaWP As System.Windows.Forms.TextBox
    Friend WithEvents dokC3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDok3 As System.Windows.Forms.TextBox
    Friend WithEvents dokC2 As System.Windows.Forms.TextBox
    Friend WithEvents dokC1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDok2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDok1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDokC As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtPPN As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents txtPPnBM As System.Windows.Forms.TextBox
    Friend WithEvents pnTrans2 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblTgkDok As System.Windows.Forms.Label
    Friend WithEvents lbDok As System.Windows.Forms.Label
    Friend WithEvents lbNoTrx As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDokLain As System.Windows.Forms.TextBox
    Friend WithEvents txtNPWP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDPP As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtDok0 As System.Windows.Forms.TextBox
    Friend WithEvents dokC0 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbDtlTrans As System.Windows.Forms.ComboBox
    Friend WithEvents txtDtlTrans As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbDok As System.Windows.Forms.ComboBox
    Friend WithEvents txtDok As System.Windows.Forms.TextBox
    Friend WithEvents dtSSP As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
