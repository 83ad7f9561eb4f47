<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Etiquetas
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblFornec = New System.Windows.Forms.Label
        Me.cmbPesquisa = New System.Windows.Forms.ComboBox
        Me.lblPreco = New System.Windows.Forms.Label
        Me.lblRef = New System.Windows.Forms.Label
        Me.lblDescricao = New System.Windows.Forms.Label
        Me.picFoto = New System.Windows.Forms.PictureBox
        Me.txtReferencia = New System.Windows.Forms.TextBox
        Me.lblGra10 = New System.Windows.Forms.Label
        Me.lblGra09 = New System.Windows.Forms.Label
        Me.lblGra08 = New System.Windows.Forms.Label
        Me.lblGra07 = New System.Windows.Forms.Label
        Me.lblGra06 = New System.Windows.Forms.Label
        Me.lblGra05 = New System.Windows.Forms.Label
        Me.lblGra04 = New System.Windows.Forms.Label
        Me.lblGra03 = New System.Windows.Forms.Label
        Me.lblGra02 = New System.Windows.Forms.Label
        Me.lblGra01 = New System.Windows.Forms.Label
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.cmbPorta = New System.Windows.Forms.ComboBox
        Me.txtEtiqueta = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.txtTexto = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblTot = New System.Windows.Forms.Label
        Me.btnImprimir = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.cmbModeloEtiq = New System.Windows.Forms.ComboBox
        Me.RBPreco1 = New System.Windows.Forms.RadioButton
        Me.RBPreco2 = New System.Windows.Forms.RadioButton
        Me.RBPreco3 = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.lblFornec)
        Me.GroupBox1.Controls.Add(Me.cmbPesquisa)
        Me.GroupBox1.Controls.Add(Me.lblPreco)
        Me.GroupBox1.Controls.Add(Me.lblRef)
        Me.GroupBox1.Controls.Add(Me.lblDescricao)
        Me.GroupBox1.Controls.Add(Me.picFoto)
        Me.GroupBox1.Controls.Add(Me.txtReferencia)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(561, 142)
        Me.GroupBox1.TabIndex = 83
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Emissão de Etiquetas"
        '
        'lblFornec
        '
        Me.lblFornec.AutoSize = True
        Me.lblFornec.BackColor = System.Drawing.Color.Transparent
        Me.lblFornec.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFornec.ForeColor = System.Drawing.Color.Maroon
        Me.lblFornec.Location = New System.Drawing.Point(136, 120)
        Me.lblFornec.Name = "lblFornec"
        Me.lblFornec.Size = New System.Drawing.Size(20, 16)
        Me.lblFornec.TabIndex = 75
        Me.lblFornec.Text = "..."
        '
        'cmbPesquisa
        '
        Me.cmbPesquisa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPesquisa.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPesquisa.FormattingEnabled = True
        Me.cmbPesquisa.Items.AddRange(New Object() {"Referencia", "Barras"})
        Me.cmbPesquisa.Location = New System.Drawing.Point(139, 22)
        Me.cmbPesquisa.Name = "cmbPesquisa"
        Me.cmbPesquisa.Size = New System.Drawing.Size(166, 23)
        Me.cmbPesquisa.TabIndex = 74
        '
        'lblPreco
        '
        Me.lblPreco.AutoSize = True
        Me.lblPreco.Font = New System.Drawing.Font("Comic Sans MS", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreco.ForeColor = System.Drawing.Color.Maroon
        Me.lblPreco.Location = New System.Drawing.Point(416, 7)
        Me.lblPreco.Name = "lblPreco"
        Me.lblPreco.Size = New System.Drawing.Size(53, 38)
        Me.lblPreco.TabIndex = 7
        Me.lblPreco.Text = "..."
        '
        'lblRef
        '
        Me.lblRef.AutoSize = True
        Me.lblRef.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRef.ForeColor = System.Drawing.Color.Black
        Me.lblRef.Location = New System.Drawing.Point(135, 60)
        Me.lblRef.Name = "lblRef"
        Me.lblRef.Size = New System.Drawing.Size(27, 19)
        Me.lblRef.TabIndex = 6
        Me.lblRef.Text = "..."
        '
        'lblDescricao
        '
        Me.lblDescricao.AutoSize = True
        Me.lblDescricao.BackColor = System.Drawing.Color.Transparent
        Me.lblDescricao.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricao.ForeColor = System.Drawing.Color.Black
        Me.lblDescricao.Location = New System.Drawing.Point(136, 90)
        Me.lblDescricao.Name = "lblDescricao"
        Me.lblDescricao.Size = New System.Drawing.Size(20, 16)
        Me.lblDescricao.TabIndex = 5
        Me.lblDescricao.Text = "..."
        '
        'picFoto
        '
        Me.picFoto.Location = New System.Drawing.Point(6, 22)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(110, 114)
        Me.picFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFoto.TabIndex = 4
        Me.picFoto.TabStop = False
        '
        'txtReferencia
        '
        Me.txtReferencia.BackColor = System.Drawing.Color.LightCyan
        Me.txtReferencia.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferencia.Location = New System.Drawing.Point(311, 22)
        Me.txtReferencia.MaxLength = 10
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(99, 23)
        Me.txtReferencia.TabIndex = 3
        '
        'lblGra10
        '
        Me.lblGra10.AutoSize = True
        Me.lblGra10.BackColor = System.Drawing.Color.Transparent
        Me.lblGra10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra10.ForeColor = System.Drawing.Color.Black
        Me.lblGra10.Location = New System.Drawing.Point(626, 175)
        Me.lblGra10.Name = "lblGra10"
        Me.lblGra10.Size = New System.Drawing.Size(11, 14)
        Me.lblGra10.TabIndex = 218
        Me.lblGra10.Text = "."
        '
        'lblGra09
        '
        Me.lblGra09.AutoSize = True
        Me.lblGra09.BackColor = System.Drawing.Color.Transparent
        Me.lblGra09.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra09.ForeColor = System.Drawing.Color.Black
        Me.lblGra09.Location = New System.Drawing.Point(586, 175)
        Me.lblGra09.Name = "lblGra09"
        Me.lblGra09.Size = New System.Drawing.Size(11, 14)
        Me.lblGra09.TabIndex = 217
        Me.lblGra09.Text = "."
        '
        'lblGra08
        '
        Me.lblGra08.AutoSize = True
        Me.lblGra08.BackColor = System.Drawing.Color.Transparent
        Me.lblGra08.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra08.ForeColor = System.Drawing.Color.Black
        Me.lblGra08.Location = New System.Drawing.Point(546, 175)
        Me.lblGra08.Name = "lblGra08"
        Me.lblGra08.Size = New System.Drawing.Size(11, 14)
        Me.lblGra08.TabIndex = 216
        Me.lblGra08.Text = "."
        '
        'lblGra07
        '
        Me.lblGra07.AutoSize = True
        Me.lblGra07.BackColor = System.Drawing.Color.Transparent
        Me.lblGra07.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra07.ForeColor = System.Drawing.Color.Black
        Me.lblGra07.Location = New System.Drawing.Point(506, 175)
        Me.lblGra07.Name = "lblGra07"
        Me.lblGra07.Size = New System.Drawing.Size(11, 14)
        Me.lblGra07.TabIndex = 215
        Me.lblGra07.Text = "."
        '
        'lblGra06
        '
        Me.lblGra06.AutoSize = True
        Me.lblGra06.BackColor = System.Drawing.Color.Transparent
        Me.lblGra06.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra06.ForeColor = System.Drawing.Color.Black
        Me.lblGra06.Location = New System.Drawing.Point(466, 175)
        Me.lblGra06.Name = "lblGra06"
        Me.lblGra06.Size = New System.Drawing.Size(11, 14)
        Me.lblGra06.TabIndex = 214
        Me.lblGra06.Text = "."
        '
        'lblGra05
        '
        Me.lblGra05.AutoSize = True
        Me.lblGra05.BackColor = System.Drawing.Color.Transparent
        Me.lblGra05.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra05.ForeColor = System.Drawing.Color.Black
        Me.lblGra05.Location = New System.Drawing.Point(426, 175)
        Me.lblGra05.Name = "lblGra05"
        Me.lblGra05.Size = New System.Drawing.Size(11, 14)
        Me.lblGra05.TabIndex = 213
        Me.lblGra05.Text = "."
        '
        'lblGra04
        '
        Me.lblGra04.AutoSize = True
        Me.lblGra04.BackColor = System.Drawing.Color.Transparent
        Me.lblGra04.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra04.ForeColor = System.Drawing.Color.Black
        Me.lblGra04.Location = New System.Drawing.Point(386, 175)
        Me.lblGra04.Name = "lblGra04"
        Me.lblGra04.Size = New System.Drawing.Size(11, 14)
        Me.lblGra04.TabIndex = 212
        Me.lblGra04.Text = "."
        '
        'lblGra03
        '
        Me.lblGra03.AutoSize = True
        Me.lblGra03.BackColor = System.Drawing.Color.Transparent
        Me.lblGra03.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra03.ForeColor = System.Drawing.Color.Black
        Me.lblGra03.Location = New System.Drawing.Point(346, 175)
        Me.lblGra03.Name = "lblGra03"
        Me.lblGra03.Size = New System.Drawing.Size(11, 14)
        Me.lblGra03.TabIndex = 211
        Me.lblGra03.Text = "."
        '
        'lblGra02
        '
        Me.lblGra02.AutoSize = True
        Me.lblGra02.BackColor = System.Drawing.Color.Transparent
        Me.lblGra02.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra02.ForeColor = System.Drawing.Color.Black
        Me.lblGra02.Location = New System.Drawing.Point(306, 175)
        Me.lblGra02.Name = "lblGra02"
        Me.lblGra02.Size = New System.Drawing.Size(11, 14)
        Me.lblGra02.TabIndex = 210
        Me.lblGra02.Text = "."
        '
        'lblGra01
        '
        Me.lblGra01.AutoSize = True
        Me.lblGra01.BackColor = System.Drawing.Color.Transparent
        Me.lblGra01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGra01.ForeColor = System.Drawing.Color.Black
        Me.lblGra01.Location = New System.Drawing.Point(266, 175)
        Me.lblGra01.Name = "lblGra01"
        Me.lblGra01.Size = New System.Drawing.Size(11, 14)
        Me.lblGra01.TabIndex = 209
        Me.lblGra01.Text = "."
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.ColumnHeadersVisible = False
        Me.dgv.GridColor = System.Drawing.Color.Silver
        Me.dgv.Location = New System.Drawing.Point(9, 194)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(736, 198)
        Me.dgv.TabIndex = 208
        '
        'cmbPorta
        '
        Me.cmbPorta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPorta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPorta.FormattingEnabled = True
        Me.cmbPorta.Items.AddRange(New Object() {"LPT1", "LPT2", "COM1", "COM2", "COM3", "USB", "PRN"})
        Me.cmbPorta.Location = New System.Drawing.Point(12, 433)
        Me.cmbPorta.Name = "cmbPorta"
        Me.cmbPorta.Size = New System.Drawing.Size(88, 24)
        Me.cmbPorta.TabIndex = 219
        '
        'txtEtiqueta
        '
        Me.txtEtiqueta.BackColor = System.Drawing.Color.Azure
        Me.txtEtiqueta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEtiqueta.Location = New System.Drawing.Point(295, 408)
        Me.txtEtiqueta.MaxLength = 20
        Me.txtEtiqueta.Name = "txtEtiqueta"
        Me.txtEtiqueta.Size = New System.Drawing.Size(145, 23)
        Me.txtEtiqueta.TabIndex = 220
        Me.txtEtiqueta.Text = "Boutique Exemplo"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ProgressBar1)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(579, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(166, 135)
        Me.GroupBox2.TabIndex = 221
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Estatus de Impressão"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 14)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Qtd"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Cor"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Barras"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 109)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(160, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 0
        '
        'txtTexto
        '
        Me.txtTexto.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtTexto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTexto.Location = New System.Drawing.Point(337, 443)
        Me.txtTexto.MaxLength = 45
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(248, 22)
        Me.txtTexto.TabIndex = 222
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(338, 476)
        Me.TextBox1.MaxLength = 45
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(248, 22)
        Me.TextBox1.TabIndex = 223
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(9, 480)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 224
        Me.Label4.Text = "Total:"
        '
        'lblTot
        '
        Me.lblTot.AutoSize = True
        Me.lblTot.BackColor = System.Drawing.Color.Transparent
        Me.lblTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot.Location = New System.Drawing.Point(49, 475)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(19, 20)
        Me.lblTot.TabIndex = 225
        Me.lblTot.Text = "0"
        '
        'btnImprimir
        '
        Me.btnImprimir.BackColor = System.Drawing.Color.Transparent
        Me.btnImprimir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImprimir.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Maroon
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(151, 443)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(118, 60)
        Me.btnImprimir.TabIndex = 85
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ForeColor = System.Drawing.Color.Black
        Me.btnSair.Image = Global.WeldaVex.My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(629, 454)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(116, 60)
        Me.btnSair.TabIndex = 84
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(339, 508)
        Me.TextBox2.MaxLength = 45
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(248, 22)
        Me.TextBox2.TabIndex = 227
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(286, 447)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 228
        Me.Label5.Text = "Linha..1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(286, 480)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 229
        Me.Label6.Text = "Linha..2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(288, 512)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 230
        Me.Label7.Text = "Linha..3"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Green
        Me.CheckBox2.Location = New System.Drawing.Point(12, 509)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(190, 20)
        Me.CheckBox2.TabIndex = 231
        Me.CheckBox2.Text = "Não apresentar Tamanho"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'cmbModeloEtiq
        '
        Me.cmbModeloEtiq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModeloEtiq.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModeloEtiq.FormattingEnabled = True
        Me.cmbModeloEtiq.Items.AddRange(New Object() {"Padrão 1 Etiqueta", "Modelo 2 Dupla", "Modelo 3 Triplo", "Modelo 4 Dupla Adesiva"})
        Me.cmbModeloEtiq.Location = New System.Drawing.Point(12, 398)
        Me.cmbModeloEtiq.Name = "cmbModeloEtiq"
        Me.cmbModeloEtiq.Size = New System.Drawing.Size(162, 24)
        Me.cmbModeloEtiq.TabIndex = 232
        '
        'RBPreco1
        '
        Me.RBPreco1.AutoSize = True
        Me.RBPreco1.BackColor = System.Drawing.Color.Transparent
        Me.RBPreco1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBPreco1.ForeColor = System.Drawing.Color.Green
        Me.RBPreco1.Location = New System.Drawing.Point(469, 411)
        Me.RBPreco1.Name = "RBPreco1"
        Me.RBPreco1.Size = New System.Drawing.Size(69, 17)
        Me.RBPreco1.TabIndex = 233
        Me.RBPreco1.TabStop = True
        Me.RBPreco1.Text = "Preço 1"
        Me.RBPreco1.UseVisualStyleBackColor = False
        '
        'RBPreco2
        '
        Me.RBPreco2.AutoSize = True
        Me.RBPreco2.BackColor = System.Drawing.Color.Transparent
        Me.RBPreco2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBPreco2.ForeColor = System.Drawing.Color.Green
        Me.RBPreco2.Location = New System.Drawing.Point(575, 411)
        Me.RBPreco2.Name = "RBPreco2"
        Me.RBPreco2.Size = New System.Drawing.Size(69, 17)
        Me.RBPreco2.TabIndex = 234
        Me.RBPreco2.TabStop = True
        Me.RBPreco2.Text = "Preço 2"
        Me.RBPreco2.UseVisualStyleBackColor = False
        '
        'RBPreco3
        '
        Me.RBPreco3.AutoSize = True
        Me.RBPreco3.BackColor = System.Drawing.Color.Transparent
        Me.RBPreco3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBPreco3.ForeColor = System.Drawing.Color.Green
        Me.RBPreco3.Location = New System.Drawing.Point(680, 411)
        Me.RBPreco3.Name = "RBPreco3"
        Me.RBPreco3.Size = New System.Drawing.Size(69, 17)
        Me.RBPreco3.TabIndex = 235
        Me.RBPreco3.TabStop = True
        Me.RBPreco3.Text = "Preço 3"
        Me.RBPreco3.UseVisualStyleBackColor = False
        '
        'Etiquetas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MistyRose
        Me.BackgroundImage = Global.WeldaVex.My.Resources.Resources.rain_icon
        Me.ClientSize = New System.Drawing.Size(770, 538)
        Me.Controls.Add(Me.RBPreco3)
        Me.Controls.Add(Me.RBPreco2)
        Me.Controls.Add(Me.RBPreco1)
        Me.Controls.Add(Me.cmbModeloEtiq)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.lblTot)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.txtTexto)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtEtiqueta)
        Me.Controls.Add(Me.cmbPorta)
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
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Etiquetas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Etiquetas"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents picFoto As System.Windows.Forms.PictureBox
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents lblDescricao As System.Windows.Forms.Label
    Friend WithEvents lblRef As System.Windows.Forms.Label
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
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents lblPreco As System.Windows.Forms.Label
    Friend WithEvents cmbPorta As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPesquisa As System.Windows.Forms.ComboBox
    Friend WithEvents txtEtiqueta As System.Windows.Forms.TextBox
    Friend WithEvents lblFornec As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtTexto As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTot As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbModeloEtiq As System.Windows.Forms.ComboBox
    Friend WithEvents RBPreco1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBPreco2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBPreco3 As System.Windows.Forms.RadioButton
End Class
