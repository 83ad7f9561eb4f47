<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormaPgto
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
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtForma = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTipoForma = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbEstatus = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbOpcCupom = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTaxa = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPrazo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAluguel = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDesconto = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.mskCredito = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpDataDisp = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbBanco = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbGerCred = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbDispOrc = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbSomaFec = New System.Windows.Forms.ComboBox()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnAlterar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.MenuBar
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(12, 12)
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(616, 180)
        Me.dgv.Name = "dgv"
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = True
        Me.lblCodigo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodigo.Location = New System.Drawing.Point(12, 208)
        Me.lblCodigo.Size = New System.Drawing.Size(26, 13)
        Me.lblCodigo.Text = "Cód"
        Me.lblCodigo.Name = "lblCodigo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(50, 208)
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.Text = "Forma:"
        Me.Label1.Name = "Label1"
        '
        'txtForma
        '
        Me.txtForma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForma.Enabled = False
        Me.txtForma.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForma.Location = New System.Drawing.Point(97, 205)
        Me.txtForma.MaxLength = 30
        Me.txtForma.Size = New System.Drawing.Size(200, 20)
        Me.txtForma.Name = "txtForma"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(310, 208)
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.Text = "Descrição:"
        Me.Label2.Name = "Label2"
        '
        'txtDescricao
        '
        Me.txtDescricao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescricao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescricao.Enabled = False
        Me.txtDescricao.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(375, 205)
        Me.txtDescricao.MaxLength = 100
        Me.txtDescricao.Size = New System.Drawing.Size(253, 20)
        Me.txtDescricao.Name = "txtDescricao"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(50, 238)
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.Text = "Tipo:"
        Me.Label3.Name = "Label3"
        '
        'cmbTipoForma
        '
        Me.cmbTipoForma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoForma.Enabled = False
        Me.cmbTipoForma.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTipoForma.FormattingEnabled = True
        Me.cmbTipoForma.Items.AddRange(New Object() {"V - Vendas", "C - Compras"})
        Me.cmbTipoForma.Location = New System.Drawing.Point(97, 235)
        Me.cmbTipoForma.Size = New System.Drawing.Size(110, 21)
        Me.cmbTipoForma.Name = "cmbTipoForma"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(230, 238)
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.Text = "Estatus:"
        Me.Label4.Name = "Label4"
        '
        'cmbEstatus
        '
        Me.cmbEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstatus.Enabled = False
        Me.cmbEstatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbEstatus.FormattingEnabled = True
        Me.cmbEstatus.Items.AddRange(New Object() {"A - Ativo", "I - Inativo"})
        Me.cmbEstatus.Location = New System.Drawing.Point(285, 235)
        Me.cmbEstatus.Size = New System.Drawing.Size(100, 21)
        Me.cmbEstatus.Name = "cmbEstatus"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(410, 238)
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.Text = "Cupom:"
        Me.Label5.Name = "Label5"
        '
        'cmbOpcCupom
        '
        Me.cmbOpcCupom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpcCupom.Enabled = False
        Me.cmbOpcCupom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbOpcCupom.FormattingEnabled = True
        Me.cmbOpcCupom.Items.AddRange(New Object() {"01 - Dinheiro", "02 - Cheque", "03 - Crédito", "04 - Débito"})
        Me.cmbOpcCupom.Location = New System.Drawing.Point(458, 235)
        Me.cmbOpcCupom.Size = New System.Drawing.Size(170, 21)
        Me.cmbOpcCupom.Name = "cmbOpcCupom"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(50, 268)
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.Text = "Taxa %:"
        Me.Label6.Name = "Label6"
        '
        'txtTaxa
        '
        Me.txtTaxa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxa.Enabled = False
        Me.txtTaxa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxa.Location = New System.Drawing.Point(97, 265)
        Me.txtTaxa.MaxLength = 10
        Me.txtTaxa.Size = New System.Drawing.Size(60, 20)
        Me.txtTaxa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxa.Name = "txtTaxa"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(180, 268)
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.Text = "Prazo:"
        Me.Label7.Name = "Label7"
        '
        'txtPrazo
        '
        Me.txtPrazo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrazo.Enabled = False
        Me.txtPrazo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrazo.Location = New System.Drawing.Point(225, 265)
        Me.txtPrazo.MaxLength = 5
        Me.txtPrazo.Size = New System.Drawing.Size(50, 20)
        Me.txtPrazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrazo.Name = "txtPrazo"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(300, 268)
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.Text = "Aluguel:"
        Me.Label8.Name = "Label8"
        '
        'txtAluguel
        '
        Me.txtAluguel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAluguel.Enabled = False
        Me.txtAluguel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAluguel.Location = New System.Drawing.Point(350, 265)
        Me.txtAluguel.MaxLength = 12
        Me.txtAluguel.Size = New System.Drawing.Size(70, 20)
        Me.txtAluguel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAluguel.Name = "txtAluguel"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(445, 268)
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.Text = "Desconto:"
        Me.Label9.Name = "Label9"
        '
        'txtDesconto
        '
        Me.txtDesconto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesconto.Enabled = False
        Me.txtDesconto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesconto.Location = New System.Drawing.Point(503, 265)
        Me.txtDesconto.MaxLength = 12
        Me.txtDesconto.Size = New System.Drawing.Size(70, 20)
        Me.txtDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDesconto.Name = "txtDesconto"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(12, 298)
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.Text = "Créditos (dias):"
        Me.Label10.Name = "Label10"
        '
        'mskCredito
        '
        Me.mskCredito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskCredito.Enabled = False
        Me.mskCredito.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCredito.Location = New System.Drawing.Point(97, 295)
        Me.mskCredito.Mask = "999 999 999 999 999 999 999 999 999 999"
        Me.mskCredito.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskCredito.Size = New System.Drawing.Size(290, 20)
        Me.mskCredito.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.mskCredito.Name = "mskCredito"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(410, 298)
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.Text = "Disponível:"
        Me.Label11.Name = "Label11"
        '
        'dtpDataDisp
        '
        Me.dtpDataDisp.Enabled = False
        Me.dtpDataDisp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDataDisp.Location = New System.Drawing.Point(475, 295)
        Me.dtpDataDisp.Size = New System.Drawing.Size(98, 21)
        Me.dtpDataDisp.Name = "dtpDataDisp"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(50, 328)
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.Text = "Banco:"
        Me.Label12.Name = "Label12"
        '
        'cmbBanco
        '
        Me.cmbBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBanco.Enabled = False
        Me.cmbBanco.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbBanco.FormattingEnabled = True
        Me.cmbBanco.Location = New System.Drawing.Point(97, 325)
        Me.cmbBanco.Size = New System.Drawing.Size(290, 21)
        Me.cmbBanco.Name = "cmbBanco"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(410, 328)
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.Text = "Gera Crédito:"
        Me.Label13.Name = "Label13"
        '
        'cmbGerCred
        '
        Me.cmbGerCred.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGerCred.Enabled = False
        Me.cmbGerCred.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbGerCred.FormattingEnabled = True
        Me.cmbGerCred.Items.AddRange(New Object() {"N", "S"})
        Me.cmbGerCred.Location = New System.Drawing.Point(485, 325)
        Me.cmbGerCred.Size = New System.Drawing.Size(45, 21)
        Me.cmbGerCred.Name = "cmbGerCred"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(12, 358)
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.Text = "Disp. Orç.:"
        Me.Label14.Name = "Label14"
        '
        'cmbDispOrc
        '
        Me.cmbDispOrc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDispOrc.Enabled = False
        Me.cmbDispOrc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbDispOrc.FormattingEnabled = True
        Me.cmbDispOrc.Items.AddRange(New Object() {"S", "N"})
        Me.cmbDispOrc.Location = New System.Drawing.Point(97, 355)
        Me.cmbDispOrc.Size = New System.Drawing.Size(45, 21)
        Me.cmbDispOrc.Name = "cmbDispOrc"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(180, 358)
        Me.Label15.Size = New System.Drawing.Size(62, 13)
        Me.Label15.Text = "Soma Fech.:"
        Me.Label15.Name = "Label15"
        '
        'cmbSomaFec
        '
        Me.cmbSomaFec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSomaFec.Enabled = False
        Me.cmbSomaFec.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSomaFec.FormattingEnabled = True
        Me.cmbSomaFec.Items.AddRange(New Object() {"S", "N"})
        Me.cmbSomaFec.Location = New System.Drawing.Point(250, 355)
        Me.cmbSomaFec.Size = New System.Drawing.Size(45, 21)
        Me.cmbSomaFec.Name = "cmbSomaFec"
        '
        'btnNovo
        '
        Me.btnNovo.BackColor = System.Drawing.Color.Gainsboro
        Me.btnNovo.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.Image = Global.WeldaVex.My.Resources.Resources.page
        Me.btnNovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNovo.Location = New System.Drawing.Point(12, 400)
        Me.btnNovo.Size = New System.Drawing.Size(87, 45)
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = True
        Me.btnNovo.Name = "btnNovo"
        '
        'btnAlterar
        '
        Me.btnAlterar.BackColor = System.Drawing.Color.Gainsboro
        Me.btnAlterar.Enabled = False
        Me.btnAlterar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlterar.Image = Global.WeldaVex.My.Resources.Resources.page_edit
        Me.btnAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlterar.Location = New System.Drawing.Point(105, 400)
        Me.btnAlterar.Size = New System.Drawing.Size(87, 45)
        Me.btnAlterar.Text = "&Alterar"
        Me.btnAlterar.UseVisualStyleBackColor = True
        Me.btnAlterar.Name = "btnAlterar"
        '
        'btnExcluir
        '
        Me.btnExcluir.BackColor = System.Drawing.Color.Gainsboro
        Me.btnExcluir.Enabled = False
        Me.btnExcluir.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.Image = Global.WeldaVex.My.Resources.Resources.cross
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcluir.Location = New System.Drawing.Point(198, 400)
        Me.btnExcluir.Size = New System.Drawing.Size(87, 45)
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = True
        Me.btnExcluir.Name = "btnExcluir"
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.Gainsboro
        Me.btnGravar.Enabled = False
        Me.btnGravar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.Image = Global.WeldaVex.My.Resources.Resources.disk_multiple
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(291, 400)
        Me.btnGravar.Size = New System.Drawing.Size(87, 45)
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.UseVisualStyleBackColor = True
        Me.btnGravar.Name = "btnGravar"
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = Global.WeldaVex.My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(541, 400)
        Me.btnSair.Size = New System.Drawing.Size(87, 45)
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        Me.btnSair.Name = "btnSair"
        '
        'FormaPgto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(640, 457)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnAlterar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.cmbSomaFec)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbDispOrc)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbGerCred)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbBanco)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.dtpDataDisp)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.mskCredito)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtDesconto)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtAluguel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtPrazo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTaxa)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbOpcCupom)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbEstatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbTipoForma)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDescricao)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtForma)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCodigo)
        Me.Controls.Add(Me.dgv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "FormaPgto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Forma de Pagamento"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtForma As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoForma As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbOpcCupom As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTaxa As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPrazo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAluguel As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDesconto As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents mskCredito As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtpDataDisp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbBanco As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbGerCred As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbDispOrc As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbSomaFec As System.Windows.Forms.ComboBox
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents btnAlterar As System.Windows.Forms.Button
    Friend WithEvents btnExcluir As System.Windows.Forms.Button
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
