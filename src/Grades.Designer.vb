<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Grades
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
        Me.txtTam10 = New System.Windows.Forms.TextBox()
        Me.txtTam09 = New System.Windows.Forms.TextBox()
        Me.txtTam08 = New System.Windows.Forms.TextBox()
        Me.txtTam07 = New System.Windows.Forms.TextBox()
        Me.txtTam06 = New System.Windows.Forms.TextBox()
        Me.txtTam05 = New System.Windows.Forms.TextBox()
        Me.txtTam04 = New System.Windows.Forms.TextBox()
        Me.txtTam03 = New System.Windows.Forms.TextBox()
        Me.txtTam02 = New System.Windows.Forms.TextBox()
        Me.lblSeq = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTam01 = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnAlterar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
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
        Me.GroupBox1.Controls.Add(Me.txtTam10)
        Me.GroupBox1.Controls.Add(Me.txtTam09)
        Me.GroupBox1.Controls.Add(Me.txtTam08)
        Me.GroupBox1.Controls.Add(Me.txtTam07)
        Me.GroupBox1.Controls.Add(Me.txtTam06)
        Me.GroupBox1.Controls.Add(Me.txtTam05)
        Me.GroupBox1.Controls.Add(Me.txtTam04)
        Me.GroupBox1.Controls.Add(Me.txtTam03)
        Me.GroupBox1.Controls.Add(Me.txtTam02)
        Me.GroupBox1.Controls.Add(Me.lblSeq)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtTam01)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(571, 122)
        Me.GroupBox1.TabIndex = 88
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Grupo"
        '
        'txtPeso10
        '
        Me.txtPeso10.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso10.Enabled = False
        Me.txtPeso10.Location = New System.Drawing.Point(516, 86)
        Me.txtPeso10.MaxLength = 3
        Me.txtPeso10.Name = "txtPeso10"
        Me.txtPeso10.Size = New System.Drawing.Size(45, 23)
        Me.txtPeso10.TabIndex = 26
        Me.txtPeso10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPeso10.Visible = False
        '
        'txtPeso09
        '
        Me.txtPeso09.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso09.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso09.Enabled = False
        Me.txtPeso09.Location = New System.Drawing.Point(465, 86)
        Me.txtPeso09.MaxLength = 3
        Me.txtPeso09.Name = "txtPeso09"
        Me.txtPeso09.Size = New System.Drawing.Size(45, 23)
        Me.txtPeso09.TabIndex = 25
        Me.txtPeso09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPeso09.Visible = False
        '
        'txtPeso08
        '
        Me.txtPeso08.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso08.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso08.Enabled = False
        Me.txtPeso08.Location = New System.Drawing.Point(414, 86)
        Me.txtPeso08.MaxLength = 3
        Me.txtPeso08.Name = "txtPeso08"
        Me.txtPeso08.Size = New System.Drawing.Size(45, 23)
        Me.txtPeso08.TabIndex = 24
        Me.txtPeso08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPeso08.Visible = False
        '
        'txtPeso07
        '
        Me.txtPeso07.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso07.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso07.Enabled = False
        Me.txtPeso07.Location = New System.Drawing.Point(363, 86)
        Me.txtPeso07.MaxLength = 3
        Me.txtPeso07.Name = "txtPeso07"
        Me.txtPeso07.Size = New System.Drawing.Size(45, 23)
        Me.txtPeso07.TabIndex = 23
        Me.txtPeso07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPeso07.Visible = False
        '
        'txtPeso06
        '
        Me.txtPeso06.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso06.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso06.Enabled = False
        Me.txtPeso06.Location = New System.Drawing.Point(312, 86)
        Me.txtPeso06.MaxLength = 3
        Me.txtPeso06.Name = "txtPeso06"
        Me.txtPeso06.Size = New System.Drawing.Size(45, 23)
        Me.txtPeso06.TabIndex = 22
        Me.txtPeso06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPeso06.Visible = False
        '
        'txtPeso05
        '
        Me.txtPeso05.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso05.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso05.Enabled = False
        Me.txtPeso05.Location = New System.Drawing.Point(261, 86)
        Me.txtPeso05.MaxLength = 3
        Me.txtPeso05.Name = "txtPeso05"
        Me.txtPeso05.Size = New System.Drawing.Size(45, 23)
        Me.txtPeso05.TabIndex = 21
        Me.txtPeso05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPeso05.Visible = False
        '
        'txtPeso04
        '
        Me.txtPeso04.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso04.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso04.Enabled = False
        Me.txtPeso04.Location = New System.Drawing.Point(210, 86)
        Me.txtPeso04.MaxLength = 3
        Me.txtPeso04.Name = "txtPeso04"
        Me.txtPeso04.Size = New System.Drawing.Size(45, 23)
        Me.txtPeso04.TabIndex = 20
        Me.txtPeso04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPeso04.Visible = False
        '
        'txtPeso03
        '
        Me.txtPeso03.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso03.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso03.Enabled = False
        Me.txtPeso03.Location = New System.Drawing.Point(159, 86)
        Me.txtPeso03.MaxLength = 3
        Me.txtPeso03.Name = "txtPeso03"
        Me.txtPeso03.Size = New System.Drawing.Size(45, 23)
        Me.txtPeso03.TabIndex = 19
        Me.txtPeso03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPeso03.Visible = False
        '
        'txtPeso02
        '
        Me.txtPeso02.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso02.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso02.Enabled = False
        Me.txtPeso02.Location = New System.Drawing.Point(108, 86)
        Me.txtPeso02.MaxLength = 3
        Me.txtPeso02.Name = "txtPeso02"
        Me.txtPeso02.Size = New System.Drawing.Size(45, 23)
        Me.txtPeso02.TabIndex = 18
        Me.txtPeso02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPeso02.Visible = False
        '
        'txtPeso01
        '
        Me.txtPeso01.BackColor = System.Drawing.Color.OldLace
        Me.txtPeso01.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPeso01.Enabled = False
        Me.txtPeso01.Location = New System.Drawing.Point(57, 86)
        Me.txtPeso01.MaxLength = 3
        Me.txtPeso01.Name = "txtPeso01"
        Me.txtPeso01.Size = New System.Drawing.Size(45, 23)
        Me.txtPeso01.TabIndex = 17
        Me.txtPeso01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPeso01.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Location = New System.Drawing.Point(10, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 15)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Peso:"
        Me.Label4.Visible = False
        '
        'txtTam10
        '
        Me.txtTam10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTam10.Enabled = False
        Me.txtTam10.Location = New System.Drawing.Point(516, 57)
        Me.txtTam10.MaxLength = 3
        Me.txtTam10.Name = "txtTam10"
        Me.txtTam10.Size = New System.Drawing.Size(45, 23)
        Me.txtTam10.TabIndex = 15
        Me.txtTam10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTam09
        '
        Me.txtTam09.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTam09.Enabled = False
        Me.txtTam09.Location = New System.Drawing.Point(465, 57)
        Me.txtTam09.MaxLength = 3
        Me.txtTam09.Name = "txtTam09"
        Me.txtTam09.Size = New System.Drawing.Size(45, 23)
        Me.txtTam09.TabIndex = 14
        Me.txtTam09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTam08
        '
        Me.txtTam08.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTam08.Enabled = False
        Me.txtTam08.Location = New System.Drawing.Point(414, 57)
        Me.txtTam08.MaxLength = 3
        Me.txtTam08.Name = "txtTam08"
        Me.txtTam08.Size = New System.Drawing.Size(45, 23)
        Me.txtTam08.TabIndex = 13
        Me.txtTam08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTam07
        '
        Me.txtTam07.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTam07.Enabled = False
        Me.txtTam07.Location = New System.Drawing.Point(363, 57)
        Me.txtTam07.MaxLength = 3
        Me.txtTam07.Name = "txtTam07"
        Me.txtTam07.Size = New System.Drawing.Size(45, 23)
        Me.txtTam07.TabIndex = 12
        Me.txtTam07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTam06
        '
        Me.txtTam06.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTam06.Enabled = False
        Me.txtTam06.Location = New System.Drawing.Point(312, 57)
        Me.txtTam06.MaxLength = 3
        Me.txtTam06.Name = "txtTam06"
        Me.txtTam06.Size = New System.Drawing.Size(45, 23)
        Me.txtTam06.TabIndex = 11
        Me.txtTam06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTam05
        '
        Me.txtTam05.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTam05.Enabled = False
        Me.txtTam05.Location = New System.Drawing.Point(261, 57)
        Me.txtTam05.MaxLength = 3
        Me.txtTam05.Name = "txtTam05"
        Me.txtTam05.Size = New System.Drawing.Size(45, 23)
        Me.txtTam05.TabIndex = 10
        Me.txtTam05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTam04
        '
        Me.txtTam04.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTam04.Enabled = False
        Me.txtTam04.Location = New System.Drawing.Point(210, 57)
        Me.txtTam04.MaxLength = 3
        Me.txtTam04.Name = "txtTam04"
        Me.txtTam04.Size = New System.Drawing.Size(45, 23)
        Me.txtTam04.TabIndex = 9
        Me.txtTam04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTam03
        '
        Me.txtTam03.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTam03.Enabled = False
        Me.txtTam03.Location = New System.Drawing.Point(159, 57)
        Me.txtTam03.MaxLength = 3
        Me.txtTam03.Name = "txtTam03"
        Me.txtTam03.Size = New System.Drawing.Size(45, 23)
        Me.txtTam03.TabIndex = 8
        Me.txtTam03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTam02
        '
        Me.txtTam02.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTam02.Enabled = False
        Me.txtTam02.Location = New System.Drawing.Point(108, 57)
        Me.txtTam02.MaxLength = 3
        Me.txtTam02.Name = "txtTam02"
        Me.txtTam02.Size = New System.Drawing.Size(45, 23)
        Me.txtTam02.TabIndex = 7
        Me.txtTam02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSeq
        '
        Me.lblSeq.AutoSize = True
        Me.lblSeq.ForeColor = System.Drawing.Color.Maroon
        Me.lblSeq.Location = New System.Drawing.Point(517, 20)
        Me.lblSeq.Name = "lblSeq"
        Me.lblSeq.Size = New System.Drawing.Size(19, 15)
        Me.lblSeq.TabIndex = 6
        Me.lblSeq.Text = "**"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(446, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Sequencia:"
        '
        'txtTam01
        '
        Me.txtTam01.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTam01.Enabled = False
        Me.txtTam01.Location = New System.Drawing.Point(57, 57)
        Me.txtTam01.MaxLength = 3
        Me.txtTam01.Name = "txtTam01"
        Me.txtTam01.Size = New System.Drawing.Size(45, 23)
        Me.txtTam01.TabIndex = 4
        Me.txtTam01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCodigo
        '
        Me.txtCodigo.Enabled = False
        Me.txtCodigo.Location = New System.Drawing.Point(56, 17)
        Me.txtCodigo.MaxLength = 2
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Grade:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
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
        Me.dgv.BackgroundColor = System.Drawing.Color.DarkGray
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.ColumnHeadersVisible = False
        Me.dgv.Location = New System.Drawing.Point(12, 161)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(495, 276)
        Me.dgv.TabIndex = 87
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCancel.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(513, 207)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 40)
        Me.btnCancel.TabIndex = 94
        Me.btnCancel.Text = "&Cancelar"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.Transparent
        Me.btnGravar.BackgroundImage = My.Resources.Resources.disk_multiple
        Me.btnGravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnGravar.Enabled = False
        Me.btnGravar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(513, 345)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(70, 40)
        Me.btnGravar.TabIndex = 93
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
        Me.btnSair.Location = New System.Drawing.Point(513, 397)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(70, 40)
        Me.btnSair.TabIndex = 92
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.BackColor = System.Drawing.Color.Transparent
        Me.btnExcluir.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.Image = My.Resources.Resources.cross
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcluir.Location = New System.Drawing.Point(513, 299)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(70, 40)
        Me.btnExcluir.TabIndex = 91
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnAlterar
        '
        Me.btnAlterar.BackColor = System.Drawing.Color.Transparent
        Me.btnAlterar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlterar.Image = My.Resources.Resources.page_edit
        Me.btnAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlterar.Location = New System.Drawing.Point(513, 253)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.Size = New System.Drawing.Size(70, 40)
        Me.btnAlterar.TabIndex = 90
        Me.btnAlterar.Text = "&Alterar"
        Me.btnAlterar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlterar.UseVisualStyleBackColor = False
        '
        'btnNovo
        '
        Me.btnNovo.BackColor = System.Drawing.Color.Transparent
        Me.btnNovo.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.Image = My.Resources.Resources.page
        Me.btnNovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNovo.Location = New System.Drawing.Point(513, 161)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(70, 40)
        Me.btnNovo.TabIndex = 89
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'Grades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(597, 451)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnAlterar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Grades"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grades"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnExcluir As System.Windows.Forms.Button
    Friend WithEvents btnAlterar As System.Windows.Forms.Button
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSeq As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTam01 As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents txtTam10 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam09 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam08 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam07 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam06 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam05 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam04 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam03 As System.Windows.Forms.TextBox
    Friend WithEvents txtTam02 As System.Windows.Forms.TextBox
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
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
