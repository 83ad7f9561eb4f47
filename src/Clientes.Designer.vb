Partial Class Clientes
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Clientes))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmbPesquisa = New System.Windows.Forms.ComboBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.txtNomes = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtCodCid = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.mskCPF = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbTipoCadastro = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCredito = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblNumLoja = New System.Windows.Forms.Label()
        Me.txtInsc_Mun = New System.Windows.Forms.TextBox()
        Me.LabelIM = New System.Windows.Forms.Label()
        Me.txtSite = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.mskFax = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtContato = New System.Windows.Forms.TextBox()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.txtRG = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbEstado = New System.Windows.Forms.ComboBox()
        Me.mskCEP = New System.Windows.Forms.MaskedTextBox()
        Me.mskTelefone = New System.Windows.Forms.MaskedTextBox()
        Me.mskCNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.mskCelular = New System.Windows.Forms.MaskedTextBox()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtCidade = New System.Windows.Forms.TextBox()
        Me.txtBairro = New System.Windows.Forms.TextBox()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbFilial = New System.Windows.Forms.ComboBox()
        Me.cmbTDoc = New System.Windows.Forms.ComboBox()
        Me.cmbPlanCta = New System.Windows.Forms.ComboBox()
        Me.lblMarcados = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbForma = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.dtpRecebido = New System.Windows.Forms.DateTimePicker()
        Me.txtValRec = New System.Windows.Forms.TextBox()
        Me.txtValDoc = New System.Windows.Forms.TextBox()
        Me.btnConfirma = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btnPgtoPar = New System.Windows.Forms.Button()
        Me.btnTransferir = New System.Windows.Forms.Button()
        Me.btnRecibo = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnAlterar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgvContasR = New System.Windows.Forms.DataGridView()
        Me.chkColuna = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgvCtaPagas = New System.Windows.Forms.DataGridView()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.BtnCanc = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbFilTrans = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnConTransf = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgvContasR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvCtaPagas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(4, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(622, 392)
        Me.TabControl1.TabIndex = 23
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Silver
        Me.TabPage1.Controls.Add(Me.cmbPesquisa)
        Me.TabPage1.Controls.Add(Me.dgv)
        Me.TabPage1.Controls.Add(Me.txtNomes)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(614, 366)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Consulta"
        '
        'cmbPesquisa
        '
        Me.cmbPesquisa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPesquisa.FormattingEnabled = True
        Me.cmbPesquisa.Items.AddRange(New Object() {"Nome", "Cpf", "Cnpj"})
        Me.cmbPesquisa.Location = New System.Drawing.Point(17, 9)
        Me.cmbPesquisa.Name = "cmbPesquisa"
        Me.cmbPesquisa.Size = New System.Drawing.Size(158, 21)
        Me.cmbPesquisa.TabIndex = 6
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.ColumnHeadersVisible = False
        Me.dgv.Location = New System.Drawing.Point(6, 36)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(602, 317)
        Me.dgv.TabIndex = 4
        '
        'txtNomes
        '
        Me.txtNomes.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomes.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomes.Location = New System.Drawing.Point(181, 11)
        Me.txtNomes.MaxLength = 50
        Me.txtNomes.Name = "txtNomes"
        Me.txtNomes.Size = New System.Drawing.Size(330, 20)
        Me.txtNomes.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.txtCodCid)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.mskCPF)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.cmbTipoCadastro)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.txtCredito)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.lblNumLoja)
        Me.TabPage2.Controls.Add(Me.txtInsc_Mun)
        Me.TabPage2.Controls.Add(Me.LabelIM)
        Me.TabPage2.Controls.Add(Me.txtSite)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.mskFax)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.txtContato)
        Me.TabPage2.Controls.Add(Me.dtpData)
        Me.TabPage2.Controls.Add(Me.txtRG)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.cmbEstado)
        Me.TabPage2.Controls.Add(Me.mskCEP)
        Me.TabPage2.Controls.Add(Me.mskTelefone)
        Me.TabPage2.Controls.Add(Me.mskCNPJ)
        Me.TabPage2.Controls.Add(Me.mskCelular)
        Me.TabPage2.Controls.Add(Me.txtObservacao)
        Me.TabPage2.Controls.Add(Me.txtEmail)
        Me.TabPage2.Controls.Add(Me.txtCidade)
        Me.TabPage2.Controls.Add(Me.txtBairro)
        Me.TabPage2.Controls.Add(Me.txtEndereco)
        Me.TabPage2.Controls.Add(Me.txtNome)
        Me.TabPage2.Controls.Add(Me.TextBox3)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(614, 366)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Cadastro"
        '
        'txtCodCid
        '
        Me.txtCodCid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodCid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodCid.Enabled = False
        Me.txtCodCid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodCid.Location = New System.Drawing.Point(303, 87)
        Me.txtCodCid.MaxLength = 8
        Me.txtCodCid.Name = "txtCodCid"
        Me.txtCodCid.Size = New System.Drawing.Size(57, 20)
        Me.txtCodCid.TabIndex = 78
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(245, 90)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 79
        Me.Label17.Text = "Cod Cid.:"
        '
        'mskCPF
        '
        Me.mskCPF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskCPF.Enabled = False
        Me.mskCPF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCPF.Location = New System.Drawing.Point(237, 213)
        Me.mskCPF.Mask = "000,000,000-00"
        Me.mskCPF.Name = "mskCPF"
        Me.mskCPF.Size = New System.Drawing.Size(102, 20)
        Me.mskCPF.TabIndex = 76
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(204, 215)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 13)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "CPF"
        '
        'cmbTipoCadastro
        '
        Me.cmbTipoCadastro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoCadastro.Enabled = False
        Me.cmbTipoCadastro.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTipoCadastro.FormattingEnabled = True
        Me.cmbTipoCadastro.Items.AddRange(New Object() {"Cliente", "Revendedor", "Funcionário", "Outro"})
        Me.cmbTipoCadastro.Location = New System.Drawing.Point(90, 318)
        Me.cmbTipoCadastro.Name = "cmbTipoCadastro"
        Me.cmbTipoCadastro.Size = New System.Drawing.Size(127, 21)
        Me.cmbTipoCadastro.TabIndex = 21
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(5, 321)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(72, 13)
        Me.Label31.TabIndex = 75
        Me.Label31.Text = "Classificação:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(5, 294)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(52, 13)
        Me.Label29.TabIndex = 73
        Me.Label29.Text = "Lj Origem"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(220, 484)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Insc. Est.:"
        '
        'txtCredito
        '
        Me.txtCredito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCredito.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCredito.Enabled = False
        Me.txtCredito.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCredito.Location = New System.Drawing.Point(446, 9)
        Me.txtCredito.MaxLength = 12
        Me.txtCredito.Name = "txtCredito"
        Me.txtCredito.Size = New System.Drawing.Size(82, 20)
        Me.txtCredito.TabIndex = 69
        Me.txtCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Maroon
        Me.Label19.Location = New System.Drawing.Point(338, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(102, 13)
        Me.Label19.TabIndex = 70
        Me.Label19.Text = "Saldo de Credito:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(6, 63)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 13)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = "Endereço:"
        '
        'lblNumLoja
        '
        Me.lblNumLoja.AutoSize = True
        Me.lblNumLoja.BackColor = System.Drawing.Color.Transparent
        Me.lblNumLoja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumLoja.Location = New System.Drawing.Point(87, 294)
        Me.lblNumLoja.Name = "lblNumLoja"
        Me.lblNumLoja.Size = New System.Drawing.Size(31, 13)
        Me.lblNumLoja.TabIndex = 67
        Me.lblNumLoja.Text = "Loja"
        '
        'txtInsc_Mun
        '
        Me.txtInsc_Mun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInsc_Mun.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInsc_Mun.Enabled = False
        Me.txtInsc_Mun.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsc_Mun.Location = New System.Drawing.Point(90, 239)
        Me.txtInsc_Mun.MaxLength = 12
        Me.txtInsc_Mun.Name = "txtInsc_Mun"
        Me.txtInsc_Mun.Size = New System.Drawing.Size(108, 20)
        Me.txtInsc_Mun.TabIndex = 18
        '
        'LabelIM
        '
        Me.LabelIM.AutoSize = True
        Me.LabelIM.BackColor = System.Drawing.Color.Transparent
        Me.LabelIM.Location = New System.Drawing.Point(5, 240)
        Me.LabelIM.Name = "LabelIM"
        Me.LabelIM.Size = New System.Drawing.Size(69, 13)
        Me.LabelIM.TabIndex = 65
        Me.LabelIM.Text = "Insc. Munic.:"
        '
        'txtSite
        '
        Me.txtSite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSite.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtSite.Enabled = False
        Me.txtSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSite.Location = New System.Drawing.Point(90, 188)
        Me.txtSite.MaxLength = 60
        Me.txtSite.Name = "txtSite"
        Me.txtSite.Size = New System.Drawing.Size(476, 20)
        Me.txtSite.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(5, 189)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(25, 13)
        Me.Label21.TabIndex = 63
        Me.Label21.Text = "Site"
        '
        'mskFax
        '
        Me.mskFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskFax.Enabled = False
        Me.mskFax.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskFax.Location = New System.Drawing.Point(459, 138)
        Me.mskFax.Name = "mskFax"
        Me.mskFax.Size = New System.Drawing.Size(107, 20)
        Me.mskFax.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(427, 140)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(25, 13)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "Fax"
        '
        'txtContato
        '
        Me.txtContato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContato.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContato.Enabled = False
        Me.txtContato.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContato.Location = New System.Drawing.Point(363, 113)
        Me.txtContato.MaxLength = 25
        Me.txtContato.Name = "txtContato"
        Me.txtContato.Size = New System.Drawing.Size(165, 20)
        Me.txtContato.TabIndex = 9
        '
        'dtpData
        '
        Me.dtpData.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpData.Enabled = False
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData.Location = New System.Drawing.Point(409, 239)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(119, 21)
        Me.dtpData.TabIndex = 13
        '
        'txtRG
        '
        Me.txtRG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRG.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRG.Enabled = False
        Me.txtRG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRG.Location = New System.Drawing.Point(290, 239)
        Me.txtRG.MaxLength = 12
        Me.txtRG.Name = "txtRG"
        Me.txtRG.Size = New System.Drawing.Size(108, 20)
        Me.txtRG.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(204, 241)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "RG/Insc. Est."
        '
        'cmbEstado
        '
        Me.cmbEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstado.Enabled = False
        Me.cmbEstado.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbEstado.FormattingEnabled = True
        Me.cmbEstado.Items.AddRange(New Object() {"SP", "AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "TO"})
        Me.cmbEstado.Location = New System.Drawing.Point(90, 111)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.Size = New System.Drawing.Size(46, 21)
        Me.cmbEstado.TabIndex = 7
        '
        'mskCEP
        '
        Me.mskCEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskCEP.Enabled = False
        Me.mskCEP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCEP.Location = New System.Drawing.Point(193, 113)
        Me.mskCEP.Mask = "00000-999"
        Me.mskCEP.Name = "mskCEP"
        Me.mskCEP.Size = New System.Drawing.Size(85, 20)
        Me.mskCEP.TabIndex = 8
        '
        'mskTelefone
        '
        Me.mskTelefone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskTelefone.Enabled = False
        Me.mskTelefone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskTelefone.Location = New System.Drawing.Point(90, 138)
        Me.mskTelefone.Name = "mskTelefone"
        Me.mskTelefone.Size = New System.Drawing.Size(99, 20)
        Me.mskTelefone.TabIndex = 10
        '
        'mskCNPJ
        '
        Me.mskCNPJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskCNPJ.Enabled = False
        Me.mskCNPJ.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCNPJ.Location = New System.Drawing.Point(90, 213)
        Me.mskCNPJ.Mask = "00,000,000/0000-00"
        Me.mskCNPJ.Name = "mskCNPJ"
        Me.mskCNPJ.Size = New System.Drawing.Size(102, 20)
        Me.mskCNPJ.TabIndex = 16
        '
        'mskCelular
        '
        Me.mskCelular.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskCelular.Enabled = False
        Me.mskCelular.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCelular.Location = New System.Drawing.Point(276, 138)
        Me.mskCelular.Name = "mskCelular"
        Me.mskCelular.Size = New System.Drawing.Size(107, 20)
        Me.mskCelular.TabIndex = 11
        '
        'txtObservacao
        '
        Me.txtObservacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObservacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservacao.Enabled = False
        Me.txtObservacao.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacao.Location = New System.Drawing.Point(90, 265)
        Me.txtObservacao.MaxLength = 200
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(438, 20)
        Me.txtObservacao.TabIndex = 20
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmail.Enabled = False
        Me.txtEmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(90, 164)
        Me.txtEmail.MaxLength = 60
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(476, 20)
        Me.txtEmail.TabIndex = 14
        '
        'txtCidade
        '
        Me.txtCidade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCidade.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidade.Enabled = False
        Me.txtCidade.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidade.Location = New System.Drawing.Point(416, 89)
        Me.txtCidade.MaxLength = 25
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.Size = New System.Drawing.Size(150, 20)
        Me.txtCidade.TabIndex = 6
        '
        'txtBairro
        '
        Me.txtBairro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBairro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBairro.Enabled = False
        Me.txtBairro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(90, 87)
        Me.txtBairro.MaxLength = 25
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(149, 20)
        Me.txtBairro.TabIndex = 5
        '
        'txtEndereco
        '
        Me.txtEndereco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEndereco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndereco.Enabled = False
        Me.txtEndereco.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(90, 61)
        Me.txtEndereco.MaxLength = 60
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(476, 20)
        Me.txtEndereco.TabIndex = 4
        '
        'txtNome
        '
        Me.txtNome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNome.Enabled = False
        Me.txtNome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(90, 36)
        Me.txtNome.MaxLength = 60
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(476, 20)
        Me.txtNome.TabIndex = 1
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(58, 10)
        Me.TextBox3.MaxLength = 4
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(42, 20)
        Me.TextBox3.TabIndex = 1
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(5, 266)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Observações:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(287, 115)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Contato"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(5, 165)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "EMail:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 214)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "CNPJ"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(220, 140)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Celular:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(5, 139)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Telefone:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(152, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "CEP:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(5, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Estado:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(366, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Cidade:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Bairro:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(6, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Nome:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(7, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Código:"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.cmbFilial)
        Me.GroupBox3.Controls.Add(Me.cmbTDoc)
        Me.GroupBox3.Controls.Add(Me.cmbPlanCta)
        Me.GroupBox3.Controls.Add(Me.lblMarcados)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.cmbForma)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.btnCancelar)
        Me.GroupBox3.Controls.Add(Me.dtpRecebido)
        Me.GroupBox3.Controls.Add(Me.txtValRec)
        Me.GroupBox3.Controls.Add(Me.txtValDoc)
        Me.GroupBox3.Controls.Add(Me.btnConfirma)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(632, 148)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(324, 250)
        Me.GroupBox3.TabIndex = 73
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Registro de Pagamento"
        '
        'cmbFilial
        '
        Me.cmbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilial.FormattingEnabled = True
        Me.cmbFilial.Location = New System.Drawing.Point(9, 221)
        Me.cmbFilial.Name = "cmbFilial"
        Me.cmbFilial.Size = New System.Drawing.Size(222, 21)
        Me.cmbFilial.TabIndex = 98
        '
        'cmbTDoc
        '
        Me.cmbTDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTDoc.FormattingEnabled = True
        Me.cmbTDoc.Items.AddRange(New Object() {"Recibo", "Cheque", "Boleto", "Outros"})
        Me.cmbTDoc.Location = New System.Drawing.Point(9, 167)
        Me.cmbTDoc.Name = "cmbTDoc"
        Me.cmbTDoc.Size = New System.Drawing.Size(222, 21)
        Me.cmbTDoc.TabIndex = 97
        '
        'cmbPlanCta
        '
        Me.cmbPlanCta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlanCta.FormattingEnabled = True
        Me.cmbPlanCta.Items.AddRange(New Object() {"Recibo", "Cheque", "Boleto", "Outros"})
        Me.cmbPlanCta.Location = New System.Drawing.Point(9, 194)
        Me.cmbPlanCta.Name = "cmbPlanCta"
        Me.cmbPlanCta.Size = New System.Drawing.Size(222, 21)
        Me.cmbPlanCta.TabIndex = 90
        '
        'lblMarcados
        '
        Me.lblMarcados.AutoSize = True
        Me.lblMarcados.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarcados.ForeColor = System.Drawing.Color.Maroon
        Me.lblMarcados.Location = New System.Drawing.Point(269, 77)
        Me.lblMarcados.Name = "lblMarcados"
        Me.lblMarcados.Size = New System.Drawing.Size(22, 23)
        Me.lblMarcados.TabIndex = 84
        Me.lblMarcados.Text = "0"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(201, 82)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(62, 13)
        Me.Label30.TabIndex = 83
        Me.Label30.Text = "Marcados"
        '
        'cmbForma
        '
        Me.cmbForma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbForma.FormattingEnabled = True
        Me.cmbForma.Location = New System.Drawing.Point(9, 140)
        Me.cmbForma.Name = "cmbForma"
        Me.cmbForma.Size = New System.Drawing.Size(222, 21)
        Me.cmbForma.TabIndex = 82
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.DarkGray
        Me.Label28.Location = New System.Drawing.Point(6, 140)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(14, 13)
        Me.Label28.TabIndex = 81
        Me.Label28.Text = "*"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(22, 13)
        Me.Label27.TabIndex = 80
        Me.Label27.Text = "---"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Ivory
        Me.Label26.Location = New System.Drawing.Point(211, 51)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 13)
        Me.Label26.TabIndex = 79
        Me.Label26.Text = "*******"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(201, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 13)
        Me.Label25.TabIndex = 78
        Me.Label25.Text = "Documento"
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCancelar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ForeColor = System.Drawing.Color.Black
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(237, 118)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(80, 35)
        Me.btnCancelar.TabIndex = 77
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        Me.btnCancelar.Visible = False
        '
        'dtpRecebido
        '
        Me.dtpRecebido.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRecebido.Location = New System.Drawing.Point(85, 111)
        Me.dtpRecebido.Name = "dtpRecebido"
        Me.dtpRecebido.Size = New System.Drawing.Size(100, 21)
        Me.dtpRecebido.TabIndex = 76
        Me.dtpRecebido.Visible = False
        '
        'txtValRec
        '
        Me.txtValRec.Location = New System.Drawing.Point(85, 82)
        Me.txtValRec.Name = "txtValRec"
        Me.txtValRec.Size = New System.Drawing.Size(100, 21)
        Me.txtValRec.TabIndex = 75
        Me.txtValRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValRec.Visible = False
        '
        'txtValDoc
        '
        Me.txtValDoc.Enabled = False
        Me.txtValDoc.Location = New System.Drawing.Point(85, 53)
        Me.txtValDoc.Name = "txtValDoc"
        Me.txtValDoc.Size = New System.Drawing.Size(100, 21)
        Me.txtValDoc.TabIndex = 74
        Me.txtValDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValDoc.Visible = False
        '
        'btnConfirma
        '
        Me.btnConfirma.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnConfirma.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirma.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnConfirma.Image = My.Resources.Resources.tick
        Me.btnConfirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirma.Location = New System.Drawing.Point(238, 207)
        Me.btnConfirma.Name = "btnConfirma"
        Me.btnConfirma.Size = New System.Drawing.Size(80, 35)
        Me.btnConfirma.TabIndex = 73
        Me.btnConfirma.Text = "&Confirmar"
        Me.btnConfirma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfirma.UseVisualStyleBackColor = True
        Me.btnConfirma.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 115)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Data:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Vl. Recebido:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Valor:"
        '
        'btnPgtoPar
        '
        Me.btnPgtoPar.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPgtoPar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPgtoPar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPgtoPar.ForeColor = System.Drawing.Color.Green
        Me.btnPgtoPar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPgtoPar.Location = New System.Drawing.Point(632, 107)
        Me.btnPgtoPar.Name = "btnPgtoPar"
        Me.btnPgtoPar.Size = New System.Drawing.Size(90, 35)
        Me.btnPgtoPar.TabIndex = 71
        Me.btnPgtoPar.Text = "&Pagamento"
        Me.btnPgtoPar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPgtoPar.UseVisualStyleBackColor = True
        '
        'btnTransferir
        '
        Me.btnTransferir.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnTransferir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnTransferir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTransferir.ForeColor = System.Drawing.Color.Red
        Me.btnTransferir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTransferir.Location = New System.Drawing.Point(866, 66)
        Me.btnTransferir.Name = "btnTransferir"
        Me.btnTransferir.Size = New System.Drawing.Size(90, 35)
        Me.btnTransferir.TabIndex = 70
        Me.btnTransferir.Text = "&Transferir Documento"
        Me.btnTransferir.UseVisualStyleBackColor = True
        Me.btnTransferir.Visible = False
        '
        'btnRecibo
        '
        Me.btnRecibo.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRecibo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnRecibo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecibo.ForeColor = System.Drawing.Color.Maroon
        Me.btnRecibo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecibo.Location = New System.Drawing.Point(749, 107)
        Me.btnRecibo.Name = "btnRecibo"
        Me.btnRecibo.Size = New System.Drawing.Size(90, 35)
        Me.btnRecibo.TabIndex = 31
        Me.btnRecibo.Text = "&Recibo de Pagamento"
        Me.btnRecibo.UseVisualStyleBackColor = True
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnGravar.Enabled = False
        Me.btnGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.Image = My.Resources.Resources.disk_multiple
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(632, 66)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(90, 35)
        Me.btnGravar.TabIndex = 27
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(868, 107)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(90, 35)
        Me.btnSair.TabIndex = 32
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnExcluir
        '
        Me.btnExcluir.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnExcluir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.Image = My.Resources.Resources.cross
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcluir.Location = New System.Drawing.Point(866, 24)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(90, 35)
        Me.btnExcluir.TabIndex = 26
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = True
        '
        'btnAlterar
        '
        Me.btnAlterar.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnAlterar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlterar.Image = My.Resources.Resources.page_edit
        Me.btnAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlterar.Location = New System.Drawing.Point(749, 24)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.Size = New System.Drawing.Size(90, 35)
        Me.btnAlterar.TabIndex = 25
        Me.btnAlterar.Text = "&Alterar"
        Me.btnAlterar.UseVisualStyleBackColor = True
        '
        'btnNovo
        '
        Me.btnNovo.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.Image = My.Resources.Resources.page
        Me.btnNovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNovo.Location = New System.Drawing.Point(632, 25)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(90, 35)
        Me.btnNovo.TabIndex = 24
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(4, 407)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(741, 194)
        Me.TabControl2.TabIndex = 74
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgvContasR)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(733, 168)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Contas em Aberto"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgvContasR
        '
        Me.dgvContasR.AllowUserToAddRows = False
        Me.dgvContasR.AllowUserToDeleteRows = False
        Me.dgvContasR.BackgroundColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgvContasR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvContasR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvContasR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chkColuna})
        Me.dgvContasR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvContasR.Location = New System.Drawing.Point(3, 3)
        Me.dgvContasR.Name = "dgvContasR"
        Me.dgvContasR.ReadOnly = True
        Me.dgvContasR.RowHeadersVisible = False
        Me.dgvContasR.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvContasR.Size = New System.Drawing.Size(727, 162)
        Me.dgvContasR.TabIndex = 1
        '
        'chkColuna
        '
        Me.chkColuna.HeaderText = "Marcar"
        Me.chkColuna.Name = "chkColuna"
        Me.chkColuna.ReadOnly = True
        Me.chkColuna.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.chkColuna.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgvCtaPagas)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(733, 168)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Contas Pagas"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgvCtaPagas
        '
        Me.dgvCtaPagas.AllowUserToAddRows = False
        Me.dgvCtaPagas.AllowUserToDeleteRows = False
        Me.dgvCtaPagas.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvCtaPagas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCtaPagas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCtaPagas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCtaPagas.Location = New System.Drawing.Point(0, 0)
        Me.dgvCtaPagas.Name = "dgvCtaPagas"
        Me.dgvCtaPagas.ReadOnly = True
        Me.dgvCtaPagas.RowHeadersVisible = False
        Me.dgvCtaPagas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCtaPagas.Size = New System.Drawing.Size(733, 168)
        Me.dgvCtaPagas.TabIndex = 8
        '
        'PrintDocument1
        '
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
        'BtnCanc
        '
        Me.BtnCanc.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BtnCanc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnCanc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCanc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCanc.Location = New System.Drawing.Point(749, 66)
        Me.BtnCanc.Name = "BtnCanc"
        Me.BtnCanc.Size = New System.Drawing.Size(90, 35)
        Me.BtnCanc.TabIndex = 76
        Me.BtnCanc.Text = "&Cancelar Alteração"
        Me.BtnCanc.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(152, 614)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(464, 14)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Dê um Duplo Clique sobre o Documento que desejar realizar o Pagamento."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbFilTrans
        '
        Me.cmbFilTrans.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilTrans.FormattingEnabled = True
        Me.cmbFilTrans.Location = New System.Drawing.Point(6, 40)
        Me.cmbFilTrans.Name = "cmbFilTrans"
        Me.cmbFilTrans.Size = New System.Drawing.Size(188, 21)
        Me.cmbFilTrans.TabIndex = 99
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnConTransf)
        Me.GroupBox1.Controls.Add(Me.cmbFilTrans)
        Me.GroupBox1.Location = New System.Drawing.Point(756, 444)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 140)
        Me.GroupBox1.TabIndex = 101
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transferência de Documento"
        '
        'btnConTransf
        '
        Me.btnConTransf.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnConTransf.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConTransf.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnConTransf.Image = My.Resources.Resources.tick
        Me.btnConTransf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConTransf.Location = New System.Drawing.Point(69, 90)
        Me.btnConTransf.Name = "btnConTransf"
        Me.btnConTransf.Size = New System.Drawing.Size(80, 35)
        Me.btnConTransf.TabIndex = 100
        Me.btnConTransf.Text = "&Confirmar"
        Me.btnConTransf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConTransf.UseVisualStyleBackColor = True
        '
        'Clientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.ClientSize = New System.Drawing.Size(970, 637)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnCanc)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnPgtoPar)
        Me.Controls.Add(Me.btnTransferir)
        Me.Controls.Add(Me.btnRecibo)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnAlterar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "Clientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clientes"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgvContasR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgvCtaPagas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
