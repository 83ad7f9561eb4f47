Partial Class Cupom
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cupom))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnMostrar = New System.Windows.Forms.Button()
        Me.txtDocumento = New System.Windows.Forms.TextBox()
        Me.cmbEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtNFe = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCFe = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblDoc = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dgvItens = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTot = New System.Windows.Forms.Label()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lblCodCidade = New System.Windows.Forms.Label()
        Me.lblUF = New System.Windows.Forms.Label()
        Me.lblNumNF = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblCalcCOFINS = New System.Windows.Forms.Label()
        Me.lblCalcPIS = New System.Windows.Forms.Label()
        Me.lblCalcICM = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblAliqCOFINS = New System.Windows.Forms.Label()
        Me.lblAliqPIS = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblCOFINS = New System.Windows.Forms.Label()
        Me.lblPIS = New System.Windows.Forms.Label()
        Me.lblICMS = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lblCNAE = New System.Windows.Forms.Label()
        Me.lblIM = New System.Windows.Forms.Label()
        Me.lblIE = New System.Windows.Forms.Label()
        Me.lblTelefone = New System.Windows.Forms.Label()
        Me.lblCEP = New System.Windows.Forms.Label()
        Me.lblCidade = New System.Windows.Forms.Label()
        Me.lblBairro = New System.Windows.Forms.Label()
        Me.lblEndereco = New System.Windows.Forms.Label()
        Me.lblRazao = New System.Windows.Forms.Label()
        Me.lblCNPJ = New System.Windows.Forms.Label()
        Me.lblCondNFe = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtDespAdic = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtFrete = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtUFTransp = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtMunTransp = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtEndTransp = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtIETransp = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmbTipCont = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.cmbIndPag = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cmbPeso = New System.Windows.Forms.ComboBox()
        Me.txtPesoTransp = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtVolumeTransp = New System.Windows.Forms.TextBox()
        Me.txtNomeTransp = New System.Windows.Forms.TextBox()
        Me.txtCNPJTransp = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbFrete = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbIndPres = New System.Windows.Forms.ComboBox()
        Me.cmbNatOper = New System.Windows.Forms.ComboBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmbTipDoc = New System.Windows.Forms.ComboBox()
        Me.mskCliCNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnCEP = New System.Windows.Forms.Button()
        Me.txtNFeUF = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.btnMunicipio = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtNFeIM = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtNFeTel = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtNFeIE = New System.Windows.Forms.TextBox()
        Me.txtNFeEnd = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtNFeCEP = New System.Windows.Forms.TextBox()
        Me.txtNFeMun = New System.Windows.Forms.TextBox()
        Me.txtNFeCMu = New System.Windows.Forms.TextBox()
        Me.txtNFeBai = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtNFRef3 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtNFRef2 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtNFRef1 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.chkICM = New System.Windows.Forms.CheckBox()
        Me.txtVlICMS = New System.Windows.Forms.TextBox()
        Me.txtComplemento = New System.Windows.Forms.TextBox()
        Me.btnValidar = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.lblNFe = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtNFeObs = New System.Windows.Forms.TextBox()
        Me.btnGerNFe = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtNumNota = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.btnCancNFe = New System.Windows.Forms.Button()
        Me.txtMotCancelamento = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtProtAutorizacao = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtNumNfe = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txtRetornoNFe = New System.Windows.Forms.TextBox()
        Me.dgvRetorno = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgvRetorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnMostrar)
        Me.GroupBox1.Controls.Add(Me.txtDocumento)
        Me.GroupBox1.Controls.Add(Me.cmbEmpresa)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 113)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados"
        '
        'btnMostrar
        '
        Me.btnMostrar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnMostrar.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMostrar.Location = New System.Drawing.Point(189, 14)
        Me.btnMostrar.Name = "btnMostrar"
        Me.btnMostrar.Size = New System.Drawing.Size(89, 43)
        Me.btnMostrar.TabIndex = 61
        Me.btnMostrar.Text = "&Mostrar"
        Me.btnMostrar.UseVisualStyleBackColor = True
        '
        'txtDocumento
        '
        Me.txtDocumento.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocumento.Location = New System.Drawing.Point(59, 25)
        Me.txtDocumento.MaxLength = 10
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.Size = New System.Drawing.Size(66, 23)
        Me.txtDocumento.TabIndex = 54
        '
        'cmbEmpresa
        '
        Me.cmbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmpresa.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmpresa.FormattingEnabled = True
        Me.cmbEmpresa.Location = New System.Drawing.Point(9, 69)
        Me.cmbEmpresa.Name = "cmbEmpresa"
        Me.cmbEmpresa.Size = New System.Drawing.Size(361, 25)
        Me.cmbEmpresa.TabIndex = 53
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Numero:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtNFe)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtCFe)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblDoc)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(405, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(442, 172)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Registrado para:"
        '
        'txtNFe
        '
        Me.txtNFe.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txtNFe.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNFe.Location = New System.Drawing.Point(46, 57)
        Me.txtNFe.MaxLength = 50
        Me.txtNFe.Name = "txtNFe"
        Me.txtNFe.Size = New System.Drawing.Size(367, 23)
        Me.txtNFe.TabIndex = 57
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "NF-e:"
        '
        'txtCFe
        '
        Me.txtCFe.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCFe.Location = New System.Drawing.Point(46, 20)
        Me.txtCFe.MaxLength = 50
        Me.txtCFe.Name = "txtCFe"
        Me.txtCFe.Size = New System.Drawing.Size(367, 23)
        Me.txtCFe.TabIndex = 55
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "CF-e:"
        '
        'lblDoc
        '
        Me.lblDoc.AutoSize = True
        Me.lblDoc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoc.Location = New System.Drawing.Point(328, 83)
        Me.lblDoc.Name = "lblDoc"
        Me.lblDoc.Size = New System.Drawing.Size(20, 23)
        Me.lblDoc.TabIndex = 3
        Me.lblDoc.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label4.Location = New System.Drawing.Point(6, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 18)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Vendedor:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(169, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Operador:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Data"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.dgv)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 131)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(376, 107)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Forma de Pgto"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(3, 17)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(370, 87)
        Me.dgv.TabIndex = 5
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.dgvItens)
        Me.GroupBox4.Location = New System.Drawing.Point(405, 286)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(442, 326)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Produtos"
        '
        'dgvItens
        '
        Me.dgvItens.AllowUserToAddRows = False
        Me.dgvItens.AllowUserToDeleteRows = False
        Me.dgvItens.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvItens.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItens.Location = New System.Drawing.Point(3, 17)
        Me.dgvItens.Name = "dgvItens"
        Me.dgvItens.ReadOnly = True
        Me.dgvItens.RowHeadersVisible = False
        Me.dgvItens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvItens.Size = New System.Drawing.Size(436, 306)
        Me.dgvItens.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 251)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 23)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "Total:"
        '
        'lblTot
        '
        Me.lblTot.AutoSize = True
        Me.lblTot.BackColor = System.Drawing.Color.Transparent
        Me.lblTot.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot.ForeColor = System.Drawing.Color.Maroon
        Me.lblTot.Location = New System.Drawing.Point(76, 251)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(20, 23)
        Me.lblTot.TabIndex = 64
        Me.lblTot.Text = "0"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'btnExcluir
        '
        Me.btnExcluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExcluir.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.Image = My.Resources.Resources.cross
        Me.btnExcluir.Location = New System.Drawing.Point(562, 618)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(135, 60)
        Me.btnExcluir.TabIndex = 65
        Me.btnExcluir.Text = "&Excluir Lançamento"
        Me.btnExcluir.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.BackColor = System.Drawing.Color.Transparent
        Me.btnImprimir.BackgroundImage = My.Resources.Resources.Impressora
        Me.btnImprimir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnImprimir.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.LawnGreen
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(405, 620)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(135, 60)
        Me.btnImprimir.TabIndex = 61
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(712, 618)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(135, 60)
        Me.btnSair.TabIndex = 60
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(12, 286)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(380, 394)
        Me.TabControl1.TabIndex = 66
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lblCodCidade)
        Me.TabPage3.Controls.Add(Me.lblUF)
        Me.TabPage3.Controls.Add(Me.lblNumNF)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.lblCalcCOFINS)
        Me.TabPage3.Controls.Add(Me.lblCalcPIS)
        Me.TabPage3.Controls.Add(Me.lblCalcICM)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.lblAliqCOFINS)
        Me.TabPage3.Controls.Add(Me.lblAliqPIS)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.lblCOFINS)
        Me.TabPage3.Controls.Add(Me.lblPIS)
        Me.TabPage3.Controls.Add(Me.lblICMS)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.lblCNAE)
        Me.TabPage3.Controls.Add(Me.lblIM)
        Me.TabPage3.Controls.Add(Me.lblIE)
        Me.TabPage3.Controls.Add(Me.lblTelefone)
        Me.TabPage3.Controls.Add(Me.lblCEP)
        Me.TabPage3.Controls.Add(Me.lblCidade)
        Me.TabPage3.Controls.Add(Me.lblBairro)
        Me.TabPage3.Controls.Add(Me.lblEndereco)
        Me.TabPage3.Controls.Add(Me.lblRazao)
        Me.TabPage3.Controls.Add(Me.lblCNPJ)
        Me.TabPage3.Controls.Add(Me.lblCondNFe)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(372, 368)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Emitente"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lblCodCidade
        '
        Me.lblCodCidade.AutoSize = True
        Me.lblCodCidade.Location = New System.Drawing.Point(166, 160)
        Me.lblCodCidade.Name = "lblCodCidade"
        Me.lblCodCidade.Size = New System.Drawing.Size(62, 13)
        Me.lblCodCidade.TabIndex = 150
        Me.lblCodCidade.Text = "Cod Cidade"
        '
        'lblUF
        '
        Me.lblUF.AutoSize = True
        Me.lblUF.Location = New System.Drawing.Point(21, 160)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Size = New System.Drawing.Size(20, 13)
        Me.lblUF.TabIndex = 149
        Me.lblUF.Text = "UF"
        '
        'lblNumNF
        '
        Me.lblNumNF.AutoSize = True
        Me.lblNumNF.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumNF.ForeColor = System.Drawing.Color.Black
        Me.lblNumNF.Location = New System.Drawing.Point(260, 312)
        Me.lblNumNF.Name = "lblNumNF"
        Me.lblNumNF.Size = New System.Drawing.Size(19, 19)
        Me.lblNumNF.TabIndex = 148
        Me.lblNumNF.Text = ".."
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(166, 317)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 13)
        Me.Label35.TabIndex = 147
        Me.Label35.Text = "Próxima NF-e.."
        '
        'lblCalcCOFINS
        '
        Me.lblCalcCOFINS.AutoSize = True
        Me.lblCalcCOFINS.ForeColor = System.Drawing.Color.Blue
        Me.lblCalcCOFINS.Location = New System.Drawing.Point(303, 344)
        Me.lblCalcCOFINS.Name = "lblCalcCOFINS"
        Me.lblCalcCOFINS.Size = New System.Drawing.Size(29, 13)
        Me.lblCalcCOFINS.TabIndex = 146
        Me.lblCalcCOFINS.Text = "0.00"
        '
        'lblCalcPIS
        '
        Me.lblCalcPIS.AutoSize = True
        Me.lblCalcPIS.ForeColor = System.Drawing.Color.Blue
        Me.lblCalcPIS.Location = New System.Drawing.Point(175, 344)
        Me.lblCalcPIS.Name = "lblCalcPIS"
        Me.lblCalcPIS.Size = New System.Drawing.Size(29, 13)
        Me.lblCalcPIS.TabIndex = 145
        Me.lblCalcPIS.Text = "0.00"
        '
        'lblCalcICM
        '
        Me.lblCalcICM.AutoSize = True
        Me.lblCalcICM.ForeColor = System.Drawing.Color.Blue
        Me.lblCalcICM.Location = New System.Drawing.Point(74, 344)
        Me.lblCalcICM.Name = "lblCalcICM"
        Me.lblCalcICM.Size = New System.Drawing.Size(29, 13)
        Me.lblCalcICM.TabIndex = 144
        Me.lblCalcICM.Text = "0.00"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(21, 344)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 13)
        Me.Label30.TabIndex = 143
        Me.Label30.Text = "%ICMS:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(237, 344)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(60, 13)
        Me.Label31.TabIndex = 142
        Me.Label31.Text = "%COFINS:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(131, 344)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 13)
        Me.Label34.TabIndex = 141
        Me.Label34.Text = "%PIS:"
        '
        'lblAliqCOFINS
        '
        Me.lblAliqCOFINS.AutoSize = True
        Me.lblAliqCOFINS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAliqCOFINS.ForeColor = System.Drawing.Color.Brown
        Me.lblAliqCOFINS.Location = New System.Drawing.Point(305, 288)
        Me.lblAliqCOFINS.Name = "lblAliqCOFINS"
        Me.lblAliqCOFINS.Size = New System.Drawing.Size(16, 16)
        Me.lblAliqCOFINS.TabIndex = 140
        Me.lblAliqCOFINS.Text = ".."
        '
        'lblAliqPIS
        '
        Me.lblAliqPIS.AutoSize = True
        Me.lblAliqPIS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAliqPIS.ForeColor = System.Drawing.Color.Brown
        Me.lblAliqPIS.Location = New System.Drawing.Point(177, 287)
        Me.lblAliqPIS.Name = "lblAliqPIS"
        Me.lblAliqPIS.Size = New System.Drawing.Size(16, 16)
        Me.lblAliqPIS.TabIndex = 139
        Me.lblAliqPIS.Text = ".."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(228, 293)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 138
        Me.Label10.Text = "Aliq. COFINS:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(127, 293)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 13)
        Me.Label12.TabIndex = 137
        Me.Label12.Text = "Aliq. PIS:"
        '
        'lblCOFINS
        '
        Me.lblCOFINS.AutoSize = True
        Me.lblCOFINS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOFINS.ForeColor = System.Drawing.Color.Brown
        Me.lblCOFINS.Location = New System.Drawing.Point(305, 259)
        Me.lblCOFINS.Name = "lblCOFINS"
        Me.lblCOFINS.Size = New System.Drawing.Size(16, 16)
        Me.lblCOFINS.TabIndex = 136
        Me.lblCOFINS.Text = ".."
        '
        'lblPIS
        '
        Me.lblPIS.AutoSize = True
        Me.lblPIS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIS.ForeColor = System.Drawing.Color.Brown
        Me.lblPIS.Location = New System.Drawing.Point(177, 258)
        Me.lblPIS.Name = "lblPIS"
        Me.lblPIS.Size = New System.Drawing.Size(16, 16)
        Me.lblPIS.TabIndex = 135
        Me.lblPIS.Text = ".."
        '
        'lblICMS
        '
        Me.lblICMS.AutoSize = True
        Me.lblICMS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblICMS.ForeColor = System.Drawing.Color.Brown
        Me.lblICMS.Location = New System.Drawing.Point(85, 259)
        Me.lblICMS.Name = "lblICMS"
        Me.lblICMS.Size = New System.Drawing.Size(16, 16)
        Me.lblICMS.TabIndex = 134
        Me.lblICMS.Text = ".."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(228, 264)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(71, 13)
        Me.Label28.TabIndex = 133
        Me.Label28.Text = "COFINS NFe:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(127, 264)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 13)
        Me.Label29.TabIndex = 132
        Me.Label29.Text = "PIS NFe:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(21, 264)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(58, 13)
        Me.Label57.TabIndex = 131
        Me.Label57.Text = "ICMS NFe:"
        '
        'lblCNAE
        '
        Me.lblCNAE.AutoSize = True
        Me.lblCNAE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCNAE.ForeColor = System.Drawing.Color.Blue
        Me.lblCNAE.Location = New System.Drawing.Point(245, 24)
        Me.lblCNAE.Name = "lblCNAE"
        Me.lblCNAE.Size = New System.Drawing.Size(35, 13)
        Me.lblCNAE.TabIndex = 9
        Me.lblCNAE.Text = "CNAE"
        '
        'lblIM
        '
        Me.lblIM.AutoSize = True
        Me.lblIM.Location = New System.Drawing.Point(166, 226)
        Me.lblIM.Name = "lblIM"
        Me.lblIM.Size = New System.Drawing.Size(52, 13)
        Me.lblIM.TabIndex = 8
        Me.lblIM.Text = "Insc Muni"
        '
        'lblIE
        '
        Me.lblIE.AutoSize = True
        Me.lblIE.Location = New System.Drawing.Point(21, 226)
        Me.lblIE.Name = "lblIE"
        Me.lblIE.Size = New System.Drawing.Size(45, 13)
        Me.lblIE.TabIndex = 7
        Me.lblIE.Text = "Insc Est"
        '
        'lblTelefone
        '
        Me.lblTelefone.AutoSize = True
        Me.lblTelefone.Location = New System.Drawing.Point(166, 188)
        Me.lblTelefone.Name = "lblTelefone"
        Me.lblTelefone.Size = New System.Drawing.Size(49, 13)
        Me.lblTelefone.TabIndex = 6
        Me.lblTelefone.Text = "Telefone"
        '
        'lblCEP
        '
        Me.lblCEP.AutoSize = True
        Me.lblCEP.Location = New System.Drawing.Point(21, 188)
        Me.lblCEP.Name = "lblCEP"
        Me.lblCEP.Size = New System.Drawing.Size(26, 13)
        Me.lblCEP.TabIndex = 5
        Me.lblCEP.Text = "CEP"
        '
        'lblCidade
        '
        Me.lblCidade.AutoSize = True
        Me.lblCidade.Location = New System.Drawing.Point(166, 126)
        Me.lblCidade.Name = "lblCidade"
        Me.lblCidade.Size = New System.Drawing.Size(40, 13)
        Me.lblCidade.TabIndex = 4
        Me.lblCidade.Text = "Cidade"
        '
        'lblBairro
        '
        Me.lblBairro.AutoSize = True
        Me.lblBairro.Location = New System.Drawing.Point(21, 126)
        Me.lblBairro.Name = "lblBairro"
        Me.lblBairro.Size = New System.Drawing.Size(35, 13)
        Me.lblBairro.TabIndex = 3
        Me.lblBairro.Text = "Bairro"
        '
        'lblEndereco
        '
        Me.lblEndereco.AutoSize = True
        Me.lblEndereco.Location = New System.Drawing.Point(21, 94)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(52, 13)
        Me.lblEndereco.TabIndex = 2
        Me.lblEndereco.Text = "Endereco"
        '
        'lblRazao
        '
        Me.lblRazao.AutoSize = True
        Me.lblRazao.Location = New System.Drawing.Point(21, 59)
        Me.lblRazao.Name = "lblRazao"
        Me.lblRazao.Size = New System.Drawing.Size(37, 13)
        Me.lblRazao.TabIndex = 1
        Me.lblRazao.Text = "Razao"
        '
        'lblCNPJ
        '
        Me.lblCNPJ.AutoSize = True
        Me.lblCNPJ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCNPJ.Location = New System.Drawing.Point(21, 24)
        Me.lblCNPJ.Name = "lblCNPJ"
        Me.lblCNPJ.Size = New System.Drawing.Size(34, 13)
        Me.lblCNPJ.TabIndex = 0
        Me.lblCNPJ.Text = "CNPJ"
        '
        'lblCondNFe
        '
        Me.lblCondNFe.AutoSize = True
        Me.lblCondNFe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondNFe.Location = New System.Drawing.Point(21, 317)
        Me.lblCondNFe.Name = "lblCondNFe"
        Me.lblCondNFe.Size = New System.Drawing.Size(51, 13)
        Me.lblCondNFe.TabIndex = 42
        Me.lblCondNFe.Text = "Condição"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtDespAdic)
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.TabPage2.Controls.Add(Me.txtFrete)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.txtUFTransp)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.txtMunTransp)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.txtEndTransp)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.txtIETransp)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.cmbTipCont)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.cmbIndPag)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.cmbPeso)
        Me.TabPage2.Controls.Add(Me.txtPesoTransp)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.txtVolumeTransp)
        Me.TabPage2.Controls.Add(Me.txtNomeTransp)
        Me.TabPage2.Controls.Add(Me.txtCNPJTransp)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.cmbFrete)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.cmbIndPres)
        Me.TabPage2.Controls.Add(Me.cmbNatOper)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(372, 368)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Tipo"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtDespAdic
        '
        Me.txtDespAdic.Location = New System.Drawing.Point(279, 336)
        Me.txtDespAdic.MaxLength = 10
        Me.txtDespAdic.Name = "txtDespAdic"
        Me.txtDespAdic.Size = New System.Drawing.Size(79, 21)
        Me.txtDespAdic.TabIndex = 76
        Me.txtDespAdic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(187, 339)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(89, 13)
        Me.Label62.TabIndex = 75
        Me.Label62.Text = "Desp. Adicionais:"
        '
        'txtFrete
        '
        Me.txtFrete.Location = New System.Drawing.Point(92, 336)
        Me.txtFrete.MaxLength = 10
        Me.txtFrete.Name = "txtFrete"
        Me.txtFrete.Size = New System.Drawing.Size(79, 21)
        Me.txtFrete.TabIndex = 74
        Me.txtFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label61.Location = New System.Drawing.Point(6, 339)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(79, 13)
        Me.Label61.TabIndex = 73
        Me.Label61.Text = "Valor do Frete:"
        '
        'txtUFTransp
        '
        Me.txtUFTransp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUFTransp.Location = New System.Drawing.Point(323, 274)
        Me.txtUFTransp.MaxLength = 2
        Me.txtUFTransp.Name = "txtUFTransp"
        Me.txtUFTransp.Size = New System.Drawing.Size(39, 21)
        Me.txtUFTransp.TabIndex = 72
        Me.txtUFTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label60.Location = New System.Drawing.Point(293, 277)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(24, 13)
        Me.Label60.TabIndex = 71
        Me.Label60.Text = "UF:"
        '
        'txtMunTransp
        '
        Me.txtMunTransp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMunTransp.Location = New System.Drawing.Point(60, 274)
        Me.txtMunTransp.MaxLength = 30
        Me.txtMunTransp.Name = "txtMunTransp"
        Me.txtMunTransp.Size = New System.Drawing.Size(227, 21)
        Me.txtMunTransp.TabIndex = 70
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label59.Location = New System.Drawing.Point(6, 277)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(48, 13)
        Me.Label59.TabIndex = 69
        Me.Label59.Text = "Muncipio"
        '
        'txtEndTransp
        '
        Me.txtEndTransp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndTransp.Location = New System.Drawing.Point(49, 245)
        Me.txtEndTransp.MaxLength = 60
        Me.txtEndTransp.Name = "txtEndTransp"
        Me.txtEndTransp.Size = New System.Drawing.Size(313, 21)
        Me.txtEndTransp.TabIndex = 68
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label58.Location = New System.Drawing.Point(6, 248)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(33, 13)
        Me.Label58.TabIndex = 67
        Me.Label58.Text = "End.:"
        '
        'txtIETransp
        '
        Me.txtIETransp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIETransp.Location = New System.Drawing.Point(275, 181)
        Me.txtIETransp.MaxLength = 20
        Me.txtIETransp.Name = "txtIETransp"
        Me.txtIETransp.Size = New System.Drawing.Size(83, 21)
        Me.txtIETransp.TabIndex = 66
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label56.Location = New System.Drawing.Point(216, 184)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(53, 13)
        Me.Label56.TabIndex = 65
        Me.Label56.Text = "Insc Est.:"
        '
        'cmbTipCont
        '
        Me.cmbTipCont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipCont.FormattingEnabled = True
        Me.cmbTipCont.Items.AddRange(New Object() {"1– Contribuinte ICMS;", "2– Contribuinte isento de Inscrição Estadual;", "9– Não Contribuinte"})
        Me.cmbTipCont.Location = New System.Drawing.Point(105, 116)
        Me.cmbTipCont.Name = "cmbTipCont"
        Me.cmbTipCont.Size = New System.Drawing.Size(253, 21)
        Me.cmbTipCont.TabIndex = 59
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(6, 119)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(88, 13)
        Me.Label48.TabIndex = 58
        Me.Label48.Text = "Ind. Destinatário"
        '
        'cmbIndPag
        '
        Me.cmbIndPag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndPag.FormattingEnabled = True
        Me.cmbIndPag.Items.AddRange(New Object() {"0 - Pagamento à Vista", "1 - Pagamento à Prazo"})
        Me.cmbIndPag.Location = New System.Drawing.Point(125, 147)
        Me.cmbIndPag.Name = "cmbIndPag"
        Me.cmbIndPag.Size = New System.Drawing.Size(233, 21)
        Me.cmbIndPag.TabIndex = 57
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 150)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(113, 13)
        Me.Label47.TabIndex = 56
        Me.Label47.Text = "Forma de Pagamento:"
        '
        'cmbPeso
        '
        Me.cmbPeso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeso.FormattingEnabled = True
        Me.cmbPeso.Items.AddRange(New Object() {"Kg", "Gr"})
        Me.cmbPeso.Location = New System.Drawing.Point(289, 304)
        Me.cmbPeso.Name = "cmbPeso"
        Me.cmbPeso.Size = New System.Drawing.Size(69, 21)
        Me.cmbPeso.TabIndex = 55
        '
        'txtPesoTransp
        '
        Me.txtPesoTransp.Location = New System.Drawing.Point(235, 304)
        Me.txtPesoTransp.MaxLength = 6
        Me.txtPesoTransp.Name = "txtPesoTransp"
        Me.txtPesoTransp.Size = New System.Drawing.Size(43, 21)
        Me.txtPesoTransp.TabIndex = 54
        Me.txtPesoTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label27.Location = New System.Drawing.Point(187, 307)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "Peso..:"
        '
        'txtVolumeTransp
        '
        Me.txtVolumeTransp.Location = New System.Drawing.Point(84, 304)
        Me.txtVolumeTransp.MaxLength = 4
        Me.txtVolumeTransp.Name = "txtVolumeTransp"
        Me.txtVolumeTransp.Size = New System.Drawing.Size(79, 21)
        Me.txtVolumeTransp.TabIndex = 52
        Me.txtVolumeTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeTransp
        '
        Me.txtNomeTransp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeTransp.Location = New System.Drawing.Point(86, 215)
        Me.txtNomeTransp.MaxLength = 60
        Me.txtNomeTransp.Name = "txtNomeTransp"
        Me.txtNomeTransp.Size = New System.Drawing.Size(272, 21)
        Me.txtNomeTransp.TabIndex = 51
        '
        'txtCNPJTransp
        '
        Me.txtCNPJTransp.Location = New System.Drawing.Point(84, 181)
        Me.txtCNPJTransp.MaxLength = 20
        Me.txtCNPJTransp.Name = "txtCNPJTransp"
        Me.txtCNPJTransp.Size = New System.Drawing.Size(117, 21)
        Me.txtCNPJTransp.TabIndex = 50
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label26.Location = New System.Drawing.Point(6, 307)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(75, 13)
        Me.Label26.TabIndex = 49
        Me.Label26.Text = "Qtd. Volumes:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label25.Location = New System.Drawing.Point(6, 218)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 13)
        Me.Label25.TabIndex = 48
        Me.Label25.Text = "Nome Transp:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label24.Location = New System.Drawing.Point(6, 184)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 13)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "CNPJ Transp:"
        '
        'cmbFrete
        '
        Me.cmbFrete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFrete.FormattingEnabled = True
        Me.cmbFrete.Items.AddRange(New Object() {"0– Por conta do emitente;", "1– Por conta do destinatário/remetente;", "2– Por conta de terceiros;", "9– Sem frete. (V2.0)"})
        Me.cmbFrete.Location = New System.Drawing.Point(105, 86)
        Me.cmbFrete.Name = "cmbFrete"
        Me.cmbFrete.Size = New System.Drawing.Size(253, 21)
        Me.cmbFrete.TabIndex = 46
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 89)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(33, 13)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "Frete"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 54)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(93, 13)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "Cond. Impressão:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Operação:"
        '
        'cmbIndPres
        '
        Me.cmbIndPres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndPres.FormattingEnabled = True
        Me.cmbIndPres.Items.AddRange(New Object() {"1 - Operação presencial;", "2 - Operação não presencial, pela Internet;", "3 - Operação não presencial, Teleatendimento;", "4 - NFC-e em operação com entrega em domicílio;", "5 - Operação presencial, fora do estabelecimento;", "9 - Operação não presencial, outros."})
        Me.cmbIndPres.Location = New System.Drawing.Point(105, 51)
        Me.cmbIndPres.Name = "cmbIndPres"
        Me.cmbIndPres.Size = New System.Drawing.Size(253, 21)
        Me.cmbIndPres.TabIndex = 41
        '
        'cmbNatOper
        '
        Me.cmbNatOper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNatOper.FormattingEnabled = True
        Me.cmbNatOper.Items.AddRange(New Object() {"Venda de Mercadorias", "Devolução de Mercadorias", "Remessa para troca em Garantia", "Simples Remessa", "Venda de Ativo Imobilizado", "Nota Fiscal decorrente de Cupom ECF/NFCe"})
        Me.cmbNatOper.Location = New System.Drawing.Point(70, 17)
        Me.cmbNatOper.Name = "cmbNatOper"
        Me.cmbNatOper.Size = New System.Drawing.Size(290, 21)
        Me.cmbNatOper.TabIndex = 40
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmbTipDoc)
        Me.TabPage1.Controls.Add(Me.mskCliCNPJ)
        Me.TabPage1.Controls.Add(Me.txtNome)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.btnCEP)
        Me.TabPage1.Controls.Add(Me.txtNFeUF)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.btnMunicipio)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.txtNFeIM)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.txtNFeTel)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.txtNFeIE)
        Me.TabPage1.Controls.Add(Me.txtNFeEnd)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.txtNFeCEP)
        Me.TabPage1.Controls.Add(Me.txtNFeMun)
        Me.TabPage1.Controls.Add(Me.txtNFeCMu)
        Me.TabPage1.Controls.Add(Me.txtNFeBai)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(372, 368)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Destinatário"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmbTipDoc
        '
        Me.cmbTipDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipDoc.FormattingEnabled = True
        Me.cmbTipDoc.Items.AddRange(New Object() {"CPF", "CNPJ"})
        Me.cmbTipDoc.Location = New System.Drawing.Point(12, 16)
        Me.cmbTipDoc.Name = "cmbTipDoc"
        Me.cmbTipDoc.Size = New System.Drawing.Size(77, 21)
        Me.cmbTipDoc.TabIndex = 47
        '
        'mskCliCNPJ
        '
        Me.mskCliCNPJ.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.mskCliCNPJ.Location = New System.Drawing.Point(108, 16)
        Me.mskCliCNPJ.Mask = "000,000,000-00"
        Me.mskCliCNPJ.Name = "mskCliCNPJ"
        Me.mskCliCNPJ.Size = New System.Drawing.Size(135, 21)
        Me.mskCliCNPJ.TabIndex = 46
        '
        'txtNome
        '
        Me.txtNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNome.Location = New System.Drawing.Point(14, 60)
        Me.txtNome.MaxLength = 60
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(348, 21)
        Me.txtNome.TabIndex = 45
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Nome"
        '
        'btnCEP
        '
        Me.btnCEP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCEP.Location = New System.Drawing.Point(341, 159)
        Me.btnCEP.Name = "btnCEP"
        Me.btnCEP.Size = New System.Drawing.Size(25, 26)
        Me.btnCEP.TabIndex = 43
        Me.btnCEP.UseVisualStyleBackColor = True
        '
        'txtNFeUF
        '
        Me.txtNFeUF.Enabled = False
        Me.txtNFeUF.Location = New System.Drawing.Point(12, 207)
        Me.txtNFeUF.MaxLength = 2
        Me.txtNFeUF.Name = "txtNFeUF"
        Me.txtNFeUF.Size = New System.Drawing.Size(37, 21)
        Me.txtNFeUF.TabIndex = 40
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(9, 191)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(40, 13)
        Me.Label49.TabIndex = 39
        Me.Label49.Text = "Estado"
        '
        'btnMunicipio
        '
        Me.btnMunicipio.Location = New System.Drawing.Point(229, 198)
        Me.btnMunicipio.Name = "btnMunicipio"
        Me.btnMunicipio.Size = New System.Drawing.Size(123, 46)
        Me.btnMunicipio.TabIndex = 29
        Me.btnMunicipio.Text = "Pesquisar Municipios"
        Me.btnMunicipio.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(125, 318)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 13)
        Me.Label22.TabIndex = 38
        Me.Label22.Text = "Insc. Municipal"
        '
        'txtNFeIM
        '
        Me.txtNFeIM.Location = New System.Drawing.Point(128, 334)
        Me.txtNFeIM.MaxLength = 9
        Me.txtNFeIM.Name = "txtNFeIM"
        Me.txtNFeIM.Size = New System.Drawing.Size(93, 21)
        Me.txtNFeIM.TabIndex = 33
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(257, 318)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 13)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "Tel:"
        '
        'txtNFeTel
        '
        Me.txtNFeTel.Location = New System.Drawing.Point(260, 334)
        Me.txtNFeTel.MaxLength = 15
        Me.txtNFeTel.Name = "txtNFeTel"
        Me.txtNFeTel.Size = New System.Drawing.Size(100, 21)
        Me.txtNFeTel.TabIndex = 34
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 318)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 13)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Insc. Estadual"
        '
        'txtNFeIE
        '
        Me.txtNFeIE.Location = New System.Drawing.Point(12, 334)
        Me.txtNFeIE.MaxLength = 12
        Me.txtNFeIE.Name = "txtNFeIE"
        Me.txtNFeIE.Size = New System.Drawing.Size(93, 21)
        Me.txtNFeIE.TabIndex = 32
        '
        'txtNFeEnd
        '
        Me.txtNFeEnd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNFeEnd.Location = New System.Drawing.Point(12, 111)
        Me.txtNFeEnd.MaxLength = 60
        Me.txtNFeEnd.Name = "txtNFeEnd"
        Me.txtNFeEnd.Size = New System.Drawing.Size(348, 21)
        Me.txtNFeEnd.TabIndex = 26
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(252, 146)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "CEP:"
        '
        'txtNFeCEP
        '
        Me.txtNFeCEP.Location = New System.Drawing.Point(249, 162)
        Me.txtNFeCEP.MaxLength = 9
        Me.txtNFeCEP.Name = "txtNFeCEP"
        Me.txtNFeCEP.Size = New System.Drawing.Size(88, 21)
        Me.txtNFeCEP.TabIndex = 28
        '
        'txtNFeMun
        '
        Me.txtNFeMun.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNFeMun.Enabled = False
        Me.txtNFeMun.Location = New System.Drawing.Point(12, 287)
        Me.txtNFeMun.MaxLength = 30
        Me.txtNFeMun.Name = "txtNFeMun"
        Me.txtNFeMun.Size = New System.Drawing.Size(348, 21)
        Me.txtNFeMun.TabIndex = 31
        '
        'txtNFeCMu
        '
        Me.txtNFeCMu.Enabled = False
        Me.txtNFeCMu.Location = New System.Drawing.Point(12, 247)
        Me.txtNFeCMu.MaxLength = 9
        Me.txtNFeCMu.Name = "txtNFeCMu"
        Me.txtNFeCMu.Size = New System.Drawing.Size(77, 21)
        Me.txtNFeCMu.TabIndex = 30
        '
        'txtNFeBai
        '
        Me.txtNFeBai.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNFeBai.Location = New System.Drawing.Point(12, 162)
        Me.txtNFeBai.MaxLength = 20
        Me.txtNFeBai.Name = "txtNFeBai"
        Me.txtNFeBai.Size = New System.Drawing.Size(231, 21)
        Me.txtNFeBai.TabIndex = 27
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 231)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 13)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Cod. Mun:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 271)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Mun.:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 146)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Bair:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "End:"
        '
        'TabPage4
        '
        Me.TabPage4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TabPage4.Controls.Add(Me.Label51)
        Me.TabPage4.Controls.Add(Me.txtNFRef3)
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Controls.Add(Me.Label45)
        Me.TabPage4.Controls.Add(Me.txtNFRef2)
        Me.TabPage4.Controls.Add(Me.Label44)
        Me.TabPage4.Controls.Add(Me.txtNFRef1)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.TabPage4.Controls.Add(Me.chkICM)
        Me.TabPage4.Controls.Add(Me.txtVlICMS)
        Me.TabPage4.Controls.Add(Me.txtComplemento)
        Me.TabPage4.Controls.Add(Me.btnValidar)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.lblNFe)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.txtNFeObs)
        Me.TabPage4.Controls.Add(Me.btnGerNFe)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.txtNumNota)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(372, 368)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Gerar NFe"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(10, 251)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(20, 13)
        Me.Label51.TabIndex = 53
        Me.Label51.Text = "3ª"
        '
        'txtNFRef3
        '
        Me.txtNFRef3.BackColor = System.Drawing.Color.Beige
        Me.txtNFRef3.Location = New System.Drawing.Point(36, 248)
        Me.txtNFRef3.MaxLength = 44
        Me.txtNFRef3.Name = "txtNFRef3"
        Me.txtNFRef3.Size = New System.Drawing.Size(333, 21)
        Me.txtNFRef3.TabIndex = 52
        Me.txtNFRef3.WordWrap = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Blue
        Me.Label46.Location = New System.Drawing.Point(10, 224)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(20, 13)
        Me.Label46.TabIndex = 51
        Me.Label46.Text = "2ª"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(10, 197)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(20, 13)
        Me.Label45.TabIndex = 50
        Me.Label45.Text = "1ª"
        '
        'txtNFRef2
        '
        Me.txtNFRef2.BackColor = System.Drawing.Color.Beige
        Me.txtNFRef2.Location = New System.Drawing.Point(36, 221)
        Me.txtNFRef2.MaxLength = 44
        Me.txtNFRef2.Name = "txtNFRef2"
        Me.txtNFRef2.Size = New System.Drawing.Size(333, 21)
        Me.txtNFRef2.TabIndex = 43
        Me.txtNFRef2.WordWrap = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Blue
        Me.Label44.Location = New System.Drawing.Point(10, 173)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(337, 13)
        Me.Label44.TabIndex = 48
        Me.Label44.Text = "Para Devolução/Troca informe o Chave da NF-e de Entrada"
        '
        'txtNFRef1
        '
        Me.txtNFRef1.BackColor = System.Drawing.Color.Beige
        Me.txtNFRef1.Location = New System.Drawing.Point(36, 194)
        Me.txtNFRef1.MaxLength = 44
        Me.txtNFRef1.Name = "txtNFRef1"
        Me.txtNFRef1.Size = New System.Drawing.Size(333, 21)
        Me.txtNFRef1.TabIndex = 42
        Me.txtNFRef1.WordWrap = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Maroon
        Me.Label40.Location = New System.Drawing.Point(6, 126)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(155, 13)
        Me.Label40.TabIndex = 46
        Me.Label40.Text = "Mensagem complementar"
        '
        'chkICM
        '
        Me.chkICM.AutoSize = True
        Me.chkICM.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkICM.ForeColor = System.Drawing.Color.Blue
        Me.chkICM.Location = New System.Drawing.Point(13, 294)
        Me.chkICM.Name = "chkICM"
        Me.chkICM.Size = New System.Drawing.Size(192, 18)
        Me.chkICM.TabIndex = 64
        Me.chkICM.Text = "Destacar ICM na Nota(Dev)"
        Me.chkICM.UseVisualStyleBackColor = True
        '
        'txtVlICMS
        '
        Me.txtVlICMS.BackColor = System.Drawing.Color.Honeydew
        Me.txtVlICMS.Enabled = False
        Me.txtVlICMS.Location = New System.Drawing.Point(283, 292)
        Me.txtVlICMS.MaxLength = 10
        Me.txtVlICMS.Name = "txtVlICMS"
        Me.txtVlICMS.Size = New System.Drawing.Size(79, 21)
        Me.txtVlICMS.TabIndex = 63
        Me.txtVlICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtComplemento
        '
        Me.txtComplemento.Location = New System.Drawing.Point(9, 144)
        Me.txtComplemento.MaxLength = 200
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(360, 21)
        Me.txtComplemento.TabIndex = 45
        Me.txtComplemento.WordWrap = False
        '
        'btnValidar
        '
        Me.btnValidar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnValidar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidar.ForeColor = System.Drawing.Color.Red
        Me.btnValidar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnValidar.Location = New System.Drawing.Point(298, 6)
        Me.btnValidar.Name = "btnValidar"
        Me.btnValidar.Size = New System.Drawing.Size(68, 35)
        Me.btnValidar.TabIndex = 44
        Me.btnValidar.Text = "Validar NF-e"
        Me.btnValidar.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Blue
        Me.Label54.Location = New System.Drawing.Point(206, 295)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(71, 13)
        Me.Label54.TabIndex = 62
        Me.Label54.Text = "Valor ICMS:"
        '
        'lblNFe
        '
        Me.lblNFe.AutoSize = True
        Me.lblNFe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNFe.ForeColor = System.Drawing.Color.Green
        Me.lblNFe.Location = New System.Drawing.Point(166, 53)
        Me.lblNFe.Name = "lblNFe"
        Me.lblNFe.Size = New System.Drawing.Size(19, 13)
        Me.lblNFe.TabIndex = 43
        Me.lblNFe.Text = "..."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 78)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(73, 13)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "Observação.."
        '
        'txtNFeObs
        '
        Me.txtNFeObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNFeObs.Enabled = False
        Me.txtNFeObs.Location = New System.Drawing.Point(9, 96)
        Me.txtNFeObs.MaxLength = 200
        Me.txtNFeObs.Name = "txtNFeObs"
        Me.txtNFeObs.Size = New System.Drawing.Size(360, 21)
        Me.txtNFeObs.TabIndex = 41
        Me.txtNFeObs.WordWrap = False
        '
        'btnGerNFe
        '
        Me.btnGerNFe.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnGerNFe.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGerNFe.Location = New System.Drawing.Point(0, 327)
        Me.btnGerNFe.Name = "btnGerNFe"
        Me.btnGerNFe.Size = New System.Drawing.Size(372, 41)
        Me.btnGerNFe.TabIndex = 44
        Me.btnGerNFe.Text = "&Gerar NFe"
        Me.btnGerNFe.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(86, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Próxima Nota:"
        '
        'txtNumNota
        '
        Me.txtNumNota.Enabled = False
        Me.txtNumNota.Location = New System.Drawing.Point(98, 50)
        Me.txtNumNota.MaxLength = 9
        Me.txtNumNota.Name = "txtNumNota"
        Me.txtNumNota.Size = New System.Drawing.Size(62, 21)
        Me.txtNumNota.TabIndex = 38
        Me.txtNumNota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btnCancNFe)
        Me.TabPage5.Controls.Add(Me.txtMotCancelamento)
        Me.TabPage5.Controls.Add(Me.Label43)
        Me.TabPage5.Controls.Add(Me.txtProtAutorizacao)
        Me.TabPage5.Controls.Add(Me.Label42)
        Me.TabPage5.Controls.Add(Me.txtNumNfe)
        Me.TabPage5.Controls.Add(Me.Label41)
        Me.TabPage5.ForeColor = System.Drawing.Color.Maroon
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(372, 368)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Cancelar"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnCancNFe
        '
        Me.btnCancNFe.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCancNFe.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancNFe.Location = New System.Drawing.Point(0, 327)
        Me.btnCancNFe.Name = "btnCancNFe"
        Me.btnCancNFe.Size = New System.Drawing.Size(372, 41)
        Me.btnCancNFe.TabIndex = 47
        Me.btnCancNFe.Text = "&Processar Cancelamento de NFe"
        Me.btnCancNFe.UseVisualStyleBackColor = True
        '
        'txtMotCancelamento
        '
        Me.txtMotCancelamento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMotCancelamento.Location = New System.Drawing.Point(15, 143)
        Me.txtMotCancelamento.MaxLength = 60
        Me.txtMotCancelamento.Name = "txtMotCancelamento"
        Me.txtMotCancelamento.Size = New System.Drawing.Size(345, 21)
        Me.txtMotCancelamento.TabIndex = 46
        Me.txtMotCancelamento.WordWrap = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Red
        Me.Label43.Location = New System.Drawing.Point(12, 124)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(164, 14)
        Me.Label43.TabIndex = 45
        Me.Label43.Text = "Motivo do Cancelamento:"
        '
        'txtProtAutorizacao
        '
        Me.txtProtAutorizacao.BackColor = System.Drawing.SystemColors.Info
        Me.txtProtAutorizacao.Location = New System.Drawing.Point(15, 85)
        Me.txtProtAutorizacao.MaxLength = 50
        Me.txtProtAutorizacao.Name = "txtProtAutorizacao"
        Me.txtProtAutorizacao.Size = New System.Drawing.Size(345, 21)
        Me.txtProtAutorizacao.TabIndex = 44
        Me.txtProtAutorizacao.WordWrap = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Green
        Me.Label42.Location = New System.Drawing.Point(12, 66)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(213, 14)
        Me.Label42.TabIndex = 43
        Me.Label42.Text = "Numero do Protocolo de Autorização:"
        '
        'txtNumNfe
        '
        Me.txtNumNfe.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtNumNfe.Location = New System.Drawing.Point(15, 30)
        Me.txtNumNfe.MaxLength = 44
        Me.txtNumNfe.Name = "txtNumNfe"
        Me.txtNumNfe.Size = New System.Drawing.Size(345, 21)
        Me.txtNumNfe.TabIndex = 42
        Me.txtNumNfe.Visible = False
        Me.txtNumNfe.WordWrap = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(12, 11)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(147, 13)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Numero da NF-e (Chave):"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.txtRetornoNFe)
        Me.TabPage6.Controls.Add(Me.dgvRetorno)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(372, 368)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Retorno NF-e"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'txtRetornoNFe
        '
        Me.txtRetornoNFe.BackColor = System.Drawing.SystemColors.Info
        Me.txtRetornoNFe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRetornoNFe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetornoNFe.ForeColor = System.Drawing.Color.DarkRed
        Me.txtRetornoNFe.Location = New System.Drawing.Point(0, 211)
        Me.txtRetornoNFe.Multiline = True
        Me.txtRetornoNFe.Name = "txtRetornoNFe"
        Me.txtRetornoNFe.Size = New System.Drawing.Size(372, 157)
        Me.txtRetornoNFe.TabIndex = 1
        '
        'dgvRetorno
        '
        Me.dgvRetorno.AllowUserToAddRows = False
        Me.dgvRetorno.AllowUserToDeleteRows = False
        Me.dgvRetorno.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvRetorno.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvRetorno.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRetorno.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvRetorno.Location = New System.Drawing.Point(0, 0)
        Me.dgvRetorno.Name = "dgvRetorno"
        Me.dgvRetorno.ReadOnly = True
        Me.dgvRetorno.RowHeadersVisible = False
        Me.dgvRetorno.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRetorno.Size = New System.Drawing.Size(372, 211)
        Me.dgvRetorno.TabIndex = 0
        '
        'Cupom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = My.Resources.Resources.rain_icon
        Me.ClientSize = New System.Drawing.Size(860, 699)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.lblTot)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Cupom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cupom de Venda"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.dgvItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.dgvRetorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
