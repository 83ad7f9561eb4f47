<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModGerPedido
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mskCNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.lblTipCadastro = New System.Windows.Forms.Label()
        Me.btnCriar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.cmbProdutos = New System.Windows.Forms.ComboBox()
        Me.cmbFornecedor = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CNPJ:"
        '
        'mskCNPJ
        '
        Me.mskCNPJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskCNPJ.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCNPJ.Location = New System.Drawing.Point(55, 27)
        Me.mskCNPJ.Name = "mskCNPJ"
        Me.mskCNPJ.Size = New System.Drawing.Size(111, 20)
        Me.mskCNPJ.TabIndex = 17
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblNome)
        Me.GroupBox1.Controls.Add(Me.lblTipCadastro)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 146)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(444, 100)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cliente"
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.Location = New System.Drawing.Point(12, 69)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(19, 14)
        Me.lblNome.TabIndex = 1
        Me.lblNome.Text = "..."
        '
        'lblTipCadastro
        '
        Me.lblTipCadastro.AutoSize = True
        Me.lblTipCadastro.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipCadastro.ForeColor = System.Drawing.Color.Blue
        Me.lblTipCadastro.Location = New System.Drawing.Point(12, 35)
        Me.lblTipCadastro.Name = "lblTipCadastro"
        Me.lblTipCadastro.Size = New System.Drawing.Size(16, 13)
        Me.lblTipCadastro.TabIndex = 0
        Me.lblTipCadastro.Text = "..."
        '
        'btnCriar
        '
        Me.btnCriar.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCriar.ForeColor = System.Drawing.Color.Green
        Me.btnCriar.Location = New System.Drawing.Point(234, 12)
        Me.btnCriar.Name = "btnCriar"
        Me.btnCriar.Size = New System.Drawing.Size(96, 50)
        Me.btnCriar.TabIndex = 19
        Me.btnCriar.Text = "&Criar"
        Me.btnCriar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ForeColor = System.Drawing.Color.Black
        Me.btnSair.Location = New System.Drawing.Point(336, 12)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(96, 50)
        Me.btnSair.TabIndex = 20
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnPesquisar
        '
        Me.btnPesquisar.BackgroundImage = My.Resources.Resources.magnifier
        Me.btnPesquisar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPesquisar.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisar.ForeColor = System.Drawing.Color.Green
        Me.btnPesquisar.Location = New System.Drawing.Point(172, 21)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(36, 33)
        Me.btnPesquisar.TabIndex = 21
        Me.btnPesquisar.UseVisualStyleBackColor = True
        '
        'cmbProdutos
        '
        Me.cmbProdutos.BackColor = System.Drawing.SystemColors.Info
        Me.cmbProdutos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProdutos.FormattingEnabled = True
        Me.cmbProdutos.Location = New System.Drawing.Point(178, 95)
        Me.cmbProdutos.Name = "cmbProdutos"
        Me.cmbProdutos.Size = New System.Drawing.Size(254, 21)
        Me.cmbProdutos.TabIndex = 247
        '
        'cmbFornecedor
        '
        Me.cmbFornecedor.BackColor = System.Drawing.SystemColors.Info
        Me.cmbFornecedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFornecedor.FormattingEnabled = True
        Me.cmbFornecedor.Location = New System.Drawing.Point(15, 95)
        Me.cmbFornecedor.Name = "cmbFornecedor"
        Me.cmbFornecedor.Size = New System.Drawing.Size(151, 21)
        Me.cmbFornecedor.TabIndex = 248
        '
        'ModGerPedido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MintCream
        Me.ClientSize = New System.Drawing.Size(444, 246)
        Me.Controls.Add(Me.cmbFornecedor)
        Me.Controls.Add(Me.cmbProdutos)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnCriar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.mskCNPJ)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ModGerPedido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ModGerPedido"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mskCNPJ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents lblTipCadastro As System.Windows.Forms.Label
    Friend WithEvents btnCriar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnPesquisar As System.Windows.Forms.Button
    Friend WithEvents cmbProdutos As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFornecedor As System.Windows.Forms.ComboBox
End Class
