<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Transferencia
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Transferencia))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.cmbDestino = New System.Windows.Forms.ComboBox()
        Me.cmbOrigem = New System.Windows.Forms.ComboBox()
        Me.txtPedido = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblGra10 = New System.Windows.Forms.Label()
        Me.lblGra09 = New System.Windows.Forms.Label()
        Me.lblGra08 = New System.Windows.Forms.Label()
        Me.lblGra07 = New System.Windows.Forms.Label()
        Me.lblGra06 = New System.Windows.Forms.Label()
        Me.lblGra05 = New System.Windows.Forms.Label()
        Me.lblGra04 = New System.Windows.Forms.Label()
        Me.lblGra03 = New System.Windows.Forms.Label()
        Me.lblGra02 = New System.Windows.Forms.Label()
        Me.lblGra01 = New System.Windows.Forms.Label()
        Me.lblOrigem = New System.Windows.Forms.Label()
        Me.lblDestino = New System.Windows.Forms.Label()
        Me.dgv3 = New System.Windows.Forms.DataGridView()
        Me.lblDescricao = New System.Windows.Forms.Label()
        Me.lblGr10 = New System.Windows.Forms.Label()
        Me.lblGr09 = New System.Windows.Forms.Label()
        Me.lblGr08 = New System.Windows.Forms.Label()
        Me.lblGr07 = New System.Windows.Forms.Label()
        Me.lblGr06 = New System.Windows.Forms.Label()
        Me.lblGr05 = New System.Windows.Forms.Label()
        Me.lblGr04 = New System.Windows.Forms.Label()
        Me.lblGr03 = New System.Windows.Forms.Label()
        Me.lblGr02 = New System.Windows.Forms.Label()
        Me.lblGr01 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTot = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgv2 = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgv4 = New System.Windows.Forms.DataGridView()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.btnBipar = New System.Windows.Forms.Button()
        Me.btnConfTrans = New System.Windows.Forms.Button()
        Me.btnRomaneio = New System.Windows.Forms.Button()
        Me.picFoto = New System.Windows.Forms.PictureBox()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgv4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpData)
        Me.GroupBox1.Controls.Add(Me.cmbDestino)
        Me.GroupBox1.Controls.Add(Me.cmbOrigem)
        Me.GroupBox1.Controls.Add(Me.txtPedido)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(347, 160)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados de Transferência"
        '
        'dtpData
        '
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData.Location = New System.Drawing.Point(201, 30)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(130, 22)
        Me.dtpData.TabIndex = 6
        '
        'cmbDestino
        '
        Me.cmbDestino.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbDestino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDestino.FormattingEnabled = True
        Me.cmbDestino.Location = New System.Drawing.Point(83, 108)
        Me.cmbDestino.Name = "cmbDestino"
        Me.cmbDestino.Size = New System.Drawing.Size(248, 22)
        Me.cmbDestino.TabIndex = 5
        '
        'cmbOrigem
        '
        Me.cmbOrigem.BackColor = System.Drawing.SystemColors.Info
        Me.cmbOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigem.FormattingEnabled = True
        Me.cmbOrigem.Location = New System.Drawing.Point(83, 71)
        Me.cmbOrigem.Name = "cmbOrigem"
        Me.cmbOrigem.Size = New System.Drawing.Size(248, 22)
        Me.cmbOrigem.TabIndex = 4
        '
        'txtPedido
        '
        Me.txtPedido.Location = New System.Drawing.Point(83, 31)
        Me.txtPedido.MaxLength = 10
        Me.txtPedido.Name = "txtPedido"
        Me.txtPedido.Size = New System.Drawing.Size(92, 22)
        Me.txtPedido.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Destino:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Origem:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pedido:"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.ColumnHeadersVisible = False
        Me.dgv.GridColor = System.Drawing.Color.Silver
        Me.dgv.Location = New System.Drawing.Point(12, 273)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(688, 150)
        Me.dgv.TabIndex = 9
        '
        'txtReferencia
        '
        Me.txtReferencia.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtReferencia.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.Location = New System.Drawing.Point(84, 222)
        Me.txtReferencia.MaxLength = 20
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(78, 21)
        Me.txtReferencia.TabIndex = 124
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(9, 223)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 17)
        Me.Label23.TabIndex = 125
        Me.Label23.Text = "Referencia"
        '
        'lblGra10
        '
        Me.lblGra10.AutoSize = True
        Me.lblGra10.BackColor = System.Drawing.Color.Transparent
        Me.lblGra10.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGra10.Location = New System.Drawing.Point(650, 253)
        Me.lblGra10.Name = "lblGra10"
        Me.lblGra10.Size = New System.Drawing.Size(13, 16)
        Me.lblGra10.TabIndex = 207
        Me.lblGra10.Text = "."
        '
        'lblGra09
        '
        Me.lblGra09.AutoSize = True
        Me.lblGra09.BackColor = System.Drawing.Color.Transparent
        Me.lblGra09.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra09.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGra09.Location = New System.Drawing.Point(610, 253)
        Me.lblGra09.Name = "lblGra09"
        Me.lblGra09.Size = New System.Drawing.Size(13, 16)
        Me.lblGra09.TabIndex = 206
        Me.lblGra09.Text = "."
        '
        'lblGra08
        '
        Me.lblGra08.AutoSize = True
        Me.lblGra08.BackColor = System.Drawing.Color.Transparent
        Me.lblGra08.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra08.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGra08.Location = New System.Drawing.Point(570, 253)
        Me.lblGra08.Name = "lblGra08"
        Me.lblGra08.Size = New System.Drawing.Size(13, 16)
        Me.lblGra08.TabIndex = 205
        Me.lblGra08.Text = "."
        '
        'lblGra07
        '
        Me.lblGra07.AutoSize = True
        Me.lblGra07.BackColor = System.Drawing.Color.Transparent
        Me.lblGra07.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra07.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGra07.Location = New System.Drawing.Point(530, 253)
        Me.lblGra07.Name = "lblGra07"
        Me.lblGra07.Size = New System.Drawing.Size(13, 16)
        Me.lblGra07.TabIndex = 204
        Me.lblGra07.Text = "."
        '
        'lblGra06
        '
        Me.lblGra06.AutoSize = True
        Me.lblGra06.BackColor = System.Drawing.Color.Transparent
        Me.lblGra06.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra06.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGra06.Location = New System.Drawing.Point(490, 253)
        Me.lblGra06.Name = "lblGra06"
        Me.lblGra06.Size = New System.Drawing.Size(13, 16)
        Me.lblGra06.TabIndex = 203
        Me.lblGra06.Text = "."
        '
        'lblGra05
        '
        Me.lblGra05.AutoSize = True
        Me.lblGra05.BackColor = System.Drawing.Color.Transparent
        Me.lblGra05.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra05.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGra05.Location = New System.Drawing.Point(450, 253)
        Me.lblGra05.Name = "lblGra05"
        Me.lblGra05.Size = New System.Drawing.Size(13, 16)
        Me.lblGra05.TabIndex = 202
        Me.lblGra05.Text = "."
        '
        'lblGra04
        '
        Me.lblGra04.AutoSize = True
        Me.lblGra04.BackColor = System.Drawing.Color.Transparent
        Me.lblGra04.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra04.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGra04.Location = New System.Drawing.Point(410, 253)
        Me.lblGra04.Name = "lblGra04"
        Me.lblGra04.Size = New System.Drawing.Size(13, 16)
        Me.lblGra04.TabIndex = 201
        Me.lblGra04.Text = "."
        '
        'lblGra03
        '
        Me.lblGra03.AutoSize = True
        Me.lblGra03.BackColor = System.Drawing.Color.Transparent
        Me.lblGra03.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra03.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGra03.Location = New System.Drawing.Point(370, 253)
        Me.lblGra03.Name = "lblGra03"
        Me.lblGra03.Size = New System.Drawing.Size(13, 16)
        Me.lblGra03.TabIndex = 200
        Me.lblGra03.Text = "."
        '
        'lblGra02
        '
        Me.lblGra02.AutoSize = True
        Me.lblGra02.BackColor = System.Drawing.Color.Transparent
        Me.lblGra02.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra02.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGra02.Location = New System.Drawing.Point(330, 253)
        Me.lblGra02.Name = "lblGra02"
        Me.lblGra02.Size = New System.Drawing.Size(13, 16)
        Me.lblGra02.TabIndex = 199
        Me.lblGra02.Text = "."
        '
        'lblGra01
        '
        Me.lblGra01.AutoSize = True
        Me.lblGra01.BackColor = System.Drawing.Color.Transparent
        Me.lblGra01.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra01.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGra01.Location = New System.Drawing.Point(290, 253)
        Me.lblGra01.Name = "lblGra01"
        Me.lblGra01.Size = New System.Drawing.Size(13, 16)
        Me.lblGra01.TabIndex = 198
        Me.lblGra01.Text = "."
        '
        'lblOrigem
        '
        Me.lblOrigem.AutoSize = True
        Me.lblOrigem.BackColor = System.Drawing.Color.Transparent
        Me.lblOrigem.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigem.ForeColor = System.Drawing.Color.Black
        Me.lblOrigem.Location = New System.Drawing.Point(9, 253)
        Me.lblOrigem.Name = "lblOrigem"
        Me.lblOrigem.Size = New System.Drawing.Size(48, 17)
        Me.lblOrigem.TabIndex = 209
        Me.lblOrigem.Text = "Origem"
        '
        'lblDestino
        '
        Me.lblDestino.AutoSize = True
        Me.lblDestino.BackColor = System.Drawing.Color.Transparent
        Me.lblDestino.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDestino.ForeColor = System.Drawing.Color.Black
        Me.lblDestino.Location = New System.Drawing.Point(9, 437)
        Me.lblDestino.Name = "lblDestino"
        Me.lblDestino.Size = New System.Drawing.Size(53, 18)
        Me.lblDestino.TabIndex = 211
        Me.lblDestino.Text = "Destino"
        '
        'dgv3
        '
        Me.dgv3.AllowUserToAddRows = False
        Me.dgv3.AllowUserToDeleteRows = False
        Me.dgv3.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv3.ColumnHeadersVisible = False
        Me.dgv3.GridColor = System.Drawing.Color.Silver
        Me.dgv3.Location = New System.Drawing.Point(12, 457)
        Me.dgv3.Name = "dgv3"
        Me.dgv3.ReadOnly = True
        Me.dgv3.RowHeadersVisible = False
        Me.dgv3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv3.Size = New System.Drawing.Size(688, 150)
        Me.dgv3.TabIndex = 210
        '
        'lblDescricao
        '
        Me.lblDescricao.AutoSize = True
        Me.lblDescricao.BackColor = System.Drawing.Color.Transparent
        Me.lblDescricao.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricao.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblDescricao.Location = New System.Drawing.Point(176, 223)
        Me.lblDescricao.Name = "lblDescricao"
        Me.lblDescricao.Size = New System.Drawing.Size(24, 23)
        Me.lblDescricao.TabIndex = 212
        Me.lblDescricao.Text = ".."
        '
        'lblGr10
        '
        Me.lblGr10.AutoSize = True
        Me.lblGr10.BackColor = System.Drawing.Color.Transparent
        Me.lblGr10.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGr10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGr10.Location = New System.Drawing.Point(650, 437)
        Me.lblGr10.Name = "lblGr10"
        Me.lblGr10.Size = New System.Drawing.Size(13, 16)
        Me.lblGr10.TabIndex = 227
        Me.lblGr10.Text = "."
        '
        'lblGr09
        '
        Me.lblGr09.AutoSize = True
        Me.lblGr09.BackColor = System.Drawing.Color.Transparent
        Me.lblGr09.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGr09.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGr09.Location = New System.Drawing.Point(610, 437)
        Me.lblGr09.Name = "lblGr09"
        Me.lblGr09.Size = New System.Drawing.Size(13, 16)
        Me.lblGr09.TabIndex = 226
        Me.lblGr09.Text = "."
        '
        'lblGr08
        '
        Me.lblGr08.AutoSize = True
        Me.lblGr08.BackColor = System.Drawing.Color.Transparent
        Me.lblGr08.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGr08.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGr08.Location = New System.Drawing.Point(570, 437)
        Me.lblGr08.Name = "lblGr08"
        Me.lblGr08.Size = New System.Drawing.Size(13, 16)
        Me.lblGr08.TabIndex = 225
        Me.lblGr08.Text = "."
        '
        'lblGr07
        '
        Me.lblGr07.AutoSize = True
        Me.lblGr07.BackColor = System.Drawing.Color.Transparent
        Me.lblGr07.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGr07.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGr07.Location = New System.Drawing.Point(530, 437)
        Me.lblGr07.Name = "lblGr07"
        Me.lblGr07.Size = New System.Drawing.Size(13, 16)
        Me.lblGr07.TabIndex = 224
        Me.lblGr07.Text = "."
        '
        'lblGr06
        '
        Me.lblGr06.AutoSize = True
        Me.lblGr06.BackColor = System.Drawing.Color.Transparent
        Me.lblGr06.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGr06.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGr06.Location = New System.Drawing.Point(490, 437)
        Me.lblGr06.Name = "lblGr06"
        Me.lblGr06.Size = New System.Drawing.Size(13, 16)
        Me.lblGr06.TabIndex = 223
        Me.lblGr06.Text = "."
        '
        'lblGr05
        '
        Me.lblGr05.AutoSize = True
        Me.lblGr05.BackColor = System.Drawing.Color.Transparent
        Me.lblGr05.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGr05.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGr05.Location = New System.Drawing.Point(450, 437)
        Me.lblGr05.Name = "lblGr05"
        Me.lblGr05.Size = New System.Drawing.Size(13, 16)
        Me.lblGr05.TabIndex = 222
        Me.lblGr05.Text = "."
        '
        'lblGr04
        '
        Me.lblGr04.AutoSize = True
        Me.lblGr04.BackColor = System.Drawing.Color.Transparent
        Me.lblGr04.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGr04.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGr04.Location = New System.Drawing.Point(410, 437)
        Me.lblGr04.Name = "lblGr04"
        Me.lblGr04.Size = New System.Drawing.Size(13, 16)
        Me.lblGr04.TabIndex = 221
        Me.lblGr04.Text = "."
        '
        'lblGr03
        '
        Me.lblGr03.AutoSize = True
        Me.lblGr03.BackColor = System.Drawing.Color.Transparent
        Me.lblGr03.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGr03.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGr03.Location = New System.Drawing.Point(370, 437)
        Me.lblGr03.Name = "lblGr03"
        Me.lblGr03.Size = New System.Drawing.Size(13, 16)
        Me.lblGr03.TabIndex = 220
        Me.lblGr03.Text = "."
        '
        'lblGr02
        '
        Me.lblGr02.AutoSize = True
        Me.lblGr02.BackColor = System.Drawing.Color.Transparent
        Me.lblGr02.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGr02.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGr02.Location = New System.Drawing.Point(330, 437)
        Me.lblGr02.Name = "lblGr02"
        Me.lblGr02.Size = New System.Drawing.Size(13, 16)
        Me.lblGr02.TabIndex = 219
        Me.lblGr02.Text = "."
        '
        'lblGr01
        '
        Me.lblGr01.AutoSize = True
        Me.lblGr01.BackColor = System.Drawing.Color.Transparent
        Me.lblGr01.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGr01.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGr01.Location = New System.Drawing.Point(290, 437)
        Me.lblGr01.Name = "lblGr01"
        Me.lblGr01.Size = New System.Drawing.Size(13, 16)
        Me.lblGr01.TabIndex = 218
        Me.lblGr01.Text = "."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 17)
        Me.Label7.TabIndex = 228
        Me.Label7.Text = "Fornecedor:"
        '
        'lblTot
        '
        Me.lblTot.AutoSize = True
        Me.lblTot.BackColor = System.Drawing.Color.Transparent
        Me.lblTot.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot.ForeColor = System.Drawing.Color.Black
        Me.lblTot.Location = New System.Drawing.Point(706, 402)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(19, 21)
        Me.lblTot.TabIndex = 229
        Me.lblTot.Text = "0"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(365, 22)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(560, 184)
        Me.TabControl1.TabIndex = 231
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgv2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(552, 158)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Transferencias"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgv2
        '
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        Me.dgv2.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2.ColumnHeadersVisible = False
        Me.dgv2.GridColor = System.Drawing.Color.Silver
        Me.dgv2.Location = New System.Drawing.Point(0, 3)
        Me.dgv2.Name = "dgv2"
        Me.dgv2.ReadOnly = True
        Me.dgv2.RowHeadersVisible = False
        Me.dgv2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv2.Size = New System.Drawing.Size(552, 153)
        Me.dgv2.TabIndex = 11
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgv4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(552, 158)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Detalhado"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgv4
        '
        Me.dgv4.AllowUserToAddRows = False
        Me.dgv4.AllowUserToDeleteRows = False
        Me.dgv4.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv4.ColumnHeadersVisible = False
        Me.dgv4.GridColor = System.Drawing.Color.Silver
        Me.dgv4.Location = New System.Drawing.Point(0, 3)
        Me.dgv4.Name = "dgv4"
        Me.dgv4.ReadOnly = True
        Me.dgv4.RowHeadersVisible = False
        Me.dgv4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv4.Size = New System.Drawing.Size(552, 153)
        Me.dgv4.TabIndex = 12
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
        'btnBipar
        '
        Me.btnBipar.BackColor = System.Drawing.Color.Transparent
        Me.btnBipar.BackgroundImage = My.Resources.Resources.bar_code_icon
        Me.btnBipar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnBipar.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBipar.ForeColor = System.Drawing.Color.Maroon
        Me.btnBipar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBipar.Location = New System.Drawing.Point(719, 512)
        Me.btnBipar.Name = "btnBipar"
        Me.btnBipar.Size = New System.Drawing.Size(100, 50)
        Me.btnBipar.TabIndex = 230
        Me.btnBipar.Text = "&Baixar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "por Leitor"
        Me.btnBipar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBipar.UseVisualStyleBackColor = False
        '
        'btnConfTrans
        '
        Me.btnConfTrans.BackColor = System.Drawing.Color.Transparent
        Me.btnConfTrans.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfTrans.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.btnConfTrans.Image = My.Resources.Resources.tick
        Me.btnConfTrans.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfTrans.Location = New System.Drawing.Point(825, 512)
        Me.btnConfTrans.Name = "btnConfTrans"
        Me.btnConfTrans.Size = New System.Drawing.Size(100, 50)
        Me.btnConfTrans.TabIndex = 1
        Me.btnConfTrans.Text = "&Confirma" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Processo"
        Me.btnConfTrans.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfTrans.UseVisualStyleBackColor = False
        '
        'btnRomaneio
        '
        Me.btnRomaneio.BackColor = System.Drawing.Color.Transparent
        Me.btnRomaneio.BackgroundImage = My.Resources.Resources.Impressora
        Me.btnRomaneio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnRomaneio.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRomaneio.ForeColor = System.Drawing.Color.Black
        Me.btnRomaneio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRomaneio.Location = New System.Drawing.Point(719, 565)
        Me.btnRomaneio.Name = "btnRomaneio"
        Me.btnRomaneio.Size = New System.Drawing.Size(100, 50)
        Me.btnRomaneio.TabIndex = 6
        Me.btnRomaneio.Text = "&Romaneio"
        Me.btnRomaneio.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRomaneio.UseVisualStyleBackColor = False
        '
        'picFoto
        '
        Me.picFoto.BackColor = System.Drawing.Color.Transparent
        Me.picFoto.Location = New System.Drawing.Point(807, 212)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(118, 135)
        Me.picFoto.TabIndex = 17
        Me.picFoto.TabStop = False
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ForeColor = System.Drawing.Color.Black
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(825, 565)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(100, 50)
        Me.btnSair.TabIndex = 7
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'Transferencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = My.Resources.Resources.rain_icon
        Me.ClientSize = New System.Drawing.Size(937, 620)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnBipar)
        Me.Controls.Add(Me.lblTot)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblGr10)
        Me.Controls.Add(Me.lblGr09)
        Me.Controls.Add(Me.lblGr08)
        Me.Controls.Add(Me.lblGr07)
        Me.Controls.Add(Me.lblGr06)
        Me.Controls.Add(Me.lblGr05)
        Me.Controls.Add(Me.lblGr04)
        Me.Controls.Add(Me.lblGr03)
        Me.Controls.Add(Me.lblGr02)
        Me.Controls.Add(Me.lblGr01)
        Me.Controls.Add(Me.lblDescricao)
        Me.Controls.Add(Me.lblDestino)
        Me.Controls.Add(Me.dgv3)
        Me.Controls.Add(Me.lblOrigem)
        Me.Controls.Add(Me.lblGra10)
        Me.Controls.Add(Me.lblGra09)
        Me.Controls.Add(Me.lblGra08)
        Me.Controls.Add(Me.lblGra07)
        Me.Controls.Add(Me.lblGra06)
        Me.Controls.Add(Me.lblGra05)
        Me.Controls.Add(Me.lblGra04)
        Me.Controls.Add(Me.lblGra03)
        Me.Controls.Add(Me.lblGra02)
        Me.Controls.Add(Me.lblGra01)
        Me.Controls.Add(Me.btnConfTrans)
        Me.Controls.Add(Me.btnRomaneio)
        Me.Controls.Add(Me.txtReferencia)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.picFoto)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Transferencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transferencia de Mercadorias"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgv4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDestino As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOrigem As System.Windows.Forms.ComboBox
    Friend WithEvents txtPedido As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents picFoto As System.Windows.Forms.PictureBox
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnRomaneio As System.Windows.Forms.Button
    Friend WithEvents btnConfTrans As System.Windows.Forms.Button
    Friend WithEvents lblGra10 As System.Windows.Forms.Label
    Friend WithEvents lblGra09 As System.Windows.Forms.Label
    Friend WithEvents lblGra08 As System.Windows.Forms.Label
    Friend WithEvents lblGra07 As System.Windows.Forms.Label
    Friend WithEvents lblGra06 As System.Windows.Forms.Label
    Friend WithEvents lblGra05 As System.Windows.Forms.Label
    Friend WithEvents lblGra04 As System.Windows.Forms.Label
    Friend WithEvents lblGra03 As System.Windows.Forms.Label
    Friend WithEvents lblGra02 As System.Windows.Forms.Label
    Friend WithEvents lblGra01 As System.Windows.Forms.Label
    Friend WithEvents lblOrigem As System.Windows.Forms.Label
    Friend WithEvents lblDestino As System.Windows.Forms.Label
    Friend WithEvents dgv3 As System.Windows.Forms.DataGridView
    Friend WithEvents lblDescricao As System.Windows.Forms.Label
    Friend WithEvents lblGr10 As System.Windows.Forms.Label
    Friend WithEvents lblGr09 As System.Windows.Forms.Label
    Friend WithEvents lblGr08 As System.Windows.Forms.Label
    Friend WithEvents lblGr07 As System.Windows.Forms.Label
    Friend WithEvents lblGr06 As System.Windows.Forms.Label
    Friend WithEvents lblGr05 As System.Windows.Forms.Label
    Friend WithEvents lblGr04 As System.Windows.Forms.Label
    Friend WithEvents lblGr03 As System.Windows.Forms.Label
    Friend WithEvents lblGr02 As System.Windows.Forms.Label
    Friend WithEvents lblGr01 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTot As System.Windows.Forms.Label
    Friend WithEvents btnBipar As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dgv2 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgv4 As System.Windows.Forms.DataGridView
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
End Class
