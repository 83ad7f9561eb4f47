<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Familias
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdEstatus = New System.Windows.Forms.ComboBox()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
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
        Me.cmbGrade = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPeso10 = New System.Windows.Forms.TextBox()
        Me.txtPeso09 = New System.Windows.Forms.TextBox()
        Me.txtPeso08 = New System.Windows.Forms.TextBox()
        Me.txtPeso07 = New System.Windows.Forms.TextBox()
        Me.txtPeso06 = New System.Windows.Forms.TextBox()
        Me.txtPeso05 = New System.Windows.Forms.TextBox()
        Me.txtPeso04 = New System.Windows.Forms.TextBox()
        Me.txtPeso03 = New System.Windows.Forms.TextBox()
        Me.txtPeso02 = New System.Windows.Forms.TextBox()
        Me.txtPeso01 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSeq = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFamilia = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnAlterar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAtributo = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgvAtributo = New System.Windows.Forms.DataGridView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvAtributo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmdEstatus)
        Me.GroupBox1.Controls.Add(Me.cmbTipo)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lblTam10)
        Me.GroupBox1.Controls.Add(Me.lblTam09)
        Me.GroupBox1.Controls.Add(Me.lblTam08)
        Me.GroupBox1.Controls.Add(Me.lblTam07)
        Me.GroupBox1.Controls.Add(Me.lblTam06)
        Me.GroupBox1.Controls.Add(Me.lblTam05)
        Me.GroupBox1.Controls.Add(Me.lblTam04)
        Me.GroupBox1.Controls.Add(Me.lblTam03)
        Me.GroupBox1.Controls.Add(Me.lblTam02)
        Me.GroupBox1.Controls.Add(Me.lblTam01)
        Me.GroupBox1.Controls.Add(Me.cmbGrade)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtPeso10)
        Me.GroupBox1.Controls.Add(Me.txtPeso09)
        Me.GroupBox1.Controls.Add(Me.txtPeso08)
        Me.GroupBox1.Controls.Add(Me.txtPeso07)
        Me.GroupBox1.Controls.Add(Me.txtPeso06)
        Me.GroupBox1.Controls.Add(Me.txtPeso05)
        Me.GroupBox1.Controls.Add(Me.txtPeso04)
        Me.GroupBox1.Controls.Add(Me.txtPeso03)
        Me.GroupBox1.Controls.Add(Me.txtPeso02)
        Me.GroupBox1.Controls.Add(Me.txtPeso01)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblSeq)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtFamilia)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(471, 139)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Grupo"
        '
        'cmdEstatus
        '
        Me.cmdEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdEstatus.Enabled = False
        Me.cmdEstatus.FormattingEnabled = True
        Me.cmdEstatus.Items.AddRange(New Object() {"Ativa", "Inativa"})
        Me.cmdEstatus.Location = New System.Drawing.Point(352, 50)
        Me.cmdEstatus.Name = "cmdEstatus"
        Me.cmdEstatus.Size = New System.Drawing.Size(102, 23)
        Me.cmdEstatus.TabIndex = 76
        '
        'cmbTipo
        '
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Enabled = False
        Me.cmbTipo.FormattingEnabled = True
        Me.cmbTipo.Items.AddRange(New Object() {"Calculável", "Não Calculável"})
        Me.cmbTipo.Location = New System.Drawing.Point(216, 20)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(130, 23)
        Me.cmbTipo.TabIndex = 75
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label6.Location = New System.Drawing.Point(169, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 15)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "Tipo:"
        '
        'lblTam10
        '
        Me.lblTam10.AutoSize = True
        Me.lblTam10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam10.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTam10.Location = New System.Drawing.Point(429, 114)
        Me.lblTam10.Name = "lblTam10"
        Me.lblTam10.Size = New System.Drawing.Size(25, 13)
        Me.lblTam10.TabIndex = 73
        Me.lblTam10.Text = "***"
        '
        'lblTam09
        '
        Me.lblTam09.AutoSize = True
        Me.lblTam09.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam09.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTam09.Location = New System.Drawing.Point(393, 114)
        Me.lblTam09.Name = "lblTam09"
        Me.lblTam09.Size = New System.Drawing.Size(25, 13)
        Me.lblTam09.TabIndex = 72
        Me.lblTam09.Text = "***"
        '
        'lblTam08
        '
        Me.lblTam08.AutoSize = True
        Me.lblTam08.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam08.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTam08.Location = New System.Drawing.Point(357, 113)
        Me.lblTam08.Name = "lblTam08"
        Me.lblTam08.Size = New System.Drawing.Size(25, 13)
        Me.lblTam08.TabIndex = 71
        Me.lblTam08.Text = "***"
        '
        'lblTam07
        '
        Me.lblTam07.AutoSize = True
        Me.lblTam07.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam07.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTam07.Location = New System.Drawing.Point(321, 113)
        Me.lblTam07.Name = "lblTam07"
        Me.lblTam07.Size = New System.Drawing.Size(25, 13)
        Me.lblTam07.TabIndex = 70
        Me.lblTam07.Text = "***"
        '
        'lblTam06
        '
        Me.lblTam06.AutoSize = True
        Me.lblTam06.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam06.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTam06.Location = New System.Drawing.Point(285, 113)
        Me.lblTam06.Name = "lblTam06"
        Me.lblTam06.Size = New System.Drawing.Size(25, 13)
        Me.lblTam06.TabIndex = 69
        Me.lblTam06.Text = "***"
        '
        'lblTam05
        '
        Me.lblTam05.AutoSize = True
        Me.lblTam05.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam05.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTam05.Location = New System.Drawing.Point(249, 113)
        Me.lblTam05.Name = "lblTam05"
        Me.lblTam05.Size = New System.Drawing.Size(25, 13)
        Me.lblTam05.TabIndex = 68
        Me.lblTam05.Text = "***"
        '
        'lblTam04
        '
        Me.lblTam04.AutoSize = True
        Me.lblTam04.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam04.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTam04.Location = New System.Drawing.Point(213, 113)
        Me.lblTam04.Name = "lblTam04"
        Me.lblTam04.Size = New System.Drawing.Size(25, 13)
        Me.lblTam04.TabIndex = 67
        Me.lblTam04.Text = "***"
        '
        'lblTam03
        '
        Me.lblTam03.AutoSize = True
        Me.lblTam03.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam03.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTam03.Location = New System.Drawing.Point(177, 113)
        Me.lblTam03.Name = "lblTam03"
        Me.lblTam03.Size = New System.Drawing.Size(25, 13)
        Me.lblTam03.TabIndex = 66
        Me.lblTam03.Text = "***"
        '
        'lblTam02
        '
        Me.lblTam02.AutoSize = True
        Me.lblTam02.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam02.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTam02.Location = New System.Drawing.Point(141, 114)
        Me.lblTam02.Name = "lblTam02"
        Me.lblTam02.Size = New System.Drawing.Size(25, 13)
        Me.lblTam02.TabIndex = 65
        Me.lblTam02.Text = "***"
        '
        'lblTam01
        '
        Me.lblTam01.AutoSize = True
        Me.lblTam01.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTam01.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTam01.Location = New System.Drawing.Point(105, 114)
        Me.lblTam01.Name = "lblTam01"
        Me.lblTam01.Size = New System.Drawing.Size(25, 13)
        Me.lblTam01.TabIndex = 64
        Me.lblTam01.Text = "***"
        '
        'cmbGrade
        '
        Me.cmbGrade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrade.Enabled = False
        Me.cmbGrade.FormattingEnabled = True
        Me.cmbGrade.Location = New System.Drawing.Point(49, 109)
        Me.cmbGrade.Name = "cmbGrade"
        Me.cmbGrade.Size = New System.Drawing.Size(47, 23)
        Me.cmbGrade.TabIndex = 63
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Location = New System.Drawing.Point(7, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Grade:"
        '
        'txtPeso10
        '
        Me.txtPeso10.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso10.Enabled = False
        Me.txtPeso10.Location = New System.Drawing.Point(424, 79)
        Me.txtPeso10.MaxLength = 3
        Me.txtPeso10.Name = "txtPeso10"
        Me.txtPeso10.Size = New System.Drawing.Size(30, 23)
        Me.txtPeso10.TabIndex = 37
        Me.txtPeso10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeso09
        '
        Me.txtPeso09.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso09.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso09.Enabled = False
        Me.txtPeso09.Location = New System.Drawing.Point(388, 79)
        Me.txtPeso09.MaxLength = 3
        Me.txtPeso09.Name = "txtPeso09"
        Me.txtPeso09.Size = New System.Drawing.Size(30, 23)
        Me.txtPeso09.TabIndex = 36
        Me.txtPeso09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeso08
        '
        Me.txtPeso08.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso08.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso08.Enabled = False
        Me.txtPeso08.Location = New System.Drawing.Point(352, 79)
        Me.txtPeso08.MaxLength = 3
        Me.txtPeso08.Name = "txtPeso08"
        Me.txtPeso08.Size = New System.Drawing.Size(30, 23)
        Me.txtPeso08.TabIndex = 35
        Me.txtPeso08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeso07
        '
        Me.txtPeso07.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso07.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso07.Enabled = False
        Me.txtPeso07.Location = New System.Drawing.Point(316, 79)
        Me.txtPeso07.MaxLength = 3
        Me.txtPeso07.Name = "txtPeso07"
        Me.txtPeso07.Size = New System.Drawing.Size(30, 23)
        Me.txtPeso07.TabIndex = 34
        Me.txtPeso07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeso06
        '
        Me.txtPeso06.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso06.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso06.Enabled = False
        Me.txtPeso06.Location = New System.Drawing.Point(280, 79)
        Me.txtPeso06.MaxLength = 3
        Me.txtPeso06.Name = "txtPeso06"
        Me.txtPeso06.Size = New System.Drawing.Size(30, 23)
        Me.txtPeso06.TabIndex = 33
        Me.txtPeso06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeso05
        '
        Me.txtPeso05.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso05.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso05.Enabled = False
        Me.txtPeso05.Location = New System.Drawing.Point(244, 79)
        Me.txtPeso05.MaxLength = 3
        Me.txtPeso05.Name = "txtPeso05"
        Me.txtPeso05.Size = New System.Drawing.Size(30, 23)
        Me.txtPeso05.TabIndex = 32
        Me.txtPeso05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeso04
        '
        Me.txtPeso04.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso04.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso04.Enabled = False
        Me.txtPeso04.Location = New System.Drawing.Point(208, 79)
        Me.txtPeso04.MaxLength = 3
        Me.txtPeso04.Name = "txtPeso04"
        Me.txtPeso04.Size = New System.Drawing.Size(30, 23)
        Me.txtPeso04.TabIndex = 31
        Me.txtPeso04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeso03
        '
        Me.txtPeso03.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso03.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso03.Enabled = False
        Me.txtPeso03.Location = New System.Drawing.Point(172, 79)
        Me.txtPeso03.MaxLength = 3
        Me.txtPeso03.Name = "txtPeso03"
        Me.txtPeso03.Size = New System.Drawing.Size(30, 23)
        Me.txtPeso03.TabIndex = 30
        Me.txtPeso03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeso02
        '
        Me.txtPeso02.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso02.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso02.Enabled = False
        Me.txtPeso02.Location = New System.Drawing.Point(136, 79)
        Me.txtPeso02.MaxLength = 3
        Me.txtPeso02.Name = "txtPeso02"
        Me.txtPeso02.Size = New System.Drawing.Size(30, 23)
        Me.txtPeso02.TabIndex = 29
        Me.txtPeso02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeso01
        '
        Me.txtPeso01.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso01.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso01.Enabled = False
        Me.txtPeso01.Location = New System.Drawing.Point(100, 79)
        Me.txtPeso01.MaxLength = 3
        Me.txtPeso01.Name = "txtPeso01"
        Me.txtPeso01.Size = New System.Drawing.Size(30, 23)
        Me.txtPeso01.TabIndex = 28
        Me.txtPeso01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Location = New System.Drawing.Point(7, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 15)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Peso p/Compra::"
        '
        'lblSeq
        '
        Me.lblSeq.AutoSize = True
        Me.lblSeq.ForeColor = System.Drawing.Color.Maroon
        Me.lblSeq.Location = New System.Drawing.Point(428, 23)
        Me.lblSeq.Name = "lblSeq"
        Me.lblSeq.Size = New System.Drawing.Size(19, 15)
        Me.lblSeq.TabIndex = 6
        Me.lblSeq.Text = "**"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(357, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Sequencia:"
        '
        'txtFamilia
        '
        Me.txtFamilia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFamilia.Enabled = False
        Me.txtFamilia.Location = New System.Drawing.Point(101, 50)
        Me.txtFamilia.MaxLength = 40
        Me.txtFamilia.Name = "txtFamilia"
        Me.txtFamilia.Size = New System.Drawing.Size(245, 23)
        Me.txtFamilia.TabIndex = 4
        '
        'txtCodigo
        '
        Me.txtCodigo.Enabled = False
        Me.txtCodigo.Location = New System.Drawing.Point(100, 20)
        Me.txtCodigo.MaxLength = 2
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(10, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Família:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(10, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Código:"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(12, 170)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(475, 274)
        Me.dgv.TabIndex = 73
        '
        'btnAlterar
        '
        Me.btnAlterar.BackColor = System.Drawing.Color.Transparent
        Me.btnAlterar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAlterar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlterar.Image = My.Resources.Resources.page_edit
        Me.btnAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlterar.Location = New System.Drawing.Point(585, 346)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.Size = New System.Drawing.Size(75, 45)
        Me.btnAlterar.TabIndex = 76
        Me.btnAlterar.Text = "&Alterar"
        Me.btnAlterar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlterar.UseVisualStyleBackColor = False
        '
        'btnNovo
        '
        Me.btnNovo.BackColor = System.Drawing.Color.Transparent
        Me.btnNovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnNovo.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.Image = My.Resources.Resources.page
        Me.btnNovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNovo.Location = New System.Drawing.Point(504, 348)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(75, 45)
        Me.btnNovo.TabIndex = 75
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCancelar.Enabled = False
        Me.btnCancelar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(666, 348)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 45)
        Me.btnCancelar.TabIndex = 84
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.Transparent
        Me.btnGravar.BackgroundImage = My.Resources.Resources.disk_multiple
        Me.btnGravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnGravar.Enabled = False
        Me.btnGravar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(585, 397)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(75, 45)
        Me.btnGravar.TabIndex = 79
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.BackgroundImage = My.Resources.Resources.door_in
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(666, 399)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 45)
        Me.btnSair.TabIndex = 78
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.BackColor = System.Drawing.Color.Transparent
        Me.btnExcluir.BackgroundImage = My.Resources.Resources.cross
        Me.btnExcluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnExcluir.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcluir.Location = New System.Drawing.Point(504, 399)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(75, 45)
        Me.btnExcluir.TabIndex = 77
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtAtributo)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Location = New System.Drawing.Point(498, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(243, 136)
        Me.GroupBox2.TabIndex = 85
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Registro de Atributos"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Location = New System.Drawing.Point(6, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 81
        Me.Label7.Text = "Nome do Atributo:"
        '
        'txtAtributo
        '
        Me.txtAtributo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAtributo.Location = New System.Drawing.Point(6, 52)
        Me.txtAtributo.MaxLength = 40
        Me.txtAtributo.Name = "txtAtributo"
        Me.txtAtributo.Size = New System.Drawing.Size(231, 20)
        Me.txtAtributo.TabIndex = 80
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(139, 88)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 35)
        Me.Button1.TabIndex = 79
        Me.Button1.Text = "&Incluir"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvAtributo)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(498, 170)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(243, 172)
        Me.GroupBox3.TabIndex = 86
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Atributos da Família"
        '
        'dgvAtributo
        '
        Me.dgvAtributo.AllowUserToAddRows = False
        Me.dgvAtributo.AllowUserToDeleteRows = False
        Me.dgvAtributo.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvAtributo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAtributo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAtributo.Location = New System.Drawing.Point(9, 19)
        Me.dgvAtributo.Name = "dgvAtributo"
        Me.dgvAtributo.ReadOnly = True
        Me.dgvAtributo.RowHeadersVisible = False
        Me.dgvAtributo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAtributo.Size = New System.Drawing.Size(228, 129)
        Me.dgvAtributo.TabIndex = 74
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Location = New System.Drawing.Point(39, 151)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Duplo clique p/Excluir Atributo"
        '
        'Familias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(753, 469)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnAlterar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "Familias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Familias"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvAtributo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnExcluir As System.Windows.Forms.Button
    Friend WithEvents btnAlterar As System.Windows.Forms.Button
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFamilia As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents lblSeq As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPeso10 As System.Windows.Forms.TextBox
    Friend WithEvents txtPeso09 As System.Windows.Forms.TextBox
    Friend WithEvents txtPeso08 As System.Windows.Forms.TextBox
    Friend WithEvents txtPeso07 As System.Windows.Forms.TextBox
    Friend WithEvents txtPeso06 As System.Windows.Forms.TextBox
    Friend WithEvents txtPeso05 As System.Windows.Forms.TextBox
    Friend WithEvents txtPeso04 As System.Windows.Forms.TextBox
    Friend WithEvents txtPeso03 As System.Windows.Forms.TextBox
    Friend WithEvents txtPeso02 As System.Windows.Forms.TextBox
    Friend WithEvents txtPeso01 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTam10 As System.Windows.Forms.Label
    Friend WithEvents lblTam09 As System.Windows.Forms.Label
    Friend WithEvents lblTam08 As System.Windows.Forms.Label
    Friend WithEvents lblTam07 As System.Windows.Forms.Label
    Friend WithEvents lblTam06 As System.Windows.Forms.Label
    Friend WithEvents lblTam05 As System.Windows.Forms.Label
    Friend WithEvents lblTam04 As System.Windows.Forms.Label
    Friend WithEvents lblTam03 As System.Windows.Forms.Label
    Friend WithEvents lblTam02 As System.Windows.Forms.Label
    Friend WithEvents lblTam01 As System.Windows.Forms.Label
    Friend WithEvents cmbGrade As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAtributo As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAtributo As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
