<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FecCaixa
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbEmpresa = New System.Windows.Forms.ComboBox()
        Me.dtpIni = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnIncVal = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgv6 = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btnCredito = New System.Windows.Forms.Button()
        Me.dgv7 = New System.Windows.Forms.DataGridView()
        Me.lblTotCx = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgv2 = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dgv5 = New System.Windows.Forms.DataGridView()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.dtpData2 = New System.Windows.Forms.DateTimePicker()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lblTotVendedor = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dgv4 = New System.Windows.Forms.DataGridView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.dgv8 = New System.Windows.Forms.DataGridView()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.dgv10 = New System.Windows.Forms.DataGridView()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.dgv3 = New System.Windows.Forms.DataGridView()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.dgv9 = New System.Windows.Forms.DataGridView()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.dgvPA = New System.Windows.Forms.DataGridView()
        Me.lblTotLoj = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTotCxF = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgv6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgv7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgv5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgv4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgv8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.dgv10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgv3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.dgv9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.dgvPA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dt. Inicial:"
        '
        'cmbEmpresa
        '
        Me.cmbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmpresa.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmpresa.FormattingEnabled = True
        Me.cmbEmpresa.Location = New System.Drawing.Point(407, 12)
        Me.cmbEmpresa.Name = "cmbEmpresa"
        Me.cmbEmpresa.Size = New System.Drawing.Size(321, 25)
        Me.cmbEmpresa.TabIndex = 52
        '
        'dtpIni
        '
        Me.dtpIni.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpIni.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpIni.Location = New System.Drawing.Point(89, 11)
        Me.dtpIni.Name = "dtpIni"
        Me.dtpIni.Size = New System.Drawing.Size(133, 26)
        Me.dtpIni.TabIndex = 53
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.lblTotCxF)
        Me.GroupBox1.Controls.Add(Me.btnIncVal)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.lblTotCx)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dgv2)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 476)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fechamento"
        '
        'btnIncVal
        '
        Me.btnIncVal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnIncVal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnIncVal.Location = New System.Drawing.Point(360, 263)
        Me.btnIncVal.Name = "btnIncVal"
        Me.btnIncVal.Size = New System.Drawing.Size(106, 37)
        Me.btnIncVal.TabIndex = 9
        Me.btnIncVal.Text = "Incluir F Pgto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "no Caixa"
        Me.btnIncVal.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(9, 19)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(465, 238)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgv)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(457, 211)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Caixa"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(3, 3)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(451, 205)
        Me.dgv.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgv6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(457, 211)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Detalhado"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgv6
        '
        Me.dgv6.AllowUserToAddRows = False
        Me.dgv6.AllowUserToDeleteRows = False
        Me.dgv6.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv6.Location = New System.Drawing.Point(3, 3)
        Me.dgv6.Name = "dgv6"
        Me.dgv6.ReadOnly = True
        Me.dgv6.RowHeadersVisible = False
        Me.dgv6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv6.Size = New System.Drawing.Size(451, 205)
        Me.dgv6.TabIndex = 3
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnCredito)
        Me.TabPage3.Controls.Add(Me.dgv7)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(457, 211)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Resumo Forma"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnCredito
        '
        Me.btnCredito.BackColor = System.Drawing.Color.MintCream
        Me.btnCredito.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCredito.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCredito.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCredito.Location = New System.Drawing.Point(326, 151)
        Me.btnCredito.Name = "btnCredito"
        Me.btnCredito.Size = New System.Drawing.Size(109, 43)
        Me.btnCredito.TabIndex = 60
        Me.btnCredito.Text = "&Gerar Créditos"
        Me.btnCredito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCredito.UseVisualStyleBackColor = False
        '
        'dgv7
        '
        Me.dgv7.AllowUserToAddRows = False
        Me.dgv7.AllowUserToDeleteRows = False
        Me.dgv7.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv7.Location = New System.Drawing.Point(3, 3)
        Me.dgv7.Name = "dgv7"
        Me.dgv7.ReadOnly = True
        Me.dgv7.RowHeadersVisible = False
        Me.dgv7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv7.Size = New System.Drawing.Size(317, 204)
        Me.dgv7.TabIndex = 4
        '
        'lblTotCx
        '
        Me.lblTotCx.AutoSize = True
        Me.lblTotCx.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCx.ForeColor = System.Drawing.Color.Maroon
        Me.lblTotCx.Location = New System.Drawing.Point(127, 260)
        Me.lblTotCx.Name = "lblTotCx"
        Me.lblTotCx.Size = New System.Drawing.Size(46, 23)
        Me.lblTotCx.TabIndex = 7
        Me.lblTotCx.Text = "0.00"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 268)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Total no Periodo:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(6, 320)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(183, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "VALES REALIZADOS (Dinheiro)"
        '
        'dgv2
        '
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        Me.dgv2.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2.ColumnHeadersVisible = False
        Me.dgv2.Location = New System.Drawing.Point(6, 344)
        Me.dgv2.Name = "dgv2"
        Me.dgv2.ReadOnly = True
        Me.dgv2.RowHeadersVisible = False
        Me.dgv2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv2.Size = New System.Drawing.Size(468, 126)
        Me.dgv2.TabIndex = 2
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dgv5)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(15, 528)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(480, 154)
        Me.GroupBox4.TabIndex = 58
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Outros Lançamentos"
        '
        'dgv5
        '
        Me.dgv5.AllowUserToAddRows = False
        Me.dgv5.AllowUserToDeleteRows = False
        Me.dgv5.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv5.Location = New System.Drawing.Point(3, 17)
        Me.dgv5.Name = "dgv5"
        Me.dgv5.ReadOnly = True
        Me.dgv5.RowHeadersVisible = False
        Me.dgv5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv5.Size = New System.Drawing.Size(474, 134)
        Me.dgv5.TabIndex = 3
        '
        'btnSair
        '
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(792, 6)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(89, 34)
        Me.btnSair.TabIndex = 59
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'dtpData2
        '
        Me.dtpData2.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpData2.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpData2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData2.Location = New System.Drawing.Point(246, 11)
        Me.dtpData2.Name = "dtpData2"
        Me.dtpData2.Size = New System.Drawing.Size(133, 26)
        Me.dtpData2.TabIndex = 60
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(501, 343)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(380, 333)
        Me.TabControl2.TabIndex = 61
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lblTotVendedor)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.dgv4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(372, 306)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Vendas"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lblTotVendedor
        '
        Me.lblTotVendedor.AutoSize = True
        Me.lblTotVendedor.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotVendedor.ForeColor = System.Drawing.Color.Maroon
        Me.lblTotVendedor.Location = New System.Drawing.Point(152, 279)
        Me.lblTotVendedor.Name = "lblTotVendedor"
        Me.lblTotVendedor.Size = New System.Drawing.Size(44, 19)
        Me.lblTotVendedor.TabIndex = 66
        Me.lblTotVendedor.Text = "0.00"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 283)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 15)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Soma dos Vendedores:"
        '
        'dgv4
        '
        Me.dgv4.AllowUserToAddRows = False
        Me.dgv4.AllowUserToDeleteRows = False
        Me.dgv4.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv4.Location = New System.Drawing.Point(3, 6)
        Me.dgv4.Name = "dgv4"
        Me.dgv4.ReadOnly = True
        Me.dgv4.RowHeadersVisible = False
        Me.dgv4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv4.Size = New System.Drawing.Size(366, 270)
        Me.dgv4.TabIndex = 4
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.dgv8)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(372, 306)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Detalhado"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'dgv8
        '
        Me.dgv8.AllowUserToAddRows = False
        Me.dgv8.AllowUserToDeleteRows = False
        Me.dgv8.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv8.Location = New System.Drawing.Point(3, 3)
        Me.dgv8.Name = "dgv8"
        Me.dgv8.ReadOnly = True
        Me.dgv8.RowHeadersVisible = False
        Me.dgv8.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv8.Size = New System.Drawing.Size(366, 300)
        Me.dgv8.TabIndex = 3
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.dgv10)
        Me.TabPage8.Location = New System.Drawing.Point(4, 23)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(372, 306)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "Vales"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'dgv10
        '
        Me.dgv10.AllowUserToAddRows = False
        Me.dgv10.AllowUserToDeleteRows = False
        Me.dgv10.BackgroundColor = System.Drawing.Color.Beige
        Me.dgv10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv10.Location = New System.Drawing.Point(0, 0)
        Me.dgv10.Name = "dgv10"
        Me.dgv10.ReadOnly = True
        Me.dgv10.RowHeadersVisible = False
        Me.dgv10.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv10.Size = New System.Drawing.Size(372, 306)
        Me.dgv10.TabIndex = 4
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage6)
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Controls.Add(Me.TabPage9)
        Me.TabControl3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.Location = New System.Drawing.Point(501, 46)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(380, 257)
        Me.TabControl3.TabIndex = 62
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.dgv3)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(372, 230)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Fechamento Lojas"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'dgv3
        '
        Me.dgv3.AllowUserToAddRows = False
        Me.dgv3.AllowUserToDeleteRows = False
        Me.dgv3.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv3.Location = New System.Drawing.Point(3, 3)
        Me.dgv3.Name = "dgv3"
        Me.dgv3.ReadOnly = True
        Me.dgv3.RowHeadersVisible = False
        Me.dgv3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv3.Size = New System.Drawing.Size(366, 224)
        Me.dgv3.TabIndex = 3
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.dgv9)
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(372, 230)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Resumo de Fechamento"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'dgv9
        '
        Me.dgv9.AllowUserToAddRows = False
        Me.dgv9.AllowUserToDeleteRows = False
        Me.dgv9.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv9.Location = New System.Drawing.Point(3, 3)
        Me.dgv9.Name = "dgv9"
        Me.dgv9.ReadOnly = True
        Me.dgv9.RowHeadersVisible = False
        Me.dgv9.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv9.Size = New System.Drawing.Size(366, 224)
        Me.dgv9.TabIndex = 4
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.dgvPA)
        Me.TabPage9.Location = New System.Drawing.Point(4, 23)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(372, 230)
        Me.TabPage9.TabIndex = 2
        Me.TabPage9.Text = "PA Vendas"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'dgvPA
        '
        Me.dgvPA.AllowUserToAddRows = False
        Me.dgvPA.AllowUserToDeleteRows = False
        Me.dgvPA.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvPA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPA.Location = New System.Drawing.Point(0, 0)
        Me.dgvPA.Name = "dgvPA"
        Me.dgvPA.ReadOnly = True
        Me.dgvPA.RowHeadersVisible = False
        Me.dgvPA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPA.Size = New System.Drawing.Size(372, 230)
        Me.dgvPA.TabIndex = 49
        '
        'lblTotLoj
        '
        Me.lblTotLoj.AutoSize = True
        Me.lblTotLoj.BackColor = System.Drawing.Color.Transparent
        Me.lblTotLoj.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotLoj.ForeColor = System.Drawing.Color.Black
        Me.lblTotLoj.Location = New System.Drawing.Point(610, 306)
        Me.lblTotLoj.Name = "lblTotLoj"
        Me.lblTotLoj.Size = New System.Drawing.Size(46, 23)
        Me.lblTotLoj.TabIndex = 64
        Me.lblTotLoj.Text = "0.00"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(502, 313)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 14)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Total no Periodo:"
        '
        'lblTotCxF
        '
        Me.lblTotCxF.AutoSize = True
        Me.lblTotCxF.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCxF.ForeColor = System.Drawing.Color.Blue
        Me.lblTotCxF.Location = New System.Drawing.Point(127, 294)
        Me.lblTotCxF.Name = "lblTotCxF"
        Me.lblTotCxF.Size = New System.Drawing.Size(46, 23)
        Me.lblTotCxF.TabIndex = 10
        Me.lblTotCxF.Text = "0.00"
        '
        'FecCaixa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(894, 694)
        Me.Controls.Add(Me.lblTotLoj)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TabControl3)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.dtpData2)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dtpIni)
        Me.Controls.Add(Me.cmbEmpresa)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FecCaixa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fechamento de Caixa"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgv6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgv7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.dgv5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.dgv4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.dgv8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        CType(Me.dgv10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.dgv3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.dgv9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.dgvPA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents dtpIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgv2 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv5 As System.Windows.Forms.DataGridView
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents lblTotCx As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgv6 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dgv7 As System.Windows.Forms.DataGridView
    Friend WithEvents dtpData2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnCredito As System.Windows.Forms.Button
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents dgv4 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents dgv8 As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents dgv3 As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotLoj As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgv9 As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotVendedor As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnIncVal As System.Windows.Forms.Button
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents dgv10 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents dgvPA As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotCxF As System.Windows.Forms.Label
End Class
