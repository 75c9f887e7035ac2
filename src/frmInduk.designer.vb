<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInduk
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInduk))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbKLU = New System.Windows.Forms.Label
        Me.lbHP = New System.Windows.Forms.Label
        Me.lbRev = New System.Windows.Forms.Label
        Me.lbTelp = New System.Windows.Forms.Label
        Me.lbMasa = New System.Windows.Forms.Label
        Me.lbAlamat = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbNPWP = New System.Windows.Forms.Label
        Me.lbNmPKP = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txIc = New System.Windows.Forms.TextBox
        Me.txIb = New System.Windows.Forms.TextBox
        Me.txIa = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label120 = New System.Windows.Forms.Label
        Me.mtxIId2tgl = New System.Windows.Forms.MaskedTextBox
        Me.txIIe = New System.Windows.Forms.TextBox
        Me.txIId3 = New System.Windows.Forms.TextBox
        Me.txIId2 = New System.Windows.Forms.TextBox
        Me.txIId1 = New System.Windows.Forms.TextBox
        Me.txIIc3 = New System.Windows.Forms.TextBox
        Me.txIIc2 = New System.Windows.Forms.TextBox
        Me.txIIc1 = New System.Windows.Forms.TextBox
        Me.txIIb = New System.Windows.Forms.TextBox
        Me.txIIa3 = New System.Windows.Forms.TextBox
        Me.txIIa2 = New System.Windows.Forms.TextBox
        Me.txIIa1 = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.txIIc2prsn = New System.Windows.Forms.TextBox
        Me.txIIc1prsn = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btSSPLKBN = New System.Windows.Forms.Button
        Me.mtxIIiMsKom = New System.Windows.Forms.MaskedTextBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.txIIhTgl = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.txIIhNTPN = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.txIIg = New System.Windows.Forms.TextBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.txIIf = New System.Windows.Forms.TextBox
        Me.cbII17d2 = New System.Windows.Forms.CheckBox
        Me.cbII17c2 = New System.Windows.Forms.CheckBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.cb17d1 = New System.Windows.Forms.CheckBox
        Me.cbII17c1 = New System.Windows.Forms.CheckBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.cbII17d = New System.Windows.Forms.CheckBox
        Me.cbII17c = New System.Windows.Forms.CheckBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.cbIIi21b = New System.Windows.Forms.CheckBox
        Me.cbIIi22 = New System.Windows.Forms.CheckBox
        Me.cbIIi21a = New System.Windows.Forms.CheckBox
        Me.cbIIi12b = New System.Windows.Forms.CheckBox
        Me.cbIIi12a = New System.Windows.Forms.CheckBox
        Me.cbIIi11 = New System.Windows.Forms.CheckBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btSSPPPnBM = New System.Windows.Forms.Button
        Me.btSSPKMS = New System.Windows.Forms.Button
        Me.txIVfTgl = New System.Windows.Forms.TextBox
        Me.txIIIcTgl = New System.Windows.Forms.TextBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.txIVfNTPN = New System.Windows.Forms.TextBox
        Me.txIVe = New System.Windows.Forms.TextBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.txIVd = New System.Windows.Forms.TextBox
        Me.txIVc = New System.Windows.Forms.TextBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.txIVb = New System.Windows.Forms.TextBox
        Me.txIVa = New System.Windows.Forms.TextBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.txIIIb = New System.Windows.Forms.TextBox
        Me.txIIIa = New System.Windows.Forms.TextBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.txIIIcNTPN = New System.Windows.Forms.TextBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.tglSPT = New System.Windows.Forms.DateTimePicker
        Me.kota = New System.Windows.Forms.TextBox
        Me.kuasa = New System.Windows.Forms.CheckBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.pkp = New System.Windows.Forms.CheckBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.dgLamp = New System.Windows.Forms.DataGridView
        Me.no = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.lampiran = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.jmlLembar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label113 = New System.Windows.Forms.Label
        Me.btRefresh = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.btSimpan = New System.Windows.Forms.Button
        Me.btCetak = New System.Windows.Forms.Button
        Me.Label122 = New System.Windows.Forms.Label
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.dgLamp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightYellow
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.lbKLU)
        Me.Panel4.Controls.Add(Me.lbHP)
        Me.Panel4.Controls.Add(Me.lbRev)
        Me.Panel4.Controls.Add(Me.lbTelp)
        Me.Panel4.Controls.Add(Me.lbMasa)
        Me.Panel4.Controls.Add(Me.lbAlamat)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.lbNPWP)
        Me.Panel4.Controls.Add(Me.lbNmPKP)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Location = New System.Drawing.Point(0, 99)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(711, 64)
        Me.Panel4.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(326, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(11, 14)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = ":"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(202, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 14)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = ":"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(488, 41)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(11, 14)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = ":"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(67, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 14)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = ":"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(460, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(11, 14)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = ":"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(67, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 14)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = ":"
        '
        'lbKLU
        '
        Me.lbKLU.AutoSize = True
        Me.lbKLU.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbKLU.Location = New System.Drawing.Point(335, 41)
        Me.lbKLU.Name = "lbKLU"
        Me.lbKLU.Size = New System.Drawing.Size(23, 14)
        Me.lbKLU.TabIndex = 6
        Me.lbKLU.Text = "Klu"
        '
        'lbHP
        '
        Me.lbHP.AutoSize = True
        Me.lbHP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHP.Location = New System.Drawing.Point(211, 41)
        Me.lbHP.Name = "lbHP"
        Me.lbHP.Size = New System.Drawing.Size(21, 14)
        Me.lbHP.TabIndex = 6
        Me.lbHP.Text = "hp"
        '
        'lbRev
        '
        Me.lbRev.AutoSize = True
        Me.lbRev.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRev.Location = New System.Drawing.Point(497, 41)
        Me.lbRev.Name = "lbRev"
        Me.lbRev.Size = New System.Drawing.Size(24, 14)
        Me.lbRev.TabIndex = 6
        Me.lbRev.Text = "rev"
        '
        'lbTelp
        '
        Me.lbTelp.AutoSize = True
        Me.lbTelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTelp.Location = New System.Drawing.Point(76, 41)
        Me.lbTelp.Name = "lbTelp"
        Me.lbTelp.Size = New System.Drawing.Size(28, 14)
        Me.lbTelp.TabIndex = 6
        Me.lbTelp.Text = "telp"
        '
        'lbMasa
        '
        Me.lbMasa.AutoSize = True
        Me.lbMasa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMasa.Location = New System.Drawing.Point(469, 22)
        Me.lbMasa.Name = "lbMasa"
        Me.lbMasa.Size = New System.Drawing.Size(34, 14)
        Me.lbMasa.TabIndex = 6
        Me.lbMasa.Text = "masa"
        '
        'lbAlamat
        '
        Me.lbAlamat.AutoSize = True
        Me.lbAlamat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAlamat.Location = New System.Drawing.Point(76, 22)
        Me.lbAlamat.Name = "lbAlamat"
        Me.lbAlamat.Size = New System.Drawing.Size(42, 14)
        Me.lbAlamat.TabIndex = 6
        Me.lbAlamat.Text = "alamat"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(298, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 14)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "KLU"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(180, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 14)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "HP"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(398, 41)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(90, 14)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Pembetulan Ke"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 14)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Telepon"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(398, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 14)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Masa"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Alamat"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(460, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 14)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = ":"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(67, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 14)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = ":"
        '
        'lbNPWP
        '
        Me.lbNPWP.AutoSize = True
        Me.lbNPWP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNPWP.Location = New System.Drawing.Point(469, 3)
        Me.lbNPWP.Name = "lbNPWP"
        Me.lbNPWP.Size = New System.Drawing.Size(38, 14)
        Me.lbNPWP.TabIndex = 3
        Me.lbNPWP.Text = "npwp"
        '
        'lbNmPKP
        '
        Me.lbNmPKP.AutoSize = True
        Me.lbNmPKP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNmPKP.Location = New System.Drawing.Point(76, 3)
        Me.lbNmPKP.Name = "lbNmPKP"
        Me.lbNmPKP.Size = New System.Drawing.Size(27, 14)
        Me.lbNmPKP.TabIndex = 3
        Me.lbNmPKP.Text = "pkp"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(398, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 14)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "NPWP"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 14)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Nama PKP"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightYellow
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(166, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(378, 96)
        Me.Panel2.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(99, 64)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(184, 14)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Pengkreditan Pajak Masukan"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(22, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(338, 14)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Bagi PKP Yang Menggunakan Pedoman Penghitungan"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(122, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 19)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "(SPT MASA PPN)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(7, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(365, 17)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Surat Pemberitahuan Masa Pajak Pertambahan Nilai"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightYellow
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Location = New System.Drawing.Point(543, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(168, 96)
        Me.Panel3.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 25)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "1111 DM"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(49, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "FORMULIR"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightYellow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(168, 96)
        Me.Panel1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 11)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "DIREKTORAT JENDRAL PAJAK"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 11)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "KEMENTERIAN KEUANGAN RI"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(49, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 57)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(0, 166)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(711, 370)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txIc)
        Me.TabPage1.Controls.Add(Me.txIb)
        Me.TabPage1.Controls.Add(Me.txIa)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(703, 344)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "             BAGIAN I            "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txIc
        '
        Me.txIc.BackColor = System.Drawing.Color.LightYellow
        Me.txIc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIc.Location = New System.Drawing.Point(440, 87)
        Me.txIc.Name = "txIc"
        Me.txIc.ReadOnly = True
        Me.txIc.Size = New System.Drawing.Size(237, 21)
        Me.txIc.TabIndex = 2
        Me.txIc.Text = "0"
        Me.txIc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIb
        '
        Me.txIb.BackColor = System.Drawing.SystemColors.Window
        Me.txIb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIb.Location = New System.Drawing.Point(440, 61)
        Me.txIb.Name = "txIb"
        Me.txIb.Size = New System.Drawing.Size(237, 21)
        Me.txIb.TabIndex = 1
        Me.txIb.Text = "0"
        Me.txIb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIa
        '
        Me.txIa.BackColor = System.Drawing.SystemColors.Window
        Me.txIa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIa.Location = New System.Drawing.Point(440, 34)
        Me.txIa.Name = "txIa"
        Me.txIa.Size = New System.Drawing.Size(237, 21)
        Me.txIa.TabIndex = 0
        Me.txIa.Text = "0"
        Me.txIa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(408, 89)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(24, 13)
        Me.Label32.TabIndex = 7
        Me.Label32.Text = "Rp."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(408, 63)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(24, 13)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Rp."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(408, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(24, 13)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Rp."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(540, 12)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 13)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "DPP"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(29, 89)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(108, 13)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "C. Jumlah (I.A + I.B)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(29, 63)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(103, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "B. Penyerahan Jasa"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(29, 37)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(116, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "A. Penyerahan Barang"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(206, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "I.    PENYERAHAN BARANG DAN JASA"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label120)
        Me.TabPage2.Controls.Add(Me.mtxIId2tgl)
        Me.TabPage2.Controls.Add(Me.txIIe)
        Me.TabPage2.Controls.Add(Me.txIId3)
        Me.TabPage2.Controls.Add(Me.txIId2)
        Me.TabPage2.Controls.Add(Me.txIId1)
        Me.TabPage2.Controls.Add(Me.txIIc3)
        Me.TabPage2.Controls.Add(Me.txIIc2)
        Me.TabPage2.Controls.Add(Me.txIIc1)
        Me.TabPage2.Controls.Add(Me.txIIb)
        Me.TabPage2.Controls.Add(Me.txIIa3)
        Me.TabPage2.Controls.Add(Me.txIIa2)
        Me.TabPage2.Controls.Add(Me.txIIa1)
        Me.TabPage2.Controls.Add(Me.Label85)
        Me.TabPage2.Controls.Add(Me.Label84)
        Me.TabPage2.Controls.Add(Me.Label83)
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.TabPage2.Controls.Add(Me.Label81)
        Me.TabPage2.Controls.Add(Me.Label80)
        Me.TabPage2.Controls.Add(Me.Label79)
        Me.TabPage2.Controls.Add(Me.Label78)
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.TabPage2.Controls.Add(Me.Label76)
        Me.TabPage2.Controls.Add(Me.Label75)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.txIIc2prsn)
        Me.TabPage2.Controls.Add(Me.txIIc1prsn)
        Me.TabPage2.Controls.Add(Me.Label72)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.TabPage2.Controls.Add(Me.Label68)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(703, 344)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "     BAGIAN II (A - E)    "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(388, 276)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(54, 11)
        Me.Label120.TabIndex = 48
        Me.Label120.Text = "(mm-yyyy)"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mtxIId2tgl
        '
        Me.mtxIId2tgl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mtxIId2tgl.Location = New System.Drawing.Point(383, 253)
        Me.mtxIId2tgl.Mask = "00-0000"
        Me.mtxIId2tgl.Name = "mtxIId2tgl"
        Me.mtxIId2tgl.Size = New System.Drawing.Size(65, 21)
        Me.mtxIId2tgl.TabIndex = 10
        Me.mtxIId2tgl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txIIe
        '
        Me.txIIe.BackColor = System.Drawing.Color.LightYellow
        Me.txIIe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIe.Location = New System.Drawing.Point(491, 299)
        Me.txIIe.Name = "txIIe"
        Me.txIIe.ReadOnly = True
        Me.txIIe.Size = New System.Drawing.Size(206, 21)
        Me.txIIe.TabIndex = 13
        Me.txIIe.Text = "0"
        Me.txIIe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIId3
        '
        Me.txIId3.BackColor = System.Drawing.Color.LightYellow
        Me.txIId3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIId3.Location = New System.Drawing.Point(491, 277)
        Me.txIId3.Name = "txIId3"
        Me.txIId3.ReadOnly = True
        Me.txIId3.Size = New System.Drawing.Size(206, 21)
        Me.txIId3.TabIndex = 12
        Me.txIId3.Text = "0"
        Me.txIId3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIId2
        '
        Me.txIId2.BackColor = System.Drawing.SystemColors.Window
        Me.txIId2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIId2.Location = New System.Drawing.Point(491, 255)
        Me.txIId2.Name = "txIId2"
        Me.txIId2.Size = New System.Drawing.Size(206, 21)
        Me.txIId2.TabIndex = 11
        Me.txIId2.Text = "0"
        Me.txIId2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIId1
        '
        Me.txIId1.BackColor = System.Drawing.SystemColors.Window
        Me.txIId1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIId1.Location = New System.Drawing.Point(491, 233)
        Me.txIId1.Name = "txIId1"
        Me.txIId1.Size = New System.Drawing.Size(206, 21)
        Me.txIId1.TabIndex = 9
        Me.txIId1.Text = "0"
        Me.txIId1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIIc3
        '
        Me.txIIc3.BackColor = System.Drawing.Color.LightYellow
        Me.txIIc3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIc3.Location = New System.Drawing.Point(491, 194)
        Me.txIIc3.Name = "txIIc3"
        Me.txIIc3.ReadOnly = True
        Me.txIIc3.Size = New System.Drawing.Size(206, 21)
        Me.txIIc3.TabIndex = 8
        Me.txIIc3.Text = "0"
        Me.txIIc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIIc2
        '
        Me.txIIc2.BackColor = System.Drawing.Color.LightYellow
        Me.txIIc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIc2.Location = New System.Drawing.Point(491, 172)
        Me.txIIc2.Name = "txIIc2"
        Me.txIIc2.ReadOnly = True
        Me.txIIc2.Size = New System.Drawing.Size(206, 21)
        Me.txIIc2.TabIndex = 7
        Me.txIIc2.Text = "0"
        Me.txIIc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIIc1
        '
        Me.txIIc1.BackColor = System.Drawing.Color.LightYellow
        Me.txIIc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIc1.Location = New System.Drawing.Point(491, 150)
        Me.txIIc1.Name = "txIIc1"
        Me.txIIc1.ReadOnly = True
        Me.txIIc1.Size = New System.Drawing.Size(206, 21)
        Me.txIIc1.TabIndex = 5
        Me.txIIc1.Text = "0"
        Me.txIIc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIIb
        '
        Me.txIIb.BackColor = System.Drawing.SystemColors.Window
        Me.txIIb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIb.Location = New System.Drawing.Point(491, 111)
        Me.txIIb.Name = "txIIb"
        Me.txIIb.Size = New System.Drawing.Size(206, 21)
        Me.txIIb.TabIndex = 3
        Me.txIIb.Text = "0"
        Me.txIIb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIIa3
        '
        Me.txIIa3.BackColor = System.Drawing.Color.LightYellow
        Me.txIIa3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIa3.Location = New System.Drawing.Point(491, 89)
        Me.txIIa3.Name = "txIIa3"
        Me.txIIa3.ReadOnly = True
        Me.txIIa3.Size = New System.Drawing.Size(206, 21)
        Me.txIIa3.TabIndex = 2
        Me.txIIa3.Text = "0"
        Me.txIIa3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIIa2
        '
        Me.txIIa2.BackColor = System.Drawing.Color.LightYellow
        Me.txIIa2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIa2.Location = New System.Drawing.Point(491, 67)
        Me.txIIa2.Name = "txIIa2"
        Me.txIIa2.ReadOnly = True
        Me.txIIa2.Size = New System.Drawing.Size(206, 21)
        Me.txIIa2.TabIndex = 1
        Me.txIIa2.Text = "0"
        Me.txIIa2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIIa1
        '
        Me.txIIa1.BackColor = System.Drawing.Color.LightYellow
        Me.txIIa1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIa1.Location = New System.Drawing.Point(491, 45)
        Me.txIIa1.Name = "txIIa1"
        Me.txIIa1.ReadOnly = True
        Me.txIIa1.Size = New System.Drawing.Size(206, 21)
        Me.txIIa1.TabIndex = 0
        Me.txIIa1.Text = "0"
        Me.txIIa1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(461, 298)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(24, 13)
        Me.Label85.TabIndex = 35
        Me.Label85.Text = "Rp."
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(461, 277)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(24, 13)
        Me.Label84.TabIndex = 34
        Me.Label84.Text = "Rp."
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(461, 256)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(24, 13)
        Me.Label83.TabIndex = 33
        Me.Label83.Text = "Rp."
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(461, 235)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(24, 13)
        Me.Label82.TabIndex = 32
        Me.Label82.Text = "Rp."
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(461, 194)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(24, 13)
        Me.Label81.TabIndex = 31
        Me.Label81.Text = "Rp."
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(461, 174)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(24, 13)
        Me.Label80.TabIndex = 30
        Me.Label80.Text = "Rp."
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(461, 152)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(24, 13)
        Me.Label79.TabIndex = 29
        Me.Label79.Text = "Rp."
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(461, 111)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(24, 13)
        Me.Label78.TabIndex = 28
        Me.Label78.Text = "Rp."
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(461, 90)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(24, 13)
        Me.Label77.TabIndex = 27
        Me.Label77.Text = "Rp."
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(461, 69)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(24, 13)
        Me.Label76.TabIndex = 26
        Me.Label76.Text = "Rp."
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(461, 48)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(24, 13)
        Me.Label75.TabIndex = 25
        Me.Label75.Text = "Rp."
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(574, 9)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(28, 13)
        Me.Label74.TabIndex = 24
        Me.Label74.Text = "PPN"
        '
        'txIIc2prsn
        '
        Me.txIIc2prsn.BackColor = System.Drawing.Color.LightYellow
        Me.txIIc2prsn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIc2prsn.Location = New System.Drawing.Point(272, 172)
        Me.txIIc2prsn.MaxLength = 3
        Me.txIIc2prsn.Name = "txIIc2prsn"
        Me.txIIc2prsn.ReadOnly = True
        Me.txIIc2prsn.Size = New System.Drawing.Size(31, 21)
        Me.txIIc2prsn.TabIndex = 6
        '
        'txIIc1prsn
        '
        Me.txIIc1prsn.BackColor = System.Drawing.Color.LightYellow
        Me.txIIc1prsn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIc1prsn.Location = New System.Drawing.Point(272, 148)
        Me.txIIc1prsn.MaxLength = 3
        Me.txIIc1prsn.Name = "txIIc1prsn"
        Me.txIIc1prsn.ReadOnly = True
        Me.txIIc1prsn.Size = New System.Drawing.Size(31, 21)
        Me.txIIc1prsn.TabIndex = 4
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(303, 173)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 13)
        Me.Label72.TabIndex = 21
        Me.Label72.Text = "% X jumlah pada II.A.2"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(254, 173)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(15, 13)
        Me.Label73.TabIndex = 20
        Me.Label73.Text = "="
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(303, 152)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(120, 13)
        Me.Label71.TabIndex = 19
        Me.Label71.Text = "% X jumlah pada II.A.1"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(254, 152)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(15, 13)
        Me.Label70.TabIndex = 18
        Me.Label70.Text = "="
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(254, 69)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(131, 13)
        Me.Label69.TabIndex = 17
        Me.Label69.Text = "=  10% X jumlah pada I.B"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(254, 48)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(132, 13)
        Me.Label68.TabIndex = 16
        Me.Label68.Text = "=  10% X jumlah pada I.A"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(28, 298)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(341, 13)
        Me.Label47.TabIndex = 15
        Me.Label47.Text = "E. PPN kurang bayar atau (lebih bayar) (II.A.3 - II.B - II.C.3 - II.D.3)"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(40, 277)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(136, 13)
        Me.Label43.TabIndex = 14
        Me.Label43.Text = "3. Jumlah (II.D.1 + II.D.2)"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(40, 256)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(341, 13)
        Me.Label44.TabIndex = 13
        Me.Label44.Text = "2. Kompensasi kelebihan PPN karena pembetulan SPT PPN Masa Pajak"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(40, 235)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(263, 13)
        Me.Label45.TabIndex = 12
        Me.Label45.Text = "1. Kompensasi kelebihan PPN Masa Pajak sebelumnya"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(28, 214)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(129, 13)
        Me.Label46.TabIndex = 11
        Me.Label46.Text = "D. Pajak Masukan lainnya"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(40, 194)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(136, 13)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "3. Jumlah (II.C.1 + II.C.2)"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(40, 173)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(103, 13)
        Me.Label41.TabIndex = 9
        Me.Label41.Text = "2. Penyerahan Jasa"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(40, 152)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(115, 13)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = "1. Penyerahan Barang"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(28, 131)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(207, 13)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "C. Pajak Masukan Yang Dapat Dikreditkan"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(28, 111)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(255, 13)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "B. PPN disetor dimuka dalam Masa Pajak yang Sama"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(40, 90)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(136, 13)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "3. Jumlah (II.A.1 + II.A.2)"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(40, 69)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(103, 13)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "2. Penyerahan Jasa"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(40, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(115, 13)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "1. Penyerahan Barang"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(28, 29)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(92, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "A. Pajak Keluaran"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(305, 13)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "II.  PENGHITUNGAN PPN KURANG BAYAR/LEBIH BAYAR"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btSSPLKBN)
        Me.TabPage3.Controls.Add(Me.mtxIIiMsKom)
        Me.TabPage3.Controls.Add(Me.Label121)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.txIIhTgl)
        Me.TabPage3.Controls.Add(Me.Label89)
        Me.TabPage3.Controls.Add(Me.txIIhNTPN)
        Me.TabPage3.Controls.Add(Me.Label88)
        Me.TabPage3.Controls.Add(Me.Label87)
        Me.TabPage3.Controls.Add(Me.txIIg)
        Me.TabPage3.Controls.Add(Me.Label86)
        Me.TabPage3.Controls.Add(Me.txIIf)
        Me.TabPage3.Controls.Add(Me.cbII17d2)
        Me.TabPage3.Controls.Add(Me.cbII17c2)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.Label65)
        Me.TabPage3.Controls.Add(Me.Label64)
        Me.TabPage3.Controls.Add(Me.Label63)
        Me.TabPage3.Controls.Add(Me.cb17d1)
        Me.TabPage3.Controls.Add(Me.cbII17c1)
        Me.TabPage3.Controls.Add(Me.Label62)
        Me.TabPage3.Controls.Add(Me.Label61)
        Me.TabPage3.Controls.Add(Me.cbII17d)
        Me.TabPage3.Controls.Add(Me.cbII17c)
        Me.TabPage3.Controls.Add(Me.Label60)
        Me.TabPage3.Controls.Add(Me.cbIIi21b)
        Me.TabPage3.Controls.Add(Me.cbIIi22)
        Me.TabPage3.Controls.Add(Me.cbIIi21a)
        Me.TabPage3.Controls.Add(Me.cbIIi12b)
        Me.TabPage3.Controls.Add(Me.cbIIi12a)
        Me.TabPage3.Controls.Add(Me.cbIIi11)
        Me.TabPage3.Controls.Add(Me.Label59)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.Label122)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(703, 344)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "    BAGIAN II (F - I)    "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btSSPLKBN
        '
        Me.btSSPLKBN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSSPLKBN.Location = New System.Drawing.Point(353, 101)
        Me.btSSPLKBN.Name = "btSSPLKBN"
        Me.btSSPLKBN.Size = New System.Drawing.Size(26, 21)
        Me.btSSPLKBN.TabIndex = 54
        Me.btSSPLKBN.Text = "..."
        Me.btSSPLKBN.UseVisualStyleBackColor = True
        '
        'mtxIIiMsKom
        '
        Me.mtxIIiMsKom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mtxIIiMsKom.Enabled = False
        Me.mtxIIiMsKom.Location = New System.Drawing.Point(632, 179)
        Me.mtxIIiMsKom.Mask = "00-0000"
        Me.mtxIIiMsKom.Name = "mtxIIiMsKom"
        Me.mtxIIiMsKom.Size = New System.Drawing.Size(65, 21)
        Me.mtxIIiMsKom.TabIndex = 9
        Me.mtxIIiMsKom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(432, 158)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(161, 13)
        Me.Label121.TabIndex = 45
        Me.Label121.Text = "(Diisi dalam hal SPT Pembetulan)"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(432, 131)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(193, 13)
        Me.Label51.TabIndex = 44
        Me.Label51.Text = "(Diisi dalam hal SPT Bukan Pembetulan)"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txIIhTgl
        '
        Me.txIIhTgl.BackColor = System.Drawing.Color.LightYellow
        Me.txIIhTgl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIhTgl.Location = New System.Drawing.Point(247, 101)
        Me.txIIhTgl.Name = "txIIhTgl"
        Me.txIIhTgl.ReadOnly = True
        Me.txIIhTgl.Size = New System.Drawing.Size(100, 21)
        Me.txIIhTgl.TabIndex = 2
        Me.txIIhTgl.Text = "dd-MM-yyyy"
        Me.txIIhTgl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(415, 102)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(40, 13)
        Me.Label89.TabIndex = 43
        Me.Label89.Text = "NTPN :"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txIIhNTPN
        '
        Me.txIIhNTPN.BackColor = System.Drawing.Color.LightYellow
        Me.txIIhNTPN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIhNTPN.Enabled = False
        Me.txIIhNTPN.Location = New System.Drawing.Point(464, 98)
        Me.txIIhNTPN.Name = "txIIhNTPN"
        Me.txIIhNTPN.ReadOnly = True
        Me.txIIhNTPN.Size = New System.Drawing.Size(233, 21)
        Me.txIIhNTPN.TabIndex = 3
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(574, 8)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(28, 13)
        Me.Label88.TabIndex = 41
        Me.Label88.Text = "PPN"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(461, 77)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(24, 13)
        Me.Label87.TabIndex = 40
        Me.Label87.Text = "Rp."
        '
        'txIIg
        '
        Me.txIIg.BackColor = System.Drawing.Color.LightYellow
        Me.txIIg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIg.Location = New System.Drawing.Point(491, 75)
        Me.txIIg.Name = "txIIg"
        Me.txIIg.Size = New System.Drawing.Size(206, 21)
        Me.txIIg.TabIndex = 1
        Me.txIIg.Text = "0"
        Me.txIIg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(461, 32)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(24, 13)
        Me.Label86.TabIndex = 38
        Me.Label86.Text = "Rp."
        '
        'txIIf
        '
        Me.txIIf.BackColor = System.Drawing.SystemColors.Window
        Me.txIIf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIf.Location = New System.Drawing.Point(491, 30)
        Me.txIIf.Name = "txIIf"
        Me.txIIf.Size = New System.Drawing.Size(206, 21)
        Me.txIIf.TabIndex = 0
        Me.txIIf.Text = "0"
        Me.txIIf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbII17d2
        '
        Me.cbII17d2.AutoSize = True
        Me.cbII17d2.Enabled = False
        Me.cbII17d2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbII17d2.Location = New System.Drawing.Point(509, 279)
        Me.cbII17d2.Name = "cbII17d2"
        Me.cbII17d2.Size = New System.Drawing.Size(154, 17)
        Me.cbII17d2.TabIndex = 16
        Me.cbII17d2.Text = "Pengembalian Pendahuluan"
        Me.cbII17d2.UseVisualStyleBackColor = True
        '
        'cbII17c2
        '
        Me.cbII17c2.AutoSize = True
        Me.cbII17c2.Enabled = False
        Me.cbII17c2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbII17c2.Location = New System.Drawing.Point(509, 254)
        Me.cbII17c2.Name = "cbII17c2"
        Me.cbII17c2.Size = New System.Drawing.Size(154, 17)
        Me.cbII17c2.TabIndex = 13
        Me.cbII17c2.Text = "Pengembalian Pendahuluan"
        Me.cbII17c2.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(636, 202)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(54, 11)
        Me.Label67.TabIndex = 32
        Me.Label67.Text = "(mm-yyyy)"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(410, 183)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(29, 13)
        Me.Label66.TabIndex = 31
        Me.Label66.Text = "atau"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(262, 158)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(29, 13)
        Me.Label65.TabIndex = 30
        Me.Label65.Text = "atau"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(474, 279)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(29, 13)
        Me.Label64.TabIndex = 29
        Me.Label64.Text = "atau"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(474, 256)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(29, 13)
        Me.Label63.TabIndex = 28
        Me.Label63.Text = "atau"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb17d1
        '
        Me.cb17d1.AutoSize = True
        Me.cb17d1.Enabled = False
        Me.cb17d1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb17d1.Location = New System.Drawing.Point(374, 277)
        Me.cb17d1.Name = "cb17d1"
        Me.cb17d1.Size = New System.Drawing.Size(94, 17)
        Me.cb17d1.TabIndex = 15
        Me.cb17d1.Text = "Prosedur biasa"
        Me.cb17d1.UseVisualStyleBackColor = True
        '
        'cbII17c1
        '
        Me.cbII17c1.AutoSize = True
        Me.cbII17c1.Enabled = False
        Me.cbII17c1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbII17c1.Location = New System.Drawing.Point(374, 254)
        Me.cbII17c1.Name = "cbII17c1"
        Me.cbII17c1.Size = New System.Drawing.Size(94, 17)
        Me.cbII17c1.TabIndex = 12
        Me.cbII17c1.Text = "Prosedur biasa"
        Me.cbII17c1.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(276, 279)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(97, 13)
        Me.Label62.TabIndex = 25
        Me.Label62.Text = "dilakukan dengan :"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(276, 256)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(97, 13)
        Me.Label61.TabIndex = 24
        Me.Label61.Text = "dilakukan dengan :"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbII17d
        '
        Me.cbII17d.AutoSize = True
        Me.cbII17d.Enabled = False
        Me.cbII17d.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbII17d.Location = New System.Drawing.Point(175, 277)
        Me.cbII17d.Name = "cbII17d"
        Me.cbII17d.Size = New System.Drawing.Size(92, 17)
        Me.cbII17d.TabIndex = 14
        Me.cbII17d.Text = "Pasal 17D KUP"
        Me.cbII17d.UseVisualStyleBackColor = True
        '
        'cbII17c
        '
        Me.cbII17c.AutoSize = True
        Me.cbII17c.Enabled = False
        Me.cbII17c.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbII17c.Location = New System.Drawing.Point(175, 254)
        Me.cbII17c.Name = "cbII17c"
        Me.cbII17c.Size = New System.Drawing.Size(92, 17)
        Me.cbII17c.TabIndex = 11
        Me.cbII17c.Text = "Pasal 17C KUP"
        Me.cbII17c.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(172, 238)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(143, 13)
        Me.Label60.TabIndex = 21
        Me.Label60.Text = "Khusus Restitusi untuk PKP :"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbIIi21b
        '
        Me.cbIIi21b.AutoSize = True
        Me.cbIIi21b.Enabled = False
        Me.cbIIi21b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIIi21b.Location = New System.Drawing.Point(451, 181)
        Me.cbIIi21b.Name = "cbIIi21b"
        Me.cbIIi21b.Size = New System.Drawing.Size(175, 17)
        Me.cbIIi21b.TabIndex = 8
        Me.cbIIi21b.Text = "Dikompensasikan ke Masa Pajak"
        Me.cbIIi21b.UseVisualStyleBackColor = True
        '
        'cbIIi22
        '
        Me.cbIIi22.AutoSize = True
        Me.cbIIi22.Enabled = False
        Me.cbIIi22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIIi22.Location = New System.Drawing.Point(175, 203)
        Me.cbIIi22.Name = "cbIIi22"
        Me.cbIIi22.Size = New System.Drawing.Size(230, 17)
        Me.cbIIi22.TabIndex = 10
        Me.cbIIi22.Text = "Dikembalikan (Restitusi) di akhir tahun buku"
        Me.cbIIi22.UseVisualStyleBackColor = True
        '
        'cbIIi21a
        '
        Me.cbIIi21a.AutoSize = True
        Me.cbIIi21a.Enabled = False
        Me.cbIIi21a.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIIi21a.Location = New System.Drawing.Point(175, 180)
        Me.cbIIi21a.Name = "cbIIi21a"
        Me.cbIIi21a.Size = New System.Drawing.Size(229, 17)
        Me.cbIIi21a.TabIndex = 7
        Me.cbIIi21a.Text = "Dikompensasikan ke Masa Pajak berikutnya"
        Me.cbIIi21a.UseVisualStyleBackColor = True
        '
        'cbIIi12b
        '
        Me.cbIIi12b.AutoSize = True
        Me.cbIIi12b.Enabled = False
        Me.cbIIi12b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIIi12b.Location = New System.Drawing.Point(310, 154)
        Me.cbIIi12b.Name = "cbIIi12b"
        Me.cbIIi12b.Size = New System.Drawing.Size(67, 17)
        Me.cbIIi12b.TabIndex = 6
        Me.cbIIi12b.Text = "Butir II.G"
        Me.cbIIi12b.UseVisualStyleBackColor = True
        '
        'cbIIi12a
        '
        Me.cbIIi12a.AutoSize = True
        Me.cbIIi12a.Enabled = False
        Me.cbIIi12a.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIIi12a.Location = New System.Drawing.Point(176, 154)
        Me.cbIIi12a.Name = "cbIIi12a"
        Me.cbIIi12a.Size = New System.Drawing.Size(66, 17)
        Me.cbIIi12a.TabIndex = 5
        Me.cbIIi12a.Text = "Butir II.E"
        Me.cbIIi12a.UseVisualStyleBackColor = True
        '
        'cbIIi11
        '
        Me.cbIIi11.AutoSize = True
        Me.cbIIi11.Enabled = False
        Me.cbIIi11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIIi11.Location = New System.Drawing.Point(176, 129)
        Me.cbIIi11.Name = "cbIIi11"
        Me.cbIIi11.Size = New System.Drawing.Size(66, 17)
        Me.cbIIi11.TabIndex = 4
        Me.cbIIi11.Text = "Butir II.E"
        Me.cbIIi11.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(153, 205)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(23, 13)
        Me.Label59.TabIndex = 14
        Me.Label59.Text = "2.2"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(153, 181)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(23, 13)
        Me.Label58.TabIndex = 13
        Me.Label58.Text = "2.1"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(153, 155)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(23, 13)
        Me.Label57.TabIndex = 12
        Me.Label57.Text = "1.2"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(153, 131)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(23, 13)
        Me.Label56.TabIndex = 11
        Me.Label56.Text = "1.1"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(71, 181)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(71, 13)
        Me.Label55.TabIndex = 10
        Me.Label55.Text = "diminta untuk"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(144, 181)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(11, 13)
        Me.Label54.TabIndex = 9
        Me.Label54.Text = ":"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(144, 131)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(11, 13)
        Me.Label53.TabIndex = 8
        Me.Label53.Text = ":"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(22, 131)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 13)
        Me.Label52.TabIndex = 7
        Me.Label52.Text = "I. PPN lebih bayar pada"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(22, 104)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(184, 13)
        Me.Label50.TabIndex = 5
        Me.Label50.Text = "H. PPN kurang bayar dilunasi tanggal"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(22, 78)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(396, 13)
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "G. PPN kurang bayar atau (lebih bayar) pada SPT karena pembetulan (II.E - II.F)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(22, 32)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(322, 13)
        Me.Label48.TabIndex = 3
        Me.Label48.Text = "F. PPN kurang bayar atau (lebih bayar) pada SPT yang dibetulkan"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btSSPPPnBM)
        Me.TabPage4.Controls.Add(Me.btSSPKMS)
        Me.TabPage4.Controls.Add(Me.txIVfTgl)
        Me.TabPage4.Controls.Add(Me.txIIIcTgl)
        Me.TabPage4.Controls.Add(Me.Label112)
        Me.TabPage4.Controls.Add(Me.txIVfNTPN)
        Me.TabPage4.Controls.Add(Me.txIVe)
        Me.TabPage4.Controls.Add(Me.Label111)
        Me.TabPage4.Controls.Add(Me.txIVd)
        Me.TabPage4.Controls.Add(Me.txIVc)
        Me.TabPage4.Controls.Add(Me.Label109)
        Me.TabPage4.Controls.Add(Me.Label110)
        Me.TabPage4.Controls.Add(Me.txIVb)
        Me.TabPage4.Controls.Add(Me.txIVa)
        Me.TabPage4.Controls.Add(Me.Label107)
        Me.TabPage4.Controls.Add(Me.Label108)
        Me.TabPage4.Controls.Add(Me.Label106)
        Me.TabPage4.Controls.Add(Me.Label105)
        Me.TabPage4.Controls.Add(Me.Label104)
        Me.TabPage4.Controls.Add(Me.Label103)
        Me.TabPage4.Controls.Add(Me.Label102)
        Me.TabPage4.Controls.Add(Me.Label101)
        Me.TabPage4.Controls.Add(Me.Label100)
        Me.TabPage4.Controls.Add(Me.txIIIb)
        Me.TabPage4.Controls.Add(Me.txIIIa)
        Me.TabPage4.Controls.Add(Me.Label99)
        Me.TabPage4.Controls.Add(Me.Label98)
        Me.TabPage4.Controls.Add(Me.Label97)
        Me.TabPage4.Controls.Add(Me.Label96)
        Me.TabPage4.Controls.Add(Me.Label95)
        Me.TabPage4.Controls.Add(Me.Label94)
        Me.TabPage4.Controls.Add(Me.txIIIcNTPN)
        Me.TabPage4.Controls.Add(Me.Label93)
        Me.TabPage4.Controls.Add(Me.Label92)
        Me.TabPage4.Controls.Add(Me.Label91)
        Me.TabPage4.Controls.Add(Me.Label90)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(703, 344)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "    BAGIAN III - IV    "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btSSPPPnBM
        '
        Me.btSSPPPnBM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSSPPPnBM.Location = New System.Drawing.Point(353, 236)
        Me.btSSPPPnBM.Name = "btSSPPPnBM"
        Me.btSSPPPnBM.Size = New System.Drawing.Size(26, 21)
        Me.btSSPPPnBM.TabIndex = 73
        Me.btSSPPPnBM.Text = "..."
        Me.btSSPPPnBM.UseVisualStyleBackColor = True
        '
        'btSSPKMS
        '
        Me.btSSPKMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSSPKMS.Location = New System.Drawing.Point(353, 70)
        Me.btSSPKMS.Name = "btSSPKMS"
        Me.btSSPKMS.Size = New System.Drawing.Size(26, 21)
        Me.btSSPKMS.TabIndex = 72
        Me.btSSPKMS.Text = "..."
        Me.btSSPKMS.UseVisualStyleBackColor = True
        '
        'txIVfTgl
        '
        Me.txIVfTgl.BackColor = System.Drawing.Color.LightYellow
        Me.txIVfTgl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIVfTgl.Location = New System.Drawing.Point(247, 236)
        Me.txIVfTgl.Name = "txIVfTgl"
        Me.txIVfTgl.ReadOnly = True
        Me.txIVfTgl.Size = New System.Drawing.Size(100, 21)
        Me.txIVfTgl.TabIndex = 9
        Me.txIVfTgl.Text = "dd-MM-yyyy"
        Me.txIVfTgl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txIIIcTgl
        '
        Me.txIIIcTgl.BackColor = System.Drawing.Color.LightYellow
        Me.txIIIcTgl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIIcTgl.Location = New System.Drawing.Point(247, 70)
        Me.txIIIcTgl.Name = "txIIIcTgl"
        Me.txIIIcTgl.ReadOnly = True
        Me.txIIIcTgl.Size = New System.Drawing.Size(100, 21)
        Me.txIIIcTgl.TabIndex = 2
        Me.txIIIcTgl.Text = "dd-MM-yyyy"
        Me.txIIIcTgl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(418, 241)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(40, 13)
        Me.Label112.TabIndex = 71
        Me.Label112.Text = "NTPN :"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txIVfNTPN
        '
        Me.txIVfNTPN.BackColor = System.Drawing.Color.LightYellow
        Me.txIVfNTPN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIVfNTPN.Location = New System.Drawing.Point(464, 236)
        Me.txIVfNTPN.Name = "txIVfNTPN"
        Me.txIVfNTPN.ReadOnly = True
        Me.txIVfNTPN.Size = New System.Drawing.Size(233, 21)
        Me.txIVfNTPN.TabIndex = 10
        '
        'txIVe
        '
        Me.txIVe.BackColor = System.Drawing.Color.LightYellow
        Me.txIVe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIVe.Location = New System.Drawing.Point(491, 210)
        Me.txIVe.Name = "txIVe"
        Me.txIVe.ReadOnly = True
        Me.txIVe.Size = New System.Drawing.Size(206, 21)
        Me.txIVe.TabIndex = 8
        Me.txIVe.Text = "0"
        Me.txIVe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(466, 213)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(24, 13)
        Me.Label111.TabIndex = 68
        Me.Label111.Text = "Rp."
        '
        'txIVd
        '
        Me.txIVd.BackColor = System.Drawing.SystemColors.Window
        Me.txIVd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIVd.Location = New System.Drawing.Point(491, 188)
        Me.txIVd.Name = "txIVd"
        Me.txIVd.Size = New System.Drawing.Size(206, 21)
        Me.txIVd.TabIndex = 7
        Me.txIVd.Text = "0"
        Me.txIVd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIVc
        '
        Me.txIVc.BackColor = System.Drawing.Color.LightYellow
        Me.txIVc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIVc.Location = New System.Drawing.Point(491, 166)
        Me.txIVc.Name = "txIVc"
        Me.txIVc.ReadOnly = True
        Me.txIVc.Size = New System.Drawing.Size(206, 21)
        Me.txIVc.TabIndex = 6
        Me.txIVc.Text = "0"
        Me.txIVc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(466, 191)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(24, 13)
        Me.Label109.TabIndex = 65
        Me.Label109.Text = "Rp."
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(466, 170)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(24, 13)
        Me.Label110.TabIndex = 64
        Me.Label110.Text = "Rp."
        '
        'txIVb
        '
        Me.txIVb.BackColor = System.Drawing.SystemColors.Window
        Me.txIVb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIVb.Location = New System.Drawing.Point(491, 144)
        Me.txIVb.Name = "txIVb"
        Me.txIVb.Size = New System.Drawing.Size(206, 21)
        Me.txIVb.TabIndex = 5
        Me.txIVb.Text = "0"
        Me.txIVb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIVa
        '
        Me.txIVa.BackColor = System.Drawing.SystemColors.Window
        Me.txIVa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIVa.Location = New System.Drawing.Point(491, 122)
        Me.txIVa.Name = "txIVa"
        Me.txIVa.Size = New System.Drawing.Size(206, 21)
        Me.txIVa.TabIndex = 4
        Me.txIVa.Text = "0"
        Me.txIVa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(466, 147)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(24, 13)
        Me.Label107.TabIndex = 61
        Me.Label107.Text = "Rp."
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(466, 126)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(24, 13)
        Me.Label108.TabIndex = 60
        Me.Label108.Text = "Rp."
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(32, 238)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(196, 13)
        Me.Label106.TabIndex = 59
        Me.Label106.Text = "F. PPnBM kurang bayar dilunasi tanggal"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(32, 215)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(304, 13)
        Me.Label105.TabIndex = 58
        Me.Label105.Text = "E. PPnBM kurang atau (lebih) karena pembetulan (IV.C - IV.D)"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(32, 192)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(305, 13)
        Me.Label104.TabIndex = 57
        Me.Label104.Text = "D. PPnBM kurang atau (lebih) bayar pada SPT yang dibetulkan"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(32, 169)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(240, 13)
        Me.Label103.TabIndex = 56
        Me.Label103.Text = "C. PPnBM kurang atau (lebih) bayar (IV.A - IV.B)"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(32, 146)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(271, 13)
        Me.Label102.TabIndex = 55
        Me.Label102.Text = "B. PPnBM Disetor Dimuka Dalam Masa Pajak Yang Sama"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(32, 124)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(189, 13)
        Me.Label101.TabIndex = 54
        Me.Label101.Text = "A. PPnBM yang harus dipungut sendiri"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(8, 101)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(258, 13)
        Me.Label100.TabIndex = 53
        Me.Label100.Text = "IV.  PAJAK PENJUALAN ATAS BARANG MEWAH"
        '
        'txIIIb
        '
        Me.txIIIb.BackColor = System.Drawing.Color.LightYellow
        Me.txIIIb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIIb.Location = New System.Drawing.Point(247, 48)
        Me.txIIIb.Name = "txIIIb"
        Me.txIIIb.ReadOnly = True
        Me.txIIIb.Size = New System.Drawing.Size(206, 21)
        Me.txIIIb.TabIndex = 1
        Me.txIIIb.Text = "0"
        Me.txIIIb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txIIIa
        '
        Me.txIIIa.BackColor = System.Drawing.Color.LightYellow
        Me.txIIIa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIIa.Location = New System.Drawing.Point(247, 26)
        Me.txIIIa.Name = "txIIIa"
        Me.txIIIa.ReadOnly = True
        Me.txIIIa.Size = New System.Drawing.Size(206, 21)
        Me.txIIIa.TabIndex = 0
        Me.txIIIa.Text = "0"
        Me.txIIIa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(222, 51)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(24, 13)
        Me.Label99.TabIndex = 50
        Me.Label99.Text = "Rp."
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(222, 30)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(24, 13)
        Me.Label98.TabIndex = 49
        Me.Label98.Text = "Rp."
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(205, 72)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(11, 13)
        Me.Label97.TabIndex = 48
        Me.Label97.Text = ":"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(205, 51)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(11, 13)
        Me.Label96.TabIndex = 47
        Me.Label96.Text = ":"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(205, 30)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(11, 13)
        Me.Label95.TabIndex = 46
        Me.Label95.Text = ":"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(418, 75)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(40, 13)
        Me.Label94.TabIndex = 45
        Me.Label94.Text = "NTPN :"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txIIIcNTPN
        '
        Me.txIIIcNTPN.BackColor = System.Drawing.Color.LightYellow
        Me.txIIIcNTPN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIIIcNTPN.Location = New System.Drawing.Point(464, 70)
        Me.txIIIcNTPN.Name = "txIIIcNTPN"
        Me.txIIIcNTPN.ReadOnly = True
        Me.txIIIcNTPN.Size = New System.Drawing.Size(233, 21)
        Me.txIIIcNTPN.TabIndex = 3
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(32, 72)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(98, 13)
        Me.Label93.TabIndex = 5
        Me.Label93.Text = "C. Dilunasi Tanggal"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(32, 51)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(86, 13)
        Me.Label92.TabIndex = 4
        Me.Label92.Text = "B. PPN Terutang"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(32, 30)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(171, 13)
        Me.Label91.TabIndex = 3
        Me.Label91.Text = "A. Jumlah Dasar Pengenaan Pajak"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(8, 9)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(329, 13)
        Me.Label90.TabIndex = 2
        Me.Label90.Text = "III.  PPN TERUTANG ATAS KEGIATAN MEMBANGUN SENDIRI"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.tglSPT)
        Me.TabPage5.Controls.Add(Me.kota)
        Me.TabPage5.Controls.Add(Me.kuasa)
        Me.TabPage5.Controls.Add(Me.Label117)
        Me.TabPage5.Controls.Add(Me.pkp)
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Controls.Add(Me.dgLamp)
        Me.TabPage5.Controls.Add(Me.Label113)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(703, 344)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "          BAGIAN V          "
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'tglSPT
        '
        Me.tglSPT.Location = New System.Drawing.Point(556, 216)
        Me.tglSPT.Name = "tglSPT"
        Me.tglSPT.Size = New System.Drawing.Size(125, 21)
        Me.tglSPT.TabIndex = 2
        Me.tglSPT.Value = New Date(2010, 10, 3, 0, 0, 0, 0)
        '
        'kota
        '
        Me.kota.BackColor = System.Drawing.SystemColors.Window
        Me.kota.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.kota.Location = New System.Drawing.Point(413, 216)
        Me.kota.MaxLength = 250
        Me.kota.Name = "kota"
        Me.kota.Size = New System.Drawing.Size(131, 21)
        Me.kota.TabIndex = 1
        '
        'kuasa
        '
        Me.kuasa.AutoSize = True
        Me.kuasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.kuasa.Location = New System.Drawing.Point(347, 278)
        Me.kuasa.Name = "kuasa"
        Me.kuasa.Size = New System.Drawing.Size(52, 17)
        Me.kuasa.TabIndex = 61
        Me.kuasa.Text = "Kuasa"
        Me.kuasa.UseVisualStyleBackColor = True
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(545, 224)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(11, 13)
        Me.Label117.TabIndex = 62
        Me.Label117.Text = ","
        '
        'pkp
        '
        Me.pkp.AutoSize = True
        Me.pkp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pkp.Location = New System.Drawing.Point(347, 253)
        Me.pkp.Name = "pkp"
        Me.pkp.Size = New System.Drawing.Size(41, 17)
        Me.pkp.TabIndex = 60
        Me.pkp.Text = "PKP"
        Me.pkp.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label116)
        Me.Panel5.Controls.Add(Me.Label115)
        Me.Panel5.Controls.Add(Me.Label114)
        Me.Panel5.Controls.Add(Me.Label118)
        Me.Panel5.Controls.Add(Me.Label119)
        Me.Panel5.Location = New System.Drawing.Point(23, 216)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(317, 79)
        Me.Panel5.TabIndex = 63
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(3, 58)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(310, 13)
        Me.Label116.TabIndex = 56
        Me.Label116.Text = "ADALAH  BENAR,  LENGKAP,  JELAS  DAN  TIDAK  BERSYARAT."
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(3, 45)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(314, 13)
        Me.Label115.TabIndex = 56
        Me.Label115.Text = "BERITAHUKAN   DI  ATAS  BESERTA   LAMPIRAN-LAMPIRANNYA"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(3, 32)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(313, 13)
        Me.Label114.TabIndex = 56
        Me.Label114.Text = "SAYA    MENYATAKAN    BAHWA    APA    YANG    TELAH    SAYA"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(3, 19)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(312, 13)
        Me.Label118.TabIndex = 56
        Me.Label118.Text = "DENGAN MENYADARI SEPENUHNYA AKAN SEGALA AKIBATNYA,"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(3, 5)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(86, 13)
        Me.Label119.TabIndex = 55
        Me.Label119.Text = "PERNYATAAN :"
        '
        'dgLamp
        '
        Me.dgLamp.AllowUserToAddRows = False
        Me.dgLamp.AllowUserToDeleteRows = False
        Me.dgLamp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgLamp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLamp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.lampiran, Me.jmlLembar, Me.id})
        Me.dgLamp.Location = New System.Drawing.Point(27, 27)
        Me.dgLamp.Name = "dgLamp"
        Me.dgLamp.RowHeadersVisible = False
        Me.dgLamp.Size = New System.Drawing.Size(650, 166)
        Me.dgLamp.TabIndex = 0
        '
        'no
        '
        Me.no.HeaderText = ""
        Me.no.Name = "no"
        Me.no.Width = 50
        '
        'lampiran
        '
        Me.lampiran.HeaderText = "Nama Lampiran"
        Me.lampiran.Name = "lampiran"
        Me.lampiran.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lampiran.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.lampiran.Width = 450
        '
        'jmlLembar
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.jmlLembar.DefaultCellStyle = DataGridViewCellStyle1
        Me.jmlLembar.HeaderText = "Jumlah Lembar"
        Me.jmlLembar.Name = "jmlLembar"
        Me.jmlLembar.Width = 130
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.Visible = False
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(8, 9)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(124, 13)
        Me.Label113.TabIndex = 3
        Me.Label113.Text = "V.  KELENGKAPAN SPT"
        '
        'btRefresh
        '
        Me.btRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefresh.Image = CType(resources.GetObject("btRefresh.Image"), System.Drawing.Image)
        Me.btRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRefresh.Location = New System.Drawing.Point(4, 542)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btRefresh.TabIndex = 5
        Me.btRefresh.Text = "Refresh"
        Me.btRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRefresh.UseVisualStyleBackColor = True
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = CType(resources.GetObject("btHelp.Image"), System.Drawing.Image)
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(627, 542)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 4
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(551, 542)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Keluar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btSimpan
        '
        Me.btSimpan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSimpan.Enabled = False
        Me.btSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSimpan.Image = CType(resources.GetObject("btSimpan.Image"), System.Drawing.Image)
        Me.btSimpan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSimpan.Location = New System.Drawing.Point(399, 542)
        Me.btSimpan.Name = "btSimpan"
        Me.btSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btSimpan.TabIndex = 1
        Me.btSimpan.Text = "      Simpan"
        Me.btSimpan.UseVisualStyleBackColor = True
        '
        'btCetak
        '
        Me.btCetak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCetak.Enabled = False
        Me.btCetak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCetak.Image = CType(resources.GetObject("btCetak.Image"), System.Drawing.Image)
        Me.btCetak.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCetak.Location = New System.Drawing.Point(475, 542)
        Me.btCetak.Name = "btCetak"
        Me.btCetak.Size = New System.Drawing.Size(75, 23)
        Me.btCetak.TabIndex = 2
        Me.btCetak.Text = "Cetak"
        Me.btCetak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCetak.UseVisualStyleBackColor = True
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label122.Location = New System.Drawing.Point(35, 52)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(411, 13)
        Me.Label122.TabIndex = 3
        Me.Label122.Text = "Nilai PPN yang kurang atau (lebih) bayar pada SPT yang dibetulkan sebelmnya : Rp. "
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmInduk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(714, 572)
        Me.Controls.Add(Me.btRefresh)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btSimpan)
        Me.Controls.Add(Me.btCetak)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmInduk"
        Me.Text = "Formulir 1111 DM Induk SPT Pajak Pertambahan Nilai"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.dgLamp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbKLU As System.Windows.Forms.Label
    Friend WithEvents lbHP As System.Windows.Forms.Label
    Friend WithEvents lbRev As System.Windows.Forms.Label
    Friend WithEvents lbTelp As System.Windows.Forms.Label
    Friend WithEvents lbMasa As System.Windows.Forms.Label
    Friend WithEvents lbAlamat As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbNPWP As System.Windows.Forms.Label
    Friend WithEvents lbNmPKP As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txIc As System.Windows.Forms.TextBox
    Friend WithEvents txIb As System.Windows.Forms.TextBox
    Friend WithEvents txIa As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cbIIi22 As System.Windows.Forms.CheckBox
    Friend WithEvents cbIIi21a As System.Windows.Forms.CheckBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
End Class
