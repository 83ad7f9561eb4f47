Partial Class Compra
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Compra))
        Me.lblPedEntre = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dgvItens = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgvFiliais = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PicPro = New System.Windows.Forms.PictureBox()
        Me.btnExcItem = New System.Windows.Forms.Button()
        Me.dgvEntrega = New System.Windows.Forms.DataGridView()
        Me.lblValUni = New System.Windows.Forms.Label()
        Me.txtQtd = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblTotalNota = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblPago = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtValPago = New System.Windows.Forms.TextBox()
        Me.cmbForma = New System.Windows.Forms.ComboBox()
        Me.dgvPgto = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtNota = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCod_for = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.mskTelRep = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtObs = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.mskTelefone = New System.Windows.Forms.MaskedTextBox()
        Me.txtRepresenta = New System.Windows.Forms.TextBox()
        Me.dtpDatEntrega = New System.Windows.Forms.DateTimePicker()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.txtPedido = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DtpData = New System.Windows.Forms.DateTimePicker()
        Me.lblEstatus = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dgvFornecedor = New System.Windows.Forms.DataGridView()
        Me.btnMinimizar = New System.Windows.Forms.Button()
        Me.lblTam10 = New System.Windows.Forms.Label()
        Me.lblTam09 = New System.Windows.Forms.Label()
        Me.lblTam08 = New System.Windows.Forms.Label()
        Me.lblTam07 = New System.Windows.Forms.Label()
        Me.lblTam06 = New System.Windows.Forms.Label()
        Me.lblTam05 = New System.Windows.Forms.Label()
        Me.lblTam04 = New System.Windows.Forms.Label()
        Me.lblTam03 = New System.Windows.Forms.Label()
        Me.lblTam02 = New System.Windows.Forms.Label()
        Me.lblTam01 = New System.Windows.Forms.Label()
        Me.txtTam10 = New System.Windows.Forms.TextBox()
        Me.txtTam09 = New System.Windows.Forms.TextBox()
        Me.txtTam08 = New System.Windows.Forms.TextBox()
        Me.txtTam07 = New System.Windows.Forms.TextBox()
        Me.txtTam06 = New System.Windows.Forms.TextBox()
        Me.txtTam05 = New System.Windows.Forms.TextBox()
        Me.txtTam04 = New System.Windows.Forms.TextBox()
        Me.txtTam03 = New System.Windows.Forms.TextBox()
        Me.txtTam02 = New System.Windows.Forms.TextBox()
        Me.txtTam01 = New System.Windows.Forms.TextBox()
        Me.txtCusto = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbCor = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbGrupo = New System.Windows.Forms.ComboBox()
        Me.btnProgParcial = New System.Windows.Forms.Button()
        Me.btnPgto = New System.Windows.Forms.Button()
        Me.btnImpPEnt = New System.Windows.Forms.Button()
        Me.btnFechar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgvFiliais, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PicPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEntrega, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvPgto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvFornecedor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPedEntre
        '
        Me.lblPedEntre.AutoSize = True
        Me.lblPedEntre.BackColor = System.Drawing.Color.Transparent
        Me.lblPedEntre.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPedEntre.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblPedEntre.Location = New System.Drawing.Point(894, 294)
        Me.lblPedEntre.Name = "lblPedEntre"
        Me.lblPedEntre.Size = New System.Drawing.Size(19, 19)
        Me.lblPedEntre.TabIndex = 138
        Me.lblPedEntre.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(762, 295)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 16)
        Me.Label2.TabIndex = 137
        Me.Label2.Text = "Total de Ped. p/Data:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(2, 139)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(754, 204)
        Me.TabControl1.TabIndex = 134
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.dgvItens)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(746, 178)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Itens"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(187, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(273, 17)
        Me.Label5.TabIndex = 188
        Me.Label5.Text = "Dê um duplo clique no Item para poder Alterar..."
        '
        'dgvItens
        '
        Me.dgvItens.AllowUserToAddRows = False
        Me.dgvItens.AllowUserToDeleteRows = False
        Me.dgvItens.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvItens.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItens.Location = New System.Drawing.Point(3, 3)
        Me.dgvItens.Name = "dgvItens"
        Me.dgvItens.ReadOnly = True
        Me.dgvItens.RowHeadersVisible = False
        Me.dgvItens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvItens.Size = New System.Drawing.Size(740, 147)
        Me.dgvItens.TabIndex = 21
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgvFiliais)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(746, 178)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Filiais"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgvFiliais
        '
        Me.dgvFiliais.AllowUserToAddRows = False
        Me.dgvFiliais.AllowUserToDeleteRows = False
        Me.dgvFiliais.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvFiliais.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvFiliais.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFiliais.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFiliais.Location = New System.Drawing.Point(0, 0)
        Me.dgvFiliais.Name = "dgvFiliais"
        Me.dgvFiliais.ReadOnly = True
        Me.dgvFiliais.RowHeadersVisible = False
        Me.dgvFiliais.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFiliais.Size = New System.Drawing.Size(746, 178)
        Me.dgvFiliais.TabIndex = 23
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PicPro)
        Me.TabPage2.Controls.Add(Me.btnExcItem)
        Me.TabPage2.Controls.Add(Me.dgvEntrega)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(746, 178)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Prg Entrega"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PicPro
        '
        Me.PicPro.Location = New System.Drawing.Point(632, 3)
        Me.PicPro.Name = "PicPro"
        Me.PicPro.Size = New System.Drawing.Size(110, 109)
        Me.PicPro.TabIndex = 181
        Me.PicPro.TabStop = False
        '
        'btnExcItem
        '
        Me.btnExcItem.BackColor = System.Drawing.Color.Transparent
        Me.btnExcItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcItem.ForeColor = System.Drawing.Color.Maroon
        Me.btnExcItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcItem.Location = New System.Drawing.Point(632, 140)
        Me.btnExcItem.Name = "btnExcItem"
        Me.btnExcItem.Size = New System.Drawing.Size(110, 35)
        Me.btnExcItem.TabIndex = 180
        Me.btnExcItem.Text = "&Excluir Item"
        Me.btnExcItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcItem.UseVisualStyleBackColor = False
        '
        'dgvEntrega
        '
        Me.dgvEntrega.AllowUserToAddRows = False
        Me.dgvEntrega.AllowUserToDeleteRows = False
        Me.dgvEntrega.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvEntrega.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEntrega.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEntrega.Location = New System.Drawing.Point(2, 3)
        Me.dgvEntrega.Name = "dgvEntrega"
        Me.dgvEntrega.ReadOnly = True
        Me.dgvEntrega.RowHeadersVisible = False
        Me.dgvEntrega.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEntrega.Size = New System.Drawing.Size(624, 173)
        Me.dgvEntrega.TabIndex = 22
        '
        'lblValUni
        '
        Me.lblValUni.AutoSize = True
        Me.lblValUni.BackColor = System.Drawing.Color.Transparent
        Me.lblValUni.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValUni.ForeColor = System.Drawing.Color.Teal
        Me.lblValUni.Location = New System.Drawing.Point(544, 408)
        Me.lblValUni.Name = "lblValUni"
        Me.lblValUni.Size = New System.Drawing.Size(19, 18)
        Me.lblValUni.TabIndex = 133
        Me.lblValUni.Text = "$"
        '
        'txtQtd
        '
        Me.txtQtd.BackColor = System.Drawing.Color.White
        Me.txtQtd.Enabled = False
        Me.txtQtd.Location = New System.Drawing.Point(468, 375)
        Me.txtQtd.MaxLength = 60
        Me.txtQtd.Name = "txtQtd"
        Me.txtQtd.Size = New System.Drawing.Size(61, 21)
        Me.txtQtd.TabIndex = 97
        Me.txtQtd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(465, 350)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(36, 17)
        Me.Label26.TabIndex = 124
        Me.Label26.Text = "QTD"
        '
        'txtReferencia
        '
        Me.txtReferencia.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtReferencia.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtReferencia.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.Enabled = False
        Me.txtReferencia.Location = New System.Drawing.Point(179, 375)
        Me.txtReferencia.MaxLength = 20
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(89, 21)
        Me.txtReferencia.TabIndex = 96
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(176, 350)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 17)
        Me.Label23.TabIndex = 123
        Me.Label23.Text = "Referencia"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label16.Location = New System.Drawing.Point(45, 438)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 18)
        Me.Label16.TabIndex = 122
        Me.Label16.Text = "$"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(280, 440)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(94, 17)
        Me.Label17.TabIndex = 121
        Me.Label17.Text = "(Total + Desc.):"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(194, 438)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 18)
        Me.Label10.TabIndex = 119
        Me.Label10.Text = "$"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(136, 441)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 15)
        Me.Label15.TabIndex = 117
        Me.Label15.Text = "Desconto:"
        '
        'lblTotalNota
        '
        Me.lblTotalNota.AutoSize = True
        Me.lblTotalNota.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalNota.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalNota.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalNota.Location = New System.Drawing.Point(380, 434)
        Me.lblTotalNota.Name = "lblTotalNota"
        Me.lblTotalNota.Size = New System.Drawing.Size(22, 23)
        Me.lblTotalNota.TabIndex = 104
        Me.lblTotalNota.Text = "$"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(3, 441)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 15)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Total:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblPago)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtValPago)
        Me.GroupBox1.Controls.Add(Me.cmbForma)
        Me.GroupBox1.Controls.Add(Me.dgvPgto)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 460)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(465, 169)
        Me.GroupBox1.TabIndex = 102
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Forma de Pgto:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 18)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Valor:"
        '
        'lblPago
        '
        Me.lblPago.AutoSize = True
        Me.lblPago.BackColor = System.Drawing.Color.Transparent
        Me.lblPago.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPago.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblPago.Location = New System.Drawing.Point(60, 114)
        Me.lblPago.Name = "lblPago"
        Me.lblPago.Size = New System.Drawing.Size(19, 18)
        Me.lblPago.TabIndex = 40
        Me.lblPago.Text = "$"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label3.Location = New System.Drawing.Point(4, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 18)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Pago:"
        '
        'txtValPago
        '
        Me.txtValPago.Enabled = False
        Me.txtValPago.Location = New System.Drawing.Point(98, 66)
        Me.txtValPago.Name = "txtValPago"
        Me.txtValPago.Size = New System.Drawing.Size(100, 21)
        Me.txtValPago.TabIndex = 2
        Me.txtValPago.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbForma
        '
        Me.cmbForma.BackColor = System.Drawing.Color.OldLace
        Me.cmbForma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbForma.Enabled = False
        Me.cmbForma.FormattingEnabled = True
        Me.cmbForma.Location = New System.Drawing.Point(7, 32)
        Me.cmbForma.Name = "cmbForma"
        Me.cmbForma.Size = New System.Drawing.Size(202, 21)
        Me.cmbForma.TabIndex = 1
        '
        'dgvPgto
        '
        Me.dgvPgto.AllowUserToAddRows = False
        Me.dgvPgto.AllowUserToDeleteRows = False
        Me.dgvPgto.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvPgto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPgto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPgto.ColumnHeadersVisible = False
        Me.dgvPgto.Enabled = False
        Me.dgvPgto.Location = New System.Drawing.Point(219, 15)
        Me.dgvPgto.Name = "dgvPgto"
        Me.dgvPgto.ReadOnly = True
        Me.dgvPgto.RowHeadersVisible = False
        Me.dgvPgto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPgto.Size = New System.Drawing.Size(240, 148)
        Me.dgvPgto.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.txtNota)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtCod_for)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.mskTelRep)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.txtObs)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.mskTelefone)
        Me.Panel1.Controls.Add(Me.txtRepresenta)
        Me.Panel1.Controls.Add(Me.dtpDatEntrega)
        Me.Panel1.Controls.Add(Me.txtNome)
        Me.Panel1.Controls.Add(Me.txtPedido)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.DtpData)
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(753, 131)
        Me.Panel1.TabIndex = 101
        '
        'txtNota
        '
        Me.txtNota.BackColor = System.Drawing.Color.AntiqueWhite
        Me.txtNota.Enabled = False
        Me.txtNota.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNota.Location = New System.Drawing.Point(676, 97)
        Me.txtNota.MaxLength = 10
        Me.txtNota.Name = "txtNota"
        Me.txtNota.Size = New System.Drawing.Size(70, 23)
        Me.txtNota.TabIndex = 133
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(567, 100)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(106, 17)
        Me.Label20.TabIndex = 134
        Me.Label20.Text = "Controle Interno:"
        '
        'txtCod_for
        '
        Me.txtCod_for.BackColor = System.Drawing.Color.White
        Me.txtCod_for.Enabled = False
        Me.txtCod_for.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_for.Location = New System.Drawing.Point(258, 8)
        Me.txtCod_for.MaxLength = 10
        Me.txtCod_for.Name = "txtCod_for"
        Me.txtCod_for.Size = New System.Drawing.Size(51, 23)
        Me.txtCod_for.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(195, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 17)
        Me.Label19.TabIndex = 132
        Me.Label19.Text = "Cod. For:"
        '
        'mskTelRep
        '
        Me.mskTelRep.BackColor = System.Drawing.Color.White
        Me.mskTelRep.Enabled = False
        Me.mskTelRep.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskTelRep.Location = New System.Drawing.Point(464, 67)
        Me.mskTelRep.Mask = "(99) 00000-0000"
        Me.mskTelRep.Name = "mskTelRep"
        Me.mskTelRep.Size = New System.Drawing.Size(100, 23)
        Me.mskTelRep.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(374, 100)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 17)
        Me.Label21.TabIndex = 72
        Me.Label21.Text = "Entrega:"
        '
        'txtObs
        '
        Me.txtObs.BackColor = System.Drawing.Color.White
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Enabled = False
        Me.txtObs.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObs.Location = New System.Drawing.Point(44, 99)
        Me.txtObs.MaxLength = 60
        Me.txtObs.Name = "txtObs"
        Me.txtObs.Size = New System.Drawing.Size(324, 23)
        Me.txtObs.TabIndex = 6
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(4, 100)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 17)
        Me.Label38.TabIndex = 67
        Me.Label38.Text = "Obs:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Location = New System.Drawing.Point(124, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 23)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Num"
        Me.Label18.Visible = False
        '
        'mskTelefone
        '
        Me.mskTelefone.BackColor = System.Drawing.Color.White
        Me.mskTelefone.Enabled = False
        Me.mskTelefone.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskTelefone.Location = New System.Drawing.Point(464, 37)
        Me.mskTelefone.Mask = "(99) 00000-0000"
        Me.mskTelefone.Name = "mskTelefone"
        Me.mskTelefone.Size = New System.Drawing.Size(100, 23)
        Me.mskTelefone.TabIndex = 3
        '
        'txtRepresenta
        '
        Me.txtRepresenta.BackColor = System.Drawing.Color.White
        Me.txtRepresenta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRepresenta.Enabled = False
        Me.txtRepresenta.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepresenta.Location = New System.Drawing.Point(100, 68)
        Me.txtRepresenta.MaxLength = 60
        Me.txtRepresenta.Name = "txtRepresenta"
        Me.txtRepresenta.Size = New System.Drawing.Size(289, 23)
        Me.txtRepresenta.TabIndex = 4
        '
        'dtpDatEntrega
        '
        Me.dtpDatEntrega.Enabled = False
        Me.dtpDatEntrega.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDatEntrega.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatEntrega.Location = New System.Drawing.Point(432, 96)
        Me.dtpDatEntrega.Name = "dtpDatEntrega"
        Me.dtpDatEntrega.Size = New System.Drawing.Size(129, 23)
        Me.dtpDatEntrega.TabIndex = 7
        '
        'txtNome
        '
        Me.txtNome.BackColor = System.Drawing.Color.White
        Me.txtNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNome.Enabled = False
        Me.txtNome.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(67, 37)
        Me.txtNome.MaxLength = 40
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(322, 23)
        Me.txtNome.TabIndex = 1
        '
        'txtPedido
        '
        Me.txtPedido.BackColor = System.Drawing.Color.White
        Me.txtPedido.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPedido.Location = New System.Drawing.Point(67, 8)
        Me.txtPedido.MaxLength = 10
        Me.txtPedido.Name = "txtPedido"
        Me.txtPedido.Size = New System.Drawing.Size(51, 23)
        Me.txtPedido.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(398, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 17)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Telefone:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(398, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 17)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Telefone:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(4, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 17)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Representante:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(4, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 17)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "Fornec.:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 17)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Numero:"
        '
        'DtpData
        '
        Me.DtpData.Enabled = False
        Me.DtpData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpData.Location = New System.Drawing.Point(325, 8)
        Me.DtpData.Name = "DtpData"
        Me.DtpData.Size = New System.Drawing.Size(239, 21)
        Me.DtpData.TabIndex = 35
        '
        'lblEstatus
        '
        Me.lblEstatus.AutoSize = True
        Me.lblEstatus.BackColor = System.Drawing.Color.Transparent
        Me.lblEstatus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstatus.ForeColor = System.Drawing.Color.Black
        Me.lblEstatus.Location = New System.Drawing.Point(663, 412)
        Me.lblEstatus.Name = "lblEstatus"
        Me.lblEstatus.Size = New System.Drawing.Size(19, 18)
        Me.lblEstatus.TabIndex = 51
        Me.lblEstatus.Text = "*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(480, 411)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 143
        Me.Label7.Text = "Ult. Valor:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(762, 321)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 15)
        Me.Label8.TabIndex = 144
        Me.Label8.Text = "..................."
        '
        'dgvFornecedor
        '
        Me.dgvFornecedor.AllowUserToAddRows = False
        Me.dgvFornecedor.AllowUserToDeleteRows = False
        Me.dgvFornecedor.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvFornecedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFornecedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFornecedor.ColumnHeadersVisible = False
        Me.dgvFornecedor.Location = New System.Drawing.Point(496, 460)
        Me.dgvFornecedor.Name = "dgvFornecedor"
        Me.dgvFornecedor.ReadOnly = True
        Me.dgvFornecedor.RowHeadersVisible = False
        Me.dgvFornecedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFornecedor.Size = New System.Drawing.Size(498, 169)
        Me.dgvFornecedor.TabIndex = 145
        '
        'btnMinimizar
        '
        Me.btnMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.btnMinimizar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinimizar.ForeColor = System.Drawing.Color.Black
        Me.btnMinimizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinimizar.Location = New System.Drawing.Point(884, 5)
        Me.btnMinimizar.Name = "btnMinimizar"
        Me.btnMinimizar.Size = New System.Drawing.Size(110, 35)
        Me.btnMinimizar.TabIndex = 152
        Me.btnMinimizar.Text = "&Minimizar"
        Me.btnMinimizar.UseVisualStyleBackColor = False
        '
        'lblTam10
        '
        Me.lblTam10.AutoSize = True
        Me.lblTam10.BackColor = System.Drawing.Color.Transparent
        Me.lblTam10.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam10.ForeColor = System.Drawing.Color.Green
        Me.lblTam10.Location = New System.Drawing.Point(958, 350)
        Me.lblTam10.Name = "lblTam10"
        Me.lblTam10.Size = New System.Drawing.Size(26, 16)
        Me.lblTam10.TabIndex = 165
        Me.lblTam10.Text = "***"
        '
        'lblTam09
        '
        Me.lblTam09.AutoSize = True
        Me.lblTam09.BackColor = System.Drawing.Color.Transparent
        Me.lblTam09.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam09.ForeColor = System.Drawing.Color.Green
        Me.lblTam09.Location = New System.Drawing.Point(919, 350)
        Me.lblTam09.Name = "lblTam09"
        Me.lblTam09.Size = New System.Drawing.Size(26, 16)
        Me.lblTam09.TabIndex = 164
        Me.lblTam09.Text = "***"
        '
        'lblTam08
        '
        Me.lblTam08.AutoSize = True
        Me.lblTam08.BackColor = System.Drawing.Color.Transparent
        Me.lblTam08.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam08.ForeColor = System.Drawing.Color.Green
        Me.lblTam08.Location = New System.Drawing.Point(880, 350)
        Me.lblTam08.Name = "lblTam08"
        Me.lblTam08.Size = New System.Drawing.Size(26, 16)
        Me.lblTam08.TabIndex = 163
        Me.lblTam08.Text = "***"
        '
        'lblTam07
        '
        Me.lblTam07.AutoSize = True
        Me.lblTam07.BackColor = System.Drawing.Color.Transparent
        Me.lblTam07.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam07.ForeColor = System.Drawing.Color.Green
        Me.lblTam07.Location = New System.Drawing.Point(841, 350)
        Me.lblTam07.Name = "lblTam07"
        Me.lblTam07.Size = New System.Drawing.Size(26, 16)
        Me.lblTam07.TabIndex = 162
        Me.lblTam07.Text = "***"
        '
        'lblTam06
        '
        Me.lblTam06.AutoSize = True
        Me.lblTam06.BackColor = System.Drawing.Color.Transparent
        Me.lblTam06.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam06.ForeColor = System.Drawing.Color.Green
        Me.lblTam06.Location = New System.Drawing.Point(802, 350)
        Me.lblTam06.Name = "lblTam06"
        Me.lblTam06.Size = New System.Drawing.Size(26, 16)
        Me.lblTam06.TabIndex = 161
        Me.lblTam06.Text = "***"
        '
        'lblTam05
        '
        Me.lblTam05.AutoSize = True
        Me.lblTam05.BackColor = System.Drawing.Color.Transparent
        Me.lblTam05.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam05.ForeColor = System.Drawing.Color.Green
        Me.lblTam05.Location = New System.Drawing.Point(763, 350)
        Me.lblTam05.Name = "lblTam05"
        Me.lblTam05.Size = New System.Drawing.Size(26, 16)
        Me.lblTam05.TabIndex = 160
        Me.lblTam05.Text = "***"
        '
        'lblTam04
        '
        Me.lblTam04.AutoSize = True
        Me.lblTam04.BackColor = System.Drawing.Color.Transparent
        Me.lblTam04.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam04.ForeColor = System.Drawing.Color.Green
        Me.lblTam04.Location = New System.Drawing.Point(724, 350)
        Me.lblTam04.Name = "lblTam04"
        Me.lblTam04.Size = New System.Drawing.Size(26, 16)
        Me.lblTam04.TabIndex = 159
        Me.lblTam04.Text = "***"
        '
        'lblTam03
        '
        Me.lblTam03.AutoSize = True
        Me.lblTam03.BackColor = System.Drawing.Color.Transparent
        Me.lblTam03.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam03.ForeColor = System.Drawing.Color.Green
        Me.lblTam03.Location = New System.Drawing.Point(685, 350)
        Me.lblTam03.Name = "lblTam03"
        Me.lblTam03.Size = New System.Drawing.Size(26, 16)
        Me.lblTam03.TabIndex = 158
        Me.lblTam03.Text = "***"
        '
        'lblTam02
        '
        Me.lblTam02.AutoSize = True
        Me.lblTam02.BackColor = System.Drawing.Color.Transparent
        Me.lblTam02.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam02.ForeColor = System.Drawing.Color.Green
        Me.lblTam02.Location = New System.Drawing.Point(646, 350)
        Me.lblTam02.Name = "lblTam02"
        Me.lblTam02.Size = New System.Drawing.Size(26, 16)
        Me.lblTam02.TabIndex = 157
        Me.lblTam02.Text = "***"
        '
        'lblTam01
        '
        Me.lblTam01.AutoSize = True
        Me.lblTam01.BackColor = System.Drawing.Color.Transparent
        Me.lblTam01.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam01.ForeColor = System.Drawing.Color.Green
        Me.lblTam01.Location = New System.Drawing.Point(607, 350)
        Me.lblTam01.Name = "lblTam01"
        Me.lblTam01.Size = New System.Drawing.Size(26, 16)
        Me.lblTam01.TabIndex = 156
        Me.lblTam01.Text = "***"
        '
        'txtTam10
        '
        Me.txtTam10.Enabled = False
        Me.txtTam10.Location = New System.Drawing.Point(961, 375)
        Me.txtTam10.MaxLength = 6
        Me.txtTam10.Name = "txtTam10"
        Me.txtTam10.Size = New System.Drawing.Size(33, 21)
        Me.txtTam10.TabIndex = 175
        Me.txtTam10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTam09
        '
        Me.txtTam09.Enabled = False
        Me.txtTam09.Location = New System.Drawing.Point(922, 375)
        Me.txtTam09.MaxLength = 6
        Me.txtTam09.Name = "txtTam09"
        Me.txtTam09.Size = New System.Drawing.Size(33, 21)
        Me.txtTam09.TabIndex = 174
        Me.txtTam09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTam08
        '
        Me.txtTam08.Enabled = False
        Me.txtTam08.Location = New System.Drawing.Point(883, 375)
        Me.txtTam08.MaxLength = 6
        Me.txtTam08.Name = "txtTam08"
        Me.txtTam08.Size = New System.Drawing.Size(33, 21)
        Me.txtTam08.TabIndex = 173
        Me.txtTam08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTam07
        '
        Me.txtTam07.Enabled = False
        Me.txtTam07.Location = New System.Drawing.Point(844, 375)
        Me.txtTam07.MaxLength = 6
        Me.txtTam07.Name = "txtTam07"
        Me.txtTam07.Size = New System.Drawing.Size(33, 21)
        Me.txtTam07.TabIndex = 172
        Me.txtTam07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTam06
        '
        Me.txtTam06.Enabled = False
        Me.txtTam06.Location = New System.Drawing.Point(805, 375)
        Me.txtTam06.MaxLength = 6
        Me.txtTam06.Name = "txtTam06"
        Me.txtTam06.Size = New System.Drawing.Size(33, 21)
        Me.txtTam06.TabIndex = 171
        Me.txtTam06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTam05
        '
        Me.txtTam05.Enabled = False
        Me.txtTam05.Location = New System.Drawing.Point(766, 375)
        Me.txtTam05.MaxLength = 6
        Me.txtTam05.Name = "txtTam05"
        Me.txtTam05.Size = New System.Drawing.Size(33, 21)
        Me.txtTam05.TabIndex = 170
        Me.txtTam05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTam04
        '
        Me.txtTam04.Enabled = False
        Me.txtTam04.Location = New System.Drawing.Point(727, 375)
        Me.txtTam04.MaxLength = 6
        Me.txtTam04.Name = "txtTam04"
        Me.txtTam04.Size = New System.Drawing.Size(33, 21)
        Me.txtTam04.TabIndex = 169
        Me.txtTam04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTam03
        '
        Me.txtTam03.Enabled = False
        Me.txtTam03.Location = New System.Drawing.Point(688, 375)
        Me.txtTam03.MaxLength = 6
        Me.txtTam03.Name = "txtTam03"
        Me.txtTam03.Size = New System.Drawing.Size(33, 21)
        Me.txtTam03.TabIndex = 168
        Me.txtTam03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTam02
        '
        Me.txtTam02.Enabled = False
        Me.txtTam02.Location = New System.Drawing.Point(649, 375)
        Me.txtTam02.MaxLength = 6
        Me.txtTam02.Name = "txtTam02"
        Me.txtTam02.Size = New System.Drawing.Size(33, 21)
        Me.txtTam02.TabIndex = 167
        Me.txtTam02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTam01
        '
        Me.txtTam01.Enabled = False
        Me.txtTam01.Location = New System.Drawing.Point(610, 375)
        Me.txtTam01.MaxLength = 6
        Me.txtTam01.Name = "txtTam01"
        Me.txtTam01.Size = New System.Drawing.Size(33, 21)
        Me.txtTam01.TabIndex = 166
        Me.txtTam01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCusto
        '
        Me.txtCusto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCusto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCusto.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtCusto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCusto.Enabled = False
        Me.txtCusto.Location = New System.Drawing.Point(535, 375)
        Me.txtCusto.MaxLength = 60
        Me.txtCusto.Name = "txtCusto"
        Me.txtCusto.Size = New System.Drawing.Size(69, 21)
        Me.txtCusto.TabIndex = 98
        Me.txtCusto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(532, 350)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 17)
        Me.Label22.TabIndex = 178
        Me.Label22.Text = "Custo"
        '
        'txtObservacao
        '
        Me.txtObservacao.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtObservacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtObservacao.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtObservacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservacao.Enabled = False
        Me.txtObservacao.Location = New System.Drawing.Point(81, 409)
        Me.txtObservacao.MaxLength = 40
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(310, 21)
        Me.txtObservacao.TabIndex = 99
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(3, 410)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 17)
        Me.Label4.TabIndex = 181
        Me.Label4.Text = "Descrição"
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(271, 350)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 17)
        Me.Label24.TabIndex = 185
        Me.Label24.Text = "Cor"
        '
        'cmbCor
        '
        Me.cmbCor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCor.Enabled = False
        Me.cmbCor.FormattingEnabled = True
        Me.cmbCor.Location = New System.Drawing.Point(274, 375)
        Me.cmbCor.Name = "cmbCor"
        Me.cmbCor.Size = New System.Drawing.Size(186, 21)
        Me.cmbCor.TabIndex = 186
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(3, 350)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 17)
        Me.Label25.TabIndex = 187
        Me.Label25.Text = "Grupo/Familia"
        '
        'cmbGrupo
        '
        Me.cmbGrupo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrupo.Enabled = False
        Me.cmbGrupo.FormattingEnabled = True
        Me.cmbGrupo.Location = New System.Drawing.Point(6, 375)
        Me.cmbGrupo.Name = "cmbGrupo"
        Me.cmbGrupo.Size = New System.Drawing.Size(167, 21)
        Me.cmbGrupo.TabIndex = 188
        '
        'btnProgParcial
        '
        Me.btnProgParcial.BackColor = System.Drawing.Color.Transparent
        Me.btnProgParcial.Enabled = False
        Me.btnProgParcial.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgParcial.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.btnProgParcial.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProgParcial.Location = New System.Drawing.Point(884, 87)
        Me.btnProgParcial.Name = "btnProgParcial"
        Me.btnProgParcial.Size = New System.Drawing.Size(110, 35)
        Me.btnProgParcial.TabIndex = 111
        Me.btnProgParcial.Text = "$ Prog Parcial"
        Me.btnProgParcial.UseVisualStyleBackColor = False
        '
        'btnPgto
        '
        Me.btnPgto.BackColor = System.Drawing.Color.Transparent
        Me.btnPgto.Enabled = False
        Me.btnPgto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPgto.ForeColor = System.Drawing.Color.Maroon
        Me.btnPgto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPgto.Location = New System.Drawing.Point(884, 45)
        Me.btnPgto.Name = "btnPgto"
        Me.btnPgto.Size = New System.Drawing.Size(110, 35)
        Me.btnPgto.TabIndex = 113
        Me.btnPgto.Text = "Cancelar &Pgto"
        Me.btnPgto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPgto.UseVisualStyleBackColor = False
        '
        'btnImpPEnt
        '
        Me.btnImpPEnt.BackColor = System.Drawing.Color.Transparent
        Me.btnImpPEnt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnImpPEnt.Enabled = False
        Me.btnImpPEnt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImpPEnt.ForeColor = System.Drawing.Color.Black
        Me.btnImpPEnt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImpPEnt.Location = New System.Drawing.Point(767, 128)
        Me.btnImpPEnt.Name = "btnImpPEnt"
        Me.btnImpPEnt.Size = New System.Drawing.Size(110, 35)
        Me.btnImpPEnt.TabIndex = 107
        Me.btnImpPEnt.Text = "&Imprimir Pedido"
        Me.btnImpPEnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImpPEnt.UseVisualStyleBackColor = False
        '
        'btnFechar
        '
        Me.btnFechar.BackColor = System.Drawing.Color.Transparent
        Me.btnFechar.Enabled = False
        Me.btnFechar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFechar.ForeColor = System.Drawing.Color.Black
        Me.btnFechar.Image = My.Resources.Resources.page_edit
        Me.btnFechar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFechar.Location = New System.Drawing.Point(767, 45)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(110, 35)
        Me.btnFechar.TabIndex = 105
        Me.btnFechar.Text = "&Fechar Pedido"
        Me.btnFechar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFechar.UseVisualStyleBackColor = False
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCancelar.Enabled = False
        Me.btnCancelar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ForeColor = System.Drawing.Color.Maroon
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(767, 169)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(110, 35)
        Me.btnCancelar.TabIndex = 112
        Me.btnCancelar.Text = "&Cancelar Pedido"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.tick
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(397, 402)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 28)
        Me.Button1.TabIndex = 189
        Me.Button1.Text = "Confirma"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnNovo
        '
        Me.btnNovo.BackColor = System.Drawing.Color.Transparent
        Me.btnNovo.Enabled = False
        Me.btnNovo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.ForeColor = System.Drawing.Color.Black
        Me.btnNovo.Image = My.Resources.Resources.page
        Me.btnNovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNovo.Location = New System.Drawing.Point(767, 5)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(110, 35)
        Me.btnNovo.TabIndex = 190
        Me.btnNovo.Text = "&NOVO PEDIDO"
        Me.btnNovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.BackColor = System.Drawing.Color.Transparent
        Me.btnImprimir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnImprimir.Enabled = False
        Me.btnImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(884, 128)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(110, 35)
        Me.btnImprimir.TabIndex = 151
        Me.btnImprimir.Text = "&Imprime Grade"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.SU_Logo
        Me.PictureBox1.Location = New System.Drawing.Point(762, 210)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(232, 69)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 73
        Me.PictureBox1.TabStop = False
        '
        'btnExcluir
        '
        Me.btnExcluir.BackColor = System.Drawing.Color.Transparent
        Me.btnExcluir.Enabled = False
        Me.btnExcluir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ForeColor = System.Drawing.Color.Maroon
        Me.btnExcluir.Image = My.Resources.Resources.cross
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcluir.Location = New System.Drawing.Point(767, 87)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(110, 35)
        Me.btnExcluir.TabIndex = 106
        Me.btnExcluir.Text = "&Excluir Item"
        Me.btnExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ForeColor = System.Drawing.Color.Black
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(884, 169)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(110, 35)
        Me.btnSair.TabIndex = 120
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'Compra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1006, 641)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmbGrupo)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.cmbCor)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtObservacao)
        Me.Controls.Add(Me.txtCusto)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtTam10)
        Me.Controls.Add(Me.txtTam09)
        Me.Controls.Add(Me.txtTam08)
        Me.Controls.Add(Me.txtTam07)
        Me.Controls.Add(Me.txtTam06)
        Me.Controls.Add(Me.txtTam05)
        Me.Controls.Add(Me.txtTam04)
        Me.Controls.Add(Me.txtTam03)
        Me.Controls.Add(Me.txtTam02)
        Me.Controls.Add(Me.txtTam01)
        Me.Controls.Add(Me.lblTam10)
        Me.Controls.Add(Me.lblTam09)
        Me.Controls.Add(Me.lblTam08)
        Me.Controls.Add(Me.lblTam07)
        Me.Controls.Add(Me.lblTam06)
        Me.Controls.Add(Me.lblTam05)
        Me.Controls.Add(Me.lblTam04)
        Me.Controls.Add(Me.lblTam03)
        Me.Controls.Add(Me.lblTam02)
        Me.Controls.Add(Me.lblTam01)
        Me.Controls.Add(Me.btnMinimizar)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.dgvFornecedor)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblEstatus)
        Me.Controls.Add(Me.lblPedEntre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnProgParcial)
        Me.Controls.Add(Me.lblValUni)
        Me.Controls.Add(Me.txtQtd)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtReferencia)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.btnPgto)
        Me.Controls.Add(Me.btnImpPEnt)
        Me.Controls.Add(Me.btnFechar)
        Me.Controls.Add(Me.lblTotalNota)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "Compra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pedido de Compra"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgvItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgvFiliais, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PicPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEntrega, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvPgto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvFornecedor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
