<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AtuPrecos
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AtuPrecos))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBarras = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtValor = New System.Windows.Forms.TextBox
        Me.btnSair = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.lblVenda = New System.Windows.Forms.Label
        Me.lblAtualizacao = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgv2 = New System.Windows.Forms.DataGridView
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnRelacao = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpData = New System.Windows.Forms.DateTimePicker
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.txtDescricao = New System.Windows.Forms.TextBox
        Me.txtCusto = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.chkDescricao = New System.Windows.Forms.CheckBox
        Me.txtPreco2 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblVenda2 = New System.Windows.Forms.Label
        Me.txtPreco3 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblVenda3 = New System.Windows.Forms.Label
        Me.txtFra01 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtFra02 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.chkFranquias = New System.Windows.Forms.CheckBox
        Me.lblFran01 = New System.Windows.Forms.Label
        Me.lblFran02 = New System.Windows.Forms.Label
        Me.lblFran03 = New System.Windows.Forms.Label
        Me.txtFra03 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(14, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Barras:"
        '
        'txtBarras
        '
        Me.txtBarras.Location = New System.Drawing.Point(68, 27)
        Me.txtBarras.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtBarras.MaxLength = 8
        Me.txtBarras.Name = "txtBarras"
        Me.txtBarras.Size = New System.Drawing.Size(116, 23)
        Me.txtBarras.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(12, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Venda Tab 01:"
        '
        'txtValor
        '
        Me.txtValor.BackColor = System.Drawing.Color.White
        Me.txtValor.Location = New System.Drawing.Point(113, 104)
        Me.txtValor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValor.MaxLength = 10
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(98, 23)
        Me.txtValor.TabIndex = 5
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSair
        '
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(751, 16)
        Me.btnSair.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(88, 41)
        Me.btnSair.TabIndex = 11
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.dgv)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 201)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(819, 194)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Produtos Alterados"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.ColumnHeadersVisible = False
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.GridColor = System.Drawing.Color.Silver
        Me.dgv.Location = New System.Drawing.Point(3, 19)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(813, 171)
        Me.dgv.TabIndex = 10
        '
        'lblVenda
        '
        Me.lblVenda.AutoSize = True
        Me.lblVenda.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVenda.ForeColor = System.Drawing.Color.Maroon
        Me.lblVenda.Location = New System.Drawing.Point(220, 106)
        Me.lblVenda.Name = "lblVenda"
        Me.lblVenda.Size = New System.Drawing.Size(14, 18)
        Me.lblVenda.TabIndex = 7
        Me.lblVenda.Text = ".."
        '
        'lblAtualizacao
        '
        Me.lblAtualizacao.AutoSize = True
        Me.lblAtualizacao.BackColor = System.Drawing.Color.Transparent
        Me.lblAtualizacao.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtualizacao.Location = New System.Drawing.Point(630, 139)
        Me.lblAtualizacao.Name = "lblAtualizacao"
        Me.lblAtualizacao.Size = New System.Drawing.Size(14, 18)
        Me.lblAtualizacao.TabIndex = 9
        Me.lblAtualizacao.Text = ".."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgv2)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 406)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(816, 200)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Efeito em Estoque"
        '
        'dgv2
        '
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        Me.dgv2.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv2.GridColor = System.Drawing.Color.Silver
        Me.dgv2.Location = New System.Drawing.Point(3, 18)
        Me.dgv2.Name = "dgv2"
        Me.dgv2.ReadOnly = True
        Me.dgv2.RowHeadersVisible = False
        Me.dgv2.Size = New System.Drawing.Size(810, 178)
        Me.dgv2.TabIndex = 10
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.btnRelacao)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 613)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(817, 71)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Impacto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label11.Location = New System.Drawing.Point(573, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 18)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(527, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "TPçs:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(460, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(277, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 16)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(105, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 16)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "0"
        '
        'btnRelacao
        '
        Me.btnRelacao.BackgroundImage = My.Resources.Resources.Impressora
        Me.btnRelacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnRelacao.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRelacao.Location = New System.Drawing.Point(700, 12)
        Me.btnRelacao.Name = "btnRelacao"
        Me.btnRelacao.Size = New System.Drawing.Size(104, 53)
        Me.btnRelacao.TabIndex = 3
        Me.btnRelacao.Text = "&Relatório"
        Me.btnRelacao.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(387, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Diferença:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(195, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Valor Atual:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Valor Anterior:"
        '
        'dtpData
        '
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData.Location = New System.Drawing.Point(623, 26)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(112, 23)
        Me.dtpData.TabIndex = 3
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
        'txtDescricao
        '
        Me.txtDescricao.Location = New System.Drawing.Point(196, 27)
        Me.txtDescricao.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescricao.MaxLength = 60
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(412, 23)
        Me.txtDescricao.TabIndex = 2
        '
        'txtCusto
        '
        Me.txtCusto.BackColor = System.Drawing.Color.LightYellow
        Me.txtCusto.Location = New System.Drawing.Point(113, 66)
        Me.txtCusto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCusto.MaxLength = 10
        Me.txtCusto.Name = "txtCusto"
        Me.txtCusto.Size = New System.Drawing.Size(99, 23)
        Me.txtCusto.TabIndex = 4
        Me.txtCusto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(12, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 16)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Pç. de Custo:"
        '
        'chkDescricao
        '
        Me.chkDescricao.AutoSize = True
        Me.chkDescricao.BackColor = System.Drawing.Color.Transparent
        Me.chkDescricao.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDescricao.Location = New System.Drawing.Point(633, 70)
        Me.chkDescricao.Name = "chkDescricao"
        Me.chkDescricao.Size = New System.Drawing.Size(183, 20)
        Me.chkDescricao.TabIndex = 18
        Me.chkDescricao.Text = "Atualizar Custo e Descrição"
        Me.chkDescricao.UseVisualStyleBackColor = False
        '
        'txtPreco2
        '
        Me.txtPreco2.BackColor = System.Drawing.Color.OldLace
        Me.txtPreco2.Location = New System.Drawing.Point(113, 137)
        Me.txtPreco2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPreco2.MaxLength = 10
        Me.txtPreco2.Name = "txtPreco2"
        Me.txtPreco2.Size = New System.Drawing.Size(99, 23)
        Me.txtPreco2.TabIndex = 6
        Me.txtPreco2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(12, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 14)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Venda Tab 02:"
        '
        'lblVenda2
        '
        Me.lblVenda2.AutoSize = True
        Me.lblVenda2.BackColor = System.Drawing.Color.Transparent
        Me.lblVenda2.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVenda2.ForeColor = System.Drawing.Color.Maroon
        Me.lblVenda2.Location = New System.Drawing.Point(220, 139)
        Me.lblVenda2.Name = "lblVenda2"
        Me.lblVenda2.Size = New System.Drawing.Size(14, 18)
        Me.lblVenda2.TabIndex = 21
        Me.lblVenda2.Text = ".."
        '
        'txtPreco3
        '
        Me.txtPreco3.BackColor = System.Drawing.Color.OldLace
        Me.txtPreco3.Location = New System.Drawing.Point(113, 168)
        Me.txtPreco3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPreco3.MaxLength = 10
        Me.txtPreco3.Name = "txtPreco3"
        Me.txtPreco3.Size = New System.Drawing.Size(99, 23)
        Me.txtPreco3.TabIndex = 7
        Me.txtPreco3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPreco3.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Label17.Location = New System.Drawing.Point(14, 172)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 14)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "Venda Tab 03:"
        '
        'lblVenda3
        '
        Me.lblVenda3.AutoSize = True
        Me.lblVenda3.BackColor = System.Drawing.Color.Transparent
        Me.lblVenda3.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVenda3.ForeColor = System.Drawing.Color.Maroon
        Me.lblVenda3.Location = New System.Drawing.Point(220, 170)
        Me.lblVenda3.Name = "lblVenda3"
        Me.lblVenda3.Size = New System.Drawing.Size(14, 18)
        Me.lblVenda3.TabIndex = 25
        Me.lblVenda3.Text = ".."
        '
        'txtFra01
        '
        Me.txtFra01.BackColor = System.Drawing.Color.OldLace
        Me.txtFra01.Location = New System.Drawing.Point(444, 104)
        Me.txtFra01.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFra01.MaxLength = 10
        Me.txtFra01.Name = "txtFra01"
        Me.txtFra01.Size = New System.Drawing.Size(99, 23)
        Me.txtFra01.TabIndex = 8
        Me.txtFra01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFra01.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(301, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(127, 14)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Venda Franq. Tab 01:"
        '
        'txtFra02
        '
        Me.txtFra02.BackColor = System.Drawing.Color.OldLace
        Me.txtFra02.Location = New System.Drawing.Point(444, 137)
        Me.txtFra02.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFra02.MaxLength = 10
        Me.txtFra02.Name = "txtFra02"
        Me.txtFra02.Size = New System.Drawing.Size(99, 23)
        Me.txtFra02.TabIndex = 9
        Me.txtFra02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFra02.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(301, 141)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(127, 14)
        Me.Label21.TabIndex = 30
        Me.Label21.Text = "Venda Franq. Tab 02:"
        '
        'chkFranquias
        '
        Me.chkFranquias.AutoSize = True
        Me.chkFranquias.BackColor = System.Drawing.Color.Transparent
        Me.chkFranquias.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFranquias.ForeColor = System.Drawing.Color.Yellow
        Me.chkFranquias.Location = New System.Drawing.Point(633, 102)
        Me.chkFranquias.Name = "chkFranquias"
        Me.chkFranquias.Size = New System.Drawing.Size(137, 20)
        Me.chkFranquias.TabIndex = 31
        Me.chkFranquias.Text = "Atualizar Franquias"
        Me.chkFranquias.UseVisualStyleBackColor = False
        Me.chkFranquias.Visible = False
        '
        'lblFran01
        '
        Me.lblFran01.AutoSize = True
        Me.lblFran01.BackColor = System.Drawing.Color.Transparent
        Me.lblFran01.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFran01.ForeColor = System.Drawing.Color.Blue
        Me.lblFran01.Location = New System.Drawing.Point(553, 106)
        Me.lblFran01.Name = "lblFran01"
        Me.lblFran01.Size = New System.Drawing.Size(14, 18)
        Me.lblFran01.TabIndex = 32
        Me.lblFran01.Text = ".."
        '
        'lblFran02
        '
        Me.lblFran02.AutoSize = True
        Me.lblFran02.BackColor = System.Drawing.Color.Transparent
        Me.lblFran02.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFran02.ForeColor = System.Drawing.Color.Blue
        Me.lblFran02.Location = New System.Drawing.Point(553, 139)
        Me.lblFran02.Name = "lblFran02"
        Me.lblFran02.Size = New System.Drawing.Size(14, 18)
        Me.lblFran02.TabIndex = 33
        Me.lblFran02.Text = ".."
        '
        'lblFran03
        '
        Me.lblFran03.AutoSize = True
        Me.lblFran03.BackColor = System.Drawing.Color.Transparent
        Me.lblFran03.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFran03.ForeColor = System.Drawing.Color.Blue
        Me.lblFran03.Location = New System.Drawing.Point(553, 172)
        Me.lblFran03.Name = "lblFran03"
        Me.lblFran03.Size = New System.Drawing.Size(14, 18)
        Me.lblFran03.TabIndex = 36
        Me.lblFran03.Text = ".."
        '
        'txtFra03
        '
        Me.txtFra03.BackColor = System.Drawing.Color.OldLace
        Me.txtFra03.Location = New System.Drawing.Point(444, 170)
        Me.txtFra03.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFra03.MaxLength = 10
        Me.txtFra03.Name = "txtFra03"
        Me.txtFra03.Size = New System.Drawing.Size(99, 23)
        Me.txtFra03.TabIndex = 10
        Me.txtFra03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFra03.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(301, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 14)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Venda Franq. Tab 03:"
        '
        'AtuPrecos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(845, 701)
        Me.Controls.Add(Me.lblFran03)
        Me.Controls.Add(Me.txtFra03)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblFran02)
        Me.Controls.Add(Me.lblFran01)
        Me.Controls.Add(Me.chkFranquias)
        Me.Controls.Add(Me.txtFra02)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtFra01)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblVenda3)
        Me.Controls.Add(Me.txtPreco3)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblVenda2)
        Me.Controls.Add(Me.txtPreco2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chkDescricao)
        Me.Controls.Add(Me.txtCusto)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtDescricao)
        Me.Controls.Add(Me.dtpData)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblAtualizacao)
        Me.Controls.Add(Me.lblVenda)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.txtValor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtBarras)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "AtuPrecos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Atualização de Preços"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents lblVenda As System.Windows.Forms.Label
    Friend WithEvents lblAtualizacao As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv2 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnRelacao As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents txtCusto As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkDescricao As System.Windows.Forms.CheckBox
    Friend WithEvents txtPreco2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblVenda2 As System.Windows.Forms.Label
    Friend WithEvents txtPreco3 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblVenda3 As System.Windows.Forms.Label
    Friend WithEvents txtFra01 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtFra02 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkFranquias As System.Windows.Forms.CheckBox
    Friend WithEvents lblFran01 As System.Windows.Forms.Label
    Friend WithEvents lblFran02 As System.Windows.Forms.Label
    Friend WithEvents lblFran03 As System.Windows.Forms.Label
    Friend WithEvents txtFra03 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
