Partial Class PedFranquias
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PedFranquias))
        Me.dtpDatIni = New System.Windows.Forms.DateTimePicker
        Me.dtpDatFin = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgv2 = New System.Windows.Forms.DataGridView
        Me.txtObservacao = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtCusto = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtReferencia = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtDescricaoPro = New System.Windows.Forms.TextBox
        Me.txtFator = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblProduto = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblCodFor = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblOperador = New System.Windows.Forms.Label
        Me.lblPedido = New System.Windows.Forms.Label
        Me.txtValor = New System.Windows.Forms.TextBox
        Me.txtQtd = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbProdutos = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblTDComi = New System.Windows.Forms.Label
        Me.lblTRComi = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblTPComi = New System.Windows.Forms.Label
        Me.lblTDif = New System.Windows.Forms.Label
        Me.lblTReceb = New System.Windows.Forms.Label
        Me.lblTPrev = New System.Windows.Forms.Label
        Me.lblTPedido = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnPedido = New System.Windows.Forms.Button
        Me.btnAnexar = New System.Windows.Forms.Button
        Me.btnCancItem = New System.Windows.Forms.Button
        Me.btnAjuste = New System.Windows.Forms.Button
        Me.btnImprimir = New System.Windows.Forms.Button
        Me.btnConfRec = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        Me.btnEnvPed = New System.Windows.Forms.Button
        Me.btnAtualiza = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.TSSL = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblIPFranquia = New System.Windows.Forms.Label
        Me.btnSePedido = New System.Windows.Forms.Button
        Me.cmbFranquia = New System.Windows.Forms.ComboBox
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.btnCusto = New System.Windows.Forms.Button
        Me.btnNFe = New System.Windows.Forms.Button
        Me.btnCustoItem = New System.Windows.Forms.Button
        Me.btnCriarPedido = New System.Windows.Forms.Button
        Me.btnPrepararPedido = New System.Windows.Forms.Button
        Me.btnRefer = New System.Windows.Forms.Button
        Me.btnImpPedido = New System.Windows.Forms.Button
        Me.btnDespPedido = New System.Windows.Forms.Button
        Me.btnPesqPed = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        'dtpDatIni
        Me.dtpDatIni.CalendarFont = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDatIni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDatIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatIni.Location = New System.Drawing.Point(793, 258)
        Me.dtpDatIni.Name = "dtpDatIni"
        Me.dtpDatIni.Size = New System.Drawing.Size(98, 22)
        Me.dtpDatIni.TabIndex = 231
        'dtpDatFin
        Me.dtpDatFin.CalendarFont = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDatFin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDatFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatFin.Location = New System.Drawing.Point(902, 258)
        Me.dtpDatFin.Name = "dtpDatFin"
        Me.dtpDatFin.Size = New System.Drawing.Size(98, 22)
        Me.dtpDatFin.TabIndex = 238
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.dgv)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(991, 199)
        Me.GroupBox1.TabIndex = 239
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Agrupado"
        'dgv
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(3, 17)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(985, 179)
        Me.dgv.TabIndex = 85
        'GroupBox2
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.dgv2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 222)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(703, 294)
        Me.GroupBox2.TabIndex = 240
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Detalhado"
        'dgv2
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        Me.dgv2.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv2.Location = New System.Drawing.Point(3, 17)
        Me.dgv2.Name = "dgv2"
        Me.dgv2.ReadOnly = True
        Me.dgv2.RowHeadersVisible = False
        Me.dgv2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv2.Size = New System.Drawing.Size(697, 274)
        Me.dgv2.TabIndex = 84
        'txtObservacao
        Me.txtObservacao.Enabled = False
        Me.txtObservacao.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacao.Location = New System.Drawing.Point(170, 531)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(423, 22)
        Me.txtObservacao.TabIndex = 243
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(718, 228)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 14)
        Me.Label1.TabIndex = 244
        Me.Label1.Text = "Franquia.."
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(718, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 14)
        Me.Label2.TabIndex = 246
        Me.Label2.Text = "Periodo:"
        'GroupBox3
        Me.GroupBox3.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox3.Controls.Add(Me.txtCusto)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtReferencia)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtDescricaoPro)
        Me.GroupBox3.Controls.Add(Me.txtFator)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.lblProduto)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.lblCodFor)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.lblOperador)
        Me.GroupBox3.Controls.Add(Me.lblPedido)
        Me.GroupBox3.Controls.Add(Me.txtValor)
        Me.GroupBox3.Controls.Add(Me.txtQtd)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.cmbProdutos)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 578)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(700, 161)
        Me.GroupBox3.TabIndex = 247
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Lançamento Manuais"
        'txtCusto
        Me.txtCusto.BackColor = System.Drawing.Color.Honeydew
        Me.txtCusto.Enabled = False
        Me.txtCusto.Location = New System.Drawing.Point(646, 57)
        Me.txtCusto.MaxLength = 4
        Me.txtCusto.Name = "txtCusto"
        Me.txtCusto.Size = New System.Drawing.Size(48, 21)
        Me.txtCusto.TabIndex = 266
        Me.txtCusto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(601, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 265
        Me.Label17.Text = "Custo.:"
        'txtReferencia
        Me.txtReferencia.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtReferencia.Location = New System.Drawing.Point(498, 95)
        Me.txtReferencia.MaxLength = 15
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(123, 21)
        Me.txtReferencia.TabIndex = 264
        Me.txtReferencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(444, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 13)
        Me.Label16.TabIndex = 263
        Me.Label16.Text = "Fornec.:"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 13)
        Me.Label15.TabIndex = 262
        Me.Label15.Text = "Desc. do Prod.:"
        'txtDescricaoPro
        Me.txtDescricaoPro.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoPro.Location = New System.Drawing.Point(94, 94)
        Me.txtDescricaoPro.Name = "txtDescricaoPro"
        Me.txtDescricaoPro.Size = New System.Drawing.Size(344, 22)
        Me.txtDescricaoPro.TabIndex = 261
        'txtFator
        Me.txtFator.BackColor = System.Drawing.Color.LightCyan
        Me.txtFator.Location = New System.Drawing.Point(530, 57)
        Me.txtFator.MaxLength = 8
        Me.txtFator.Name = "txtFator"
        Me.txtFator.Size = New System.Drawing.Size(66, 21)
        Me.txtFator.TabIndex = 260
        Me.txtFator.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(488, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 259
        Me.Label4.Text = "Fator:"
        'lblProduto
        Me.lblProduto.AutoSize = True
        Me.lblProduto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProduto.Location = New System.Drawing.Point(101, 132)
        Me.lblProduto.Name = "lblProduto"
        Me.lblProduto.Size = New System.Drawing.Size(15, 14)
        Me.lblProduto.TabIndex = 258
        Me.lblProduto.Text = "0"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 133)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 13)
        Me.Label14.TabIndex = 257
        Me.Label14.Text = "Código Produto.:"
        'lblCodFor
        Me.lblCodFor.AutoSize = True
        Me.lblCodFor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodFor.ForeColor = System.Drawing.Color.Blue
        Me.lblCodFor.Location = New System.Drawing.Point(235, 28)
        Me.lblCodFor.Name = "lblCodFor"
        Me.lblCodFor.Size = New System.Drawing.Size(15, 14)
        Me.lblCodFor.TabIndex = 256
        Me.lblCodFor.Text = "0"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(163, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 13)
        Me.Label13.TabIndex = 255
        Me.Label13.Text = "Fornecedor:"
        'lblOperador
        Me.lblOperador.AutoSize = True
        Me.lblOperador.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperador.ForeColor = System.Drawing.Color.Blue
        Me.lblOperador.Location = New System.Drawing.Point(423, 27)
        Me.lblOperador.Name = "lblOperador"
        Me.lblOperador.Size = New System.Drawing.Size(15, 14)
        Me.lblOperador.TabIndex = 254
        Me.lblOperador.Text = ".."
        'lblPedido
        Me.lblPedido.AutoSize = True
        Me.lblPedido.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPedido.Location = New System.Drawing.Point(69, 28)
        Me.lblPedido.Name = "lblPedido"
        Me.lblPedido.Size = New System.Drawing.Size(15, 14)
        Me.lblPedido.TabIndex = 252
        Me.lblPedido.Text = "0"
        'txtValor
        Me.txtValor.Location = New System.Drawing.Point(416, 57)
        Me.txtValor.MaxLength = 8
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(66, 21)
        Me.txtValor.TabIndex = 248
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtQtd
        Me.txtQtd.Location = New System.Drawing.Point(308, 57)
        Me.txtQtd.MaxLength = 4
        Me.txtQtd.Name = "txtQtd"
        Me.txtQtd.Size = New System.Drawing.Size(48, 21)
        Me.txtQtd.TabIndex = 247
        Me.txtQtd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Maroon
        Me.Button1.Image = Global.WeldaVex.My.Resources.Resources.tick
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(625, 116)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 40)
        Me.Button1.TabIndex = 249
        Me.Button1.Text = "&Registrar"
        Me.Button1.UseVisualStyleBackColor = False
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(375, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 248
        Me.Label7.Text = "Valor:"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(269, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 247
        Me.Label6.Text = "Qtd.:"
        'cmbProdutos
        Me.cmbProdutos.BackColor = System.Drawing.SystemColors.Info
        Me.cmbProdutos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProdutos.FormattingEnabled = True
        Me.cmbProdutos.Location = New System.Drawing.Point(9, 57)
        Me.cmbProdutos.Name = "cmbProdutos"
        Me.cmbProdutos.Size = New System.Drawing.Size(254, 21)
        Me.cmbProdutos.TabIndex = 246
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(354, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Operador:"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Num Ped.:"
        'GroupBox4
        Me.GroupBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox4.Controls.Add(Me.lblTDComi)
        Me.GroupBox4.Controls.Add(Me.lblTRComi)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.lblTPComi)
        Me.GroupBox4.Controls.Add(Me.lblTDif)
        Me.GroupBox4.Controls.Add(Me.lblTReceb)
        Me.GroupBox4.Controls.Add(Me.lblTPrev)
        Me.GroupBox4.Controls.Add(Me.lblTPedido)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(721, 579)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(282, 161)
        Me.GroupBox4.TabIndex = 248
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Legenda"
        'lblTDComi
        Me.lblTDComi.AutoSize = True
        Me.lblTDComi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTDComi.ForeColor = System.Drawing.Color.Maroon
        Me.lblTDComi.Location = New System.Drawing.Point(184, 126)
        Me.lblTDComi.Name = "lblTDComi"
        Me.lblTDComi.Size = New System.Drawing.Size(31, 13)
        Me.lblTDComi.TabIndex = 15
        Me.lblTDComi.Text = "0.00"
        'lblTRComi
        Me.lblTRComi.AutoSize = True
        Me.lblTRComi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTRComi.ForeColor = System.Drawing.Color.Green
        Me.lblTRComi.Location = New System.Drawing.Point(184, 94)
        Me.lblTRComi.Name = "lblTRComi"
        Me.lblTRComi.Size = New System.Drawing.Size(31, 13)
        Me.lblTRComi.TabIndex = 14
        Me.lblTRComi.Text = "0.00"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Indigo
        Me.Label12.Location = New System.Drawing.Point(177, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Comissão"
        'lblTPComi
        Me.lblTPComi.AutoSize = True
        Me.lblTPComi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTPComi.ForeColor = System.Drawing.Color.Black
        Me.lblTPComi.Location = New System.Drawing.Point(184, 60)
        Me.lblTPComi.Name = "lblTPComi"
        Me.lblTPComi.Size = New System.Drawing.Size(31, 13)
        Me.lblTPComi.TabIndex = 12
        Me.lblTPComi.Text = "0.00"
        'lblTDif
        Me.lblTDif.AutoSize = True
        Me.lblTDif.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTDif.ForeColor = System.Drawing.Color.Maroon
        Me.lblTDif.Location = New System.Drawing.Point(49, 126)
        Me.lblTDif.Name = "lblTDif"
        Me.lblTDif.Size = New System.Drawing.Size(31, 13)
        Me.lblTDif.TabIndex = 10
        Me.lblTDif.Text = "0.00"
        'lblTReceb
        Me.lblTReceb.AutoSize = True
        Me.lblTReceb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTReceb.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblTReceb.Location = New System.Drawing.Point(49, 94)
        Me.lblTReceb.Name = "lblTReceb"
        Me.lblTReceb.Size = New System.Drawing.Size(31, 13)
        Me.lblTReceb.TabIndex = 9
        Me.lblTReceb.Text = "0.00"
        'lblTPrev
        Me.lblTPrev.AutoSize = True
        Me.lblTPrev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTPrev.ForeColor = System.Drawing.Color.Black
        Me.lblTPrev.Location = New System.Drawing.Point(49, 60)
        Me.lblTPrev.Name = "lblTPrev"
        Me.lblTPrev.Size = New System.Drawing.Size(31, 13)
        Me.lblTPrev.TabIndex = 8
        Me.lblTPrev.Text = "0.00"
        'lblTPedido
        Me.lblTPedido.AutoSize = True
        Me.lblTPedido.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTPedido.Location = New System.Drawing.Point(65, 27)
        Me.lblTPedido.Name = "lblTPedido"
        Me.lblTPedido.Size = New System.Drawing.Size(15, 14)
        Me.lblTPedido.TabIndex = 7
        Me.lblTPedido.Text = "0"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 127)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Dif.."
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Rec..."
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Prev.."
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Pedidos.."
        'btnPedido
        Me.btnPedido.BackColor = System.Drawing.Color.Transparent
        Me.btnPedido.BackgroundImage = Global.WeldaVex.My.Resources.Resources.Escala
        Me.btnPedido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPedido.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPedido.ForeColor = System.Drawing.Color.Black
        Me.btnPedido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPedido.Location = New System.Drawing.Point(913, 383)
        Me.btnPedido.Name = "btnPedido"
        Me.btnPedido.Size = New System.Drawing.Size(90, 40)
        Me.btnPedido.TabIndex = 252
        Me.btnPedido.Text = "&Imprimir Pedido"
        Me.btnPedido.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnPedido.UseVisualStyleBackColor = False
        'btnAnexar
        Me.btnAnexar.BackColor = System.Drawing.Color.Transparent
        Me.btnAnexar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAnexar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnexar.ForeColor = System.Drawing.Color.Black
        Me.btnAnexar.Image = Global.WeldaVex.My.Resources.Resources.attach
        Me.btnAnexar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnexar.Location = New System.Drawing.Point(817, 383)
        Me.btnAnexar.Name = "btnAnexar"
        Me.btnAnexar.Size = New System.Drawing.Size(90, 40)
        Me.btnAnexar.TabIndex = 251
        Me.btnAnexar.Text = "&Anexar Documento"
        Me.btnAnexar.UseVisualStyleBackColor = False
        'btnCancItem
        Me.btnCancItem.BackColor = System.Drawing.Color.Transparent
        Me.btnCancItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCancItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancItem.ForeColor = System.Drawing.Color.Maroon
        Me.btnCancItem.Image = Global.WeldaVex.My.Resources.Resources.cross
        Me.btnCancItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancItem.Location = New System.Drawing.Point(817, 291)
        Me.btnCancItem.Name = "btnCancItem"
        Me.btnCancItem.Size = New System.Drawing.Size(90, 40)
        Me.btnCancItem.TabIndex = 250
        Me.btnCancItem.Text = "&Cancelar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Item"
        Me.btnCancItem.UseVisualStyleBackColor = False
        'btnAjuste
        Me.btnAjuste.BackColor = System.Drawing.Color.Transparent
        Me.btnAjuste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAjuste.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAjuste.ForeColor = System.Drawing.Color.Green
        Me.btnAjuste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAjuste.Location = New System.Drawing.Point(721, 291)
        Me.btnAjuste.Name = "btnAjuste"
        Me.btnAjuste.Size = New System.Drawing.Size(90, 40)
        Me.btnAjuste.TabIndex = 249
        Me.btnAjuste.Text = "&Ajustar Qtd " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Item"
        Me.btnAjuste.UseVisualStyleBackColor = False
        'btnImprimir
        Me.btnImprimir.BackColor = System.Drawing.Color.Transparent
        Me.btnImprimir.BackgroundImage = Global.WeldaVex.My.Resources.Resources.Impressora
        Me.btnImprimir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnImprimir.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(721, 429)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(90, 40)
        Me.btnImprimir.TabIndex = 236
        Me.btnImprimir.Text = "&Relação"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        'btnConfRec
        Me.btnConfRec.BackColor = System.Drawing.Color.Transparent
        Me.btnConfRec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnConfRec.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfRec.ForeColor = System.Drawing.Color.Black
        Me.btnConfRec.Image = Global.WeldaVex.My.Resources.Resources.money
        Me.btnConfRec.Location = New System.Drawing.Point(721, 383)
        Me.btnConfRec.Name = "btnConfRec"
        Me.btnConfRec.Size = New System.Drawing.Size(90, 40)
        Me.btnConfRec.TabIndex = 230
        Me.btnConfRec.Text = "&Confirmar Pagamento"
        Me.btnConfRec.UseVisualStyleBackColor = False
        'btnSair
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = Global.WeldaVex.My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(913, 522)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(90, 40)
        Me.btnSair.TabIndex = 228
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        'btnEnvPed
        Me.btnEnvPed.BackColor = System.Drawing.Color.Transparent
        Me.btnEnvPed.BackgroundImage = Global.WeldaVex.My.Resources.Resources.Network_2_icon
        Me.btnEnvPed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnEnvPed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnvPed.ForeColor = System.Drawing.Color.SaddleBrown
        Me.btnEnvPed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnvPed.Location = New System.Drawing.Point(913, 429)
        Me.btnEnvPed.Name = "btnEnvPed"
        Me.btnEnvPed.Size = New System.Drawing.Size(90, 40)
        Me.btnEnvPed.TabIndex = 253
        Me.btnEnvPed.Text = "&Enviar Pedido"
        Me.btnEnvPed.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnEnvPed.UseVisualStyleBackColor = False
        'btnAtualiza
        Me.btnAtualiza.BackColor = System.Drawing.Color.Transparent
        Me.btnAtualiza.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAtualiza.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtualiza.ForeColor = System.Drawing.Color.Black
        Me.btnAtualiza.Image = Global.WeldaVex.My.Resources.Resources.arrow_refresh
        Me.btnAtualiza.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAtualiza.Location = New System.Drawing.Point(721, 337)
        Me.btnAtualiza.Name = "btnAtualiza"
        Me.btnAtualiza.Size = New System.Drawing.Size(90, 40)
        Me.btnAtualiza.TabIndex = 254
        Me.btnAtualiza.Text = "&Atualizar"
        Me.btnAtualiza.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAtualiza.UseVisualStyleBackColor = False
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSL})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 748)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1015, 22)
        Me.StatusStrip1.TabIndex = 256
        Me.StatusStrip1.Text = "StatusStrip1"
        'TSSL
        Me.TSSL.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSL.Image = Global.WeldaVex.My.Resources.Resources.cog
        Me.TSSL.Name = "TSSL"
        Me.TSSL.Size = New System.Drawing.Size(36, 17)
        Me.TSSL.Text = "..."
        'lblIPFranquia
        Me.lblIPFranquia.AutoSize = True
        Me.lblIPFranquia.BackColor = System.Drawing.Color.Transparent
        Me.lblIPFranquia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPFranquia.Location = New System.Drawing.Point(12, 533)
        Me.lblIPFranquia.Name = "lblIPFranquia"
        Me.lblIPFranquia.Size = New System.Drawing.Size(15, 14)
        Me.lblIPFranquia.TabIndex = 257
        Me.lblIPFranquia.Text = "0"
        'btnSePedido
        Me.btnSePedido.BackColor = System.Drawing.Color.Transparent
        Me.btnSePedido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSePedido.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSePedido.ForeColor = System.Drawing.Color.DarkViolet
        Me.btnSePedido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSePedido.Location = New System.Drawing.Point(817, 429)
        Me.btnSePedido.Name = "btnSePedido"
        Me.btnSePedido.Size = New System.Drawing.Size(90, 40)
        Me.btnSePedido.TabIndex = 258
        Me.btnSePedido.Text = "&Produtos Separados"
        Me.btnSePedido.UseVisualStyleBackColor = False
        'cmbFranquia
        Me.cmbFranquia.BackColor = System.Drawing.SystemColors.Info
        Me.cmbFranquia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFranquia.FormattingEnabled = True
        Me.cmbFranquia.Location = New System.Drawing.Point(797, 226)
        Me.cmbFranquia.Name = "cmbFranquia"
        Me.cmbFranquia.Size = New System.Drawing.Size(203, 21)
        Me.cmbFranquia.TabIndex = 259
        'PrintPreviewDialog1
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        'btnCusto
        Me.btnCusto.BackColor = System.Drawing.Color.Transparent
        Me.btnCusto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCusto.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCusto.ForeColor = System.Drawing.Color.Blue
        Me.btnCusto.Image = Global.WeldaVex.My.Resources.Resources.money
        Me.btnCusto.Location = New System.Drawing.Point(913, 291)
        Me.btnCusto.Name = "btnCusto"
        Me.btnCusto.Size = New System.Drawing.Size(90, 40)
        Me.btnCusto.TabIndex = 260
        Me.btnCusto.Text = "&Ajustar Custo " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Item(Franq.)"
        Me.btnCusto.UseVisualStyleBackColor = False
        'btnNFe
        Me.btnNFe.BackColor = System.Drawing.Color.Transparent
        Me.btnNFe.BackgroundImage = Global.WeldaVex.My.Resources.Resources.nfe
        Me.btnNFe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNFe.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNFe.ForeColor = System.Drawing.Color.Black
        Me.btnNFe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNFe.Location = New System.Drawing.Point(913, 337)
        Me.btnNFe.Name = "btnNFe"
        Me.btnNFe.Size = New System.Drawing.Size(90, 40)
        Me.btnNFe.TabIndex = 261
        Me.btnNFe.Text = "&NFe"
        Me.btnNFe.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnNFe.UseVisualStyleBackColor = False
        'btnCustoItem
        Me.btnCustoItem.BackColor = System.Drawing.Color.Transparent
        Me.btnCustoItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCustoItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustoItem.ForeColor = System.Drawing.Color.Black
        Me.btnCustoItem.Image = Global.WeldaVex.My.Resources.Resources.money
        Me.btnCustoItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustoItem.Location = New System.Drawing.Point(817, 337)
        Me.btnCustoItem.Name = "btnCustoItem"
        Me.btnCustoItem.Size = New System.Drawing.Size(90, 40)
        Me.btnCustoItem.TabIndex = 262
        Me.btnCustoItem.Text = "&Custo " & Global.Microsoft.VisualBasic.ChrW(13)
        Me.btnCustoItem.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnCustoItem.UseVisualStyleBackColor = False
        'btnCriarPedido
        Me.btnCriarPedido.BackgroundImage = Global.WeldaVex.My.Resources.Resources.Escala
        Me.btnCriarPedido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCriarPedido.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCriarPedido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCriarPedido.Location = New System.Drawing.Point(817, 476)
        Me.btnCriarPedido.Name = "btnCriarPedido"
        Me.btnCriarPedido.Size = New System.Drawing.Size(90, 40)
        Me.btnCriarPedido.TabIndex = 263
        Me.btnCriarPedido.Text = "&Criar Pedido"
        Me.btnCriarPedido.UseVisualStyleBackColor = True
        'btnPrepararPedido
        Me.btnPrepararPedido.BackColor = System.Drawing.Color.Transparent
        Me.btnPrepararPedido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrepararPedido.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrepararPedido.ForeColor = System.Drawing.Color.Maroon
        Me.btnPrepararPedido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrepararPedido.Location = New System.Drawing.Point(721, 476)
        Me.btnPrepararPedido.Name = "btnPrepararPedido"
        Me.btnPrepararPedido.Size = New System.Drawing.Size(90, 40)
        Me.btnPrepararPedido.TabIndex = 264
        Me.btnPrepararPedido.Text = "&Preparar Pedido"
        Me.btnPrepararPedido.UseVisualStyleBackColor = False
        'btnRefer
        Me.btnRefer.BackColor = System.Drawing.Color.Transparent
        Me.btnRefer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnRefer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefer.ForeColor = System.Drawing.Color.Black
        Me.btnRefer.Image = Global.WeldaVex.My.Resources.Resources.attach
        Me.btnRefer.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRefer.Location = New System.Drawing.Point(599, 532)
        Me.btnRefer.Name = "btnRefer"
        Me.btnRefer.Size = New System.Drawing.Size(116, 40)
        Me.btnRefer.TabIndex = 265
        Me.btnRefer.Text = "&Acertar Referencia"
        Me.btnRefer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRefer.UseVisualStyleBackColor = False
        'btnImpPedido
        Me.btnImpPedido.BackColor = System.Drawing.Color.Transparent
        Me.btnImpPedido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnImpPedido.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImpPedido.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnImpPedido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImpPedido.Location = New System.Drawing.Point(913, 476)
        Me.btnImpPedido.Name = "btnImpPedido"
        Me.btnImpPedido.Size = New System.Drawing.Size(90, 40)
        Me.btnImpPedido.TabIndex = 267
        Me.btnImpPedido.Text = "&Pedido Impresso"
        Me.btnImpPedido.UseVisualStyleBackColor = False
        'btnDespPedido
        Me.btnDespPedido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnDespPedido.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDespPedido.ForeColor = System.Drawing.Color.BlueViolet
        Me.btnDespPedido.Image = Global.WeldaVex.My.Resources.Resources.car
        Me.btnDespPedido.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDespPedido.Location = New System.Drawing.Point(817, 522)
        Me.btnDespPedido.Name = "btnDespPedido"
        Me.btnDespPedido.Size = New System.Drawing.Size(90, 40)
        Me.btnDespPedido.TabIndex = 266
        Me.btnDespPedido.Text = "&Despachado"
        Me.btnDespPedido.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDespPedido.UseVisualStyleBackColor = True
        'btnPesqPed
        Me.btnPesqPed.BackgroundImage = Global.WeldaVex.My.Resources.Resources.Escala
        Me.btnPesqPed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPesqPed.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesqPed.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnPesqPed.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPesqPed.Location = New System.Drawing.Point(721, 522)
        Me.btnPesqPed.Name = "btnPesqPed"
        Me.btnPesqPed.Size = New System.Drawing.Size(90, 40)
        Me.btnPesqPed.TabIndex = 268
        Me.btnPesqPed.Text = "&Pesquisar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pedido"
        Me.btnPesqPed.UseVisualStyleBackColor = True
        'PedFranquias
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BackgroundImage = Global.WeldaVex.My.Resources.Resources.rain_icon
        Me.ClientSize = New System.Drawing.Size(1015, 770)
        Me.Controls.Add(Me.btnPesqPed)
        Me.Controls.Add(Me.btnImpPedido)
        Me.Controls.Add(Me.btnDespPedido)
        Me.Controls.Add(Me.btnRefer)
        Me.Controls.Add(Me.btnPrepararPedido)
        Me.Controls.Add(Me.btnCriarPedido)
        Me.Controls.Add(Me.btnCustoItem)
        Me.Controls.Add(Me.btnNFe)
        Me.Controls.Add(Me.btnCusto)
        Me.Controls.Add(Me.cmbFranquia)
        Me.Controls.Add(Me.btnSePedido)
        Me.Controls.Add(Me.lblIPFranquia)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnAtualiza)
        Me.Controls.Add(Me.btnEnvPed)
        Me.Controls.Add(Me.btnPedido)
        Me.Controls.Add(Me.btnAnexar)
        Me.Controls.Add(Me.btnCancItem)
        Me.Controls.Add(Me.btnAjuste)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtObservacao)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dtpDatFin)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.dtpDatIni)
        Me.Controls.Add(Me.btnConfRec)
        Me.Controls.Add(Me.btnSair)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PedFranquias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PedFranquias"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
