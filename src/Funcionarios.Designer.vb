<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Funcionarios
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNomes = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbFiltroEmp = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbFiltroEst = New System.Windows.Forms.ComboBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtApelido = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbSexo = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEstCiv = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNascimento = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtLocalNasc = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPai = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMae = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBairro = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCidade = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbEstado = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCep = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTelefone = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCelular = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtGrau = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCpf = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtRg = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtDataRg = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtPis = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCadPis = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtCtps = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSerie = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCnh = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtVenCnh = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtZona = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtSecao = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtReserv = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtCategoria = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmbEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtCargo = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtRegistro = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtDemissao = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtFerias = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtExame = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtSalario = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtComissao = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtTipoRem = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtContrato = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.cmbControle = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cmbEstatus = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtJornadaTrab = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtHorario1 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtAlmoco1 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtHorario2 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtAlmoco2 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtHorario3 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtAlmoco3 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.cmbValeTransp = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmbTipoVt = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtQtdDep = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtNomeDep1 = New System.Windows.Forms.TextBox()
        Me.txtDataDep1 = New System.Windows.Forms.TextBox()
        Me.txtParDep1 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtNomeDep2 = New System.Windows.Forms.TextBox()
        Me.txtDataDep2 = New System.Windows.Forms.TextBox()
        Me.txtParDep2 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtNomeDep3 = New System.Windows.Forms.TextBox()
        Me.txtDataDep3 = New System.Windows.Forms.TextBox()
        Me.txtParDep3 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtNomeDep4 = New System.Windows.Forms.TextBox()
        Me.txtDataDep4 = New System.Windows.Forms.TextBox()
        Me.txtParDep4 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtNomeDep5 = New System.Windows.Forms.TextBox()
        Me.txtDataDep5 = New System.Windows.Forms.TextBox()
        Me.txtParDep5 = New System.Windows.Forms.TextBox()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnAlterar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(736, 470)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtNomes)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.cmbFiltroEmp)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.cmbFiltroEst)
        Me.TabPage1.Controls.Add(Me.dgv)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(728, 442)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Pesquisa"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.lblCodigo)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtNome)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.txtApelido)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.cmbSexo)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.txtEstCiv)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.txtNascimento)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.txtLocalNasc)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.txtPai)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.txtMae)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.txtEndereco)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.txtBairro)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.txtCidade)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.cmbEstado)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.txtCep)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.txtTelefone)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.txtCelular)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.txtEmail)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.txtGrau)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(728, 442)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Dados Pessoais"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.txtCpf)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.txtRg)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.txtDataRg)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.txtPis)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.txtCadPis)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.txtCtps)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.txtSerie)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.txtCnh)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.txtVenCnh)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.txtTitulo)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.txtZona)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.txtSecao)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.txtReserv)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.txtCategoria)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(728, 442)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Documentos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.cmbEmpresa)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.txtCargo)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.txtRegistro)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.txtDemissao)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.TabPage4.Controls.Add(Me.txtFerias)
        Me.TabPage4.Controls.Add(Me.Label41)
        Me.TabPage4.Controls.Add(Me.txtExame)
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.txtSalario)
        Me.TabPage4.Controls.Add(Me.Label43)
        Me.TabPage4.Controls.Add(Me.txtComissao)
        Me.TabPage4.Controls.Add(Me.Label44)
        Me.TabPage4.Controls.Add(Me.txtTipoRem)
        Me.TabPage4.Controls.Add(Me.Label45)
        Me.TabPage4.Controls.Add(Me.txtContrato)
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Controls.Add(Me.cmbControle)
        Me.TabPage4.Controls.Add(Me.Label47)
        Me.TabPage4.Controls.Add(Me.cmbEstatus)
        Me.TabPage4.Controls.Add(Me.Label48)
        Me.TabPage4.Controls.Add(Me.txtJornadaTrab)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.txtHorario1)
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.TabPage4.Controls.Add(Me.txtAlmoco1)
        Me.TabPage4.Controls.Add(Me.Label51)
        Me.TabPage4.Controls.Add(Me.txtHorario2)
        Me.TabPage4.Controls.Add(Me.Label52)
        Me.TabPage4.Controls.Add(Me.txtAlmoco2)
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.TabPage4.Controls.Add(Me.txtHorario3)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.txtAlmoco3)
        Me.TabPage4.Controls.Add(Me.Label55)
        Me.TabPage4.Controls.Add(Me.cmbValeTransp)
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.TabPage4.Controls.Add(Me.cmbTipoVt)
        Me.TabPage4.Controls.Add(Me.Label57)
        Me.TabPage4.Controls.Add(Me.txtReferencia)
        Me.TabPage4.Controls.Add(Me.Label58)
        Me.TabPage4.Controls.Add(Me.txtObservacao)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(728, 442)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "Contrato"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label59)
        Me.TabPage5.Controls.Add(Me.txtQtdDep)
        Me.TabPage5.Controls.Add(Me.Label60)
        Me.TabPage5.Controls.Add(Me.Label61)
        Me.TabPage5.Controls.Add(Me.Label62)
        Me.TabPage5.Controls.Add(Me.Label63)
        Me.TabPage5.Controls.Add(Me.txtNomeDep1)
        Me.TabPage5.Controls.Add(Me.txtDataDep1)
        Me.TabPage5.Controls.Add(Me.txtParDep1)
        Me.TabPage5.Controls.Add(Me.Label64)
        Me.TabPage5.Controls.Add(Me.txtNomeDep2)
        Me.TabPage5.Controls.Add(Me.txtDataDep2)
        Me.TabPage5.Controls.Add(Me.txtParDep2)
        Me.TabPage5.Controls.Add(Me.Label65)
        Me.TabPage5.Controls.Add(Me.txtNomeDep3)
        Me.TabPage5.Controls.Add(Me.txtDataDep3)
        Me.TabPage5.Controls.Add(Me.txtParDep3)
        Me.TabPage5.Controls.Add(Me.Label66)
        Me.TabPage5.Controls.Add(Me.txtNomeDep4)
        Me.TabPage5.Controls.Add(Me.txtDataDep4)
        Me.TabPage5.Controls.Add(Me.txtParDep4)
        Me.TabPage5.Controls.Add(Me.Label67)
        Me.TabPage5.Controls.Add(Me.txtNomeDep5)
        Me.TabPage5.Controls.Add(Me.txtDataDep5)
        Me.TabPage5.Controls.Add(Me.txtParDep5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(728, 442)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Dependentes"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Nome:"
        '
        'txtNomes
        '
        Me.txtNomes.Location = New System.Drawing.Point(60, 12)
        Me.txtNomes.Name = "txtNomes"
        Me.txtNomes.Size = New System.Drawing.Size(250, 23)
        Me.txtNomes.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(320, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Empresa:"
        '
        'cmbFiltroEmp
        '
        Me.cmbFiltroEmp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroEmp.Location = New System.Drawing.Point(380, 12)
        Me.cmbFiltroEmp.Name = "cmbFiltroEmp"
        Me.cmbFiltroEmp.Size = New System.Drawing.Size(170, 23)
        Me.cmbFiltroEmp.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(560, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Estatus:"
        '
        'cmbFiltroEst
        '
        Me.cmbFiltroEst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroEst.FormattingEnabled = True
        Me.cmbFiltroEst.Items.AddRange(New Object() {"A - Ativo", "I - Inativo"})
        Me.cmbFiltroEst.Location = New System.Drawing.Point(615, 12)
        Me.cmbFiltroEst.Name = "cmbFiltroEst"
        Me.cmbFiltroEst.Size = New System.Drawing.Size(100, 23)
        Me.cmbFiltroEst.TabIndex = 11
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(10, 45)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(706, 385)
        Me.dgv.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Código:"
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = True
        Me.lblCodigo.Location = New System.Drawing.Point(90, 15)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.TabIndex = 14
        Me.lblCodigo.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Nome:"
        '
        'txtNome
        '
        Me.txtNome.MaxLength = 100
        Me.txtNome.Location = New System.Drawing.Point(90, 40)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(350, 23)
        Me.txtNome.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(460, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Apelido:"
        '
        'txtApelido
        '
        Me.txtApelido.MaxLength = 100
        Me.txtApelido.Location = New System.Drawing.Point(540, 40)
        Me.txtApelido.Name = "txtApelido"
        Me.txtApelido.Size = New System.Drawing.Size(170, 23)
        Me.txtApelido.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Sexo:"
        '
        'cmbSexo
        '
        Me.cmbSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSexo.Items.AddRange(New Object() {"M", "F"})
        Me.cmbSexo.Location = New System.Drawing.Point(90, 70)
        Me.cmbSexo.Name = "cmbSexo"
        Me.cmbSexo.Size = New System.Drawing.Size(60, 23)
        Me.cmbSexo.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(180, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Est. Civil:"
        '
        'txtEstCiv
        '
        Me.txtEstCiv.MaxLength = 20
        Me.txtEstCiv.Location = New System.Drawing.Point(250, 70)
        Me.txtEstCiv.Name = "txtEstCiv"
        Me.txtEstCiv.Size = New System.Drawing.Size(120, 23)
        Me.txtEstCiv.TabIndex = 22
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(400, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Nascimento:"
        '
        'txtNascimento
        '
        Me.txtNascimento.MaxLength = 10
        Me.txtNascimento.Location = New System.Drawing.Point(480, 70)
        Me.txtNascimento.Name = "txtNascimento"
        Me.txtNascimento.Size = New System.Drawing.Size(90, 23)
        Me.txtNascimento.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 103)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Natural de:"
        '
        'txtLocalNasc
        '
        Me.txtLocalNasc.MaxLength = 100
        Me.txtLocalNasc.Location = New System.Drawing.Point(90, 100)
        Me.txtLocalNasc.Name = "txtLocalNasc"
        Me.txtLocalNasc.Size = New System.Drawing.Size(350, 23)
        Me.txtLocalNasc.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 133)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Pai:"
        '
        'txtPai
        '
        Me.txtPai.MaxLength = 100
        Me.txtPai.Location = New System.Drawing.Point(90, 130)
        Me.txtPai.Name = "txtPai"
        Me.txtPai.Size = New System.Drawing.Size(350, 23)
        Me.txtPai.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 163)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Mãe:"
        '
        'txtMae
        '
        Me.txtMae.MaxLength = 100
        Me.txtMae.Location = New System.Drawing.Point(90, 160)
        Me.txtMae.Name = "txtMae"
        Me.txtMae.Size = New System.Drawing.Size(350, 23)
        Me.txtMae.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 193)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Endereço:"
        '
        'txtEndereco
        '
        Me.txtEndereco.MaxLength = 100
        Me.txtEndereco.Location = New System.Drawing.Point(90, 190)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(350, 23)
        Me.txtEndereco.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(460, 193)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "Bairro:"
        '
        'txtBairro
        '
        Me.txtBairro.MaxLength = 60
        Me.txtBairro.Location = New System.Drawing.Point(540, 190)
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(170, 23)
        Me.txtBairro.TabIndex = 34
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 223)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Cidade:"
        '
        'txtCidade
        '
        Me.txtCidade.MaxLength = 60
        Me.txtCidade.Location = New System.Drawing.Point(90, 220)
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.Size = New System.Drawing.Size(250, 23)
        Me.txtCidade.TabIndex = 36
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(360, 223)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "UF:"
        '
        'cmbEstado
        '
        Me.cmbEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstado.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.cmbEstado.Location = New System.Drawing.Point(390, 220)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.Size = New System.Drawing.Size(60, 23)
        Me.cmbEstado.TabIndex = 38
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(460, 223)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "CEP:"
        '
        'txtCep
        '
        Me.txtCep.MaxLength = 30
        Me.txtCep.Location = New System.Drawing.Point(540, 220)
        Me.txtCep.Name = "txtCep"
        Me.txtCep.Size = New System.Drawing.Size(100, 23)
        Me.txtCep.TabIndex = 40
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 253)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "Telefone:"
        '
        'txtTelefone
        '
        Me.txtTelefone.MaxLength = 30
        Me.txtTelefone.Location = New System.Drawing.Point(90, 250)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(150, 23)
        Me.txtTelefone.TabIndex = 42
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(260, 253)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "Celular:"
        '
        'txtCelular
        '
        Me.txtCelular.MaxLength = 30
        Me.txtCelular.Location = New System.Drawing.Point(320, 250)
        Me.txtCelular.Name = "txtCelular"
        Me.txtCelular.Size = New System.Drawing.Size(150, 23)
        Me.txtCelular.TabIndex = 44
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 283)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 45
        Me.Label20.Text = "E-mail:"
        '
        'txtEmail
        '
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Location = New System.Drawing.Point(90, 280)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(350, 23)
        Me.txtEmail.TabIndex = 46
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 313)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "Escolaridade:"
        '
        'txtGrau
        '
        Me.txtGrau.MaxLength = 30
        Me.txtGrau.Location = New System.Drawing.Point(90, 310)
        Me.txtGrau.Name = "txtGrau"
        Me.txtGrau.Size = New System.Drawing.Size(200, 23)
        Me.txtGrau.TabIndex = 48
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "CPF:"
        '
        'txtCpf
        '
        Me.txtCpf.MaxLength = 30
        Me.txtCpf.Location = New System.Drawing.Point(90, 15)
        Me.txtCpf.Name = "txtCpf"
        Me.txtCpf.Size = New System.Drawing.Size(150, 23)
        Me.txtCpf.TabIndex = 50
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 51
        Me.Label23.Text = "RG:"
        '
        'txtRg
        '
        Me.txtRg.MaxLength = 30
        Me.txtRg.Location = New System.Drawing.Point(90, 45)
        Me.txtRg.Name = "txtRg"
        Me.txtRg.Size = New System.Drawing.Size(150, 23)
        Me.txtRg.TabIndex = 52
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(300, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 53
        Me.Label24.Text = "Emissão RG:"
        '
        'txtDataRg
        '
        Me.txtDataRg.MaxLength = 10
        Me.txtDataRg.Location = New System.Drawing.Point(390, 45)
        Me.txtDataRg.Name = "txtDataRg"
        Me.txtDataRg.Size = New System.Drawing.Size(90, 23)
        Me.txtDataRg.TabIndex = 54
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 78)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 55
        Me.Label25.Text = "PIS:"
        '
        'txtPis
        '
        Me.txtPis.MaxLength = 20
        Me.txtPis.Location = New System.Drawing.Point(90, 75)
        Me.txtPis.Name = "txtPis"
        Me.txtPis.Size = New System.Drawing.Size(150, 23)
        Me.txtPis.TabIndex = 56
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(300, 78)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 57
        Me.Label26.Text = "Cadastro PIS:"
        '
        'txtCadPis
        '
        Me.txtCadPis.MaxLength = 10
        Me.txtCadPis.Location = New System.Drawing.Point(390, 75)
        Me.txtCadPis.Name = "txtCadPis"
        Me.txtCadPis.Size = New System.Drawing.Size(90, 23)
        Me.txtCadPis.TabIndex = 58
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 108)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 59
        Me.Label27.Text = "CTPS:"
        '
        'txtCtps
        '
        Me.txtCtps.MaxLength = 20
        Me.txtCtps.Location = New System.Drawing.Point(90, 105)
        Me.txtCtps.Name = "txtCtps"
        Me.txtCtps.Size = New System.Drawing.Size(150, 23)
        Me.txtCtps.TabIndex = 60
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(300, 108)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 61
        Me.Label28.Text = "Série:"
        '
        'txtSerie
        '
        Me.txtSerie.MaxLength = 10
        Me.txtSerie.Location = New System.Drawing.Point(390, 105)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(90, 23)
        Me.txtSerie.TabIndex = 62
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 138)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 63
        Me.Label29.Text = "CNH:"
        '
        'txtCnh
        '
        Me.txtCnh.MaxLength = 20
        Me.txtCnh.Location = New System.Drawing.Point(90, 135)
        Me.txtCnh.Name = "txtCnh"
        Me.txtCnh.Size = New System.Drawing.Size(150, 23)
        Me.txtCnh.TabIndex = 64
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(300, 138)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 65
        Me.Label30.Text = "Venc. CNH:"
        '
        'txtVenCnh
        '
        Me.txtVenCnh.MaxLength = 10
        Me.txtVenCnh.Location = New System.Drawing.Point(390, 135)
        Me.txtVenCnh.Name = "txtVenCnh"
        Me.txtVenCnh.Size = New System.Drawing.Size(90, 23)
        Me.txtVenCnh.TabIndex = 66
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 168)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 67
        Me.Label31.Text = "Título:"
        '
        'txtTitulo
        '
        Me.txtTitulo.MaxLength = 20
        Me.txtTitulo.Location = New System.Drawing.Point(90, 165)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(150, 23)
        Me.txtTitulo.TabIndex = 68
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(300, 168)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 69
        Me.Label32.Text = "Zona:"
        '
        'txtZona
        '
        Me.txtZona.MaxLength = 10
        Me.txtZona.Location = New System.Drawing.Point(390, 165)
        Me.txtZona.Name = "txtZona"
        Me.txtZona.Size = New System.Drawing.Size(60, 23)
        Me.txtZona.TabIndex = 70
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(470, 168)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 71
        Me.Label33.Text = "Seção:"
        '
        'txtSecao
        '
        Me.txtSecao.MaxLength = 10
        Me.txtSecao.Location = New System.Drawing.Point(520, 165)
        Me.txtSecao.Name = "txtSecao"
        Me.txtSecao.Size = New System.Drawing.Size(60, 23)
        Me.txtSecao.TabIndex = 72
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 198)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 73
        Me.Label34.Text = "Reservista:"
        '
        'txtReserv
        '
        Me.txtReserv.MaxLength = 20
        Me.txtReserv.Location = New System.Drawing.Point(90, 195)
        Me.txtReserv.Name = "txtReserv"
        Me.txtReserv.Size = New System.Drawing.Size(150, 23)
        Me.txtReserv.TabIndex = 74
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(300, 198)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 75
        Me.Label35.Text = "Categoria:"
        '
        'txtCategoria
        '
        Me.txtCategoria.MaxLength = 20
        Me.txtCategoria.Location = New System.Drawing.Point(390, 195)
        Me.txtCategoria.Name = "txtCategoria"
        Me.txtCategoria.Size = New System.Drawing.Size(90, 23)
        Me.txtCategoria.TabIndex = 76
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 18)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 77
        Me.Label36.Text = "Empresa:"
        '
        'cmbEmpresa
        '
        Me.cmbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmpresa.Location = New System.Drawing.Point(100, 15)
        Me.cmbEmpresa.Name = "cmbEmpresa"
        Me.cmbEmpresa.Size = New System.Drawing.Size(250, 23)
        Me.cmbEmpresa.TabIndex = 78
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(400, 18)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 79
        Me.Label37.Text = "Cargo:"
        '
        'txtCargo
        '
        Me.txtCargo.MaxLength = 100
        Me.txtCargo.Location = New System.Drawing.Point(470, 15)
        Me.txtCargo.Name = "txtCargo"
        Me.txtCargo.Size = New System.Drawing.Size(220, 23)
        Me.txtCargo.TabIndex = 80
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(10, 48)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 81
        Me.Label38.Text = "Admissão:"
        '
        'txtRegistro
        '
        Me.txtRegistro.MaxLength = 10
        Me.txtRegistro.Location = New System.Drawing.Point(100, 45)
        Me.txtRegistro.Name = "txtRegistro"
        Me.txtRegistro.Size = New System.Drawing.Size(90, 23)
        Me.txtRegistro.TabIndex = 82
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(220, 48)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 83
        Me.Label39.Text = "Demissão:"
        '
        'txtDemissao
        '
        Me.txtDemissao.MaxLength = 10
        Me.txtDemissao.Location = New System.Drawing.Point(300, 45)
        Me.txtDemissao.Name = "txtDemissao"
        Me.txtDemissao.Size = New System.Drawing.Size(90, 23)
        Me.txtDemissao.TabIndex = 84
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(400, 48)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 85
        Me.Label40.Text = "Últ. Férias:"
        '
        'txtFerias
        '
        Me.txtFerias.MaxLength = 10
        Me.txtFerias.Location = New System.Drawing.Point(470, 45)
        Me.txtFerias.Name = "txtFerias"
        Me.txtFerias.Size = New System.Drawing.Size(90, 23)
        Me.txtFerias.TabIndex = 86
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(570, 48)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 87
        Me.Label41.Text = "Últ. Exame:"
        '
        'txtExame
        '
        Me.txtExame.MaxLength = 10
        Me.txtExame.Location = New System.Drawing.Point(640, 45)
        Me.txtExame.Name = "txtExame"
        Me.txtExame.Size = New System.Drawing.Size(90, 23)
        Me.txtExame.TabIndex = 88
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(10, 78)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 89
        Me.Label42.Text = "Salário:"
        '
        'txtSalario
        '
        Me.txtSalario.Location = New System.Drawing.Point(100, 75)
        Me.txtSalario.Name = "txtSalario"
        Me.txtSalario.Size = New System.Drawing.Size(90, 23)
        Me.txtSalario.TabIndex = 90
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(220, 78)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 91
        Me.Label43.Text = "Comissão %:"
        '
        'txtComissao
        '
        Me.txtComissao.Location = New System.Drawing.Point(300, 75)
        Me.txtComissao.Name = "txtComissao"
        Me.txtComissao.Size = New System.Drawing.Size(60, 23)
        Me.txtComissao.TabIndex = 92
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(400, 78)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 93
        Me.Label44.Text = "Remuneração:"
        '
        'txtTipoRem
        '
        Me.txtTipoRem.MaxLength = 20
        Me.txtTipoRem.Location = New System.Drawing.Point(490, 75)
        Me.txtTipoRem.Name = "txtTipoRem"
        Me.txtTipoRem.Size = New System.Drawing.Size(120, 23)
        Me.txtTipoRem.TabIndex = 94
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 108)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 95
        Me.Label45.Text = "Contrato:"
        '
        'txtContrato
        '
        Me.txtContrato.MaxLength = 20
        Me.txtContrato.Location = New System.Drawing.Point(100, 105)
        Me.txtContrato.Name = "txtContrato"
        Me.txtContrato.Size = New System.Drawing.Size(120, 23)
        Me.txtContrato.TabIndex = 96
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(250, 108)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 97
        Me.Label46.Text = "Controle:"
        '
        'cmbControle
        '
        Me.cmbControle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbControle.Items.AddRange(New Object() {"R - Registrado", "E - Extra"})
        Me.cmbControle.Location = New System.Drawing.Point(310, 105)
        Me.cmbControle.Name = "cmbControle"
        Me.cmbControle.Size = New System.Drawing.Size(130, 23)
        Me.cmbControle.TabIndex = 98
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(470, 108)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 99
        Me.Label47.Text = "Estatus:"
        '
        'cmbEstatus
        '
        Me.cmbEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstatus.Items.AddRange(New Object() {"A - Ativo", "I - Inativo"})
        Me.cmbEstatus.Location = New System.Drawing.Point(530, 105)
        Me.cmbEstatus.Name = "cmbEstatus"
        Me.cmbEstatus.Size = New System.Drawing.Size(110, 23)
        Me.cmbEstatus.TabIndex = 100
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(10, 138)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 101
        Me.Label48.Text = "Jornada:"
        '
        'txtJornadaTrab
        '
        Me.txtJornadaTrab.MaxLength = 30
        Me.txtJornadaTrab.Location = New System.Drawing.Point(100, 135)
        Me.txtJornadaTrab.Name = "txtJornadaTrab"
        Me.txtJornadaTrab.Size = New System.Drawing.Size(120, 23)
        Me.txtJornadaTrab.TabIndex = 102
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(10, 168)
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 103
        Me.Label49.Text = "Horário 1:"
        '
        'txtHorario1
        '
        Me.txtHorario1.MaxLength = 60
        Me.txtHorario1.Location = New System.Drawing.Point(100, 165)
        Me.txtHorario1.Name = "txtHorario1"
        Me.txtHorario1.Size = New System.Drawing.Size(150, 23)
        Me.txtHorario1.TabIndex = 104
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(270, 168)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 105
        Me.Label50.Text = "Almoço 1:"
        '
        'txtAlmoco1
        '
        Me.txtAlmoco1.MaxLength = 60
        Me.txtAlmoco1.Location = New System.Drawing.Point(340, 165)
        Me.txtAlmoco1.Name = "txtAlmoco1"
        Me.txtAlmoco1.Size = New System.Drawing.Size(150, 23)
        Me.txtAlmoco1.TabIndex = 106
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(10, 198)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 107
        Me.Label51.Text = "Horário 2:"
        '
        'txtHorario2
        '
        Me.txtHorario2.MaxLength = 60
        Me.txtHorario2.Location = New System.Drawing.Point(100, 195)
        Me.txtHorario2.Name = "txtHorario2"
        Me.txtHorario2.Size = New System.Drawing.Size(150, 23)
        Me.txtHorario2.TabIndex = 108
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(270, 198)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 109
        Me.Label52.Text = "Almoço 2:"
        '
        'txtAlmoco2
        '
        Me.txtAlmoco2.MaxLength = 60
        Me.txtAlmoco2.Location = New System.Drawing.Point(340, 195)
        Me.txtAlmoco2.Name = "txtAlmoco2"
        Me.txtAlmoco2.Size = New System.Drawing.Size(150, 23)
        Me.txtAlmoco2.TabIndex = 110
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(10, 228)
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 111
        Me.Label53.Text = "Horário 3:"
        '
        'txtHorario3
        '
        Me.txtHorario3.MaxLength = 60
        Me.txtHorario3.Location = New System.Drawing.Point(100, 225)
        Me.txtHorario3.Name = "txtHorario3"
        Me.txtHorario3.Size = New System.Drawing.Size(150, 23)
        Me.txtHorario3.TabIndex = 112
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(270, 228)
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 113
        Me.Label54.Text = "Almoço 3:"
        '
        'txtAlmoco3
        '
        Me.txtAlmoco3.MaxLength = 60
        Me.txtAlmoco3.Location = New System.Drawing.Point(340, 225)
        Me.txtAlmoco3.Name = "txtAlmoco3"
        Me.txtAlmoco3.Size = New System.Drawing.Size(150, 23)
        Me.txtAlmoco3.TabIndex = 114
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(10, 258)
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 115
        Me.Label55.Text = "Vale Transp.:"
        '
        'cmbValeTransp
        '
        Me.cmbValeTransp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbValeTransp.Items.AddRange(New Object() {"S", "N"})
        Me.cmbValeTransp.Location = New System.Drawing.Point(100, 255)
        Me.cmbValeTransp.Name = "cmbValeTransp"
        Me.cmbValeTransp.Size = New System.Drawing.Size(60, 23)
        Me.cmbValeTransp.TabIndex = 116
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(180, 258)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 117
        Me.Label56.Text = "Tipo:"
        '
        'cmbTipoVt
        '
        Me.cmbTipoVt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoVt.Location = New System.Drawing.Point(220, 255)
        Me.cmbTipoVt.Name = "cmbTipoVt"
        Me.cmbTipoVt.Size = New System.Drawing.Size(240, 23)
        Me.cmbTipoVt.TabIndex = 118
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(10, 288)
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 119
        Me.Label57.Text = "Referência:"
        '
        'txtReferencia
        '
        Me.txtReferencia.MaxLength = 60
        Me.txtReferencia.Location = New System.Drawing.Point(100, 285)
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(120, 23)
        Me.txtReferencia.TabIndex = 120
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(10, 318)
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 121
        Me.Label58.Text = "Observação:"
        '
        'txtObservacao
        '
        Me.txtObservacao.MaxLength = 1000
        Me.txtObservacao.Location = New System.Drawing.Point(100, 315)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(600, 23)
        Me.txtObservacao.TabIndex = 122
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(10, 18)
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 123
        Me.Label59.Text = "Quantidade:"
        '
        'txtQtdDep
        '
        Me.txtQtdDep.Location = New System.Drawing.Point(100, 15)
        Me.txtQtdDep.Name = "txtQtdDep"
        Me.txtQtdDep.Size = New System.Drawing.Size(50, 23)
        Me.txtQtdDep.TabIndex = 124
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(100, 45)
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 125
        Me.Label60.Text = "Nome"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(430, 45)
        Me.Label61.Name = "Label61"
        Me.Label61.TabIndex = 126
        Me.Label61.Text = "Nascimento"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(540, 45)
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 127
        Me.Label62.Text = "Parentesco"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(10, 73)
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 128
        Me.Label63.Text = "1º"
        '
        'txtNomeDep1
        '
        Me.txtNomeDep1.MaxLength = 100
        Me.txtNomeDep1.Location = New System.Drawing.Point(100, 70)
        Me.txtNomeDep1.Name = "txtNomeDep1"
        Me.txtNomeDep1.Size = New System.Drawing.Size(320, 23)
        Me.txtNomeDep1.TabIndex = 129
        '
        'txtDataDep1
        '
        Me.txtDataDep1.MaxLength = 10
        Me.txtDataDep1.Location = New System.Drawing.Point(430, 70)
        Me.txtDataDep1.Name = "txtDataDep1"
        Me.txtDataDep1.Size = New System.Drawing.Size(100, 23)
        Me.txtDataDep1.TabIndex = 130
        '
        'txtParDep1
        '
        Me.txtParDep1.MaxLength = 20
        Me.txtParDep1.Location = New System.Drawing.Point(540, 70)
        Me.txtParDep1.Name = "txtParDep1"
        Me.txtParDep1.Size = New System.Drawing.Size(120, 23)
        Me.txtParDep1.TabIndex = 131
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(10, 103)
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 132
        Me.Label64.Text = "2º"
        '
        'txtNomeDep2
        '
        Me.txtNomeDep2.MaxLength = 100
        Me.txtNomeDep2.Location = New System.Drawing.Point(100, 100)
        Me.txtNomeDep2.Name = "txtNomeDep2"
        Me.txtNomeDep2.Size = New System.Drawing.Size(320, 23)
        Me.txtNomeDep2.TabIndex = 133
        '
        'txtDataDep2
        '
        Me.txtDataDep2.MaxLength = 10
        Me.txtDataDep2.Location = New System.Drawing.Point(430, 100)
        Me.txtDataDep2.Name = "txtDataDep2"
        Me.txtDataDep2.Size = New System.Drawing.Size(100, 23)
        Me.txtDataDep2.TabIndex = 134
        '
        'txtParDep2
        '
        Me.txtParDep2.MaxLength = 20
        Me.txtParDep2.Location = New System.Drawing.Point(540, 100)
        Me.txtParDep2.Name = "txtParDep2"
        Me.txtParDep2.Size = New System.Drawing.Size(120, 23)
        Me.txtParDep2.TabIndex = 135
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(10, 133)
        Me.Label65.Name = "Label65"
        Me.Label65.TabIndex = 136
        Me.Label65.Text = "3º"
        '
        'txtNomeDep3
        '
        Me.txtNomeDep3.MaxLength = 100
        Me.txtNomeDep3.Location = New System.Drawing.Point(100, 130)
        Me.txtNomeDep3.Name = "txtNomeDep3"
        Me.txtNomeDep3.Size = New System.Drawing.Size(320, 23)
        Me.txtNomeDep3.TabIndex = 137
        '
        'txtDataDep3
        '
        Me.txtDataDep3.MaxLength = 10
        Me.txtDataDep3.Location = New System.Drawing.Point(430, 130)
        Me.txtDataDep3.Name = "txtDataDep3"
        Me.txtDataDep3.Size = New System.Drawing.Size(100, 23)
        Me.txtDataDep3.TabIndex = 138
        '
        'txtParDep3
        '
        Me.txtParDep3.MaxLength = 20
        Me.txtParDep3.Location = New System.Drawing.Point(540, 130)
        Me.txtParDep3.Name = "txtParDep3"
        Me.txtParDep3.Size = New System.Drawing.Size(120, 23)
        Me.txtParDep3.TabIndex = 139
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(10, 163)
        Me.Label66.Name = "Label66"
        Me.Label66.TabIndex = 140
        Me.Label66.Text = "4º"
        '
        'txtNomeDep4
        '
        Me.txtNomeDep4.MaxLength = 100
        Me.txtNomeDep4.Location = New System.Drawing.Point(100, 160)
        Me.txtNomeDep4.Name = "txtNomeDep4"
        Me.txtNomeDep4.Size = New System.Drawing.Size(320, 23)
        Me.txtNomeDep4.TabIndex = 141
        '
        'txtDataDep4
        '
        Me.txtDataDep4.MaxLength = 10
        Me.txtDataDep4.Location = New System.Drawing.Point(430, 160)
        Me.txtDataDep4.Name = "txtDataDep4"
        Me.txtDataDep4.Size = New System.Drawing.Size(100, 23)
        Me.txtDataDep4.TabIndex = 142
        '
        'txtParDep4
        '
        Me.txtParDep4.MaxLength = 20
        Me.txtParDep4.Location = New System.Drawing.Point(540, 160)
        Me.txtParDep4.Name = "txtParDep4"
        Me.txtParDep4.Size = New System.Drawing.Size(120, 23)
        Me.txtParDep4.TabIndex = 143
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(10, 193)
        Me.Label67.Name = "Label67"
        Me.Label67.TabIndex = 144
        Me.Label67.Text = "5º"
        '
        'txtNomeDep5
        '
        Me.txtNomeDep5.MaxLength = 100
        Me.txtNomeDep5.Location = New System.Drawing.Point(100, 190)
        Me.txtNomeDep5.Name = "txtNomeDep5"
        Me.txtNomeDep5.Size = New System.Drawing.Size(320, 23)
        Me.txtNomeDep5.TabIndex = 145
        '
        'txtDataDep5
        '
        Me.txtDataDep5.MaxLength = 10
        Me.txtDataDep5.Location = New System.Drawing.Point(430, 190)
        Me.txtDataDep5.Name = "txtDataDep5"
        Me.txtDataDep5.Size = New System.Drawing.Size(100, 23)
        Me.txtDataDep5.TabIndex = 146
        '
        'txtParDep5
        '
        Me.txtParDep5.MaxLength = 20
        Me.txtParDep5.Location = New System.Drawing.Point(540, 190)
        Me.txtParDep5.Name = "txtParDep5"
        Me.txtParDep5.Size = New System.Drawing.Size(120, 23)
        Me.txtParDep5.TabIndex = 147
        '
        'btnNovo
        '
        Me.btnNovo.BackColor = System.Drawing.Color.Transparent
        Me.btnNovo.Image = My.Resources.Resources.page
        Me.btnNovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnNovo.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNovo.Location = New System.Drawing.Point(12, 490)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(75, 45)
        Me.btnNovo.TabIndex = 148
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'btnAlterar
        '
        Me.btnAlterar.BackColor = System.Drawing.Color.Transparent
        Me.btnAlterar.Image = My.Resources.Resources.page_edit
        Me.btnAlterar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAlterar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlterar.Enabled = False
        Me.btnAlterar.Location = New System.Drawing.Point(93, 490)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.Size = New System.Drawing.Size(75, 45)
        Me.btnAlterar.TabIndex = 149
        Me.btnAlterar.Text = "&Alterar"
        Me.btnAlterar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlterar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.BackColor = System.Drawing.Color.Transparent
        Me.btnExcluir.Image = My.Resources.Resources.cross
        Me.btnExcluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnExcluir.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcluir.Enabled = False
        Me.btnExcluir.Location = New System.Drawing.Point(174, 490)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(75, 45)
        Me.btnExcluir.TabIndex = 150
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.Transparent
        Me.btnGravar.BackgroundImage = My.Resources.Resources.disk_multiple
        Me.btnGravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnGravar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Enabled = False
        Me.btnGravar.Location = New System.Drawing.Point(255, 490)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(75, 45)
        Me.btnGravar.TabIndex = 151
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Enabled = False
        Me.btnCancelar.Location = New System.Drawing.Point(336, 490)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 45)
        Me.btnCancelar.TabIndex = 152
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.BackgroundImage = My.Resources.Resources.door_in
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(597, 490)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 45)
        Me.btnSair.TabIndex = 153
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'Funcionarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(760, 550)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnAlterar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "Funcionarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Funcionários"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNomes As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltroEmp As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltroEst As System.Windows.Forms.ComboBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtApelido As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbSexo As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEstCiv As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNascimento As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLocalNasc As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPai As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMae As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtBairro As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbEstado As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCep As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTelefone As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCelular As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtGrau As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCpf As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtRg As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtDataRg As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtPis As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtCadPis As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtCtps As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtSerie As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCnh As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtVenCnh As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtTitulo As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtZona As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtSecao As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtReserv As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtCategoria As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cmbEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtCargo As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtRegistro As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtDemissao As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtFerias As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtExame As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtSalario As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtComissao As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtTipoRem As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtContrato As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cmbControle As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cmbEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtJornadaTrab As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtHorario1 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtAlmoco1 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtHorario2 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtAlmoco2 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtHorario3 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtAlmoco3 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents cmbValeTransp As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoVt As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtQtdDep As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtNomeDep1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDataDep1 As System.Windows.Forms.TextBox
    Friend WithEvents txtParDep1 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtNomeDep2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDataDep2 As System.Windows.Forms.TextBox
    Friend WithEvents txtParDep2 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtNomeDep3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDataDep3 As System.Windows.Forms.TextBox
    Friend WithEvents txtParDep3 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtNomeDep4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDataDep4 As System.Windows.Forms.TextBox
    Friend WithEvents txtParDep4 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtNomeDep5 As System.Windows.Forms.TextBox
    Friend WithEvents txtDataDep5 As System.Windows.Forms.TextBox
    Friend WithEvents txtParDep5 As System.Windows.Forms.TextBox
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents btnAlterar As System.Windows.Forms.Button
    Friend WithEvents btnExcluir As System.Windows.Forms.Button
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
