<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Balanco
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Balanco))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblCusto = New System.Windows.Forms.Label()
        Me.lblVendas = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbCusto = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblDif = New System.Windows.Forms.Label()
        Me.lblBalanco = New System.Windows.Forms.Label()
        Me.lblEstoque = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.cmbOrigem = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgv2 = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgv3 = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgv4 = New System.Windows.Forms.DataGridView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txtCodIgnorado = New System.Windows.Forms.TextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.dgvNCol = New System.Windows.Forms.DataGridView()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.dgvNovoEstoque = New System.Windows.Forms.DataGridView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.dgvDif = New System.Windows.Forms.DataGridView()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.btnNovColeta = New System.Windows.Forms.Button()
        Me.btnImpDet = New System.Windows.Forms.Button()
        Me.btnColetar = New System.Windows.Forms.Button()
        Me.btnConfirma = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgv3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgv4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.dgvNCol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.dgvNovoEstoque, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgvDif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblCusto)
        Me.GroupBox1.Controls.Add(Me.lblVendas)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cbCusto)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lblDif)
        Me.GroupBox1.Controls.Add(Me.lblBalanco)
        Me.GroupBox1.Controls.Add(Me.lblEstoque)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpData)
        Me.GroupBox1.Controls.Add(Me.cmbOrigem)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(559, 234)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Balanço"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Sienna
        Me.Label10.Location = New System.Drawing.Point(299, 205)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 19)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Barras Válidos.."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label9.Location = New System.Drawing.Point(6, 205)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 19)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Coletados.."
        '
        'lblCusto
        '
        Me.lblCusto.AutoSize = True
        Me.lblCusto.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCusto.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblCusto.Location = New System.Drawing.Point(427, 154)
        Me.lblCusto.Name = "lblCusto"
        Me.lblCusto.Size = New System.Drawing.Size(19, 19)
        Me.lblCusto.TabIndex = 37
        Me.lblCusto.Text = "0"
        '
        'lblVendas
        '
        Me.lblVendas.AutoSize = True
        Me.lblVendas.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendas.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblVendas.Location = New System.Drawing.Point(254, 155)
        Me.lblVendas.Name = "lblVendas"
        Me.lblVendas.Size = New System.Drawing.Size(19, 19)
        Me.lblVendas.TabIndex = 36
        Me.lblVendas.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(366, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 17)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "$ Custo:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(192, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 17)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "$ Venda:"
        '
        'cbCusto
        '
        Me.cbCusto.AutoSize = True
        Me.cbCusto.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCusto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbCusto.Location = New System.Drawing.Point(9, 152)
        Me.cbCusto.Name = "cbCusto"
        Me.cbCusto.Size = New System.Drawing.Size(158, 27)
        Me.cbCusto.TabIndex = 33
        Me.cbCusto.Text = "Imprimir # Custo"
        Me.cbCusto.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(152, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Mensagem..."
        '
        'lblDif
        '
        Me.lblDif.AutoSize = True
        Me.lblDif.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDif.ForeColor = System.Drawing.Color.Maroon
        Me.lblDif.Location = New System.Drawing.Point(258, 112)
        Me.lblDif.Name = "lblDif"
        Me.lblDif.Size = New System.Drawing.Size(20, 23)
        Me.lblDif.TabIndex = 13
        Me.lblDif.Text = "0"
        '
        'lblBalanco
        '
        Me.lblBalanco.AutoSize = True
        Me.lblBalanco.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalanco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBalanco.Location = New System.Drawing.Point(79, 112)
        Me.lblBalanco.Name = "lblBalanco"
        Me.lblBalanco.Size = New System.Drawing.Size(20, 23)
        Me.lblBalanco.TabIndex = 12
        Me.lblBalanco.Text = "0"
        '
        'lblEstoque
        '
        Me.lblEstoque.AutoSize = True
        Me.lblEstoque.BackColor = System.Drawing.Color.Transparent
        Me.lblEstoque.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstoque.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblEstoque.Location = New System.Drawing.Point(79, 68)
        Me.lblEstoque.Name = "lblEstoque"
        Me.lblEstoque.Size = New System.Drawing.Size(20, 23)
        Me.lblEstoque.TabIndex = 11
        Me.lblEstoque.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(168, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 17)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Diferença:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Balanço:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Estoque:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Data:"
        '
        'dtpData
        '
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData.Location = New System.Drawing.Point(83, 30)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(130, 24)
        Me.dtpData.TabIndex = 6
        '
        'cmbOrigem
        '
        Me.cmbOrigem.BackColor = System.Drawing.SystemColors.Info
        Me.cmbOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigem.FormattingEnabled = True
        Me.cmbOrigem.Location = New System.Drawing.Point(312, 31)
        Me.cmbOrigem.Name = "cmbOrigem"
        Me.cmbOrigem.Size = New System.Drawing.Size(228, 25)
        Me.cmbOrigem.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(242, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Unidade:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 268)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(718, 334)
        Me.TabControl1.TabIndex = 33
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgv)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(710, 308)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Familias"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(3, 3)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(704, 302)
        Me.dgv.TabIndex = 29
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgv2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(710, 308)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Detalhado"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgv2
        '
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        Me.dgv2.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv2.Location = New System.Drawing.Point(3, 3)
        Me.dgv2.Name = "dgv2"
        Me.dgv2.ReadOnly = True
        Me.dgv2.RowHeadersVisible = False
        Me.dgv2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv2.Size = New System.Drawing.Size(704, 302)
        Me.dgv2.TabIndex = 30
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgv3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(710, 308)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Diferença"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgv3
        '
        Me.dgv3.AllowUserToAddRows = False
        Me.dgv3.AllowUserToDeleteRows = False
        Me.dgv3.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv3.Location = New System.Drawing.Point(0, 0)
        Me.dgv3.Name = "dgv3"
        Me.dgv3.ReadOnly = True
        Me.dgv3.RowHeadersVisible = False
        Me.dgv3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv3.Size = New System.Drawing.Size(710, 308)
        Me.dgv3.TabIndex = 30
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgv4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(710, 308)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Detalhado Resumido"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgv4
        '
        Me.dgv4.AllowUserToAddRows = False
        Me.dgv4.AllowUserToDeleteRows = False
        Me.dgv4.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv4.Location = New System.Drawing.Point(0, 0)
        Me.dgv4.Name = "dgv4"
        Me.dgv4.ReadOnly = True
        Me.dgv4.RowHeadersVisible = False
        Me.dgv4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv4.Size = New System.Drawing.Size(710, 308)
        Me.dgv4.TabIndex = 31
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.txtCodIgnorado)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(710, 308)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Codigo Ignorados"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'txtCodIgnorado
        '
        Me.txtCodIgnorado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCodIgnorado.Location = New System.Drawing.Point(0, 0)
        Me.txtCodIgnorado.Multiline = True
        Me.txtCodIgnorado.Name = "txtCodIgnorado"
        Me.txtCodIgnorado.Size = New System.Drawing.Size(710, 308)
        Me.txtCodIgnorado.TabIndex = 0
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.dgvNCol)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(710, 308)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Nova Coleta"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'dgvNCol
        '
        Me.dgvNCol.AllowUserToAddRows = False
        Me.dgvNCol.AllowUserToDeleteRows = False
        Me.dgvNCol.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvNCol.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvNCol.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNCol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvNCol.Location = New System.Drawing.Point(0, 0)
        Me.dgvNCol.Name = "dgvNCol"
        Me.dgvNCol.ReadOnly = True
        Me.dgvNCol.RowHeadersVisible = False
        Me.dgvNCol.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvNCol.Size = New System.Drawing.Size(710, 308)
        Me.dgvNCol.TabIndex = 30
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.dgvNovoEstoque)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(710, 308)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Estoque"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'dgvNovoEstoque
        '
        Me.dgvNovoEstoque.AllowUserToAddRows = False
        Me.dgvNovoEstoque.AllowUserToDeleteRows = False
        Me.dgvNovoEstoque.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvNovoEstoque.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvNovoEstoque.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNovoEstoque.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvNovoEstoque.Location = New System.Drawing.Point(0, 0)
        Me.dgvNovoEstoque.Name = "dgvNovoEstoque"
        Me.dgvNovoEstoque.ReadOnly = True
        Me.dgvNovoEstoque.RowHeadersVisible = False
        Me.dgvNovoEstoque.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvNovoEstoque.Size = New System.Drawing.Size(710, 308)
        Me.dgvNovoEstoque.TabIndex = 30
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.dgvDif)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(710, 308)
        Me.TabPage6.TabIndex = 9
        Me.TabPage6.Text = "TabDiferença"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'dgvDif
        '
        Me.dgvDif.AllowUserToAddRows = False
        Me.dgvDif.AllowUserToDeleteRows = False
        Me.dgvDif.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvDif.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDif.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDif.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDif.Location = New System.Drawing.Point(0, 0)
        Me.dgvDif.Name = "dgvDif"
        Me.dgvDif.ReadOnly = True
        Me.dgvDif.RowHeadersVisible = False
        Me.dgvDif.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDif.Size = New System.Drawing.Size(710, 308)
        Me.dgvDif.TabIndex = 31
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
        'btnNovColeta
        '
        Me.btnNovColeta.BackColor = System.Drawing.Color.Transparent
        Me.btnNovColeta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNovColeta.Enabled = False
        Me.btnNovColeta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovColeta.ForeColor = System.Drawing.Color.Green
        Me.btnNovColeta.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnNovColeta.Location = New System.Drawing.Point(600, 53)
        Me.btnNovColeta.Name = "btnNovColeta"
        Me.btnNovColeta.Size = New System.Drawing.Size(130, 40)
        Me.btnNovColeta.TabIndex = 36
        Me.btnNovColeta.Text = "&Novo Processo"
        Me.btnNovColeta.UseVisualStyleBackColor = False
        '
        'btnImpDet
        '
        Me.btnImpDet.BackColor = System.Drawing.Color.Transparent
        Me.btnImpDet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnImpDet.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImpDet.Location = New System.Drawing.Point(600, 176)
        Me.btnImpDet.Name = "btnImpDet"
        Me.btnImpDet.Size = New System.Drawing.Size(130, 40)
        Me.btnImpDet.TabIndex = 35
        Me.btnImpDet.Text = "&Detalhado"
        Me.btnImpDet.UseVisualStyleBackColor = False
        '
        'btnColetar
        '
        Me.btnColetar.BackColor = System.Drawing.Color.Transparent
        Me.btnColetar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnColetar.Enabled = False
        Me.btnColetar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColetar.ForeColor = System.Drawing.Color.Blue
        Me.btnColetar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColetar.Location = New System.Drawing.Point(600, 12)
        Me.btnColetar.Name = "btnColetar"
        Me.btnColetar.Size = New System.Drawing.Size(130, 40)
        Me.btnColetar.TabIndex = 32
        Me.btnColetar.Text = "&Processar Balanço"
        Me.btnColetar.UseVisualStyleBackColor = False
        '
        'btnConfirma
        '
        Me.btnConfirma.BackColor = System.Drawing.Color.Transparent
        Me.btnConfirma.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnConfirma.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirma.ForeColor = System.Drawing.Color.Maroon
        Me.btnConfirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirma.Location = New System.Drawing.Point(600, 94)
        Me.btnConfirma.Name = "btnConfirma"
        Me.btnConfirma.Size = New System.Drawing.Size(130, 40)
        Me.btnConfirma.TabIndex = 31
        Me.btnConfirma.Text = "&Confirmar Balanço"
        Me.btnConfirma.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.BackColor = System.Drawing.Color.Transparent
        Me.btnImprimir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnImprimir.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(600, 135)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(130, 40)
        Me.btnImprimir.TabIndex = 30
        Me.btnImprimir.Text = "&Resumo"
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.BackgroundImage = My.Resources.Resources.door_in
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(600, 217)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(130, 40)
        Me.btnSair.TabIndex = 29
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'Balanco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(749, 614)
        Me.Controls.Add(Me.btnNovColeta)
        Me.Controls.Add(Me.btnImpDet)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnColetar)
        Me.Controls.Add(Me.btnConfirma)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Balanco"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Balanco de Estoque"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgv3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgv4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.dgvNCol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.dgvNovoEstoque, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.dgvDif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbOrigem As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnConfirma As System.Windows.Forms.Button
    Friend WithEvents btnColetar As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgv2 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dgv3 As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblDif As System.Windows.Forms.Label
    Friend WithEvents lblBalanco As System.Windows.Forms.Label
    Friend WithEvents lblEstoque As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents btnImpDet As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents dgv4 As System.Windows.Forms.DataGridView
    Friend WithEvents btnNovColeta As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents txtCodIgnorado As System.Windows.Forms.TextBox
    Friend WithEvents cbCusto As System.Windows.Forms.CheckBox
    Friend WithEvents lblCusto As System.Windows.Forms.Label
    Friend WithEvents lblVendas As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents dgvNCol As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents dgvNovoEstoque As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents dgvDif As System.Windows.Forms.DataGridView
End Class
