<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutPagmentos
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvProposta = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblUsuAut = New System.Windows.Forms.Label()
        Me.lblNAut = New System.Windows.Forms.Label()
        Me.lbDocumento = New System.Windows.Forms.Label()
        Me.lblParcela = New System.Windows.Forms.Label()
        Me.lblValCalc = New System.Windows.Forms.Label()
        Me.lblValor = New System.Windows.Forms.Label()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.btnAutoriza = New System.Windows.Forms.Button()
        Me.btnDesautorizar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PicDoc = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.PicCompro = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvProposta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PicDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PicCompro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvProposta)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(525, 315)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pedidos de Autorizações de Pagamento"
        '
        'dgvProposta
        '
        Me.dgvProposta.AllowUserToAddRows = False
        Me.dgvProposta.AllowUserToDeleteRows = False
        Me.dgvProposta.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvProposta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProposta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProposta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvProposta.GridColor = System.Drawing.Color.Silver
        Me.dgvProposta.Location = New System.Drawing.Point(3, 16)
        Me.dgvProposta.Name = "dgvProposta"
        Me.dgvProposta.ReadOnly = True
        Me.dgvProposta.RowHeadersVisible = False
        Me.dgvProposta.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProposta.Size = New System.Drawing.Size(519, 296)
        Me.dgvProposta.TabIndex = 66
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblUsuAut)
        Me.GroupBox2.Controls.Add(Me.lblNAut)
        Me.GroupBox2.Controls.Add(Me.lbDocumento)
        Me.GroupBox2.Controls.Add(Me.lblParcela)
        Me.GroupBox2.Controls.Add(Me.lblValCalc)
        Me.GroupBox2.Controls.Add(Me.lblValor)
        Me.GroupBox2.Controls.Add(Me.lblNome)
        Me.GroupBox2.Location = New System.Drawing.Point(543, 98)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(262, 229)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados"
        '
        'lblUsuAut
        '
        Me.lblUsuAut.AutoSize = True
        Me.lblUsuAut.ForeColor = System.Drawing.Color.Maroon
        Me.lblUsuAut.Location = New System.Drawing.Point(6, 205)
        Me.lblUsuAut.Name = "lblUsuAut"
        Me.lblUsuAut.Size = New System.Drawing.Size(42, 13)
        Me.lblUsuAut.TabIndex = 6
        Me.lblUsuAut.Text = "UsuAut"
        '
        'lblNAut
        '
        Me.lblNAut.AutoSize = True
        Me.lblNAut.ForeColor = System.Drawing.Color.Maroon
        Me.lblNAut.Location = New System.Drawing.Point(6, 175)
        Me.lblNAut.Name = "lblNAut"
        Me.lblNAut.Size = New System.Drawing.Size(31, 13)
        Me.lblNAut.TabIndex = 5
        Me.lblNAut.Text = "NAut"
        '
        'lbDocumento
        '
        Me.lbDocumento.AutoSize = True
        Me.lbDocumento.Location = New System.Drawing.Point(6, 145)
        Me.lbDocumento.Name = "lbDocumento"
        Me.lbDocumento.Size = New System.Drawing.Size(43, 13)
        Me.lbDocumento.TabIndex = 4
        Me.lbDocumento.Text = "Usuario"
        '
        'lblParcela
        '
        Me.lblParcela.AutoSize = True
        Me.lblParcela.Location = New System.Drawing.Point(6, 115)
        Me.lblParcela.Name = "lblParcela"
        Me.lblParcela.Size = New System.Drawing.Size(48, 13)
        Me.lblParcela.TabIndex = 3
        Me.lblParcela.Text = "Parcelas"
        '
        'lblValCalc
        '
        Me.lblValCalc.AutoSize = True
        Me.lblValCalc.Location = New System.Drawing.Point(6, 85)
        Me.lblValCalc.Name = "lblValCalc"
        Me.lblValCalc.Size = New System.Drawing.Size(52, 13)
        Me.lblValCalc.TabIndex = 2
        Me.lblValCalc.Text = "ValorCalc"
        '
        'lblValor
        '
        Me.lblValor.AutoSize = True
        Me.lblValor.Location = New System.Drawing.Point(6, 55)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(31, 13)
        Me.lblValor.TabIndex = 1
        Me.lblValor.Text = "Valor"
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.Location = New System.Drawing.Point(6, 25)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(35, 13)
        Me.lblNome.TabIndex = 0
        Me.lblNome.Text = "Nome"
        '
        'btnAutoriza
        '
        Me.btnAutoriza.Image = My.Resources.Resources.tick
        Me.btnAutoriza.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAutoriza.Location = New System.Drawing.Point(543, 57)
        Me.btnAutoriza.Name = "btnAutoriza"
        Me.btnAutoriza.Size = New System.Drawing.Size(75, 35)
        Me.btnAutoriza.TabIndex = 3
        Me.btnAutoriza.Text = "&Autorizar"
        Me.btnAutoriza.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAutoriza.UseVisualStyleBackColor = True
        '
        'btnDesautorizar
        '
        Me.btnDesautorizar.Image = My.Resources.Resources.cross
        Me.btnDesautorizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDesautorizar.Location = New System.Drawing.Point(624, 57)
        Me.btnDesautorizar.Name = "btnDesautorizar"
        Me.btnDesautorizar.Size = New System.Drawing.Size(75, 35)
        Me.btnDesautorizar.TabIndex = 4
        Me.btnDesautorizar.Text = "&Desautorizar"
        Me.btnDesautorizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDesautorizar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Image = My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.Location = New System.Drawing.Point(705, 57)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 35)
        Me.btnSair.TabIndex = 5
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'dtpData
        '
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData.Location = New System.Drawing.Point(603, 18)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(108, 20)
        Me.dtpData.TabIndex = 6
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox3.Controls.Add(Me.PicDoc)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 333)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(394, 276)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Documento a ser Pago"
        '
        'PicDoc
        '
        Me.PicDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicDoc.Location = New System.Drawing.Point(3, 16)
        Me.PicDoc.Name = "PicDoc"
        Me.PicDoc.Size = New System.Drawing.Size(388, 257)
        Me.PicDoc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicDoc.TabIndex = 2
        Me.PicDoc.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.MistyRose
        Me.GroupBox4.Controls.Add(Me.PicCompro)
        Me.GroupBox4.Location = New System.Drawing.Point(415, 333)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(390, 276)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Contrato + Comprovante de Pagamento"
        '
        'PicCompro
        '
        Me.PicCompro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicCompro.Location = New System.Drawing.Point(3, 16)
        Me.PicCompro.Name = "PicCompro"
        Me.PicCompro.Size = New System.Drawing.Size(384, 257)
        Me.PicCompro.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicCompro.TabIndex = 2
        Me.PicCompro.TabStop = False
        '
        'AutPagmentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(821, 621)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.dtpData)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnDesautorizar)
        Me.Controls.Add(Me.btnAutoriza)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AutPagmentos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Autorizações de Pagamento"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvProposta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.PicDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PicCompro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvProposta As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbDocumento As System.Windows.Forms.Label
    Friend WithEvents lblParcela As System.Windows.Forms.Label
    Friend WithEvents lblValCalc As System.Windows.Forms.Label
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents btnAutoriza As System.Windows.Forms.Button
    Friend WithEvents btnDesautorizar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblUsuAut As System.Windows.Forms.Label
    Friend WithEvents lblNAut As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PicDoc As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PicCompro As System.Windows.Forms.PictureBox
End Class
