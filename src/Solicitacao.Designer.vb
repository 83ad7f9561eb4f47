<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Solicitacao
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
        Me.cmbOrigem = New System.Windows.Forms.ComboBox
        Me.dtpDatMensa = New System.Windows.Forms.DateTimePicker
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgvRetorno = New System.Windows.Forms.DataGridView
        Me.btnFechar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnNImp = New System.Windows.Forms.Button
        Me.btnIPar = New System.Windows.Forms.Button
        Me.btnITot = New System.Windows.Forms.Button
        Me.cmbTipSol = New System.Windows.Forms.ComboBox
        Me.btnSolProd = New System.Windows.Forms.Button
        Me.cmbPorta = New System.Windows.Forms.ComboBox
        Me.cmbModeloEtiq = New System.Windows.Forms.ComboBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.lblTot = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.txtTexto = New System.Windows.Forms.TextBox
        Me.txtEtiqueta = New System.Windows.Forms.TextBox
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvRetorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbOrigem
        '
        Me.cmbOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigem.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrigem.FormattingEnabled = True
        Me.cmbOrigem.Location = New System.Drawing.Point(191, 48)
        Me.cmbOrigem.Name = "cmbOrigem"
        Me.cmbOrigem.Size = New System.Drawing.Size(298, 27)
        Me.cmbOrigem.TabIndex = 14
        '
        'dtpDatMensa
        '
        Me.dtpDatMensa.CalendarFont = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDatMensa.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDatMensa.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatMensa.Location = New System.Drawing.Point(12, 48)
        Me.dtpDatMensa.Name = "dtpDatMensa"
        Me.dtpDatMensa.Size = New System.Drawing.Size(138, 27)
        Me.dtpDatMensa.TabIndex = 13
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.dgvRetorno)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(12, 95)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(480, 369)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Relação de Itens Solicitados"
        '
        'dgvRetorno
        '
        Me.dgvRetorno.AllowUserToAddRows = False
        Me.dgvRetorno.AllowUserToDeleteRows = False
        Me.dgvRetorno.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvRetorno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRetorno.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvRetorno.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRetorno.ColumnHeadersVisible = False
        Me.dgvRetorno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvRetorno.Location = New System.Drawing.Point(3, 17)
        Me.dgvRetorno.Name = "dgvRetorno"
        Me.dgvRetorno.ReadOnly = True
        Me.dgvRetorno.RowHeadersVisible = False
        Me.dgvRetorno.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRetorno.Size = New System.Drawing.Size(474, 349)
        Me.dgvRetorno.TabIndex = 38
        '
        'btnFechar
        '
        Me.btnFechar.BackgroundImage = Global.WeldaVex.My.Resources.Resources.door_in
        Me.btnFechar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnFechar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFechar.Location = New System.Drawing.Point(508, 407)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(108, 57)
        Me.btnFechar.TabIndex = 15
        Me.btnFechar.Text = "&Sair"
        Me.btnFechar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(515, 21)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "MÓDULO DE EMISSÃO DE ETIQUETAS - Solicitadas pelas Unidade"
        '
        'btnNImp
        '
        Me.btnNImp.BackgroundImage = Global.WeldaVex.My.Resources.Resources.Impressora
        Me.btnNImp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNImp.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNImp.Location = New System.Drawing.Point(508, 158)
        Me.btnNImp.Name = "btnNImp"
        Me.btnNImp.Size = New System.Drawing.Size(108, 57)
        Me.btnNImp.TabIndex = 17
        Me.btnNImp.Text = "&Não Imprimir"
        Me.btnNImp.UseVisualStyleBackColor = True
        '
        'btnIPar
        '
        Me.btnIPar.BackgroundImage = Global.WeldaVex.My.Resources.Resources.Impressora
        Me.btnIPar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnIPar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIPar.Location = New System.Drawing.Point(508, 221)
        Me.btnIPar.Name = "btnIPar"
        Me.btnIPar.Size = New System.Drawing.Size(108, 57)
        Me.btnIPar.TabIndex = 18
        Me.btnIPar.Text = "&Impressão Parcial"
        Me.btnIPar.UseVisualStyleBackColor = True
        '
        'btnITot
        '
        Me.btnITot.BackgroundImage = Global.WeldaVex.My.Resources.Resources.Impressora
        Me.btnITot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnITot.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnITot.Location = New System.Drawing.Point(508, 284)
        Me.btnITot.Name = "btnITot"
        Me.btnITot.Size = New System.Drawing.Size(108, 57)
        Me.btnITot.TabIndex = 19
        Me.btnITot.Text = "&Impressão Total"
        Me.btnITot.UseVisualStyleBackColor = True
        '
        'cmbTipSol
        '
        Me.cmbTipSol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipSol.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipSol.FormattingEnabled = True
        Me.cmbTipSol.Items.AddRange(New Object() {"Etiqueta", "Produtos"})
        Me.cmbTipSol.Location = New System.Drawing.Point(533, 12)
        Me.cmbTipSol.Name = "cmbTipSol"
        Me.cmbTipSol.Size = New System.Drawing.Size(83, 21)
        Me.cmbTipSol.TabIndex = 20
        '
        'btnSolProd
        '
        Me.btnSolProd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSolProd.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSolProd.Location = New System.Drawing.Point(508, 95)
        Me.btnSolProd.Name = "btnSolProd"
        Me.btnSolProd.Size = New System.Drawing.Size(108, 57)
        Me.btnSolProd.TabIndex = 21
        Me.btnSolProd.Text = "&Produtos Solicitados"
        Me.btnSolProd.UseVisualStyleBackColor = True
        '
        'cmbPorta
        '
        Me.cmbPorta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPorta.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPorta.FormattingEnabled = True
        Me.cmbPorta.Items.AddRange(New Object() {"LPT1", "LPT2", "COM1", "COM2", "COM3", "PRN"})
        Me.cmbPorta.Location = New System.Drawing.Point(16, 481)
        Me.cmbPorta.Name = "cmbPorta"
        Me.cmbPorta.Size = New System.Drawing.Size(88, 26)
        Me.cmbPorta.TabIndex = 220
        '
        'cmbModeloEtiq
        '
        Me.cmbModeloEtiq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModeloEtiq.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModeloEtiq.FormattingEnabled = True
        Me.cmbModeloEtiq.Items.AddRange(New Object() {"Padrão 1 Etiqueta", "Modelo 2 Etiqueta Dupla"})
        Me.cmbModeloEtiq.Location = New System.Drawing.Point(15, 522)
        Me.cmbModeloEtiq.Name = "cmbModeloEtiq"
        Me.cmbModeloEtiq.Size = New System.Drawing.Size(162, 24)
        Me.cmbModeloEtiq.TabIndex = 245
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Green
        Me.CheckBox2.Location = New System.Drawing.Point(16, 624)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(190, 20)
        Me.CheckBox2.TabIndex = 244
        Me.CheckBox2.Text = "Não apresentar Tamanho"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(292, 627)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 243
        Me.Label7.Text = "Linha..3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(290, 595)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 242
        Me.Label6.Text = "Linha..2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(290, 562)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 241
        Me.Label5.Text = "Linha..1"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(343, 623)
        Me.TextBox2.MaxLength = 45
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(248, 22)
        Me.TextBox2.TabIndex = 240
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox1.Location = New System.Drawing.Point(466, 527)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(143, 20)
        Me.CheckBox1.TabIndex = 239
        Me.CheckBox1.Text = "Utilizar o 2º Preço"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'lblTot
        '
        Me.lblTot.AutoSize = True
        Me.lblTot.BackColor = System.Drawing.Color.Transparent
        Me.lblTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot.Location = New System.Drawing.Point(53, 590)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(19, 20)
        Me.lblTot.TabIndex = 238
        Me.lblTot.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(13, 595)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 237
        Me.Label4.Text = "Total:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(342, 591)
        Me.TextBox1.MaxLength = 45
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(248, 22)
        Me.TextBox1.TabIndex = 236
        '
        'txtTexto
        '
        Me.txtTexto.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtTexto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTexto.Location = New System.Drawing.Point(341, 558)
        Me.txtTexto.MaxLength = 45
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(248, 22)
        Me.txtTexto.TabIndex = 235
        '
        'txtEtiqueta
        '
        Me.txtEtiqueta.BackColor = System.Drawing.Color.Azure
        Me.txtEtiqueta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEtiqueta.Location = New System.Drawing.Point(299, 523)
        Me.txtEtiqueta.MaxLength = 20
        Me.txtEtiqueta.Name = "txtEtiqueta"
        Me.txtEtiqueta.Size = New System.Drawing.Size(145, 23)
        Me.txtEtiqueta.TabIndex = 234
        Me.txtEtiqueta.Text = "Marca Exemplo"
        '
        'Solicitacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 667)
        Me.Controls.Add(Me.cmbModeloEtiq)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.lblTot)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.txtTexto)
        Me.Controls.Add(Me.txtEtiqueta)
        Me.Controls.Add(Me.cmbPorta)
        Me.Controls.Add(Me.btnSolProd)
        Me.Controls.Add(Me.cmbTipSol)
        Me.Controls.Add(Me.btnITot)
        Me.Controls.Add(Me.btnIPar)
        Me.Controls.Add(Me.btnNImp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnFechar)
        Me.Controls.Add(Me.cmbOrigem)
        Me.Controls.Add(Me.dtpDatMensa)
        Me.Controls.Add(Me.GroupBox2)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Solicitacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Solicitacao"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvRetorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbOrigem As System.Windows.Forms.ComboBox
    Friend WithEvents dtpDatMensa As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvRetorno As System.Windows.Forms.DataGridView
    Friend WithEvents btnFechar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNImp As System.Windows.Forms.Button
    Friend WithEvents btnIPar As System.Windows.Forms.Button
    Friend WithEvents btnITot As System.Windows.Forms.Button
    Friend WithEvents cmbTipSol As System.Windows.Forms.ComboBox
    Friend WithEvents btnSolProd As System.Windows.Forms.Button
    Friend WithEvents cmbPorta As System.Windows.Forms.ComboBox
    Friend WithEvents cmbModeloEtiq As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblTot As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTexto As System.Windows.Forms.TextBox
    Friend WithEvents txtEtiqueta As System.Windows.Forms.TextBox
End Class
