<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfBcoHoras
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
        Me.dtpDatIni = New System.Windows.Forms.DateTimePicker()
        Me.dtpDatFin = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvBcoH = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblData = New System.Windows.Forms.Label()
        Me.lblSequencia = New System.Windows.Forms.Label()
        Me.btnAtualizar = New System.Windows.Forms.Button()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.txtMSai = New System.Windows.Forms.TextBox()
        Me.txtHSai = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMISai = New System.Windows.Forms.TextBox()
        Me.txtHISai = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMIEnt = New System.Windows.Forms.TextBox()
        Me.txtHIEnt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMEnt = New System.Windows.Forms.TextBox()
        Me.txtHEnt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbEmpresa = New System.Windows.Forms.ComboBox()
        Me.cmbEstatus = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvBcoH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpDatIni
        '
        Me.dtpDatIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatIni.Location = New System.Drawing.Point(66, 26)
        Me.dtpDatIni.Name = "dtpDatIni"
        Me.dtpDatIni.Size = New System.Drawing.Size(112, 21)
        Me.dtpDatIni.TabIndex = 0
        '
        'dtpDatFin
        '
        Me.dtpDatFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatFin.Location = New System.Drawing.Point(233, 26)
        Me.dtpDatFin.Name = "dtpDatFin"
        Me.dtpDatFin.Size = New System.Drawing.Size(101, 21)
        Me.dtpDatFin.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvBcoH)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(741, 319)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Registros no Período"
        '
        'dgvBcoH
        '
        Me.dgvBcoH.AllowUserToAddRows = False
        Me.dgvBcoH.AllowUserToDeleteRows = False
        Me.dgvBcoH.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvBcoH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvBcoH.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBcoH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBcoH.Location = New System.Drawing.Point(3, 17)
        Me.dgvBcoH.Name = "dgvBcoH"
        Me.dgvBcoH.ReadOnly = True
        Me.dgvBcoH.RowHeadersVisible = False
        Me.dgvBcoH.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBcoH.Size = New System.Drawing.Size(735, 299)
        Me.dgvBcoH.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(134, 403)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(408, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Utilize um Duplo Clique para Alterar o Estatus do Lançamento."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Dt Inicial"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(184, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Dt Final"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.SU_Logo
        Me.PictureBox1.Location = New System.Drawing.Point(560, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(193, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbEstatus)
        Me.GroupBox2.Controls.Add(Me.lblData)
        Me.GroupBox2.Controls.Add(Me.lblSequencia)
        Me.GroupBox2.Controls.Add(Me.btnAtualizar)
        Me.GroupBox2.Controls.Add(Me.txtMotivo)
        Me.GroupBox2.Controls.Add(Me.txtMSai)
        Me.GroupBox2.Controls.Add(Me.txtHSai)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtMISai)
        Me.GroupBox2.Controls.Add(Me.txtHISai)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtMIEnt)
        Me.GroupBox2.Controls.Add(Me.txtHIEnt)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtMEnt)
        Me.GroupBox2.Controls.Add(Me.txtHEnt)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 433)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(738, 78)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Correção de Lançamento.."
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(393, 49)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(20, 13)
        Me.lblData.TabIndex = 16
        Me.lblData.Text = "Dt"
        '
        'lblSequencia
        '
        Me.lblSequencia.AutoSize = True
        Me.lblSequencia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSequencia.Location = New System.Drawing.Point(8, 22)
        Me.lblSequencia.Name = "lblSequencia"
        Me.lblSequencia.Size = New System.Drawing.Size(14, 13)
        Me.lblSequencia.TabIndex = 14
        Me.lblSequencia.Text = "0"
        '
        'btnAtualizar
        '
        Me.btnAtualizar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAtualizar.Enabled = False
        Me.btnAtualizar.Image = My.Resources.Resources.arrow_refresh
        Me.btnAtualizar.Location = New System.Drawing.Point(673, 19)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(57, 48)
        Me.btnAtualizar.TabIndex = 13
        Me.btnAtualizar.Text = "Atualizar"
        Me.btnAtualizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAtualizar.UseVisualStyleBackColor = True
        '
        'txtMotivo
        '
        Me.txtMotivo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMotivo.Location = New System.Drawing.Point(11, 46)
        Me.txtMotivo.MaxLength = 30
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(376, 21)
        Me.txtMotivo.TabIndex = 12
        '
        'txtMSai
        '
        Me.txtMSai.BackColor = System.Drawing.Color.PowderBlue
        Me.txtMSai.Location = New System.Drawing.Point(467, 19)
        Me.txtMSai.MaxLength = 2
        Me.txtMSai.Name = "txtMSai"
        Me.txtMSai.Size = New System.Drawing.Size(25, 21)
        Me.txtMSai.TabIndex = 11
        Me.txtMSai.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHSai
        '
        Me.txtHSai.BackColor = System.Drawing.Color.PowderBlue
        Me.txtHSai.Location = New System.Drawing.Point(436, 19)
        Me.txtHSai.MaxLength = 2
        Me.txtHSai.Name = "txtHSai"
        Me.txtHSai.Size = New System.Drawing.Size(25, 21)
        Me.txtHSai.TabIndex = 10
        Me.txtHSai.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(393, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Saída:"
        '
        'txtMISai
        '
        Me.txtMISai.BackColor = System.Drawing.Color.Cornsilk
        Me.txtMISai.Location = New System.Drawing.Point(362, 19)
        Me.txtMISai.MaxLength = 2
        Me.txtMISai.Name = "txtMISai"
        Me.txtMISai.Size = New System.Drawing.Size(25, 21)
        Me.txtMISai.TabIndex = 8
        Me.txtMISai.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHISai
        '
        Me.txtHISai.BackColor = System.Drawing.Color.Cornsilk
        Me.txtHISai.Location = New System.Drawing.Point(331, 19)
        Me.txtHISai.MaxLength = 2
        Me.txtHISai.Name = "txtHISai"
        Me.txtHISai.Size = New System.Drawing.Size(25, 21)
        Me.txtHISai.TabIndex = 7
        Me.txtHISai.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(307, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "as"
        '
        'txtMIEnt
        '
        Me.txtMIEnt.BackColor = System.Drawing.Color.Cornsilk
        Me.txtMIEnt.Location = New System.Drawing.Point(276, 19)
        Me.txtMIEnt.MaxLength = 2
        Me.txtMIEnt.Name = "txtMIEnt"
        Me.txtMIEnt.Size = New System.Drawing.Size(25, 21)
        Me.txtMIEnt.TabIndex = 5
        Me.txtMIEnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHIEnt
        '
        Me.txtHIEnt.BackColor = System.Drawing.Color.Cornsilk
        Me.txtHIEnt.Location = New System.Drawing.Point(245, 19)
        Me.txtHIEnt.MaxLength = 2
        Me.txtHIEnt.Name = "txtHIEnt"
        Me.txtHIEnt.Size = New System.Drawing.Size(25, 21)
        Me.txtHIEnt.TabIndex = 4
        Me.txtHIEnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(184, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Intervalo:"
        '
        'txtMEnt
        '
        Me.txtMEnt.BackColor = System.Drawing.Color.PowderBlue
        Me.txtMEnt.Location = New System.Drawing.Point(153, 19)
        Me.txtMEnt.MaxLength = 2
        Me.txtMEnt.Name = "txtMEnt"
        Me.txtMEnt.Size = New System.Drawing.Size(25, 21)
        Me.txtMEnt.TabIndex = 2
        Me.txtMEnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHEnt
        '
        Me.txtHEnt.BackColor = System.Drawing.Color.PowderBlue
        Me.txtHEnt.Location = New System.Drawing.Point(122, 19)
        Me.txtHEnt.MaxLength = 2
        Me.txtHEnt.Name = "txtHEnt"
        Me.txtHEnt.Size = New System.Drawing.Size(25, 21)
        Me.txtHEnt.TabIndex = 1
        Me.txtHEnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(67, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Entrada:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(343, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Unid:"
        '
        'cmbEmpresa
        '
        Me.cmbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmpresa.FormattingEnabled = True
        Me.cmbEmpresa.Location = New System.Drawing.Point(381, 27)
        Me.cmbEmpresa.Name = "cmbEmpresa"
        Me.cmbEmpresa.Size = New System.Drawing.Size(173, 21)
        Me.cmbEmpresa.TabIndex = 10
        '
        'cmbEstatus
        '
        Me.cmbEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstatus.FormattingEnabled = True
        Me.cmbEstatus.Items.AddRange(New Object() {"A", "I"})
        Me.cmbEstatus.Location = New System.Drawing.Point(498, 19)
        Me.cmbEstatus.Name = "cmbEstatus"
        Me.cmbEstatus.Size = New System.Drawing.Size(41, 21)
        Me.cmbEstatus.TabIndex = 17
        '
        'ConfBcoHoras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 518)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbEmpresa)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dtpDatFin)
        Me.Controls.Add(Me.dtpDatIni)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ConfBcoHoras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Validação de Registro de Banco de Horas"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvBcoH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpDatIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDatFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvBcoH As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
    Friend WithEvents txtMSai As System.Windows.Forms.TextBox
    Friend WithEvents txtHSai As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMISai As System.Windows.Forms.TextBox
    Friend WithEvents txtHISai As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMIEnt As System.Windows.Forms.TextBox
    Friend WithEvents txtHIEnt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMEnt As System.Windows.Forms.TextBox
    Friend WithEvents txtHEnt As System.Windows.Forms.TextBox
    Friend WithEvents lblSequencia As System.Windows.Forms.Label
    Friend WithEvents btnAtualizar As System.Windows.Forms.Button
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEstatus As System.Windows.Forms.ComboBox
End Class
