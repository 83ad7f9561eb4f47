Partial Class Produto
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtCFOP = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtVenda2 = New System.Windows.Forms.TextBox
        Me.txtKitPro = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtFatPro = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtDescoPro = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtCEST = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GBAtributos = New System.Windows.Forms.GroupBox
        Me.dgvAtribPro = New System.Windows.Forms.DataGridView
        Me.btnAtrib = New System.Windows.Forms.Button
        Me.lblIndNCM = New System.Windows.Forms.Label
        Me.cmbProd = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtNCM = New System.Windows.Forms.TextBox
        Me.txtPrecoAnt = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbGrupo = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.picFoto = New System.Windows.Forms.PictureBox
        Me.cmbQualificacao = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDigCor = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtRefFor = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.cmbCor = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbFornecedor = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblTam10 = New System.Windows.Forms.Label
        Me.lblTam09 = New System.Windows.Forms.Label
        Me.lblTam08 = New System.Windows.Forms.Label
        Me.lblTam07 = New System.Windows.Forms.Label
        Me.lblTam06 = New System.Windows.Forms.Label
        Me.lblTam05 = New System.Windows.Forms.Label
        Me.lblTam04 = New System.Windows.Forms.Label
        Me.lblTam03 = New System.Windows.Forms.Label
        Me.lblTam02 = New System.Windows.Forms.Label
        Me.lblTam01 = New System.Windows.Forms.Label
        Me.cmbGrade = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtMargem = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtIcm = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtVenda = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCusto = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbEstatus = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbFamilia = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCodiBar = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDescricao = New System.Windows.Forms.TextBox
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.dgvELojas = New System.Windows.Forms.DataGridView
        Me.btnGerTab = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbPesquisa = New System.Windows.Forms.ComboBox
        Me.dtpData1 = New System.Windows.Forms.DateTimePicker
        Me.dtpData2 = New System.Windows.Forms.DateTimePicker
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblT10 = New System.Windows.Forms.Label
        Me.lblT09 = New System.Windows.Forms.Label
        Me.lblT08 = New System.Windows.Forms.Label
        Me.lblT07 = New System.Windows.Forms.Label
        Me.lblT06 = New System.Windows.Forms.Label
        Me.lblT05 = New System.Windows.Forms.Label
        Me.lblT04 = New System.Windows.Forms.Label
        Me.lblT03 = New System.Windows.Forms.Label
        Me.lblT02 = New System.Windows.Forms.Label
        Me.lblT01 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.dgvDetLoja = New System.Windows.Forms.DataGridView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblT20 = New System.Windows.Forms.Label
        Me.lblT19 = New System.Windows.Forms.Label
        Me.lblT18 = New System.Windows.Forms.Label
        Me.lblT17 = New System.Windows.Forms.Label
        Me.lblT16 = New System.Windows.Forms.Label
        Me.lblT15 = New System.Windows.Forms.Label
        Me.lblT14 = New System.Windows.Forms.Label
        Me.lblT13 = New System.Windows.Forms.Label
        Me.lblT12 = New System.Windows.Forms.Label
        Me.lblT11 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.dgvVenda = New System.Windows.Forms.DataGridView
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblC10 = New System.Windows.Forms.Label
        Me.lblC09 = New System.Windows.Forms.Label
        Me.lblC08 = New System.Windows.Forms.Label
        Me.lblC07 = New System.Windows.Forms.Label
        Me.lblC06 = New System.Windows.Forms.Label
        Me.lblC05 = New System.Windows.Forms.Label
        Me.lblC04 = New System.Windows.Forms.Label
        Me.lblC03 = New System.Windows.Forms.Label
        Me.lblC02 = New System.Windows.Forms.Label
        Me.lblC01 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.dgvCompra = New System.Windows.Forms.DataGridView
        Me.btnDuplicar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.btnGravar = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        Me.btnExcluir = New System.Windows.Forms.Button
        Me.btnAlterar = New System.Windows.Forms.Button
        Me.btnNovo = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblSaldo = New System.Windows.Forms.Label
        Me.lblVendas = New System.Windows.Forms.Label
        Me.lblEntradas = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GBAtributos.SuspendLayout()
        CType(Me.dgvAtribPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvELojas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvDetLoja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgvVenda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgvCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtCFOP)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.txtVenda2)
        Me.GroupBox1.Controls.Add(Me.txtKitPro)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.txtFatPro)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtDescoPro)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.txtCEST)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.GBAtributos)
        Me.GroupBox1.Controls.Add(Me.btnAtrib)
        Me.GroupBox1.Controls.Add(Me.lblIndNCM)
        Me.GroupBox1.Controls.Add(Me.cmbProd)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtNCM)
        Me.GroupBox1.Controls.Add(Me.txtPrecoAnt)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cmbGrupo)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.picFoto)
        Me.GroupBox1.Controls.Add(Me.cmbQualificacao)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtDigCor)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtRefFor)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.cmbCor)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbFornecedor)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.lblTam10)
        Me.GroupBox1.Controls.Add(Me.lblTam09)
        Me.GroupBox1.Controls.Add(Me.lblTam08)
        Me.GroupBox1.Controls.Add(Me.lblTam07)
        Me.GroupBox1.Controls.Add(Me.lblTam06)
        Me.GroupBox1.Controls.Add(Me.lblTam05)
        Me.GroupBox1.Controls.Add(Me.lblTam04)
        Me.GroupBox1.Controls.Add(Me.lblTam03)
        Me.GroupBox1.Controls.Add(Me.lblTam02)
        Me.GroupBox1.Controls.Add(Me.lblTam01)
        Me.GroupBox1.Controls.Add(Me.cmbGrade)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtMargem)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtIcm)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtVenda)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtCusto)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.cmbEstatus)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cmbFamilia)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtCodiBar)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtDescricao)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 434)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Produto"
        'txtCFOP
        Me.txtCFOP.BackColor = System.Drawing.Color.Lavender
        Me.txtCFOP.Enabled = False
        Me.txtCFOP.Location = New System.Drawing.Point(460, 173)
        Me.txtCFOP.MaxLength = 4
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.Size = New System.Drawing.Size(80, 21)
        Me.txtCFOP.TabIndex = 96
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(416, 176)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(38, 13)
        Me.Label37.TabIndex = 95
        Me.Label37.Text = "CFOP:"
        'txtVenda2
        Me.txtVenda2.BackColor = System.Drawing.Color.LightYellow
        Me.txtVenda2.Enabled = False
        Me.txtVenda2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVenda2.Location = New System.Drawing.Point(472, 136)
        Me.txtVenda2.MaxLength = 10
        Me.txtVenda2.Name = "txtVenda2"
        Me.txtVenda2.Size = New System.Drawing.Size(68, 23)
        Me.txtVenda2.TabIndex = 94
        Me.txtVenda2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtKitPro
        Me.txtKitPro.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtKitPro.Enabled = False
        Me.txtKitPro.Location = New System.Drawing.Point(217, 373)
        Me.txtKitPro.MaxLength = 20
        Me.txtKitPro.Name = "txtKitPro"
        Me.txtKitPro.Size = New System.Drawing.Size(76, 21)
        Me.txtKitPro.TabIndex = 93
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(183, 377)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(33, 16)
        Me.Label35.TabIndex = 92
        Me.Label35.Text = "Kit.."
        'txtFatPro
        Me.txtFatPro.Enabled = False
        Me.txtFatPro.Location = New System.Drawing.Point(183, 403)
        Me.txtFatPro.MaxLength = 10
        Me.txtFatPro.Name = "txtFatPro"
        Me.txtFatPro.Size = New System.Drawing.Size(52, 21)
        Me.txtFatPro.TabIndex = 89
        Me.txtFatPro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(9, 406)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(172, 13)
        Me.Label28.TabIndex = 91
        Me.Label28.Text = "Qtd. de peças p/Aplicar Desconto."
        'txtDescoPro
        Me.txtDescoPro.BackColor = System.Drawing.Color.LightCyan
        Me.txtDescoPro.Enabled = False
        Me.txtDescoPro.Location = New System.Drawing.Point(108, 376)
        Me.txtDescoPro.MaxLength = 10
        Me.txtDescoPro.Name = "txtDescoPro"
        Me.txtDescoPro.Size = New System.Drawing.Size(69, 21)
        Me.txtDescoPro.TabIndex = 88
        Me.txtDescoPro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label34.Location = New System.Drawing.Point(3, 379)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(102, 13)
        Me.Label34.TabIndex = 90
        Me.Label34.Text = "Valor de Desconto.."
        'txtCEST
        Me.txtCEST.BackColor = System.Drawing.SystemColors.Info
        Me.txtCEST.Enabled = False
        Me.txtCEST.Location = New System.Drawing.Point(197, 173)
        Me.txtCEST.MaxLength = 6
        Me.txtCEST.Name = "txtCEST"
        Me.txtCEST.Size = New System.Drawing.Size(80, 21)
        Me.txtCEST.TabIndex = 86
        Me.txtCEST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(155, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 13)
        Me.Label10.TabIndex = 87
        Me.Label10.Text = "CEST:"
        'GBAtributos
        Me.GBAtributos.Controls.Add(Me.dgvAtribPro)
        Me.GBAtributos.Location = New System.Drawing.Point(296, 238)
        Me.GBAtributos.Name = "GBAtributos"
        Me.GBAtributos.Size = New System.Drawing.Size(235, 120)
        Me.GBAtributos.TabIndex = 85
        Me.GBAtributos.TabStop = False
        Me.GBAtributos.Text = "Atributos do Produto (Duplo Clique p/Excluir)"
        'dgvAtribPro
        Me.dgvAtribPro.AllowUserToAddRows = False
        Me.dgvAtribPro.AllowUserToDeleteRows = False
        Me.dgvAtribPro.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvAtribPro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAtribPro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAtribPro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAtribPro.GridColor = System.Drawing.Color.Silver
        Me.dgvAtribPro.Location = New System.Drawing.Point(3, 17)
        Me.dgvAtribPro.Name = "dgvAtribPro"
        Me.dgvAtribPro.ReadOnly = True
        Me.dgvAtribPro.RowHeadersVisible = False
        Me.dgvAtribPro.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAtribPro.Size = New System.Drawing.Size(229, 100)
        Me.dgvAtribPro.TabIndex = 77
        'btnAtrib
        Me.btnAtrib.BackColor = System.Drawing.Color.Transparent
        Me.btnAtrib.BackgroundImage = My.Resources.Resources.page_edit
        Me.btnAtrib.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAtrib.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtrib.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAtrib.Location = New System.Drawing.Point(123, 338)
        Me.btnAtrib.Name = "btnAtrib"
        Me.btnAtrib.Size = New System.Drawing.Size(170, 32)
        Me.btnAtrib.TabIndex = 84
        Me.btnAtrib.Text = "&Incluir Atributos"
        Me.btnAtrib.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAtrib.UseVisualStyleBackColor = False
        'lblIndNCM
        Me.lblIndNCM.AutoSize = True
        Me.lblIndNCM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndNCM.ForeColor = System.Drawing.Color.Black
        Me.lblIndNCM.Location = New System.Drawing.Point(441, 206)
        Me.lblIndNCM.Name = "lblIndNCM"
        Me.lblIndNCM.Size = New System.Drawing.Size(35, 14)
        Me.lblIndNCM.TabIndex = 83
        Me.lblIndNCM.Text = "0.00"
        'cmbProd
        Me.cmbProd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProd.Enabled = False
        Me.cmbProd.FormattingEnabled = True
        Me.cmbProd.Items.AddRange(New Object() {"Nacional", "Importado"})
        Me.cmbProd.Location = New System.Drawing.Point(45, 173)
        Me.cmbProd.Name = "cmbProd"
        Me.cmbProd.Size = New System.Drawing.Size(104, 21)
        Me.cmbProd.TabIndex = 81
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(2, 176)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 13)
        Me.Label24.TabIndex = 82
        Me.Label24.Text = "Prod.:"
        'txtNCM
        Me.txtNCM.BackColor = System.Drawing.Color.Lavender
        Me.txtNCM.Enabled = False
        Me.txtNCM.Location = New System.Drawing.Point(322, 173)
        Me.txtNCM.MaxLength = 8
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(80, 21)
        Me.txtNCM.TabIndex = 80
        'txtPrecoAnt
        Me.txtPrecoAnt.Enabled = False
        Me.txtPrecoAnt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecoAnt.Location = New System.Drawing.Point(202, 308)
        Me.txtPrecoAnt.MaxLength = 10
        Me.txtPrecoAnt.Name = "txtPrecoAnt"
        Me.txtPrecoAnt.Size = New System.Drawing.Size(91, 23)
        Me.txtPrecoAnt.TabIndex = 79
        Me.txtPrecoAnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(120, 312)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 14)
        Me.Label22.TabIndex = 78
        Me.Label22.Text = "PÇ Anterior:"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(256, 404)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 16)
        Me.Label13.TabIndex = 77
        Me.Label13.Text = "..."
        'cmbGrupo
        Me.cmbGrupo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrupo.Enabled = False
        Me.cmbGrupo.FormattingEnabled = True
        Me.cmbGrupo.Location = New System.Drawing.Point(203, 22)
        Me.cmbGrupo.Name = "cmbGrupo"
        Me.cmbGrupo.Size = New System.Drawing.Size(115, 21)
        Me.cmbGrupo.TabIndex = 4
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(153, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "Grupo:"
        'picFoto
        Me.picFoto.Location = New System.Drawing.Point(5, 233)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(110, 137)
        Me.picFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFoto.TabIndex = 73
        Me.picFoto.TabStop = False
        'cmbQualificacao
        Me.cmbQualificacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQualificacao.Enabled = False
        Me.cmbQualificacao.FormattingEnabled = True
        Me.cmbQualificacao.Items.AddRange(New Object() {"Normal", "Promoção"})
        Me.cmbQualificacao.Location = New System.Drawing.Point(205, 242)
        Me.cmbQualificacao.Name = "cmbQualificacao"
        Me.cmbQualificacao.Size = New System.Drawing.Size(88, 21)
        Me.cmbQualificacao.TabIndex = 18
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(120, 244)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 14)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Qualificação"
        'txtDigCor
        Me.txtDigCor.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtDigCor.Enabled = False
        Me.txtDigCor.Location = New System.Drawing.Point(406, 52)
        Me.txtDigCor.MaxLength = 2
        Me.txtDigCor.Name = "txtDigCor"
        Me.txtDigCor.Size = New System.Drawing.Size(22, 21)
        Me.txtDigCor.TabIndex = 8
        Me.txtDigCor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(327, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 13)
        Me.Label15.TabIndex = 70
        Me.Label15.Text = "Digito da Cor:"
        'txtRefFor
        Me.txtRefFor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRefFor.Enabled = False
        Me.txtRefFor.Location = New System.Drawing.Point(327, 204)
        Me.txtRefFor.MaxLength = 10
        Me.txtRefFor.Name = "txtRefFor"
        Me.txtRefFor.Size = New System.Drawing.Size(88, 21)
        Me.txtRefFor.TabIndex = 17
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(244, 208)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 13)
        Me.Label29.TabIndex = 68
        Me.Label29.Text = "Ref.  Fornec.:"
        'cmbCor
        Me.cmbCor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCor.Enabled = False
        Me.cmbCor.FormattingEnabled = True
        Me.cmbCor.Location = New System.Drawing.Point(31, 52)
        Me.cmbCor.Name = "cmbCor"
        Me.cmbCor.Size = New System.Drawing.Size(151, 21)
        Me.cmbCor.TabIndex = 6
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(2, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Cor:"
        'cmbFornecedor
        Me.cmbFornecedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFornecedor.Enabled = False
        Me.cmbFornecedor.FormattingEnabled = True
        Me.cmbFornecedor.Location = New System.Drawing.Point(70, 204)
        Me.cmbFornecedor.Name = "cmbFornecedor"
        Me.cmbFornecedor.Size = New System.Drawing.Size(165, 21)
        Me.cmbFornecedor.TabIndex = 16
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(2, 207)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 13)
        Me.Label21.TabIndex = 63
        Me.Label21.Text = "Fornecedor:"
        'lblTam10
        Me.lblTam10.AutoSize = True
        Me.lblTam10.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam10.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTam10.Location = New System.Drawing.Point(482, 115)
        Me.lblTam10.Name = "lblTam10"
        Me.lblTam10.Size = New System.Drawing.Size(26, 16)
        Me.lblTam10.TabIndex = 62
        Me.lblTam10.Text = "***"
        'lblTam09
        Me.lblTam09.AutoSize = True
        Me.lblTam09.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam09.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTam09.Location = New System.Drawing.Point(441, 115)
        Me.lblTam09.Name = "lblTam09"
        Me.lblTam09.Size = New System.Drawing.Size(26, 16)
        Me.lblTam09.TabIndex = 61
        Me.lblTam09.Text = "***"
        'lblTam08
        Me.lblTam08.AutoSize = True
        Me.lblTam08.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam08.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTam08.Location = New System.Drawing.Point(400, 115)
        Me.lblTam08.Name = "lblTam08"
        Me.lblTam08.Size = New System.Drawing.Size(26, 16)
        Me.lblTam08.TabIndex = 60
        Me.lblTam08.Text = "***"
        'lblTam07
        Me.lblTam07.AutoSize = True
        Me.lblTam07.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam07.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTam07.Location = New System.Drawing.Point(358, 116)
        Me.lblTam07.Name = "lblTam07"
        Me.lblTam07.Size = New System.Drawing.Size(26, 16)
        Me.lblTam07.TabIndex = 59
        Me.lblTam07.Text = "***"
        'lblTam06
        Me.lblTam06.AutoSize = True
        Me.lblTam06.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam06.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTam06.Location = New System.Drawing.Point(317, 115)
        Me.lblTam06.Name = "lblTam06"
        Me.lblTam06.Size = New System.Drawing.Size(26, 16)
        Me.lblTam06.TabIndex = 58
        Me.lblTam06.Text = "***"
        'lblTam05
        Me.lblTam05.AutoSize = True
        Me.lblTam05.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam05.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTam05.Location = New System.Drawing.Point(276, 116)
        Me.lblTam05.Name = "lblTam05"
        Me.lblTam05.Size = New System.Drawing.Size(26, 16)
        Me.lblTam05.TabIndex = 57
        Me.lblTam05.Text = "***"
        'lblTam04
        Me.lblTam04.AutoSize = True
        Me.lblTam04.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam04.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTam04.Location = New System.Drawing.Point(235, 115)
        Me.lblTam04.Name = "lblTam04"
        Me.lblTam04.Size = New System.Drawing.Size(26, 16)
        Me.lblTam04.TabIndex = 56
        Me.lblTam04.Text = "***"
        'lblTam03
        Me.lblTam03.AutoSize = True
        Me.lblTam03.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam03.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTam03.Location = New System.Drawing.Point(192, 116)
        Me.lblTam03.Name = "lblTam03"
        Me.lblTam03.Size = New System.Drawing.Size(26, 16)
        Me.lblTam03.TabIndex = 55
        Me.lblTam03.Text = "***"
        'lblTam02
        Me.lblTam02.AutoSize = True
        Me.lblTam02.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam02.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTam02.Location = New System.Drawing.Point(151, 116)
        Me.lblTam02.Name = "lblTam02"
        Me.lblTam02.Size = New System.Drawing.Size(26, 16)
        Me.lblTam02.TabIndex = 45
        Me.lblTam02.Text = "***"
        'lblTam01
        Me.lblTam01.AutoSize = True
        Me.lblTam01.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam01.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblTam01.Location = New System.Drawing.Point(110, 116)
        Me.lblTam01.Name = "lblTam01"
        Me.lblTam01.Size = New System.Drawing.Size(26, 16)
        Me.lblTam01.TabIndex = 44
        Me.lblTam01.Text = "***"
        'cmbGrade
        Me.cmbGrade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrade.Enabled = False
        Me.cmbGrade.FormattingEnabled = True
        Me.cmbGrade.Location = New System.Drawing.Point(478, 52)
        Me.cmbGrade.Name = "cmbGrade"
        Me.cmbGrade.Size = New System.Drawing.Size(50, 21)
        Me.cmbGrade.TabIndex = 10
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(434, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Grade:"
        'txtMargem
        Me.txtMargem.Enabled = False
        Me.txtMargem.Location = New System.Drawing.Point(259, 138)
        Me.txtMargem.MaxLength = 10
        Me.txtMargem.Name = "txtMargem"
        Me.txtMargem.Size = New System.Drawing.Size(60, 21)
        Me.txtMargem.TabIndex = 13
        Me.txtMargem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(207, 141)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Margem:"
        'txtIcm
        Me.txtIcm.Enabled = False
        Me.txtIcm.Location = New System.Drawing.Point(146, 138)
        Me.txtIcm.MaxLength = 10
        Me.txtIcm.Name = "txtIcm"
        Me.txtIcm.Size = New System.Drawing.Size(53, 21)
        Me.txtIcm.TabIndex = 12
        Me.txtIcm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(114, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 13)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "ICM:"
        'txtVenda
        Me.txtVenda.Enabled = False
        Me.txtVenda.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVenda.Location = New System.Drawing.Point(393, 136)
        Me.txtVenda.MaxLength = 10
        Me.txtVenda.Name = "txtVenda"
        Me.txtVenda.Size = New System.Drawing.Size(68, 23)
        Me.txtVenda.TabIndex = 14
        Me.txtVenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(330, 139)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 16)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "Venda:"
        'txtCusto
        Me.txtCusto.Enabled = False
        Me.txtCusto.Location = New System.Drawing.Point(40, 138)
        Me.txtCusto.MaxLength = 10
        Me.txtCusto.Name = "txtCusto"
        Me.txtCusto.Size = New System.Drawing.Size(68, 21)
        Me.txtCusto.TabIndex = 11
        Me.txtCusto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(2, 141)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Custo:"
        'cmbEstatus
        Me.cmbEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstatus.Enabled = False
        Me.cmbEstatus.FormattingEnabled = True
        Me.cmbEstatus.Items.AddRange(New Object() {"Ativo", "Inativo"})
        Me.cmbEstatus.Location = New System.Drawing.Point(192, 277)
        Me.cmbEstatus.Name = "cmbEstatus"
        Me.cmbEstatus.Size = New System.Drawing.Size(101, 21)
        Me.cmbEstatus.TabIndex = 15
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(120, 280)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Estatus:"
        'cmbFamilia
        Me.cmbFamilia.BackColor = System.Drawing.Color.Thistle
        Me.cmbFamilia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFamilia.Enabled = False
        Me.cmbFamilia.FormattingEnabled = True
        Me.cmbFamilia.Location = New System.Drawing.Point(374, 22)
        Me.cmbFamilia.Name = "cmbFamilia"
        Me.cmbFamilia.Size = New System.Drawing.Size(154, 21)
        Me.cmbFamilia.TabIndex = 5
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(326, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Familia:"
        'txtCodiBar
        Me.txtCodiBar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodiBar.Enabled = False
        Me.txtCodiBar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiBar.Location = New System.Drawing.Point(237, 52)
        Me.txtCodiBar.MaxLength = 8
        Me.txtCodiBar.Name = "txtCodiBar"
        Me.txtCodiBar.Size = New System.Drawing.Size(84, 23)
        Me.txtCodiBar.TabIndex = 7
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(189, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Barras:"
        'txtDescricao
        Me.txtDescricao.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescricao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescricao.Enabled = False
        Me.txtDescricao.Location = New System.Drawing.Point(70, 84)
        Me.txtDescricao.MaxLength = 60
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(458, 21)
        Me.txtDescricao.TabIndex = 9
        'txtCodigo
        Me.txtCodigo.Enabled = False
        Me.txtCodigo.Location = New System.Drawing.Point(61, 22)
        Me.txtCodigo.MaxLength = 6
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(75, 21)
        Me.txtCodigo.TabIndex = 3
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(2, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Descrição:"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(283, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "NCM:"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(2, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Código:"
        'txtNome
        Me.txtNome.BackColor = System.Drawing.SystemColors.Menu
        Me.txtNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNome.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(191, 449)
        Me.txtNome.MaxLength = 60
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(353, 23)
        Me.txtNome.TabIndex = 1
        'dgvELojas
        Me.dgvELojas.AllowUserToAddRows = False
        Me.dgvELojas.AllowUserToDeleteRows = False
        Me.dgvELojas.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvELojas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvELojas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvELojas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvELojas.GridColor = System.Drawing.Color.Silver
        Me.dgvELojas.Location = New System.Drawing.Point(3, 3)
        Me.dgvELojas.Name = "dgvELojas"
        Me.dgvELojas.ReadOnly = True
        Me.dgvELojas.RowHeadersVisible = False
        Me.dgvELojas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvELojas.Size = New System.Drawing.Size(466, 274)
        Me.dgvELojas.TabIndex = 65
        'btnGerTab
        Me.btnGerTab.BackColor = System.Drawing.Color.Transparent
        Me.btnGerTab.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGerTab.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGerTab.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnGerTab.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGerTab.Location = New System.Drawing.Point(943, 387)
        Me.btnGerTab.Name = "btnGerTab"
        Me.btnGerTab.Size = New System.Drawing.Size(65, 40)
        Me.btnGerTab.TabIndex = 68
        Me.btnGerTab.Text = "&Exportar Excel"
        Me.btnGerTab.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGerTab.UseVisualStyleBackColor = False
        Me.btnGerTab.Visible = False
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(558, 422)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 18)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "Período:"
        'cmbPesquisa
        Me.cmbPesquisa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPesquisa.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPesquisa.FormattingEnabled = True
        Me.cmbPesquisa.Items.AddRange(New Object() {"Descrição", "Referencia", "Barras", "Familia", "Fornecedor"})
        Me.cmbPesquisa.Location = New System.Drawing.Point(10, 448)
        Me.cmbPesquisa.Name = "cmbPesquisa"
        Me.cmbPesquisa.Size = New System.Drawing.Size(166, 25)
        Me.cmbPesquisa.TabIndex = 73
        'dtpData1
        Me.dtpData1.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpData1.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpData1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData1.Location = New System.Drawing.Point(618, 395)
        Me.dtpData1.Name = "dtpData1"
        Me.dtpData1.Size = New System.Drawing.Size(98, 24)
        Me.dtpData1.TabIndex = 75
        'dtpData2
        Me.dtpData2.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpData2.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpData2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData2.Location = New System.Drawing.Point(618, 442)
        Me.dtpData2.Name = "dtpData2"
        Me.dtpData2.Size = New System.Drawing.Size(98, 24)
        Me.dtpData2.TabIndex = 76
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(10, 479)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1020, 202)
        Me.TabControl1.TabIndex = 83
        'TabPage2
        Me.TabPage2.Controls.Add(Me.dgv)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1012, 176)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Detalhado"
        Me.TabPage2.UseVisualStyleBackColor = True
        'dgv
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.GridColor = System.Drawing.Color.Silver
        Me.dgv.Location = New System.Drawing.Point(3, 3)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(1006, 170)
        Me.dgv.TabIndex = 76
        'TabControl2
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Location = New System.Drawing.Point(560, 14)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(480, 306)
        Me.TabControl2.TabIndex = 84
        'TabPage3
        Me.TabPage3.BackColor = System.Drawing.Color.Silver
        Me.TabPage3.Controls.Add(Me.dgvELojas)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(472, 280)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Agrupado"
        Me.TabPage3.UseVisualStyleBackColor = True
        'TabPage4
        Me.TabPage4.BackColor = System.Drawing.Color.Silver
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.lblT10)
        Me.TabPage4.Controls.Add(Me.lblT09)
        Me.TabPage4.Controls.Add(Me.lblT08)
        Me.TabPage4.Controls.Add(Me.lblT07)
        Me.TabPage4.Controls.Add(Me.lblT06)
        Me.TabPage4.Controls.Add(Me.lblT05)
        Me.TabPage4.Controls.Add(Me.lblT04)
        Me.TabPage4.Controls.Add(Me.lblT03)
        Me.TabPage4.Controls.Add(Me.lblT02)
        Me.TabPage4.Controls.Add(Me.lblT01)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.dgvDetLoja)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(472, 280)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Estoque"
        Me.TabPage4.UseVisualStyleBackColor = True
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Maroon
        Me.Label26.Location = New System.Drawing.Point(428, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 13)
        Me.Label26.TabIndex = 79
        Me.Label26.Text = "TG"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Green
        Me.Label25.Location = New System.Drawing.Point(406, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(18, 13)
        Me.Label25.TabIndex = 78
        Me.Label25.Text = "TL"
        'lblT10
        Me.lblT10.AutoSize = True
        Me.lblT10.BackColor = System.Drawing.Color.Transparent
        Me.lblT10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT10.ForeColor = System.Drawing.Color.Black
        Me.lblT10.Location = New System.Drawing.Point(380, 8)
        Me.lblT10.Name = "lblT10"
        Me.lblT10.Size = New System.Drawing.Size(25, 13)
        Me.lblT10.TabIndex = 77
        Me.lblT10.Text = "***"
        'lblT09
        Me.lblT09.AutoSize = True
        Me.lblT09.BackColor = System.Drawing.Color.Transparent
        Me.lblT09.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT09.ForeColor = System.Drawing.Color.Black
        Me.lblT09.Location = New System.Drawing.Point(348, 8)
        Me.lblT09.Name = "lblT09"
        Me.lblT09.Size = New System.Drawing.Size(25, 13)
        Me.lblT09.TabIndex = 76
        Me.lblT09.Text = "***"
        'lblT08
        Me.lblT08.AutoSize = True
        Me.lblT08.BackColor = System.Drawing.Color.Transparent
        Me.lblT08.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT08.ForeColor = System.Drawing.Color.Black
        Me.lblT08.Location = New System.Drawing.Point(316, 8)
        Me.lblT08.Name = "lblT08"
        Me.lblT08.Size = New System.Drawing.Size(25, 13)
        Me.lblT08.TabIndex = 75
        Me.lblT08.Text = "***"
        'lblT07
        Me.lblT07.AutoSize = True
        Me.lblT07.BackColor = System.Drawing.Color.Transparent
        Me.lblT07.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT07.ForeColor = System.Drawing.Color.Black
        Me.lblT07.Location = New System.Drawing.Point(284, 8)
        Me.lblT07.Name = "lblT07"
        Me.lblT07.Size = New System.Drawing.Size(25, 13)
        Me.lblT07.TabIndex = 74
        Me.lblT07.Text = "***"
        'lblT06
        Me.lblT06.AutoSize = True
        Me.lblT06.BackColor = System.Drawing.Color.Transparent
        Me.lblT06.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT06.ForeColor = System.Drawing.Color.Black
        Me.lblT06.Location = New System.Drawing.Point(252, 8)
        Me.lblT06.Name = "lblT06"
        Me.lblT06.Size = New System.Drawing.Size(25, 13)
        Me.lblT06.TabIndex = 73
        Me.lblT06.Text = "***"
        'lblT05
        Me.lblT05.AutoSize = True
        Me.lblT05.BackColor = System.Drawing.Color.Transparent
        Me.lblT05.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT05.ForeColor = System.Drawing.Color.Black
        Me.lblT05.Location = New System.Drawing.Point(220, 8)
        Me.lblT05.Name = "lblT05"
        Me.lblT05.Size = New System.Drawing.Size(25, 13)
        Me.lblT05.TabIndex = 72
        Me.lblT05.Text = "***"
        'lblT04
        Me.lblT04.AutoSize = True
        Me.lblT04.BackColor = System.Drawing.Color.Transparent
        Me.lblT04.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT04.ForeColor = System.Drawing.Color.Black
        Me.lblT04.Location = New System.Drawing.Point(188, 8)
        Me.lblT04.Name = "lblT04"
        Me.lblT04.Size = New System.Drawing.Size(25, 13)
        Me.lblT04.TabIndex = 71
        Me.lblT04.Text = "***"
        'lblT03
        Me.lblT03.AutoSize = True
        Me.lblT03.BackColor = System.Drawing.Color.Transparent
        Me.lblT03.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT03.ForeColor = System.Drawing.Color.Black
        Me.lblT03.Location = New System.Drawing.Point(156, 8)
        Me.lblT03.Name = "lblT03"
        Me.lblT03.Size = New System.Drawing.Size(25, 13)
        Me.lblT03.TabIndex = 70
        Me.lblT03.Text = "***"
        'lblT02
        Me.lblT02.AutoSize = True
        Me.lblT02.BackColor = System.Drawing.Color.Transparent
        Me.lblT02.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT02.ForeColor = System.Drawing.Color.Black
        Me.lblT02.Location = New System.Drawing.Point(124, 8)
        Me.lblT02.Name = "lblT02"
        Me.lblT02.Size = New System.Drawing.Size(25, 13)
        Me.lblT02.TabIndex = 69
        Me.lblT02.Text = "***"
        'lblT01
        Me.lblT01.AutoSize = True
        Me.lblT01.BackColor = System.Drawing.Color.Transparent
        Me.lblT01.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT01.ForeColor = System.Drawing.Color.Black
        Me.lblT01.Location = New System.Drawing.Point(92, 8)
        Me.lblT01.Name = "lblT01"
        Me.lblT01.Size = New System.Drawing.Size(25, 13)
        Me.lblT01.TabIndex = 68
        Me.lblT01.Text = "***"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "Cor(es)"
        'dgvDetLoja
        Me.dgvDetLoja.AllowUserToAddRows = False
        Me.dgvDetLoja.AllowUserToDeleteRows = False
        Me.dgvDetLoja.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvDetLoja.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDetLoja.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDetLoja.ColumnHeadersVisible = False
        Me.dgvDetLoja.GridColor = System.Drawing.Color.Silver
        Me.dgvDetLoja.Location = New System.Drawing.Point(5, 27)
        Me.dgvDetLoja.Name = "dgvDetLoja"
        Me.dgvDetLoja.ReadOnly = True
        Me.dgvDetLoja.RowHeadersVisible = False
        Me.dgvDetLoja.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDetLoja.Size = New System.Drawing.Size(461, 247)
        Me.dgvDetLoja.TabIndex = 66
        'TabPage5
        Me.TabPage5.BackColor = System.Drawing.Color.Silver
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.lblT20)
        Me.TabPage5.Controls.Add(Me.lblT19)
        Me.TabPage5.Controls.Add(Me.lblT18)
        Me.TabPage5.Controls.Add(Me.lblT17)
        Me.TabPage5.Controls.Add(Me.lblT16)
        Me.TabPage5.Controls.Add(Me.lblT15)
        Me.TabPage5.Controls.Add(Me.lblT14)
        Me.TabPage5.Controls.Add(Me.lblT13)
        Me.TabPage5.Controls.Add(Me.lblT12)
        Me.TabPage5.Controls.Add(Me.lblT11)
        Me.TabPage5.Controls.Add(Me.Label32)
        Me.TabPage5.Controls.Add(Me.dgvVenda)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(472, 280)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Vendas"
        Me.TabPage5.UseVisualStyleBackColor = True
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Green
        Me.Label27.Location = New System.Drawing.Point(444, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(18, 13)
        Me.Label27.TabIndex = 92
        Me.Label27.Text = "TL"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(74, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 90
        Me.Label16.Text = "Ult Entr"
        'lblT20
        Me.lblT20.AutoSize = True
        Me.lblT20.BackColor = System.Drawing.Color.Transparent
        Me.lblT20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT20.ForeColor = System.Drawing.Color.Black
        Me.lblT20.Location = New System.Drawing.Point(421, 5)
        Me.lblT20.Name = "lblT20"
        Me.lblT20.Size = New System.Drawing.Size(25, 13)
        Me.lblT20.TabIndex = 89
        Me.lblT20.Text = "***"
        'lblT19
        Me.lblT19.AutoSize = True
        Me.lblT19.BackColor = System.Drawing.Color.Transparent
        Me.lblT19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT19.ForeColor = System.Drawing.Color.Black
        Me.lblT19.Location = New System.Drawing.Point(390, 5)
        Me.lblT19.Name = "lblT19"
        Me.lblT19.Size = New System.Drawing.Size(25, 13)
        Me.lblT19.TabIndex = 88
        Me.lblT19.Text = "***"
        'lblT18
        Me.lblT18.AutoSize = True
        Me.lblT18.BackColor = System.Drawing.Color.Transparent
        Me.lblT18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT18.ForeColor = System.Drawing.Color.Black
        Me.lblT18.Location = New System.Drawing.Point(359, 5)
        Me.lblT18.Name = "lblT18"
        Me.lblT18.Size = New System.Drawing.Size(25, 13)
        Me.lblT18.TabIndex = 87
        Me.lblT18.Text = "***"
        'lblT17
        Me.lblT17.AutoSize = True
        Me.lblT17.BackColor = System.Drawing.Color.Transparent
        Me.lblT17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT17.ForeColor = System.Drawing.Color.Black
        Me.lblT17.Location = New System.Drawing.Point(328, 5)
        Me.lblT17.Name = "lblT17"
        Me.lblT17.Size = New System.Drawing.Size(25, 13)
        Me.lblT17.TabIndex = 86
        Me.lblT17.Text = "***"
        'lblT16
        Me.lblT16.AutoSize = True
        Me.lblT16.BackColor = System.Drawing.Color.Transparent
        Me.lblT16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT16.ForeColor = System.Drawing.Color.Black
        Me.lblT16.Location = New System.Drawing.Point(297, 5)
        Me.lblT16.Name = "lblT16"
        Me.lblT16.Size = New System.Drawing.Size(25, 13)
        Me.lblT16.TabIndex = 85
        Me.lblT16.Text = "***"
        'lblT15
        Me.lblT15.AutoSize = True
        Me.lblT15.BackColor = System.Drawing.Color.Transparent
        Me.lblT15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT15.ForeColor = System.Drawing.Color.Black
        Me.lblT15.Location = New System.Drawing.Point(266, 5)
        Me.lblT15.Name = "lblT15"
        Me.lblT15.Size = New System.Drawing.Size(25, 13)
        Me.lblT15.TabIndex = 84
        Me.lblT15.Text = "***"
        'lblT14
        Me.lblT14.AutoSize = True
        Me.lblT14.BackColor = System.Drawing.Color.Transparent
        Me.lblT14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT14.ForeColor = System.Drawing.Color.Black
        Me.lblT14.Location = New System.Drawing.Point(235, 5)
        Me.lblT14.Name = "lblT14"
        Me.lblT14.Size = New System.Drawing.Size(25, 13)
        Me.lblT14.TabIndex = 83
        Me.lblT14.Text = "***"
        'lblT13
        Me.lblT13.AutoSize = True
        Me.lblT13.BackColor = System.Drawing.Color.Transparent
        Me.lblT13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT13.ForeColor = System.Drawing.Color.Black
        Me.lblT13.Location = New System.Drawing.Point(204, 5)
        Me.lblT13.Name = "lblT13"
        Me.lblT13.Size = New System.Drawing.Size(25, 13)
        Me.lblT13.TabIndex = 82
        Me.lblT13.Text = "***"
        'lblT12
        Me.lblT12.AutoSize = True
        Me.lblT12.BackColor = System.Drawing.Color.Transparent
        Me.lblT12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT12.ForeColor = System.Drawing.Color.Black
        Me.lblT12.Location = New System.Drawing.Point(173, 5)
        Me.lblT12.Name = "lblT12"
        Me.lblT12.Size = New System.Drawing.Size(25, 13)
        Me.lblT12.TabIndex = 81
        Me.lblT12.Text = "***"
        'lblT11
        Me.lblT11.AutoSize = True
        Me.lblT11.BackColor = System.Drawing.Color.Transparent
        Me.lblT11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT11.ForeColor = System.Drawing.Color.Black
        Me.lblT11.Location = New System.Drawing.Point(142, 5)
        Me.lblT11.Name = "lblT11"
        Me.lblT11.Size = New System.Drawing.Size(25, 13)
        Me.lblT11.TabIndex = 80
        Me.lblT11.Text = "***"
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(6, 5)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 13)
        Me.Label32.TabIndex = 79
        Me.Label32.Text = "Cor(es)"
        'dgvVenda
        Me.dgvVenda.AllowUserToAddRows = False
        Me.dgvVenda.AllowUserToDeleteRows = False
        Me.dgvVenda.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvVenda.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvVenda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVenda.ColumnHeadersVisible = False
        Me.dgvVenda.GridColor = System.Drawing.Color.Silver
        Me.dgvVenda.Location = New System.Drawing.Point(5, 24)
        Me.dgvVenda.Name = "dgvVenda"
        Me.dgvVenda.ReadOnly = True
        Me.dgvVenda.RowHeadersVisible = False
        Me.dgvVenda.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvVenda.Size = New System.Drawing.Size(464, 253)
        Me.dgvVenda.TabIndex = 78
        'TabPage6
        Me.TabPage6.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.lblC10)
        Me.TabPage6.Controls.Add(Me.lblC09)
        Me.TabPage6.Controls.Add(Me.lblC08)
        Me.TabPage6.Controls.Add(Me.lblC07)
        Me.TabPage6.Controls.Add(Me.lblC06)
        Me.TabPage6.Controls.Add(Me.lblC05)
        Me.TabPage6.Controls.Add(Me.lblC04)
        Me.TabPage6.Controls.Add(Me.lblC03)
        Me.TabPage6.Controls.Add(Me.lblC02)
        Me.TabPage6.Controls.Add(Me.lblC01)
        Me.TabPage6.Controls.Add(Me.Label36)
        Me.TabPage6.Controls.Add(Me.dgvCompra)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(472, 280)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Compra"
        Me.TabPage6.UseVisualStyleBackColor = True
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(73, 4)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 103
        Me.Label23.Text = "Entrega"
        'lblC10
        Me.lblC10.AutoSize = True
        Me.lblC10.BackColor = System.Drawing.Color.Transparent
        Me.lblC10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC10.ForeColor = System.Drawing.Color.Black
        Me.lblC10.Location = New System.Drawing.Point(366, 4)
        Me.lblC10.Name = "lblC10"
        Me.lblC10.Size = New System.Drawing.Size(19, 13)
        Me.lblC10.TabIndex = 102
        Me.lblC10.Text = "**"
        'lblC09
        Me.lblC09.AutoSize = True
        Me.lblC09.BackColor = System.Drawing.Color.Transparent
        Me.lblC09.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC09.ForeColor = System.Drawing.Color.Black
        Me.lblC09.Location = New System.Drawing.Point(341, 4)
        Me.lblC09.Name = "lblC09"
        Me.lblC09.Size = New System.Drawing.Size(19, 13)
        Me.lblC09.TabIndex = 101
        Me.lblC09.Text = "**"
        'lblC08
        Me.lblC08.AutoSize = True
        Me.lblC08.BackColor = System.Drawing.Color.Transparent
        Me.lblC08.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC08.ForeColor = System.Drawing.Color.Black
        Me.lblC08.Location = New System.Drawing.Point(316, 4)
        Me.lblC08.Name = "lblC08"
        Me.lblC08.Size = New System.Drawing.Size(19, 13)
        Me.lblC08.TabIndex = 100
        Me.lblC08.Text = "**"
        'lblC07
        Me.lblC07.AutoSize = True
        Me.lblC07.BackColor = System.Drawing.Color.Transparent
        Me.lblC07.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC07.ForeColor = System.Drawing.Color.Black
        Me.lblC07.Location = New System.Drawing.Point(291, 4)
        Me.lblC07.Name = "lblC07"
        Me.lblC07.Size = New System.Drawing.Size(19, 13)
        Me.lblC07.TabIndex = 99
        Me.lblC07.Text = "**"
        'lblC06
        Me.lblC06.AutoSize = True
        Me.lblC06.BackColor = System.Drawing.Color.Transparent
        Me.lblC06.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC06.ForeColor = System.Drawing.Color.Black
        Me.lblC06.Location = New System.Drawing.Point(266, 4)
        Me.lblC06.Name = "lblC06"
        Me.lblC06.Size = New System.Drawing.Size(19, 13)
        Me.lblC06.TabIndex = 98
        Me.lblC06.Text = "**"
        'lblC05
        Me.lblC05.AutoSize = True
        Me.lblC05.BackColor = System.Drawing.Color.Transparent
        Me.lblC05.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC05.ForeColor = System.Drawing.Color.Black
        Me.lblC05.Location = New System.Drawing.Point(241, 4)
        Me.lblC05.Name = "lblC05"
        Me.lblC05.Size = New System.Drawing.Size(19, 13)
        Me.lblC05.TabIndex = 97
        Me.lblC05.Text = "**"
        'lblC04
        Me.lblC04.AutoSize = True
        Me.lblC04.BackColor = System.Drawing.Color.Transparent
        Me.lblC04.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC04.ForeColor = System.Drawing.Color.Black
        Me.lblC04.Location = New System.Drawing.Point(216, 4)
        Me.lblC04.Name = "lblC04"
        Me.lblC04.Size = New System.Drawing.Size(19, 13)
        Me.lblC04.TabIndex = 96
        Me.lblC04.Text = "**"
        'lblC03
        Me.lblC03.AutoSize = True
        Me.lblC03.BackColor = System.Drawing.Color.Transparent
        Me.lblC03.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC03.ForeColor = System.Drawing.Color.Black
        Me.lblC03.Location = New System.Drawing.Point(191, 4)
        Me.lblC03.Name = "lblC03"
        Me.lblC03.Size = New System.Drawing.Size(19, 13)
        Me.lblC03.TabIndex = 95
        Me.lblC03.Text = "**"
        'lblC02
        Me.lblC02.AutoSize = True
        Me.lblC02.BackColor = System.Drawing.Color.Transparent
        Me.lblC02.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC02.ForeColor = System.Drawing.Color.Black
        Me.lblC02.Location = New System.Drawing.Point(166, 4)
        Me.lblC02.Name = "lblC02"
        Me.lblC02.Size = New System.Drawing.Size(19, 13)
        Me.lblC02.TabIndex = 94
        Me.lblC02.Text = "**"
        'lblC01
        Me.lblC01.AutoSize = True
        Me.lblC01.BackColor = System.Drawing.Color.Transparent
        Me.lblC01.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC01.ForeColor = System.Drawing.Color.Black
        Me.lblC01.Location = New System.Drawing.Point(141, 4)
        Me.lblC01.Name = "lblC01"
        Me.lblC01.Size = New System.Drawing.Size(19, 13)
        Me.lblC01.TabIndex = 93
        Me.lblC01.Text = "**"
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(5, 4)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 13)
        Me.Label36.TabIndex = 92
        Me.Label36.Text = "Pedido"
        'dgvCompra
        Me.dgvCompra.AllowUserToAddRows = False
        Me.dgvCompra.AllowUserToDeleteRows = False
        Me.dgvCompra.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvCompra.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCompra.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCompra.ColumnHeadersVisible = False
        Me.dgvCompra.GridColor = System.Drawing.Color.Silver
        Me.dgvCompra.Location = New System.Drawing.Point(4, 23)
        Me.dgvCompra.Name = "dgvCompra"
        Me.dgvCompra.ReadOnly = True
        Me.dgvCompra.RowHeadersVisible = False
        Me.dgvCompra.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCompra.Size = New System.Drawing.Size(465, 254)
        Me.dgvCompra.TabIndex = 91
        'btnDuplicar
        Me.btnDuplicar.BackColor = System.Drawing.Color.Transparent
        Me.btnDuplicar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnDuplicar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplicar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDuplicar.Location = New System.Drawing.Point(872, 386)
        Me.btnDuplicar.Name = "btnDuplicar"
        Me.btnDuplicar.Size = New System.Drawing.Size(65, 40)
        Me.btnDuplicar.TabIndex = 19
        Me.btnDuplicar.Text = "&Duplicar"
        Me.btnDuplicar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDuplicar.UseVisualStyleBackColor = False
        'btnCancelar
        Me.btnCancelar.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCancelar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(872, 433)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(65, 40)
        Me.btnCancelar.TabIndex = 15
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = False
        'btnGravar
        Me.btnGravar.BackColor = System.Drawing.Color.Transparent
        Me.btnGravar.BackgroundImage = My.Resources.Resources.disk_multiple
        Me.btnGravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnGravar.Enabled = False
        Me.btnGravar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(730, 433)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(65, 40)
        Me.btnGravar.TabIndex = 14
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        'btnSair
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.BackgroundImage = My.Resources.Resources.door_in
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(943, 433)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(65, 40)
        Me.btnSair.TabIndex = 16
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = False
        'btnExcluir
        Me.btnExcluir.BackColor = System.Drawing.Color.Transparent
        Me.btnExcluir.BackgroundImage = My.Resources.Resources.cross
        Me.btnExcluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExcluir.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcluir.Location = New System.Drawing.Point(801, 433)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(65, 40)
        Me.btnExcluir.TabIndex = 13
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcluir.UseVisualStyleBackColor = False
        Me.btnExcluir.Visible = False
        'btnAlterar
        Me.btnAlterar.BackColor = System.Drawing.Color.Transparent
        Me.btnAlterar.BackgroundImage = My.Resources.Resources.page_edit
        Me.btnAlterar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAlterar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlterar.Location = New System.Drawing.Point(801, 386)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.Size = New System.Drawing.Size(65, 40)
        Me.btnAlterar.TabIndex = 12
        Me.btnAlterar.Text = "&Alterar"
        Me.btnAlterar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlterar.UseVisualStyleBackColor = False
        'btnNovo
        Me.btnNovo.BackColor = System.Drawing.Color.Transparent
        Me.btnNovo.BackgroundImage = My.Resources.Resources.page
        Me.btnNovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNovo.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNovo.Location = New System.Drawing.Point(730, 387)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(65, 40)
        Me.btnNovo.TabIndex = 11
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNovo.UseVisualStyleBackColor = False
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.lblSaldo)
        Me.GroupBox2.Controls.Add(Me.lblVendas)
        Me.GroupBox2.Controls.Add(Me.lblEntradas)
        Me.GroupBox2.Location = New System.Drawing.Point(562, 335)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(477, 45)
        Me.GroupBox2.TabIndex = 85
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Totalizadores"
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(306, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(61, 13)
        Me.Label33.TabIndex = 97
        Me.Label33.Text = "Estoque.."
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(145, 17)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(102, 13)
        Me.Label31.TabIndex = 96
        Me.Label31.Text = "Total Recebido.."
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(9, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(94, 13)
        Me.Label30.TabIndex = 95
        Me.Label30.Text = "Total Vendido.."
        'lblSaldo
        Me.lblSaldo.AutoSize = True
        Me.lblSaldo.BackColor = System.Drawing.Color.Transparent
        Me.lblSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldo.ForeColor = System.Drawing.Color.Black
        Me.lblSaldo.Location = New System.Drawing.Point(383, 17)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.Size = New System.Drawing.Size(14, 13)
        Me.lblSaldo.TabIndex = 94
        Me.lblSaldo.Text = "0"
        'lblVendas
        Me.lblVendas.AutoSize = True
        Me.lblVendas.BackColor = System.Drawing.Color.Transparent
        Me.lblVendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendas.ForeColor = System.Drawing.Color.Black
        Me.lblVendas.Location = New System.Drawing.Point(107, 17)
        Me.lblVendas.Name = "lblVendas"
        Me.lblVendas.Size = New System.Drawing.Size(14, 13)
        Me.lblVendas.TabIndex = 92
        Me.lblVendas.Text = "0"
        'lblEntradas
        Me.lblEntradas.AutoSize = True
        Me.lblEntradas.BackColor = System.Drawing.Color.Transparent
        Me.lblEntradas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntradas.ForeColor = System.Drawing.Color.Maroon
        Me.lblEntradas.Location = New System.Drawing.Point(248, 19)
        Me.lblEntradas.Name = "lblEntradas"
        Me.lblEntradas.Size = New System.Drawing.Size(14, 13)
        Me.lblEntradas.TabIndex = 93
        Me.lblEntradas.Text = "0"
        'Produto
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1052, 694)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.dtpData2)
        Me.Controls.Add(Me.dtpData1)
        Me.Controls.Add(Me.cmbPesquisa)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnGerTab)
        Me.Controls.Add(Me.btnDuplicar)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnAlterar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "Produto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Produtos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GBAtributos.ResumeLayout(False)
        CType(Me.dgvAtribPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvELojas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.dgvDetLoja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dgvVenda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.dgvCompra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
