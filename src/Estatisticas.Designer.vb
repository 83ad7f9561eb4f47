Partial Class Estatisticas
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Estatisticas))
        Me.dtpData2 = New System.Windows.Forms.DateTimePicker
        Me.dtpData = New System.Windows.Forms.DateTimePicker
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.btnSair = New System.Windows.Forms.Button
        Me.dgvProdutos = New System.Windows.Forms.DataGridView
        Me.dgvRankFor = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.dgvELojas = New System.Windows.Forms.DataGridView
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
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.dgvEGeralCor = New System.Windows.Forms.DataGridView
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.dgvVendaG = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dgvEntradas = New System.Windows.Forms.DataGridView
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.dgvGDetPreco = New System.Windows.Forms.DataGridView
        Me.dgvGPreco = New System.Windows.Forms.DataGridView
        Me.picFoto = New System.Windows.Forms.PictureBox
        Me.cmbPesquisa = New System.Windows.Forms.ComboBox
        Me.txtProduto = New System.Windows.Forms.TextBox
        Me.btnPesquisar = New System.Windows.Forms.Button
        Me.btnAtualizar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblMedPec = New System.Windows.Forms.Label
        Me.lblMovPcDia = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblEstPara = New System.Windows.Forms.Label
        Me.btnExportar = New System.Windows.Forms.Button
        Me.chkUnidade = New System.Windows.Forms.CheckBox
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRankFor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgvELojas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvDetLoja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgvVenda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.dgvEGeralCor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvVendaG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvEntradas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgvGDetPreco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvGPreco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpData2
        '
        Me.dtpData2.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpData2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData2.Location = New System.Drawing.Point(518, 594)
        Me.dtpData2.Name = "dtpData2"
        Me.dtpData2.Size = New System.Drawing.Size(119, 23)
        Me.dtpData2.TabIndex = 104
        '
        'dtpData
        '
        Me.dtpData.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData.Location = New System.Drawing.Point(518, 559)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(119, 23)
        Me.dtpData.TabIndex = 102
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 681)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(983, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 105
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
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ForeColor = System.Drawing.Color.Black
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(871, 628)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(100, 45)
        Me.btnSair.TabIndex = 94
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'dgvProdutos
        '
        Me.dgvProdutos.AllowUserToAddRows = False
        Me.dgvProdutos.AllowUserToDeleteRows = False
        Me.dgvProdutos.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProdutos.Location = New System.Drawing.Point(123, 32)
        Me.dgvProdutos.Name = "dgvProdutos"
        Me.dgvProdutos.ReadOnly = True
        Me.dgvProdutos.RowHeadersVisible = False
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(848, 323)
        Me.dgvProdutos.TabIndex = 108
        '
        'dgvRankFor
        '
        Me.dgvRankFor.AllowUserToAddRows = False
        Me.dgvRankFor.AllowUserToDeleteRows = False
        Me.dgvRankFor.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvRankFor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRankFor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRankFor.Location = New System.Drawing.Point(518, 393)
        Me.dgvRankFor.Name = "dgvRankFor"
        Me.dgvRankFor.ReadOnly = True
        Me.dgvRankFor.RowHeadersVisible = False
        Me.dgvRankFor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRankFor.Size = New System.Drawing.Size(453, 154)
        Me.dgvRankFor.TabIndex = 109
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(120, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 14)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "Ranking de Produtos"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(515, 376)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 14)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "Ranking de Fornecedores"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Location = New System.Drawing.Point(12, 371)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(497, 306)
        Me.TabControl2.TabIndex = 118
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Silver
        Me.TabPage3.Controls.Add(Me.dgvELojas)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(489, 280)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Agrupado"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgvELojas
        '
        Me.dgvELojas.AllowUserToAddRows = False
        Me.dgvELojas.AllowUserToDeleteRows = False
        Me.dgvELojas.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvELojas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvELojas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvELojas.GridColor = System.Drawing.Color.Silver
        Me.dgvELojas.Location = New System.Drawing.Point(3, 3)
        Me.dgvELojas.Name = "dgvELojas"
        Me.dgvELojas.ReadOnly = True
        Me.dgvELojas.RowHeadersVisible = False
        Me.dgvELojas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvELojas.Size = New System.Drawing.Size(480, 271)
        Me.dgvELojas.TabIndex = 65
        '
        'TabPage4
        '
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
        Me.TabPage4.Size = New System.Drawing.Size(489, 280)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Estoque"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Maroon
        Me.Label26.Location = New System.Drawing.Point(428, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 13)
        Me.Label26.TabIndex = 79
        Me.Label26.Text = "TG"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Green
        Me.Label25.Location = New System.Drawing.Point(406, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(18, 13)
        Me.Label25.TabIndex = 78
        Me.Label25.Text = "TL"
        '
        'lblT10
        '
        Me.lblT10.AutoSize = True
        Me.lblT10.BackColor = System.Drawing.Color.Transparent
        Me.lblT10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT10.ForeColor = System.Drawing.Color.Black
        Me.lblT10.Location = New System.Drawing.Point(380, 8)
        Me.lblT10.Name = "lblT10"
        Me.lblT10.Size = New System.Drawing.Size(25, 13)
        Me.lblT10.TabIndex = 77
        Me.lblT10.Text = "***"
        '
        'lblT09
        '
        Me.lblT09.AutoSize = True
        Me.lblT09.BackColor = System.Drawing.Color.Transparent
        Me.lblT09.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT09.ForeColor = System.Drawing.Color.Black
        Me.lblT09.Location = New System.Drawing.Point(348, 8)
        Me.lblT09.Name = "lblT09"
        Me.lblT09.Size = New System.Drawing.Size(25, 13)
        Me.lblT09.TabIndex = 76
        Me.lblT09.Text = "***"
        '
        'lblT08
        '
        Me.lblT08.AutoSize = True
        Me.lblT08.BackColor = System.Drawing.Color.Transparent
        Me.lblT08.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT08.ForeColor = System.Drawing.Color.Black
        Me.lblT08.Location = New System.Drawing.Point(316, 8)
        Me.lblT08.Name = "lblT08"
        Me.lblT08.Size = New System.Drawing.Size(25, 13)
        Me.lblT08.TabIndex = 75
        Me.lblT08.Text = "***"
        '
        'lblT07
        '
        Me.lblT07.AutoSize = True
        Me.lblT07.BackColor = System.Drawing.Color.Transparent
        Me.lblT07.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT07.ForeColor = System.Drawing.Color.Black
        Me.lblT07.Location = New System.Drawing.Point(284, 8)
        Me.lblT07.Name = "lblT07"
        Me.lblT07.Size = New System.Drawing.Size(25, 13)
        Me.lblT07.TabIndex = 74
        Me.lblT07.Text = "***"
        '
        'lblT06
        '
        Me.lblT06.AutoSize = True
        Me.lblT06.BackColor = System.Drawing.Color.Transparent
        Me.lblT06.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT06.ForeColor = System.Drawing.Color.Black
        Me.lblT06.Location = New System.Drawing.Point(252, 8)
        Me.lblT06.Name = "lblT06"
        Me.lblT06.Size = New System.Drawing.Size(25, 13)
        Me.lblT06.TabIndex = 73
        Me.lblT06.Text = "***"
        '
        'lblT05
        '
        Me.lblT05.AutoSize = True
        Me.lblT05.BackColor = System.Drawing.Color.Transparent
        Me.lblT05.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT05.ForeColor = System.Drawing.Color.Black
        Me.lblT05.Location = New System.Drawing.Point(220, 8)
        Me.lblT05.Name = "lblT05"
        Me.lblT05.Size = New System.Drawing.Size(25, 13)
        Me.lblT05.TabIndex = 72
        Me.lblT05.Text = "***"
        '
        'lblT04
        '
        Me.lblT04.AutoSize = True
        Me.lblT04.BackColor = System.Drawing.Color.Transparent
        Me.lblT04.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT04.ForeColor = System.Drawing.Color.Black
        Me.lblT04.Location = New System.Drawing.Point(188, 8)
        Me.lblT04.Name = "lblT04"
        Me.lblT04.Size = New System.Drawing.Size(25, 13)
        Me.lblT04.TabIndex = 71
        Me.lblT04.Text = "***"
        '
        'lblT03
        '
        Me.lblT03.AutoSize = True
        Me.lblT03.BackColor = System.Drawing.Color.Transparent
        Me.lblT03.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT03.ForeColor = System.Drawing.Color.Black
        Me.lblT03.Location = New System.Drawing.Point(156, 8)
        Me.lblT03.Name = "lblT03"
        Me.lblT03.Size = New System.Drawing.Size(25, 13)
        Me.lblT03.TabIndex = 70
        Me.lblT03.Text = "***"
        '
        'lblT02
        '
        Me.lblT02.AutoSize = True
        Me.lblT02.BackColor = System.Drawing.Color.Transparent
        Me.lblT02.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT02.ForeColor = System.Drawing.Color.Black
        Me.lblT02.Location = New System.Drawing.Point(124, 8)
        Me.lblT02.Name = "lblT02"
        Me.lblT02.Size = New System.Drawing.Size(25, 13)
        Me.lblT02.TabIndex = 69
        Me.lblT02.Text = "***"
        '
        'lblT01
        '
        Me.lblT01.AutoSize = True
        Me.lblT01.BackColor = System.Drawing.Color.Transparent
        Me.lblT01.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT01.ForeColor = System.Drawing.Color.Black
        Me.lblT01.Location = New System.Drawing.Point(92, 8)
        Me.lblT01.Name = "lblT01"
        Me.lblT01.Size = New System.Drawing.Size(25, 13)
        Me.lblT01.TabIndex = 68
        Me.lblT01.Text = "***"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "Cor(es)"
        '
        'dgvDetLoja
        '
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
        Me.dgvDetLoja.Size = New System.Drawing.Size(478, 247)
        Me.dgvDetLoja.TabIndex = 66
        '
        'TabPage5
        '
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
        Me.TabPage5.Size = New System.Drawing.Size(489, 280)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Vendas"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Green
        Me.Label27.Location = New System.Drawing.Point(447, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(18, 13)
        Me.Label27.TabIndex = 92
        Me.Label27.Text = "TL"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(74, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 90
        Me.Label16.Text = "Ult Entr"
        '
        'lblT20
        '
        Me.lblT20.AutoSize = True
        Me.lblT20.BackColor = System.Drawing.Color.Transparent
        Me.lblT20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT20.ForeColor = System.Drawing.Color.Black
        Me.lblT20.Location = New System.Drawing.Point(420, 5)
        Me.lblT20.Name = "lblT20"
        Me.lblT20.Size = New System.Drawing.Size(25, 13)
        Me.lblT20.TabIndex = 89
        Me.lblT20.Text = "***"
        '
        'lblT19
        '
        Me.lblT19.AutoSize = True
        Me.lblT19.BackColor = System.Drawing.Color.Transparent
        Me.lblT19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT19.ForeColor = System.Drawing.Color.Black
        Me.lblT19.Location = New System.Drawing.Point(389, 5)
        Me.lblT19.Name = "lblT19"
        Me.lblT19.Size = New System.Drawing.Size(25, 13)
        Me.lblT19.TabIndex = 88
        Me.lblT19.Text = "***"
        '
        'lblT18
        '
        Me.lblT18.AutoSize = True
        Me.lblT18.BackColor = System.Drawing.Color.Transparent
        Me.lblT18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT18.ForeColor = System.Drawing.Color.Black
        Me.lblT18.Location = New System.Drawing.Point(358, 5)
        Me.lblT18.Name = "lblT18"
        Me.lblT18.Size = New System.Drawing.Size(25, 13)
        Me.lblT18.TabIndex = 87
        Me.lblT18.Text = "***"
        '
        'lblT17
        '
        Me.lblT17.AutoSize = True
        Me.lblT17.BackColor = System.Drawing.Color.Transparent
        Me.lblT17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT17.ForeColor = System.Drawing.Color.Black
        Me.lblT17.Location = New System.Drawing.Point(327, 5)
        Me.lblT17.Name = "lblT17"
        Me.lblT17.Size = New System.Drawing.Size(25, 13)
        Me.lblT17.TabIndex = 86
        Me.lblT17.Text = "***"
        '
        'lblT16
        '
        Me.lblT16.AutoSize = True
        Me.lblT16.BackColor = System.Drawing.Color.Transparent
        Me.lblT16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT16.ForeColor = System.Drawing.Color.Black
        Me.lblT16.Location = New System.Drawing.Point(296, 5)
        Me.lblT16.Name = "lblT16"
        Me.lblT16.Size = New System.Drawing.Size(25, 13)
        Me.lblT16.TabIndex = 85
        Me.lblT16.Text = "***"
        '
        'lblT15
        '
        Me.lblT15.AutoSize = True
        Me.lblT15.BackColor = System.Drawing.Color.Transparent
        Me.lblT15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT15.ForeColor = System.Drawing.Color.Black
        Me.lblT15.Location = New System.Drawing.Point(265, 5)
        Me.lblT15.Name = "lblT15"
        Me.lblT15.Size = New System.Drawing.Size(25, 13)
        Me.lblT15.TabIndex = 84
        Me.lblT15.Text = "***"
        '
        'lblT14
        '
        Me.lblT14.AutoSize = True
        Me.lblT14.BackColor = System.Drawing.Color.Transparent
        Me.lblT14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT14.ForeColor = System.Drawing.Color.Black
        Me.lblT14.Location = New System.Drawing.Point(234, 5)
        Me.lblT14.Name = "lblT14"
        Me.lblT14.Size = New System.Drawing.Size(25, 13)
        Me.lblT14.TabIndex = 83
        Me.lblT14.Text = "***"
        '
        'lblT13
        '
        Me.lblT13.AutoSize = True
        Me.lblT13.BackColor = System.Drawing.Color.Transparent
        Me.lblT13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT13.ForeColor = System.Drawing.Color.Black
        Me.lblT13.Location = New System.Drawing.Point(203, 5)
        Me.lblT13.Name = "lblT13"
        Me.lblT13.Size = New System.Drawing.Size(25, 13)
        Me.lblT13.TabIndex = 82
        Me.lblT13.Text = "***"
        '
        'lblT12
        '
        Me.lblT12.AutoSize = True
        Me.lblT12.BackColor = System.Drawing.Color.Transparent
        Me.lblT12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT12.ForeColor = System.Drawing.Color.Black
        Me.lblT12.Location = New System.Drawing.Point(172, 5)
        Me.lblT12.Name = "lblT12"
        Me.lblT12.Size = New System.Drawing.Size(25, 13)
        Me.lblT12.TabIndex = 81
        Me.lblT12.Text = "***"
        '
        'lblT11
        '
        Me.lblT11.AutoSize = True
        Me.lblT11.BackColor = System.Drawing.Color.Transparent
        Me.lblT11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT11.ForeColor = System.Drawing.Color.Black
        Me.lblT11.Location = New System.Drawing.Point(141, 5)
        Me.lblT11.Name = "lblT11"
        Me.lblT11.Size = New System.Drawing.Size(25, 13)
        Me.lblT11.TabIndex = 80
        Me.lblT11.Text = "***"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(6, 5)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 13)
        Me.Label32.TabIndex = 79
        Me.Label32.Text = "Cor(es)"
        '
        'dgvVenda
        '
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
        Me.dgvVenda.Size = New System.Drawing.Size(481, 253)
        Me.dgvVenda.TabIndex = 78
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label3)
        Me.TabPage7.Controls.Add(Me.dgvEGeralCor)
        Me.TabPage7.Controls.Add(Me.Label35)
        Me.TabPage7.Controls.Add(Me.Label37)
        Me.TabPage7.Controls.Add(Me.Label38)
        Me.TabPage7.Controls.Add(Me.Label39)
        Me.TabPage7.Controls.Add(Me.Label40)
        Me.TabPage7.Controls.Add(Me.Label41)
        Me.TabPage7.Controls.Add(Me.Label42)
        Me.TabPage7.Controls.Add(Me.Label43)
        Me.TabPage7.Controls.Add(Me.Label44)
        Me.TabPage7.Controls.Add(Me.Label45)
        Me.TabPage7.Controls.Add(Me.Label46)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(489, 280)
        Me.TabPage7.TabIndex = 4
        Me.TabPage7.Text = "Est. Geral"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(432, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "TG"
        '
        'dgvEGeralCor
        '
        Me.dgvEGeralCor.AllowUserToAddRows = False
        Me.dgvEGeralCor.AllowUserToDeleteRows = False
        Me.dgvEGeralCor.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvEGeralCor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvEGeralCor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEGeralCor.ColumnHeadersVisible = False
        Me.dgvEGeralCor.GridColor = System.Drawing.Color.Silver
        Me.dgvEGeralCor.Location = New System.Drawing.Point(4, 27)
        Me.dgvEGeralCor.Name = "dgvEGeralCor"
        Me.dgvEGeralCor.ReadOnly = True
        Me.dgvEGeralCor.RowHeadersVisible = False
        Me.dgvEGeralCor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEGeralCor.Size = New System.Drawing.Size(482, 247)
        Me.dgvEGeralCor.TabIndex = 93
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(401, 5)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(25, 13)
        Me.Label35.TabIndex = 90
        Me.Label35.Text = "***"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(370, 5)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(25, 13)
        Me.Label37.TabIndex = 89
        Me.Label37.Text = "***"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(339, 5)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(25, 13)
        Me.Label38.TabIndex = 88
        Me.Label38.Text = "***"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(308, 5)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(25, 13)
        Me.Label39.TabIndex = 87
        Me.Label39.Text = "***"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(277, 5)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(25, 13)
        Me.Label40.TabIndex = 86
        Me.Label40.Text = "***"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(246, 5)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(25, 13)
        Me.Label41.TabIndex = 85
        Me.Label41.Text = "***"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(215, 5)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(25, 13)
        Me.Label42.TabIndex = 84
        Me.Label42.Text = "***"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(184, 5)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(25, 13)
        Me.Label43.TabIndex = 83
        Me.Label43.Text = "***"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(153, 5)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(25, 13)
        Me.Label44.TabIndex = 82
        Me.Label44.Text = "***"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(122, 5)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(25, 13)
        Me.Label45.TabIndex = 81
        Me.Label45.Text = "***"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(3, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(43, 13)
        Me.Label46.TabIndex = 80
        Me.Label46.Text = "Cor(es)"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.dgvVendaG)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(489, 280)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "Venda Geral"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(450, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "TG"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(73, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "Ult Entr"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(419, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 104
        Me.Label9.Text = "***"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(388, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 13)
        Me.Label10.TabIndex = 103
        Me.Label10.Text = "***"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(357, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 102
        Me.Label11.Text = "***"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(326, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 101
        Me.Label12.Text = "***"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(295, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 100
        Me.Label13.Text = "***"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(264, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 13)
        Me.Label14.TabIndex = 99
        Me.Label14.Text = "***"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(233, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 13)
        Me.Label15.TabIndex = 98
        Me.Label15.Text = "***"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(202, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 97
        Me.Label17.Text = "***"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(171, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 13)
        Me.Label18.TabIndex = 96
        Me.Label18.Text = "***"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(140, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 13)
        Me.Label19.TabIndex = 95
        Me.Label19.Text = "***"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(5, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 94
        Me.Label20.Text = "Cor(es)"
        '
        'dgvVendaG
        '
        Me.dgvVendaG.AllowUserToAddRows = False
        Me.dgvVendaG.AllowUserToDeleteRows = False
        Me.dgvVendaG.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvVendaG.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvVendaG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVendaG.ColumnHeadersVisible = False
        Me.dgvVendaG.GridColor = System.Drawing.Color.Silver
        Me.dgvVendaG.Location = New System.Drawing.Point(4, 23)
        Me.dgvVendaG.Name = "dgvVendaG"
        Me.dgvVendaG.ReadOnly = True
        Me.dgvVendaG.RowHeadersVisible = False
        Me.dgvVendaG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvVendaG.Size = New System.Drawing.Size(481, 253)
        Me.dgvVendaG.TabIndex = 93
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvEntradas)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(489, 280)
        Me.TabPage2.TabIndex = 6
        Me.TabPage2.Text = "Prev. Recebimentos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvEntradas
        '
        Me.dgvEntradas.AllowUserToAddRows = False
        Me.dgvEntradas.AllowUserToDeleteRows = False
        Me.dgvEntradas.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvEntradas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvEntradas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEntradas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEntradas.Location = New System.Drawing.Point(0, 0)
        Me.dgvEntradas.Name = "dgvEntradas"
        Me.dgvEntradas.ReadOnly = True
        Me.dgvEntradas.RowHeadersVisible = False
        Me.dgvEntradas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEntradas.Size = New System.Drawing.Size(489, 280)
        Me.dgvEntradas.TabIndex = 117
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.dgvGDetPreco)
        Me.TabPage6.Controls.Add(Me.dgvGPreco)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(489, 280)
        Me.TabPage6.TabIndex = 7
        Me.TabPage6.Text = "Preços"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'dgvGDetPreco
        '
        Me.dgvGDetPreco.AllowUserToAddRows = False
        Me.dgvGDetPreco.AllowUserToDeleteRows = False
        Me.dgvGDetPreco.BackgroundColor = System.Drawing.Color.MistyRose
        Me.dgvGDetPreco.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvGDetPreco.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGDetPreco.Location = New System.Drawing.Point(154, 3)
        Me.dgvGDetPreco.Name = "dgvGDetPreco"
        Me.dgvGDetPreco.ReadOnly = True
        Me.dgvGDetPreco.RowHeadersVisible = False
        Me.dgvGDetPreco.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvGDetPreco.Size = New System.Drawing.Size(332, 272)
        Me.dgvGDetPreco.TabIndex = 111
        '
        'dgvGPreco
        '
        Me.dgvGPreco.AllowUserToAddRows = False
        Me.dgvGPreco.AllowUserToDeleteRows = False
        Me.dgvGPreco.BackgroundColor = System.Drawing.Color.RosyBrown
        Me.dgvGPreco.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvGPreco.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGPreco.Location = New System.Drawing.Point(3, 3)
        Me.dgvGPreco.Name = "dgvGPreco"
        Me.dgvGPreco.ReadOnly = True
        Me.dgvGPreco.RowHeadersVisible = False
        Me.dgvGPreco.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvGPreco.Size = New System.Drawing.Size(145, 272)
        Me.dgvGPreco.TabIndex = 110
        '
        'picFoto
        '
        Me.picFoto.BackColor = System.Drawing.Color.Transparent
        Me.picFoto.Location = New System.Drawing.Point(12, 32)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(105, 138)
        Me.picFoto.TabIndex = 119
        Me.picFoto.TabStop = False
        '
        'cmbPesquisa
        '
        Me.cmbPesquisa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPesquisa.FormattingEnabled = True
        Me.cmbPesquisa.Items.AddRange(New Object() {"Localizar BARRAS", "Localizar REFERÊNCIA"})
        Me.cmbPesquisa.Location = New System.Drawing.Point(665, 561)
        Me.cmbPesquisa.Name = "cmbPesquisa"
        Me.cmbPesquisa.Size = New System.Drawing.Size(153, 21)
        Me.cmbPesquisa.TabIndex = 120
        '
        'txtProduto
        '
        Me.txtProduto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProduto.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduto.Location = New System.Drawing.Point(665, 594)
        Me.txtProduto.MaxLength = 20
        Me.txtProduto.Name = "txtProduto"
        Me.txtProduto.Size = New System.Drawing.Size(153, 23)
        Me.txtProduto.TabIndex = 121
        '
        'btnPesquisar
        '
        Me.btnPesquisar.BackColor = System.Drawing.Color.Transparent
        Me.btnPesquisar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPesquisar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisar.ForeColor = System.Drawing.Color.Black
        Me.btnPesquisar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPesquisar.Location = New System.Drawing.Point(633, 628)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(100, 45)
        Me.btnPesquisar.TabIndex = 122
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnAtualizar
        '
        Me.btnAtualizar.BackColor = System.Drawing.Color.Transparent
        Me.btnAtualizar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAtualizar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtualizar.ForeColor = System.Drawing.Color.Black
        Me.btnAtualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAtualizar.Location = New System.Drawing.Point(527, 628)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(100, 45)
        Me.btnAtualizar.TabIndex = 123
        Me.btnAtualizar.Text = "&Atualizar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Estatísticas"
        Me.btnAtualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAtualizar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(502, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 16)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = ".."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 14)
        Me.Label5.TabIndex = 125
        Me.Label5.Text = "Qtd Méd Vend."
        '
        'lblMedPec
        '
        Me.lblMedPec.AutoSize = True
        Me.lblMedPec.BackColor = System.Drawing.Color.Transparent
        Me.lblMedPec.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMedPec.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMedPec.Location = New System.Drawing.Point(28, 227)
        Me.lblMedPec.Name = "lblMedPec"
        Me.lblMedPec.Size = New System.Drawing.Size(19, 19)
        Me.lblMedPec.TabIndex = 126
        Me.lblMedPec.Text = ".."
        '
        'lblMovPcDia
        '
        Me.lblMovPcDia.AutoSize = True
        Me.lblMovPcDia.BackColor = System.Drawing.Color.Transparent
        Me.lblMovPcDia.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMovPcDia.ForeColor = System.Drawing.Color.Black
        Me.lblMovPcDia.Location = New System.Drawing.Point(28, 321)
        Me.lblMovPcDia.Name = "lblMovPcDia"
        Me.lblMovPcDia.Size = New System.Drawing.Size(40, 23)
        Me.lblMovPcDia.TabIndex = 128
        Me.lblMovPcDia.Text = "0.0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Maroon
        Me.Label22.Location = New System.Drawing.Point(9, 290)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(109, 14)
        Me.Label22.TabIndex = 127
        Me.Label22.Text = "Média Pç Fornec."
        '
        'lblEstPara
        '
        Me.lblEstPara.AutoSize = True
        Me.lblEstPara.BackColor = System.Drawing.Color.Transparent
        Me.lblEstPara.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstPara.ForeColor = System.Drawing.Color.Blue
        Me.lblEstPara.Location = New System.Drawing.Point(727, 376)
        Me.lblEstPara.Name = "lblEstPara"
        Me.lblEstPara.Size = New System.Drawing.Size(15, 14)
        Me.lblEstPara.TabIndex = 129
        Me.lblEstPara.Text = ".."
        '
        'btnExportar
        '
        Me.btnExportar.BackColor = System.Drawing.Color.Transparent
        Me.btnExportar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExportar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportar.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnExportar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportar.Location = New System.Drawing.Point(739, 628)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(100, 45)
        Me.btnExportar.TabIndex = 130
        Me.btnExportar.Text = "&Exportar Excel"
        Me.btnExportar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExportar.UseVisualStyleBackColor = False
        Me.btnExportar.Visible = False
        '
        'chkUnidade
        '
        Me.chkUnidade.AutoSize = True
        Me.chkUnidade.Location = New System.Drawing.Point(839, 598)
        Me.chkUnidade.Name = "chkUnidade"
        Me.chkUnidade.Size = New System.Drawing.Size(132, 17)
        Me.chkUnidade.TabIndex = 131
        Me.chkUnidade.Text = "Estatísitca da Unidade"
        Me.chkUnidade.UseVisualStyleBackColor = True
        '
        'Estatisticas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(983, 704)
        Me.Controls.Add(Me.chkUnidade)
        Me.Controls.Add(Me.btnExportar)
        Me.Controls.Add(Me.lblEstPara)
        Me.Controls.Add(Me.lblMovPcDia)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.lblMedPec)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAtualizar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.txtProduto)
        Me.Controls.Add(Me.cmbPesquisa)
        Me.Controls.Add(Me.picFoto)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvRankFor)
        Me.Controls.Add(Me.dgvProdutos)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.dtpData2)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.dtpData)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Estatisticas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estatisticas de Movimentação"
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRankFor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgvELojas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.dgvDetLoja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dgvVenda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.dgvEGeralCor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgvVendaG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvEntradas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.dgvGDetPreco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvGPreco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
