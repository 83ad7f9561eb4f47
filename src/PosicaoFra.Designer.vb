<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PosicaoFra
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAtualizar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.dtpDatFin = New System.Windows.Forms.DateTimePicker()
        Me.dtpDatIni = New System.Windows.Forms.DateTimePicker()
        Me.cmbLojas = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvMapa = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgvCaixa = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dgvPedido = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnAltBal = New System.Windows.Forms.Button()
        Me.lblStatusBal = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblVestCusto = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblReceb = New System.Windows.Forms.Label()
        Me.lblVendas = New System.Windows.Forms.Label()
        Me.lblEstoque = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTotCx = New System.Windows.Forms.Label()
        Me.btnAltRec = New System.Windows.Forms.Button()
        Me.lblStatusRec = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvMapa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvCaixa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAtualizar)
        Me.GroupBox1.Controls.Add(Me.btnSair)
        Me.GroupBox1.Controls.Add(Me.btnImprimir)
        Me.GroupBox1.Controls.Add(Me.dtpDatFin)
        Me.GroupBox1.Controls.Add(Me.dtpDatIni)
        Me.GroupBox1.Controls.Add(Me.cmbLojas)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(954, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Visualização de Unidade"
        '
        'btnAtualizar
        '
        Me.btnAtualizar.BackgroundImage = My.Resources.Resources.arrow_refresh
        Me.btnAtualizar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAtualizar.Location = New System.Drawing.Point(521, 34)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(39, 23)
        Me.btnAtualizar.TabIndex = 22
        Me.btnAtualizar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(765, 19)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(108, 57)
        Me.btnSair.TabIndex = 21
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.BackgroundImage = My.Resources.Resources.Impressora
        Me.btnImprimir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.Location = New System.Drawing.Point(640, 19)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(108, 57)
        Me.btnImprimir.TabIndex = 20
        Me.btnImprimir.Text = "&Impressão"
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'dtpDatFin
        '
        Me.dtpDatFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatFin.Location = New System.Drawing.Point(150, 37)
        Me.dtpDatFin.Name = "dtpDatFin"
        Me.dtpDatFin.Size = New System.Drawing.Size(117, 21)
        Me.dtpDatFin.TabIndex = 2
        '
        'dtpDatIni
        '
        Me.dtpDatIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatIni.Location = New System.Drawing.Point(12, 37)
        Me.dtpDatIni.Name = "dtpDatIni"
        Me.dtpDatIni.Size = New System.Drawing.Size(117, 21)
        Me.dtpDatIni.TabIndex = 1
        '
        'cmbLojas
        '
        Me.cmbLojas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLojas.FormattingEnabled = True
        Me.cmbLojas.Location = New System.Drawing.Point(301, 36)
        Me.cmbLojas.Name = "cmbLojas"
        Me.cmbLojas.Size = New System.Drawing.Size(214, 21)
        Me.cmbLojas.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.dgvMapa)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 100)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(584, 581)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mapa de Estoque"
        '
        'dgvMapa
        '
        Me.dgvMapa.AllowUserToAddRows = False
        Me.dgvMapa.AllowUserToDeleteRows = False
        Me.dgvMapa.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvMapa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMapa.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvMapa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMapa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMapa.Location = New System.Drawing.Point(3, 17)
        Me.dgvMapa.Name = "dgvMapa"
        Me.dgvMapa.ReadOnly = True
        Me.dgvMapa.RowHeadersVisible = False
        Me.dgvMapa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMapa.Size = New System.Drawing.Size(578, 561)
        Me.dgvMapa.TabIndex = 39
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.dgvCaixa)
        Me.GroupBox3.Location = New System.Drawing.Point(600, 100)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(345, 266)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Registro Financeiro"
        '
        'dgvCaixa
        '
        Me.dgvCaixa.AllowUserToAddRows = False
        Me.dgvCaixa.AllowUserToDeleteRows = False
        Me.dgvCaixa.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvCaixa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCaixa.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvCaixa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCaixa.ColumnHeadersVisible = False
        Me.dgvCaixa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCaixa.Location = New System.Drawing.Point(3, 17)
        Me.dgvCaixa.Name = "dgvCaixa"
        Me.dgvCaixa.ReadOnly = True
        Me.dgvCaixa.RowHeadersVisible = False
        Me.dgvCaixa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCaixa.Size = New System.Drawing.Size(339, 246)
        Me.dgvCaixa.TabIndex = 39
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.dgvPedido)
        Me.GroupBox4.Location = New System.Drawing.Point(600, 418)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(345, 333)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pedido em Espera"
        '
        'dgvPedido
        '
        Me.dgvPedido.AllowUserToAddRows = False
        Me.dgvPedido.AllowUserToDeleteRows = False
        Me.dgvPedido.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvPedido.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPedido.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvPedido.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPedido.ColumnHeadersVisible = False
        Me.dgvPedido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPedido.Location = New System.Drawing.Point(3, 17)
        Me.dgvPedido.Name = "dgvPedido"
        Me.dgvPedido.ReadOnly = True
        Me.dgvPedido.RowHeadersVisible = False
        Me.dgvPedido.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPedido.Size = New System.Drawing.Size(339, 313)
        Me.dgvPedido.TabIndex = 39
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox5.Controls.Add(Me.btnAltRec)
        Me.GroupBox5.Controls.Add(Me.lblStatusRec)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.btnAltBal)
        Me.GroupBox5.Controls.Add(Me.lblStatusBal)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.lblVestCusto)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.lblReceb)
        Me.GroupBox5.Controls.Add(Me.lblVendas)
        Me.GroupBox5.Controls.Add(Me.lblEstoque)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(0, 687)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(581, 97)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Totais"
        '
        'btnAltBal
        '
        Me.btnAltBal.BackgroundImage = My.Resources.Resources.arrow_refresh
        Me.btnAltBal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAltBal.Enabled = False
        Me.btnAltBal.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAltBal.Location = New System.Drawing.Point(160, 65)
        Me.btnAltBal.Name = "btnAltBal"
        Me.btnAltBal.Size = New System.Drawing.Size(101, 23)
        Me.btnAltBal.TabIndex = 23
        Me.btnAltBal.Text = "&Alterar"
        Me.btnAltBal.UseVisualStyleBackColor = True
        '
        'lblStatusBal
        '
        Me.lblStatusBal.AutoSize = True
        Me.lblStatusBal.Location = New System.Drawing.Point(94, 70)
        Me.lblStatusBal.Name = "lblStatusBal"
        Me.lblStatusBal.Size = New System.Drawing.Size(19, 13)
        Me.lblStatusBal.TabIndex = 9
        Me.lblStatusBal.Text = "..."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 14)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Balanço..."
        '
        'lblVestCusto
        '
        Me.lblVestCusto.AutoSize = True
        Me.lblVestCusto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVestCusto.ForeColor = System.Drawing.Color.Blue
        Me.lblVestCusto.Location = New System.Drawing.Point(502, 35)
        Me.lblVestCusto.Name = "lblVestCusto"
        Me.lblVestCusto.Size = New System.Drawing.Size(15, 14)
        Me.lblVestCusto.TabIndex = 7
        Me.lblVestCusto.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Brown
        Me.Label6.Location = New System.Drawing.Point(423, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Vl Est Custo:"
        '
        'lblReceb
        '
        Me.lblReceb.AutoSize = True
        Me.lblReceb.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceb.ForeColor = System.Drawing.Color.Blue
        Me.lblReceb.Location = New System.Drawing.Point(362, 34)
        Me.lblReceb.Name = "lblReceb"
        Me.lblReceb.Size = New System.Drawing.Size(15, 14)
        Me.lblReceb.TabIndex = 5
        Me.lblReceb.Text = "0"
        '
        'lblVendas
        '
        Me.lblVendas.AutoSize = True
        Me.lblVendas.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendas.ForeColor = System.Drawing.Color.Green
        Me.lblVendas.Location = New System.Drawing.Point(207, 34)
        Me.lblVendas.Name = "lblVendas"
        Me.lblVendas.Size = New System.Drawing.Size(15, 14)
        Me.lblVendas.TabIndex = 4
        Me.lblVendas.Text = "0"
        '
        'lblEstoque
        '
        Me.lblEstoque.AutoSize = True
        Me.lblEstoque.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstoque.ForeColor = System.Drawing.Color.Maroon
        Me.lblEstoque.Location = New System.Drawing.Point(94, 34)
        Me.lblEstoque.Name = "lblEstoque"
        Me.lblEstoque.Size = New System.Drawing.Size(15, 14)
        Me.lblEstoque.TabIndex = 3
        Me.lblEstoque.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(283, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Recebimento:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(160, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Venda:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Estoque Atual:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(600, 391)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Total do Caixa.."
        '
        'lblTotCx
        '
        Me.lblTotCx.AutoSize = True
        Me.lblTotCx.BackColor = System.Drawing.Color.Transparent
        Me.lblTotCx.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotCx.ForeColor = System.Drawing.Color.Blue
        Me.lblTotCx.Location = New System.Drawing.Point(713, 387)
        Me.lblTotCx.Name = "lblTotCx"
        Me.lblTotCx.Size = New System.Drawing.Size(43, 18)
        Me.lblTotCx.TabIndex = 6
        Me.lblTotCx.Text = "0.00"
        '
        'btnAltRec
        '
        Me.btnAltRec.BackgroundImage = My.Resources.Resources.arrow_refresh
        Me.btnAltRec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAltRec.Enabled = False
        Me.btnAltRec.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAltRec.ForeColor = System.Drawing.Color.Blue
        Me.btnAltRec.Location = New System.Drawing.Point(463, 60)
        Me.btnAltRec.Name = "btnAltRec"
        Me.btnAltRec.Size = New System.Drawing.Size(101, 23)
        Me.btnAltRec.TabIndex = 26
        Me.btnAltRec.Text = "&Alterar"
        Me.btnAltRec.UseVisualStyleBackColor = True
        '
        'lblStatusRec
        '
        Me.lblStatusRec.AutoSize = True
        Me.lblStatusRec.Location = New System.Drawing.Point(393, 70)
        Me.lblStatusRec.Name = "lblStatusRec"
        Me.lblStatusRec.Size = New System.Drawing.Size(19, 13)
        Me.lblStatusRec.TabIndex = 25
        Me.lblStatusRec.Text = "..."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(286, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 14)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Receb. Avulso"
        '
        'PosicaoFra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.rain_icon
        Me.ClientSize = New System.Drawing.Size(954, 796)
        Me.Controls.Add(Me.lblTotCx)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PosicaoFra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PosicaoFra"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvMapa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvCaixa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.dgvPedido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDatFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDatIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbLojas As System.Windows.Forms.ComboBox
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvMapa As System.Windows.Forms.DataGridView
    Friend WithEvents dgvCaixa As System.Windows.Forms.DataGridView
    Friend WithEvents dgvPedido As System.Windows.Forms.DataGridView
    Friend WithEvents btnAtualizar As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblReceb As System.Windows.Forms.Label
    Friend WithEvents lblVendas As System.Windows.Forms.Label
    Friend WithEvents lblEstoque As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTotCx As System.Windows.Forms.Label
    Friend WithEvents lblVestCusto As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnAltBal As System.Windows.Forms.Button
    Friend WithEvents lblStatusBal As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAltRec As System.Windows.Forms.Button
    Friend WithEvents lblStatusRec As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
