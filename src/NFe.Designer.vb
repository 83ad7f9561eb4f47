Partial Class NFe
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento abaixo é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvItens = New System.Windows.Forms.DataGridView()
        Me.btnVerificar = New System.Windows.Forms.Button()
        Me.btnGerar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblCalcCOFINS = New System.Windows.Forms.Label()
        Me.lblCalcPIS = New System.Windows.Forms.Label()
        Me.lblCalcICM = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.mskCliCNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtNFeTel = New System.Windows.Forms.TextBox()
        Me.txtNFeCEP = New System.Windows.Forms.TextBox()
        Me.txtNFeUF = New System.Windows.Forms.TextBox()
        Me.txtNFeCMu = New System.Windows.Forms.TextBox()
        Me.txtNFeMun = New System.Windows.Forms.TextBox()
        Me.txtNFeBai = New System.Windows.Forms.TextBox()
        Me.txtNFeEnd = New System.Windows.Forms.TextBox()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.txtNFeIE = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.lblAliqCOFINS = New System.Windows.Forms.Label()
        Me.lblAliqPIS = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lblCOFINS = New System.Windows.Forms.Label()
        Me.lblPIS = New System.Windows.Forms.Label()
        Me.lblICMS = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lblIM = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lblCNAE = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.lblNumNF = New System.Windows.Forms.Label()
        Me.lblTelefone = New System.Windows.Forms.Label()
        Me.lblCEP = New System.Windows.Forms.Label()
        Me.lblUF = New System.Windows.Forms.Label()
        Me.lblCodCidade = New System.Windows.Forms.Label()
        Me.lblCidade = New System.Windows.Forms.Label()
        Me.lblBairro = New System.Windows.Forms.Label()
        Me.lblEndereco = New System.Windows.Forms.Label()
        Me.lblRazao = New System.Windows.Forms.Label()
        Me.lblIE = New System.Windows.Forms.Label()
        Me.lblCNPJ = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkICM = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbTipCont = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbIndPag = New System.Windows.Forms.ComboBox()
        Me.cmbFrete = New System.Windows.Forms.ComboBox()
        Me.cmbIndPres = New System.Windows.Forms.ComboBox()
        Me.txtNumNota = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblCondNFe = New System.Windows.Forms.Label()
        Me.txtPedido = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbNatOper = New System.Windows.Forms.ComboBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtUltEvento = New System.Windows.Forms.TextBox()
        Me.btnUltEvent = New System.Windows.Forms.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.cmbSeqCCe = New System.Windows.Forms.ComboBox()
        Me.btnCC = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtMotCorr = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtChvNFe = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.dgvTransportadora = New System.Windows.Forms.DataGridView()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtPeso = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtVolumes = New System.Windows.Forms.TextBox()
        Me.mskCNPJTransp = New System.Windows.Forms.MaskedTextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtCEPTransp = New System.Windows.Forms.TextBox()
        Me.txtUFTransp = New System.Windows.Forms.TextBox()
        Me.txtCidTransp = New System.Windows.Forms.TextBox()
        Me.txtBairTransp = New System.Windows.Forms.TextBox()
        Me.txtEndTransp = New System.Windows.Forms.TextBox()
        Me.txtRazaoTransp = New System.Windows.Forms.TextBox()
        Me.txtIETransp = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtComplemento = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNFRef3 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtNFRef2 = New System.Windows.Forms.TextBox()
        Me.txtNFRef1 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtNFeObs = New System.Windows.Forms.TextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.btnGerarParc = New System.Windows.Forms.Button()
        Me.txtVPgto = New System.Windows.Forms.TextBox()
        Me.txtNumVPgto = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.btnCancPgto = New System.Windows.Forms.Button()
        Me.cmbFormaPgto = New System.Windows.Forms.ComboBox()
        Me.btnGerarBoleto = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.dgvPagamentos = New System.Windows.Forms.DataGridView()
        Me.btnReenviar = New System.Windows.Forms.Button()
        Me.btnCancelarNFe = New System.Windows.Forms.Button()
        Me.cmbEmpresa = New System.Windows.Forms.ComboBox()
        Me.btnCanNumeracao = New System.Windows.Forms.Button()
        Me.txtChavNFe = New System.Windows.Forms.TextBox()
        Me.btnEnviarCont = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnGerPDF = New System.Windows.Forms.Button()
        Me.lblNFe = New System.Windows.Forms.Label()
        Me.txtEmailClie = New System.Windows.Forms.TextBox()
        Me.btnEnvXMLPDF = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLValida = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PicValNFe = New System.Windows.Forms.PictureBox()
        Me.btnInfNNfe = New System.Windows.Forms.Button()
        Me.btnConSefaz = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.dgvTransportadora, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.dgvPagamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PicValNFe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.dgvItens)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(862, 200)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados"
        '
        'dgvItens
        '
        Me.dgvItens.AllowUserToAddRows = False
        Me.dgvItens.AllowUserToDeleteRows = False
        Me.dgvItens.BackgroundColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvItens.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItens.Location = New System.Drawing.Point(3, 16)
        Me.dgvItens.Name = "dgvItens"
        Me.dgvItens.ReadOnly = True
        Me.dgvItens.RowHeadersVisible = False
        Me.dgvItens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvItens.Size = New System.Drawing.Size(856, 181)
        Me.dgvItens.TabIndex = 2
        '
        'btnVerificar
        '
        Me.btnVerificar.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerificar.ForeColor = System.Drawing.Color.Black
        Me.btnVerificar.Location = New System.Drawing.Point(646, 321)
        Me.btnVerificar.Name = "btnVerificar"
        Me.btnVerificar.Size = New System.Drawing.Size(117, 58)
        Me.btnVerificar.TabIndex = 2
        Me.btnVerificar.Text = "&Verificar"
        Me.btnVerificar.UseVisualStyleBackColor = True
        '
        'btnGerar
        '
        Me.btnGerar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnGerar.Enabled = False
        Me.btnGerar.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGerar.Location = New System.Drawing.Point(646, 257)
        Me.btnGerar.Name = "btnGerar"
        Me.btnGerar.Size = New System.Drawing.Size(236, 58)
        Me.btnGerar.TabIndex = 3
        Me.btnGerar.Text = "&Gerar"
        Me.btnGerar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(646, 513)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(236, 58)
        Me.btnSair.TabIndex = 4
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(20, 257)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(620, 348)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblCalcCOFINS)
        Me.TabPage2.Controls.Add(Me.lblCalcPIS)
        Me.TabPage2.Controls.Add(Me.lblCalcICM)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txtTotal)
        Me.TabPage2.Controls.Add(Me.mskCliCNPJ)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.txtNFeTel)
        Me.TabPage2.Controls.Add(Me.txtNFeCEP)
        Me.TabPage2.Controls.Add(Me.txtNFeUF)
        Me.TabPage2.Controls.Add(Me.txtNFeCMu)
        Me.TabPage2.Controls.Add(Me.txtNFeMun)
        Me.TabPage2.Controls.Add(Me.txtNFeBai)
        Me.TabPage2.Controls.Add(Me.txtNFeEnd)
        Me.TabPage2.Controls.Add(Me.txtNome)
        Me.TabPage2.Controls.Add(Me.txtNFeIE)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(612, 322)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Destinatário"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblCalcCOFINS
        '
        Me.lblCalcCOFINS.AutoSize = True
        Me.lblCalcCOFINS.ForeColor = System.Drawing.Color.Blue
        Me.lblCalcCOFINS.Location = New System.Drawing.Point(460, 259)
        Me.lblCalcCOFINS.Name = "lblCalcCOFINS"
        Me.lblCalcCOFINS.Size = New System.Drawing.Size(29, 13)
        Me.lblCalcCOFINS.TabIndex = 133
        Me.lblCalcCOFINS.Text = "0.00"
        '
        'lblCalcPIS
        '
        Me.lblCalcPIS.AutoSize = True
        Me.lblCalcPIS.ForeColor = System.Drawing.Color.Blue
        Me.lblCalcPIS.Location = New System.Drawing.Point(332, 259)
        Me.lblCalcPIS.Name = "lblCalcPIS"
        Me.lblCalcPIS.Size = New System.Drawing.Size(29, 13)
        Me.lblCalcPIS.TabIndex = 132
        Me.lblCalcPIS.Text = "0.00"
        '
        'lblCalcICM
        '
        Me.lblCalcICM.AutoSize = True
        Me.lblCalcICM.ForeColor = System.Drawing.Color.Blue
        Me.lblCalcICM.Location = New System.Drawing.Point(231, 259)
        Me.lblCalcICM.Name = "lblCalcICM"
        Me.lblCalcICM.Size = New System.Drawing.Size(29, 13)
        Me.lblCalcICM.TabIndex = 131
        Me.lblCalcICM.Text = "0.00"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(178, 259)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(47, 13)
        Me.Label60.TabIndex = 130
        Me.Label60.Text = "%ICMS:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(394, 259)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(60, 13)
        Me.Label58.TabIndex = 129
        Me.Label58.Text = "%COFINS:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(288, 259)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(38, 13)
        Me.Label59.TabIndex = 128
        Me.Label59.Text = "%PIS:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 259)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Total da Nota.."
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.MistyRose
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(92, 256)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(80, 21)
        Me.txtTotal.TabIndex = 22
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mskCliCNPJ
        '
        Me.mskCliCNPJ.Enabled = False
        Me.mskCliCNPJ.Location = New System.Drawing.Point(52, 20)
        Me.mskCliCNPJ.Mask = "00,000,000/0000-00"
        Me.mskCliCNPJ.Name = "mskCliCNPJ"
        Me.mskCliCNPJ.Size = New System.Drawing.Size(135, 21)
        Me.mskCliCNPJ.TabIndex = 21
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 221)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 13)
        Me.Label23.TabIndex = 19
        Me.Label23.Text = "Telefone.."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(258, 180)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 13)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "CEP.."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(172, 180)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 13)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "UF.."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 180)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Cód. Cidade.."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(235, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 13)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "Cidade.."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 141)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Bairro.."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 13)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Endereço.."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Razão.."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(202, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Insc. Est.."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "CNPJ.."
        '
        'txtNFeTel
        '
        Me.txtNFeTel.Enabled = False
        Me.txtNFeTel.Location = New System.Drawing.Point(67, 218)
        Me.txtNFeTel.Name = "txtNFeTel"
        Me.txtNFeTel.ReadOnly = True
        Me.txtNFeTel.Size = New System.Drawing.Size(120, 21)
        Me.txtNFeTel.TabIndex = 9
        '
        'txtNFeCEP
        '
        Me.txtNFeCEP.Enabled = False
        Me.txtNFeCEP.Location = New System.Drawing.Point(298, 177)
        Me.txtNFeCEP.Name = "txtNFeCEP"
        Me.txtNFeCEP.ReadOnly = True
        Me.txtNFeCEP.Size = New System.Drawing.Size(82, 21)
        Me.txtNFeCEP.TabIndex = 8
        '
        'txtNFeUF
        '
        Me.txtNFeUF.Enabled = False
        Me.txtNFeUF.Location = New System.Drawing.Point(205, 177)
        Me.txtNFeUF.Name = "txtNFeUF"
        Me.txtNFeUF.ReadOnly = True
        Me.txtNFeUF.Size = New System.Drawing.Size(37, 21)
        Me.txtNFeUF.TabIndex = 7
        '
        'txtNFeCMu
        '
        Me.txtNFeCMu.Enabled = False
        Me.txtNFeCMu.Location = New System.Drawing.Point(83, 177)
        Me.txtNFeCMu.Name = "txtNFeCMu"
        Me.txtNFeCMu.ReadOnly = True
        Me.txtNFeCMu.Size = New System.Drawing.Size(82, 21)
        Me.txtNFeCMu.TabIndex = 6
        '
        'txtNFeMun
        '
        Me.txtNFeMun.Enabled = False
        Me.txtNFeMun.Location = New System.Drawing.Point(291, 138)
        Me.txtNFeMun.Name = "txtNFeMun"
        Me.txtNFeMun.ReadOnly = True
        Me.txtNFeMun.Size = New System.Drawing.Size(190, 21)
        Me.txtNFeMun.TabIndex = 5
        '
        'txtNFeBai
        '
        Me.txtNFeBai.Enabled = False
        Me.txtNFeBai.Location = New System.Drawing.Point(52, 138)
        Me.txtNFeBai.Name = "txtNFeBai"
        Me.txtNFeBai.ReadOnly = True
        Me.txtNFeBai.Size = New System.Drawing.Size(177, 21)
        Me.txtNFeBai.TabIndex = 4
        '
        'txtNFeEnd
        '
        Me.txtNFeEnd.Enabled = False
        Me.txtNFeEnd.Location = New System.Drawing.Point(68, 95)
        Me.txtNFeEnd.Name = "txtNFeEnd"
        Me.txtNFeEnd.ReadOnly = True
        Me.txtNFeEnd.Size = New System.Drawing.Size(413, 21)
        Me.txtNFeEnd.TabIndex = 3
        '
        'txtNome
        '
        Me.txtNome.Enabled = False
        Me.txtNome.Location = New System.Drawing.Point(56, 61)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(425, 21)
        Me.txtNome.TabIndex = 2
        '
        'txtNFeIE
        '
        Me.txtNFeIE.Enabled = False
        Me.txtNFeIE.Location = New System.Drawing.Point(262, 20)
        Me.txtNFeIE.Name = "txtNFeIE"
        Me.txtNFeIE.ReadOnly = True
        Me.txtNFeIE.Size = New System.Drawing.Size(131, 21)
        Me.txtNFeIE.TabIndex = 1
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.lblAliqCOFINS)
        Me.TabPage6.Controls.Add(Me.lblAliqPIS)
        Me.TabPage6.Controls.Add(Me.Label61)
        Me.TabPage6.Controls.Add(Me.Label62)
        Me.TabPage6.Controls.Add(Me.lblCOFINS)
        Me.TabPage6.Controls.Add(Me.lblPIS)
        Me.TabPage6.Controls.Add(Me.lblICMS)
        Me.TabPage6.Controls.Add(Me.Label52)
        Me.TabPage6.Controls.Add(Me.Label56)
        Me.TabPage6.Controls.Add(Me.Label57)
        Me.TabPage6.Controls.Add(Me.lblIM)
        Me.TabPage6.Controls.Add(Me.Label55)
        Me.TabPage6.Controls.Add(Me.lblCNAE)
        Me.TabPage6.Controls.Add(Me.Label54)
        Me.TabPage6.Controls.Add(Me.lblNumNF)
        Me.TabPage6.Controls.Add(Me.lblTelefone)
        Me.TabPage6.Controls.Add(Me.lblCEP)
        Me.TabPage6.Controls.Add(Me.lblUF)
        Me.TabPage6.Controls.Add(Me.lblCodCidade)
        Me.TabPage6.Controls.Add(Me.lblCidade)
        Me.TabPage6.Controls.Add(Me.lblBairro)
        Me.TabPage6.Controls.Add(Me.lblEndereco)
        Me.TabPage6.Controls.Add(Me.lblRazao)
        Me.TabPage6.Controls.Add(Me.lblIE)
        Me.TabPage6.Controls.Add(Me.lblCNPJ)
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.Label5)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.Label28)
        Me.TabPage6.Controls.Add(Me.Label29)
        Me.TabPage6.Controls.Add(Me.Label30)
        Me.TabPage6.Controls.Add(Me.Label31)
        Me.TabPage6.Controls.Add(Me.Label39)
        Me.TabPage6.Controls.Add(Me.Label40)
        Me.TabPage6.Controls.Add(Me.Label41)
        Me.TabPage6.Controls.Add(Me.Label42)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(612, 322)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Emitente"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'lblAliqCOFINS
        '
        Me.lblAliqCOFINS.AutoSize = True
        Me.lblAliqCOFINS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAliqCOFINS.ForeColor = System.Drawing.Color.Brown
        Me.lblAliqCOFINS.Location = New System.Drawing.Point(465, 284)
        Me.lblAliqCOFINS.Name = "lblAliqCOFINS"
        Me.lblAliqCOFINS.Size = New System.Drawing.Size(16, 16)
        Me.lblAliqCOFINS.TabIndex = 130
        Me.lblAliqCOFINS.Text = ".."
        '
        'lblAliqPIS
        '
        Me.lblAliqPIS.AutoSize = True
        Me.lblAliqPIS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAliqPIS.ForeColor = System.Drawing.Color.Brown
        Me.lblAliqPIS.Location = New System.Drawing.Point(337, 283)
        Me.lblAliqPIS.Name = "lblAliqPIS"
        Me.lblAliqPIS.Size = New System.Drawing.Size(16, 16)
        Me.lblAliqPIS.TabIndex = 129
        Me.lblAliqPIS.Text = ".."
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(388, 289)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(73, 13)
        Me.Label61.TabIndex = 127
        Me.Label61.Text = "Aliq. COFINS:"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(287, 289)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(51, 13)
        Me.Label62.TabIndex = 126
        Me.Label62.Text = "Aliq. PIS:"
        '
        'lblCOFINS
        '
        Me.lblCOFINS.AutoSize = True
        Me.lblCOFINS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOFINS.ForeColor = System.Drawing.Color.Brown
        Me.lblCOFINS.Location = New System.Drawing.Point(465, 255)
        Me.lblCOFINS.Name = "lblCOFINS"
        Me.lblCOFINS.Size = New System.Drawing.Size(16, 16)
        Me.lblCOFINS.TabIndex = 124
        Me.lblCOFINS.Text = ".."
        '
        'lblPIS
        '
        Me.lblPIS.AutoSize = True
        Me.lblPIS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIS.ForeColor = System.Drawing.Color.Brown
        Me.lblPIS.Location = New System.Drawing.Point(337, 254)
        Me.lblPIS.Name = "lblPIS"
        Me.lblPIS.Size = New System.Drawing.Size(16, 16)
        Me.lblPIS.TabIndex = 123
        Me.lblPIS.Text = ".."
        '
        'lblICMS
        '
        Me.lblICMS.AutoSize = True
        Me.lblICMS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblICMS.ForeColor = System.Drawing.Color.Brown
        Me.lblICMS.Location = New System.Drawing.Point(245, 255)
        Me.lblICMS.Name = "lblICMS"
        Me.lblICMS.Size = New System.Drawing.Size(16, 16)
        Me.lblICMS.TabIndex = 122
        Me.lblICMS.Text = ".."
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(388, 260)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(71, 13)
        Me.Label52.TabIndex = 121
        Me.Label52.Text = "COFINS NFe:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(287, 260)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(49, 13)
        Me.Label56.TabIndex = 120
        Me.Label56.Text = "PIS NFe:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(181, 260)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(58, 13)
        Me.Label57.TabIndex = 119
        Me.Label57.Text = "ICMS NFe:"
        '
        'lblIM
        '
        Me.lblIM.AutoSize = True
        Me.lblIM.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIM.ForeColor = System.Drawing.Color.Black
        Me.lblIM.Location = New System.Drawing.Point(426, 216)
        Me.lblIM.Name = "lblIM"
        Me.lblIM.Size = New System.Drawing.Size(16, 16)
        Me.lblIM.TabIndex = 60
        Me.lblIM.Text = ".."
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(338, 218)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(81, 13)
        Me.Label55.TabIndex = 59
        Me.Label55.Text = "Insc. Municipal."
        '
        'lblCNAE
        '
        Me.lblCNAE.AutoSize = True
        Me.lblCNAE.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCNAE.ForeColor = System.Drawing.Color.Black
        Me.lblCNAE.Location = New System.Drawing.Point(270, 215)
        Me.lblCNAE.Name = "lblCNAE"
        Me.lblCNAE.Size = New System.Drawing.Size(16, 16)
        Me.lblCNAE.TabIndex = 58
        Me.lblCNAE.Text = ".."
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(222, 217)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(42, 13)
        Me.Label54.TabIndex = 57
        Me.Label54.Text = "CNAE.."
        '
        'lblNumNF
        '
        Me.lblNumNF.AutoSize = True
        Me.lblNumNF.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumNF.ForeColor = System.Drawing.Color.Black
        Me.lblNumNF.Location = New System.Drawing.Point(117, 254)
        Me.lblNumNF.Name = "lblNumNF"
        Me.lblNumNF.Size = New System.Drawing.Size(19, 19)
        Me.lblNumNF.TabIndex = 56
        Me.lblNumNF.Text = ".."
        '
        'lblTelefone
        '
        Me.lblTelefone.AutoSize = True
        Me.lblTelefone.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefone.ForeColor = System.Drawing.Color.Black
        Me.lblTelefone.Location = New System.Drawing.Point(87, 215)
        Me.lblTelefone.Name = "lblTelefone"
        Me.lblTelefone.Size = New System.Drawing.Size(16, 16)
        Me.lblTelefone.TabIndex = 55
        Me.lblTelefone.Text = ".."
        '
        'lblCEP
        '
        Me.lblCEP.AutoSize = True
        Me.lblCEP.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCEP.ForeColor = System.Drawing.Color.Black
        Me.lblCEP.Location = New System.Drawing.Point(315, 174)
        Me.lblCEP.Name = "lblCEP"
        Me.lblCEP.Size = New System.Drawing.Size(16, 16)
        Me.lblCEP.TabIndex = 54
        Me.lblCEP.Text = ".."
        '
        'lblUF
        '
        Me.lblUF.AutoSize = True
        Me.lblUF.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUF.ForeColor = System.Drawing.Color.Black
        Me.lblUF.Location = New System.Drawing.Point(223, 174)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Size = New System.Drawing.Size(16, 16)
        Me.lblUF.TabIndex = 53
        Me.lblUF.Text = ".."
        '
        'lblCodCidade
        '
        Me.lblCodCidade.AutoSize = True
        Me.lblCodCidade.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCidade.ForeColor = System.Drawing.Color.Black
        Me.lblCodCidade.Location = New System.Drawing.Point(103, 174)
        Me.lblCodCidade.Name = "lblCodCidade"
        Me.lblCodCidade.Size = New System.Drawing.Size(16, 16)
        Me.lblCodCidade.TabIndex = 52
        Me.lblCodCidade.Text = ".."
        '
        'lblCidade
        '
        Me.lblCidade.AutoSize = True
        Me.lblCidade.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCidade.ForeColor = System.Drawing.Color.Black
        Me.lblCidade.Location = New System.Drawing.Point(306, 135)
        Me.lblCidade.Name = "lblCidade"
        Me.lblCidade.Size = New System.Drawing.Size(16, 16)
        Me.lblCidade.TabIndex = 51
        Me.lblCidade.Text = ".."
        '
        'lblBairro
        '
        Me.lblBairro.AutoSize = True
        Me.lblBairro.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBairro.ForeColor = System.Drawing.Color.Black
        Me.lblBairro.Location = New System.Drawing.Point(72, 135)
        Me.lblBairro.Name = "lblBairro"
        Me.lblBairro.Size = New System.Drawing.Size(16, 16)
        Me.lblBairro.TabIndex = 50
        Me.lblBairro.Text = ".."
        '
        'lblEndereco
        '
        Me.lblEndereco.AutoSize = True
        Me.lblEndereco.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndereco.ForeColor = System.Drawing.Color.Black
        Me.lblEndereco.Location = New System.Drawing.Point(89, 92)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(16, 16)
        Me.lblEndereco.TabIndex = 49
        Me.lblEndereco.Text = ".."
        '
        'lblRazao
        '
        Me.lblRazao.AutoSize = True
        Me.lblRazao.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRazao.ForeColor = System.Drawing.Color.Black
        Me.lblRazao.Location = New System.Drawing.Point(69, 58)
        Me.lblRazao.Name = "lblRazao"
        Me.lblRazao.Size = New System.Drawing.Size(16, 16)
        Me.lblRazao.TabIndex = 48
        Me.lblRazao.Text = ".."
        '
        'lblIE
        '
        Me.lblIE.AutoSize = True
        Me.lblIE.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIE.ForeColor = System.Drawing.Color.Black
        Me.lblIE.Location = New System.Drawing.Point(282, 16)
        Me.lblIE.Name = "lblIE"
        Me.lblIE.Size = New System.Drawing.Size(16, 16)
        Me.lblIE.TabIndex = 47
        Me.lblIE.Text = ".."
        '
        'lblCNPJ
        '
        Me.lblCNPJ.AutoSize = True
        Me.lblCNPJ.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCNPJ.ForeColor = System.Drawing.Color.Black
        Me.lblCNPJ.Location = New System.Drawing.Point(69, 17)
        Me.lblCNPJ.Name = "lblCNPJ"
        Me.lblCNPJ.Size = New System.Drawing.Size(16, 16)
        Me.lblCNPJ.TabIndex = 46
        Me.lblCNPJ.Text = ".."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(23, 259)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Próxima NF-e.."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 217)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Telefone.."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(275, 176)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "CEP.."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(189, 176)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, 13)
        Me.Label28.TabIndex = 40
        Me.Label28.Text = "UF.."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(23, 176)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(74, 13)
        Me.Label29.TabIndex = 39
        Me.Label29.Text = "Cód. Cidade.."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(252, 137)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 13)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "Cidade.."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(23, 137)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 13)
        Me.Label31.TabIndex = 37
        Me.Label31.Text = "Bairro.."
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(23, 94)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(60, 13)
        Me.Label39.TabIndex = 36
        Me.Label39.Text = "Endereço.."
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(23, 60)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(45, 13)
        Me.Label40.TabIndex = 35
        Me.Label40.Text = "Razão.."
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(219, 19)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(57, 13)
        Me.Label41.TabIndex = 34
        Me.Label41.Text = "Insc. Est.."
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(23, 19)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(40, 13)
        Me.Label42.TabIndex = 33
        Me.Label42.Text = "CNPJ.."
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkICM)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.cmbTipCont)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.cmbIndPag)
        Me.TabPage1.Controls.Add(Me.cmbFrete)
        Me.TabPage1.Controls.Add(Me.cmbIndPres)
        Me.TabPage1.Controls.Add(Me.txtNumNota)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.lblCondNFe)
        Me.TabPage1.Controls.Add(Me.txtPedido)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.cmbNatOper)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(612, 322)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tipo da Emissão"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkICM
        '
        Me.chkICM.AutoSize = True
        Me.chkICM.Location = New System.Drawing.Point(9, 258)
        Me.chkICM.Name = "chkICM"
        Me.chkICM.Size = New System.Drawing.Size(189, 17)
        Me.chkICM.TabIndex = 67
        Me.chkICM.Text = "Destacar ICMS (NF de Devolução)"
        Me.chkICM.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 132)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(105, 14)
        Me.Label32.TabIndex = 66
        Me.Label32.Text = "Ind. Destinatário.."
        '
        'cmbTipCont
        '
        Me.cmbTipCont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipCont.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipCont.FormattingEnabled = True
        Me.cmbTipCont.Items.AddRange(New Object() {"1– Contribuinte ICMS", "2– Contribuinte isento de Inscrição", "9– Não Contribuinte"})
        Me.cmbTipCont.Location = New System.Drawing.Point(131, 128)
        Me.cmbTipCont.Name = "cmbTipCont"
        Me.cmbTipCont.Size = New System.Drawing.Size(234, 22)
        Me.cmbTipCont.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 94)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 14)
        Me.Label27.TabIndex = 64
        Me.Label27.Text = "Cond. Emissão."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 209)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 14)
        Me.Label12.TabIndex = 62
        Me.Label12.Text = "Forma de Pgto.."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 171)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 14)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "Frete.."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 14)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Natureza da Operação.."
        '
        'cmbIndPag
        '
        Me.cmbIndPag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndPag.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndPag.FormattingEnabled = True
        Me.cmbIndPag.Items.AddRange(New Object() {"0 - Pagamento à Vista", "1 - Pagamento à Prazo"})
        Me.cmbIndPag.Location = New System.Drawing.Point(117, 205)
        Me.cmbIndPag.Name = "cmbIndPag"
        Me.cmbIndPag.Size = New System.Drawing.Size(233, 22)
        Me.cmbIndPag.TabIndex = 8
        '
        'cmbFrete
        '
        Me.cmbFrete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFrete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFrete.FormattingEnabled = True
        Me.cmbFrete.Items.AddRange(New Object() {"0– Por conta do emitente;", "1– Por conta do destinatário/remetente;", "2– Por conta de terceiros;", "9– Sem frete. (V2.0)"})
        Me.cmbFrete.Location = New System.Drawing.Point(84, 167)
        Me.cmbFrete.Name = "cmbFrete"
        Me.cmbFrete.Size = New System.Drawing.Size(253, 22)
        Me.cmbFrete.TabIndex = 7
        '
        'cmbIndPres
        '
        Me.cmbIndPres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndPres.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndPres.FormattingEnabled = True
        Me.cmbIndPres.Items.AddRange(New Object() {"1 - Operação presencial;", "2 - Operação não presencial, pela Internet;", "3 - Operação não presencial, Teleatendimento;", "4 - NFC-e em operação com entrega em domicílio;", "5 - Operação presencial, fora do estabelecimento;", "9 - Operação não presencial, outros."})
        Me.cmbIndPres.Location = New System.Drawing.Point(111, 90)
        Me.cmbIndPres.Name = "cmbIndPres"
        Me.cmbIndPres.Size = New System.Drawing.Size(331, 22)
        Me.cmbIndPres.TabIndex = 5
        '
        'txtNumNota
        '
        Me.txtNumNota.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumNota.Location = New System.Drawing.Point(196, 16)
        Me.txtNumNota.MaxLength = 10
        Me.txtNumNota.Name = "txtNumNota"
        Me.txtNumNota.ReadOnly = True
        Me.txtNumNota.Size = New System.Drawing.Size(88, 22)
        Me.txtNumNota.TabIndex = 9
        Me.txtNumNota.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(160, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 14)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "NF-e"
        '
        'lblCondNFe
        '
        Me.lblCondNFe.AutoSize = True
        Me.lblCondNFe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondNFe.ForeColor = System.Drawing.Color.Blue
        Me.lblCondNFe.Location = New System.Drawing.Point(290, 19)
        Me.lblCondNFe.Name = "lblCondNFe"
        Me.lblCondNFe.Size = New System.Drawing.Size(42, 14)
        Me.lblCondNFe.TabIndex = 7
        Me.lblCondNFe.Text = "Label9"
        '
        'txtPedido
        '
        Me.txtPedido.Enabled = False
        Me.txtPedido.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPedido.Location = New System.Drawing.Point(60, 17)
        Me.txtPedido.MaxLength = 10
        Me.txtPedido.Name = "txtPedido"
        Me.txtPedido.Size = New System.Drawing.Size(88, 22)
        Me.txtPedido.TabIndex = 6
        Me.txtPedido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 14)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Pedido."
        '
        'cmbNatOper
        '
        Me.cmbNatOper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNatOper.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNatOper.FormattingEnabled = True
        Me.cmbNatOper.Items.AddRange(New Object() {"Venda de Mercadorias", "Devolução de Mercadorias", "Venda de Ativo Imobilizado", "Transferência de Ativo Imobilizado"})
        Me.cmbNatOper.Location = New System.Drawing.Point(161, 53)
        Me.cmbNatOper.Name = "cmbNatOper"
        Me.cmbNatOper.Size = New System.Drawing.Size(354, 22)
        Me.cmbNatOper.TabIndex = 4
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label67)
        Me.TabPage5.Controls.Add(Me.txtUltEvento)
        Me.TabPage5.Controls.Add(Me.btnUltEvent)
        Me.TabPage5.Controls.Add(Me.Label66)
        Me.TabPage5.Controls.Add(Me.cmbSeqCCe)
        Me.TabPage5.Controls.Add(Me.btnCC)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.txtMotCorr)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.txtChvNFe)
        Me.TabPage5.ForeColor = System.Drawing.Color.Green
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(612, 322)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Carta de Correção"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label67.Location = New System.Drawing.Point(12, 193)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(94, 13)
        Me.Label67.TabIndex = 22
        Me.Label67.Text = "Chave do Evento:"
        '
        'txtUltEvento
        '
        Me.txtUltEvento.Location = New System.Drawing.Point(112, 190)
        Me.txtUltEvento.MaxLength = 47
        Me.txtUltEvento.Name = "txtUltEvento"
        Me.txtUltEvento.Size = New System.Drawing.Size(329, 21)
        Me.txtUltEvento.TabIndex = 21
        '
        'btnUltEvent
        '
        Me.btnUltEvent.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUltEvent.ForeColor = System.Drawing.Color.Blue
        Me.btnUltEvent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUltEvent.Location = New System.Drawing.Point(459, 183)
        Me.btnUltEvent.Name = "btnUltEvent"
        Me.btnUltEvent.Size = New System.Drawing.Size(138, 32)
        Me.btnUltEvent.TabIndex = 20
        Me.btnUltEvent.Text = "&Abrir Ult. Evento"
        Me.btnUltEvent.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(493, 18)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(34, 13)
        Me.Label66.TabIndex = 19
        Me.Label66.Text = "Seq.:"
        '
        'cmbSeqCCe
        '
        Me.cmbSeqCCe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeqCCe.FormattingEnabled = True
        Me.cmbSeqCCe.Items.AddRange(New Object() {"01", "02", "03", "04", "05"})
        Me.cmbSeqCCe.Location = New System.Drawing.Point(533, 15)
        Me.cmbSeqCCe.Name = "cmbSeqCCe"
        Me.cmbSeqCCe.Size = New System.Drawing.Size(64, 21)
        Me.cmbSeqCCe.TabIndex = 18
        '
        'btnCC
        '
        Me.btnCC.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCC.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCC.Location = New System.Drawing.Point(0, 264)
        Me.btnCC.Name = "btnCC"
        Me.btnCC.Size = New System.Drawing.Size(612, 58)
        Me.btnCC.TabIndex = 17
        Me.btnCC.Text = "&Gerar Carta de Correção"
        Me.btnCC.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label34.Location = New System.Drawing.Point(12, 67)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(109, 13)
        Me.Label34.TabIndex = 16
        Me.Label34.Text = "Motivo da Correção.."
        '
        'txtMotCorr
        '
        Me.txtMotCorr.Location = New System.Drawing.Point(127, 64)
        Me.txtMotCorr.MaxLength = 100
        Me.txtMotCorr.Name = "txtMotCorr"
        Me.txtMotCorr.Size = New System.Drawing.Size(360, 21)
        Me.txtMotCorr.TabIndex = 15
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(12, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(79, 13)
        Me.Label33.TabIndex = 14
        Me.Label33.Text = "Chave da NFe:"
        '
        'txtChvNFe
        '
        Me.txtChvNFe.Location = New System.Drawing.Point(97, 15)
        Me.txtChvNFe.MaxLength = 47
        Me.txtChvNFe.Name = "txtChvNFe"
        Me.txtChvNFe.Size = New System.Drawing.Size(390, 21)
        Me.txtChvNFe.TabIndex = 13
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.txtPeso)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.txtVolumes)
        Me.TabPage3.Controls.Add(Me.mskCNPJTransp)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.txtCEPTransp)
        Me.TabPage3.Controls.Add(Me.txtUFTransp)
        Me.TabPage3.Controls.Add(Me.txtCidTransp)
        Me.TabPage3.Controls.Add(Me.txtBairTransp)
        Me.TabPage3.Controls.Add(Me.txtEndTransp)
        Me.TabPage3.Controls.Add(Me.txtRazaoTransp)
        Me.TabPage3.Controls.Add(Me.txtIETransp)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(612, 322)
        Me.TabPage3.TabIndex = 5
        Me.TabPage3.Text = "Transportadora"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.dgvTransportadora)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox6.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox6.Location = New System.Drawing.Point(0, 204)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(612, 118)
        Me.GroupBox6.TabIndex = 46
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "(Transportadoras)"
        '
        'dgvTransportadora
        '
        Me.dgvTransportadora.AllowUserToAddRows = False
        Me.dgvTransportadora.AllowUserToDeleteRows = False
        Me.dgvTransportadora.BackgroundColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvTransportadora.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTransportadora.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTransportadora.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTransportadora.Location = New System.Drawing.Point(3, 17)
        Me.dgvTransportadora.Name = "dgvTransportadora"
        Me.dgvTransportadora.ReadOnly = True
        Me.dgvTransportadora.RowHeadersVisible = False
        Me.dgvTransportadora.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTransportadora.Size = New System.Drawing.Size(606, 98)
        Me.dgvTransportadora.TabIndex = 3
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(361, 180)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(34, 13)
        Me.Label45.TabIndex = 45
        Me.Label45.Text = "Peso:"
        '
        'txtPeso
        '
        Me.txtPeso.Location = New System.Drawing.Point(401, 177)
        Me.txtPeso.MaxLength = 10
        Me.txtPeso.Name = "txtPeso"
        Me.txtPeso.Size = New System.Drawing.Size(82, 21)
        Me.txtPeso.TabIndex = 44
        Me.txtPeso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(237, 180)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(50, 13)
        Me.Label53.TabIndex = 42
        Me.Label53.Text = "Volumes:"
        '
        'txtVolumes
        '
        Me.txtVolumes.Location = New System.Drawing.Point(293, 177)
        Me.txtVolumes.MaxLength = 10
        Me.txtVolumes.Name = "txtVolumes"
        Me.txtVolumes.Size = New System.Drawing.Size(41, 21)
        Me.txtVolumes.TabIndex = 40
        Me.txtVolumes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mskCNPJTransp
        '
        Me.mskCNPJTransp.Enabled = False
        Me.mskCNPJTransp.Location = New System.Drawing.Point(54, 20)
        Me.mskCNPJTransp.Mask = "00,000,000/0000-00"
        Me.mskCNPJTransp.Name = "mskCNPJTransp"
        Me.mskCNPJTransp.Size = New System.Drawing.Size(135, 21)
        Me.mskCNPJTransp.TabIndex = 39
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(94, 180)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(34, 13)
        Me.Label43.TabIndex = 38
        Me.Label43.Text = "CEP.."
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(8, 180)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(28, 13)
        Me.Label44.TabIndex = 37
        Me.Label44.Text = "UF.."
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(237, 141)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(48, 13)
        Me.Label46.TabIndex = 35
        Me.Label46.Text = "Cidade.."
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(8, 141)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(43, 13)
        Me.Label47.TabIndex = 34
        Me.Label47.Text = "Bairro.."
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(8, 98)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 13)
        Me.Label48.TabIndex = 33
        Me.Label48.Text = "Endereço.."
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(8, 64)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(45, 13)
        Me.Label49.TabIndex = 32
        Me.Label49.Text = "Razão.."
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(204, 23)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(57, 13)
        Me.Label50.TabIndex = 31
        Me.Label50.Text = "Insc. Est.."
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(8, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(40, 13)
        Me.Label51.TabIndex = 30
        Me.Label51.Text = "CNPJ.."
        '
        'txtCEPTransp
        '
        Me.txtCEPTransp.Enabled = False
        Me.txtCEPTransp.Location = New System.Drawing.Point(144, 177)
        Me.txtCEPTransp.Name = "txtCEPTransp"
        Me.txtCEPTransp.ReadOnly = True
        Me.txtCEPTransp.Size = New System.Drawing.Size(82, 21)
        Me.txtCEPTransp.TabIndex = 29
        '
        'txtUFTransp
        '
        Me.txtUFTransp.Enabled = False
        Me.txtUFTransp.Location = New System.Drawing.Point(41, 177)
        Me.txtUFTransp.Name = "txtUFTransp"
        Me.txtUFTransp.ReadOnly = True
        Me.txtUFTransp.Size = New System.Drawing.Size(37, 21)
        Me.txtUFTransp.TabIndex = 28
        '
        'txtCidTransp
        '
        Me.txtCidTransp.Enabled = False
        Me.txtCidTransp.Location = New System.Drawing.Point(293, 138)
        Me.txtCidTransp.Name = "txtCidTransp"
        Me.txtCidTransp.ReadOnly = True
        Me.txtCidTransp.Size = New System.Drawing.Size(190, 21)
        Me.txtCidTransp.TabIndex = 26
        '
        'txtBairTransp
        '
        Me.txtBairTransp.Enabled = False
        Me.txtBairTransp.Location = New System.Drawing.Point(54, 138)
        Me.txtBairTransp.Name = "txtBairTransp"
        Me.txtBairTransp.ReadOnly = True
        Me.txtBairTransp.Size = New System.Drawing.Size(177, 21)
        Me.txtBairTransp.TabIndex = 25
        '
        'txtEndTransp
        '
        Me.txtEndTransp.Enabled = False
        Me.txtEndTransp.Location = New System.Drawing.Point(70, 95)
        Me.txtEndTransp.Name = "txtEndTransp"
        Me.txtEndTransp.ReadOnly = True
        Me.txtEndTransp.Size = New System.Drawing.Size(413, 21)
        Me.txtEndTransp.TabIndex = 24
        '
        'txtRazaoTransp
        '
        Me.txtRazaoTransp.Enabled = False
        Me.txtRazaoTransp.Location = New System.Drawing.Point(58, 61)
        Me.txtRazaoTransp.Name = "txtRazaoTransp"
        Me.txtRazaoTransp.ReadOnly = True
        Me.txtRazaoTransp.Size = New System.Drawing.Size(425, 21)
        Me.txtRazaoTransp.TabIndex = 23
        '
        'txtIETransp
        '
        Me.txtIETransp.Enabled = False
        Me.txtIETransp.Location = New System.Drawing.Point(264, 20)
        Me.txtIETransp.Name = "txtIETransp"
        Me.txtIETransp.ReadOnly = True
        Me.txtIETransp.Size = New System.Drawing.Size(131, 21)
        Me.txtIETransp.TabIndex = 22
        '
        'TabPage4
        '
        Me.TabPage4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.txtComplemento)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.txtNFeObs)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(612, 322)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Inf. Adicionais"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Inf. Compl.."
        '
        'txtComplemento
        '
        Me.txtComplemento.Location = New System.Drawing.Point(69, 79)
        Me.txtComplemento.MaxLength = 220
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(414, 21)
        Me.txtComplemento.TabIndex = 15
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtNFRef3)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtNFRef2)
        Me.GroupBox2.Controls.Add(Me.txtNFRef1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 115)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(477, 159)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Para Devoluçãos informar NF-e Referenciada"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "NF-e 3.."
        '
        'txtNFRef3
        '
        Me.txtNFRef3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtNFRef3.Location = New System.Drawing.Point(57, 130)
        Me.txtNFRef3.Name = "txtNFRef3"
        Me.txtNFRef3.Size = New System.Drawing.Size(414, 21)
        Me.txtNFRef3.TabIndex = 16
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 86)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 13)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "NF-e 2.."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 13)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "NF-e 1.."
        '
        'txtNFRef2
        '
        Me.txtNFRef2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtNFRef2.Location = New System.Drawing.Point(57, 83)
        Me.txtNFRef2.Name = "txtNFRef2"
        Me.txtNFRef2.Size = New System.Drawing.Size(414, 21)
        Me.txtNFRef2.TabIndex = 4
        '
        'txtNFRef1
        '
        Me.txtNFRef1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtNFRef1.Location = New System.Drawing.Point(57, 29)
        Me.txtNFRef1.Name = "txtNFRef1"
        Me.txtNFRef1.Size = New System.Drawing.Size(414, 21)
        Me.txtNFRef1.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 13)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Inf. Fisco.."
        '
        'txtNFeObs
        '
        Me.txtNFeObs.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtNFeObs.Location = New System.Drawing.Point(69, 32)
        Me.txtNFeObs.MaxLength = 60
        Me.txtNFeObs.Name = "txtNFeObs"
        Me.txtNFeObs.ReadOnly = True
        Me.txtNFeObs.Size = New System.Drawing.Size(414, 21)
        Me.txtNFeObs.TabIndex = 0
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.btnGerarParc)
        Me.TabPage7.Controls.Add(Me.txtVPgto)
        Me.TabPage7.Controls.Add(Me.txtNumVPgto)
        Me.TabPage7.Controls.Add(Me.Label65)
        Me.TabPage7.Controls.Add(Me.Label64)
        Me.TabPage7.Controls.Add(Me.Label63)
        Me.TabPage7.Controls.Add(Me.btnCancPgto)
        Me.TabPage7.Controls.Add(Me.cmbFormaPgto)
        Me.TabPage7.Controls.Add(Me.btnGerarBoleto)
        Me.TabPage7.Controls.Add(Me.GroupBox7)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(612, 322)
        Me.TabPage7.TabIndex = 7
        Me.TabPage7.Text = "Forma de Pagamento"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'btnGerarParc
        '
        Me.btnGerarParc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGerarParc.ForeColor = System.Drawing.Color.Maroon
        Me.btnGerarParc.Location = New System.Drawing.Point(172, 79)
        Me.btnGerarParc.Name = "btnGerarParc"
        Me.btnGerarParc.Size = New System.Drawing.Size(94, 35)
        Me.btnGerarParc.TabIndex = 14
        Me.btnGerarParc.Text = "&Gerar Parcela"
        Me.btnGerarParc.UseVisualStyleBackColor = True
        '
        'txtVPgto
        '
        Me.txtVPgto.Location = New System.Drawing.Point(62, 87)
        Me.txtVPgto.MaxLength = 60
        Me.txtVPgto.Name = "txtVPgto"
        Me.txtVPgto.Size = New System.Drawing.Size(96, 21)
        Me.txtVPgto.TabIndex = 13
        '
        'txtNumVPgto
        '
        Me.txtNumVPgto.Location = New System.Drawing.Point(98, 51)
        Me.txtNumVPgto.MaxLength = 60
        Me.txtNumVPgto.Name = "txtNumVPgto"
        Me.txtNumVPgto.Size = New System.Drawing.Size(46, 21)
        Me.txtNumVPgto.TabIndex = 12
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(6, 88)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(50, 16)
        Me.Label65.TabIndex = 10
        Me.Label65.Text = "Valor.."
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(6, 52)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(86, 16)
        Me.Label64.TabIndex = 9
        Me.Label64.Text = "Num Vezes.."
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(6, 16)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(144, 16)
        Me.Label63.TabIndex = 8
        Me.Label63.Text = "Forma de Pagamento"
        '
        'btnCancPgto
        '
        Me.btnCancPgto.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancPgto.ForeColor = System.Drawing.Color.Black
        Me.btnCancPgto.Location = New System.Drawing.Point(418, 202)
        Me.btnCancPgto.Name = "btnCancPgto"
        Me.btnCancPgto.Size = New System.Drawing.Size(189, 58)
        Me.btnCancPgto.TabIndex = 7
        Me.btnCancPgto.Text = "&Cancelar Pagamento"
        Me.btnCancPgto.UseVisualStyleBackColor = True
        '
        'cmbFormaPgto
        '
        Me.cmbFormaPgto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormaPgto.Enabled = False
        Me.cmbFormaPgto.FormattingEnabled = True
        Me.cmbFormaPgto.Location = New System.Drawing.Point(156, 15)
        Me.cmbFormaPgto.Name = "cmbFormaPgto"
        Me.cmbFormaPgto.Size = New System.Drawing.Size(154, 21)
        Me.cmbFormaPgto.TabIndex = 6
        '
        'btnGerarBoleto
        '
        Me.btnGerarBoleto.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGerarBoleto.ForeColor = System.Drawing.Color.Green
        Me.btnGerarBoleto.Location = New System.Drawing.Point(418, 138)
        Me.btnGerarBoleto.Name = "btnGerarBoleto"
        Me.btnGerarBoleto.Size = New System.Drawing.Size(189, 58)
        Me.btnGerarBoleto.TabIndex = 3
        Me.btnGerarBoleto.Text = "&Gerar Boleto"
        Me.btnGerarBoleto.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.dgvPagamentos)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 119)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(414, 200)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Forma de Pagamento"
        '
        'dgvPagamentos
        '
        Me.dgvPagamentos.AllowUserToAddRows = False
        Me.dgvPagamentos.AllowUserToDeleteRows = False
        Me.dgvPagamentos.BackgroundColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvPagamentos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPagamentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPagamentos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPagamentos.Location = New System.Drawing.Point(3, 17)
        Me.dgvPagamentos.Name = "dgvPagamentos"
        Me.dgvPagamentos.ReadOnly = True
        Me.dgvPagamentos.RowHeadersVisible = False
        Me.dgvPagamentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPagamentos.Size = New System.Drawing.Size(408, 180)
        Me.dgvPagamentos.TabIndex = 2
        '
        'btnReenviar
        '
        Me.btnReenviar.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReenviar.ForeColor = System.Drawing.Color.Black
        Me.btnReenviar.Location = New System.Drawing.Point(769, 321)
        Me.btnReenviar.Name = "btnReenviar"
        Me.btnReenviar.Size = New System.Drawing.Size(113, 58)
        Me.btnReenviar.TabIndex = 9
        Me.btnReenviar.Text = "&Reenviar NF-e"
        Me.btnReenviar.UseVisualStyleBackColor = True
        '
        'btnCancelarNFe
        '
        Me.btnCancelarNFe.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelarNFe.ForeColor = System.Drawing.Color.Red
        Me.btnCancelarNFe.Location = New System.Drawing.Point(769, 385)
        Me.btnCancelarNFe.Name = "btnCancelarNFe"
        Me.btnCancelarNFe.Size = New System.Drawing.Size(113, 58)
        Me.btnCancelarNFe.TabIndex = 10
        Me.btnCancelarNFe.Text = "&Cancelar NF-e"
        Me.btnCancelarNFe.UseVisualStyleBackColor = True
        '
        'cmbEmpresa
        '
        Me.cmbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmpresa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmpresa.FormattingEnabled = True
        Me.cmbEmpresa.Location = New System.Drawing.Point(78, 17)
        Me.cmbEmpresa.Name = "cmbEmpresa"
        Me.cmbEmpresa.Size = New System.Drawing.Size(290, 22)
        Me.cmbEmpresa.TabIndex = 11
        '
        'btnCanNumeracao
        '
        Me.btnCanNumeracao.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCanNumeracao.ForeColor = System.Drawing.Color.Black
        Me.btnCanNumeracao.Location = New System.Drawing.Point(646, 385)
        Me.btnCanNumeracao.Name = "btnCanNumeracao"
        Me.btnCanNumeracao.Size = New System.Drawing.Size(117, 58)
        Me.btnCanNumeracao.TabIndex = 13
        Me.btnCanNumeracao.Text = "&Cancelar Numeração NF-e"
        Me.btnCanNumeracao.UseVisualStyleBackColor = True
        '
        'txtChavNFe
        '
        Me.txtChavNFe.Enabled = False
        Me.txtChavNFe.Location = New System.Drawing.Point(451, 18)
        Me.txtChavNFe.Name = "txtChavNFe"
        Me.txtChavNFe.Size = New System.Drawing.Size(399, 20)
        Me.txtChavNFe.TabIndex = 14
        '
        'btnEnviarCont
        '
        Me.btnEnviarCont.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviarCont.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnviarCont.Location = New System.Drawing.Point(769, 449)
        Me.btnEnviarCont.Name = "btnEnviarCont"
        Me.btnEnviarCont.Size = New System.Drawing.Size(113, 58)
        Me.btnEnviarCont.TabIndex = 15
        Me.btnEnviarCont.Text = "&Enviar NF-es p/contabilidade"
        Me.btnEnviarCont.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.btnGerPDF)
        Me.GroupBox3.Controls.Add(Me.lblNFe)
        Me.GroupBox3.Controls.Add(Me.txtEmailClie)
        Me.GroupBox3.Controls.Add(Me.btnEnvXMLPDF)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(20, 624)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(862, 96)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Status de Geração de NF-e"
        '
        'btnGerPDF
        '
        Me.btnGerPDF.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGerPDF.ForeColor = System.Drawing.Color.Blue
        Me.btnGerPDF.Location = New System.Drawing.Point(751, 16)
        Me.btnGerPDF.Name = "btnGerPDF"
        Me.btnGerPDF.Size = New System.Drawing.Size(94, 35)
        Me.btnGerPDF.TabIndex = 13
        Me.btnGerPDF.Text = "&Gerar PDF"
        Me.btnGerPDF.UseVisualStyleBackColor = True
        '
        'lblNFe
        '
        Me.lblNFe.AutoSize = True
        Me.lblNFe.Location = New System.Drawing.Point(342, 29)
        Me.lblNFe.Name = "lblNFe"
        Me.lblNFe.Size = New System.Drawing.Size(290, 13)
        Me.lblNFe.TabIndex = 12
        Me.lblNFe.Text = "NFe00000000000000000000000000000000000000000000"
        '
        'txtEmailClie
        '
        Me.txtEmailClie.Location = New System.Drawing.Point(354, 62)
        Me.txtEmailClie.MaxLength = 60
        Me.txtEmailClie.Name = "txtEmailClie"
        Me.txtEmailClie.Size = New System.Drawing.Size(389, 21)
        Me.txtEmailClie.TabIndex = 11
        '
        'btnEnvXMLPDF
        '
        Me.btnEnvXMLPDF.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnvXMLPDF.ForeColor = System.Drawing.Color.Blue
        Me.btnEnvXMLPDF.Location = New System.Drawing.Point(751, 55)
        Me.btnEnvXMLPDF.Name = "btnEnvXMLPDF"
        Me.btnEnvXMLPDF.Size = New System.Drawing.Size(94, 35)
        Me.btnEnvXMLPDF.TabIndex = 10
        Me.btnEnvXMLPDF.Text = "&Enviar NF-e"
        Me.btnEnvXMLPDF.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(303, 65)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(45, 13)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "E-mail:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(303, 29)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(35, 13)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "NF-e:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(148, 17)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(145, 76)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "(PDF)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(22, 33)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(100, 16)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "Aguardando..."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(3, 17)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(145, 76)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "(XML)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(16, 33)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 16)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Aguardando..."
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 14)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Emissor.."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(376, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 14)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Chave NF-e"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.TSSLValida, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 735)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(899, 22)
        Me.StatusStrip1.TabIndex = 20
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Image = My.Resources.Resources.wrench_orange
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel1.Text = "----"
        '
        'TSSLValida
        '
        Me.TSSLValida.Name = "TSSLValida"
        Me.TSSLValida.Size = New System.Drawing.Size(28, 17)
        Me.TSSLValida.Text = "NFe"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(365, 17)
        Me.ToolStripStatusLabel2.Text = "Para realizar a atualização do NCM, basta dar um Duplo Clique"
        '
        'PicValNFe
        '
        Me.PicValNFe.BackgroundImage = My.Resources.Resources.tick
        Me.PicValNFe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicValNFe.Location = New System.Drawing.Point(739, 577)
        Me.PicValNFe.Name = "PicValNFe"
        Me.PicValNFe.Size = New System.Drawing.Size(37, 39)
        Me.PicValNFe.TabIndex = 21
        Me.PicValNFe.TabStop = False
        Me.PicValNFe.Visible = False
        '
        'btnInfNNfe
        '
        Me.btnInfNNfe.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInfNNfe.ForeColor = System.Drawing.Color.Maroon
        Me.btnInfNNfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInfNNfe.Location = New System.Drawing.Point(650, 449)
        Me.btnInfNNfe.Name = "btnInfNNfe"
        Me.btnInfNNfe.Size = New System.Drawing.Size(113, 58)
        Me.btnInfNNfe.TabIndex = 22
        Me.btnInfNNfe.Text = "&Informar Numero de NFe"
        Me.btnInfNNfe.UseVisualStyleBackColor = True
        '
        'btnConSefaz
        '
        Me.btnConSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConSefaz.ForeColor = System.Drawing.Color.Red
        Me.btnConSefaz.Location = New System.Drawing.Point(856, 18)
        Me.btnConSefaz.Name = "btnConSefaz"
        Me.btnConSefaz.Size = New System.Drawing.Size(31, 21)
        Me.btnConSefaz.TabIndex = 3
        Me.btnConSefaz.Text = "?"
        Me.btnConSefaz.UseVisualStyleBackColor = True
        '
        'NFe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(899, 757)
        Me.Controls.Add(Me.btnConSefaz)
        Me.Controls.Add(Me.btnInfNNfe)
        Me.Controls.Add(Me.PicValNFe)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnEnviarCont)
        Me.Controls.Add(Me.txtChavNFe)
        Me.Controls.Add(Me.btnCanNumeracao)
        Me.Controls.Add(Me.cmbEmpresa)
        Me.Controls.Add(Me.btnCancelarNFe)
        Me.Controls.Add(Me.btnReenviar)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnGerar)
        Me.Controls.Add(Me.btnVerificar)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "NFe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NFe"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.dgvTransportadora, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.dgvPagamentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PicValNFe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
