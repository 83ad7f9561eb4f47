<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FeriasExames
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgvExp = New System.Windows.Forms.DataGridView()
        Me.dgvFerias = New System.Windows.Forms.DataGridView()
        Me.dgvExame = New System.Windows.Forms.DataGridView()
        Me.dgvExame2 = New System.Windows.Forms.DataGridView()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFerias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvExame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvExame2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Data:"
        '
        'dtpData
        '
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpData.Location = New System.Drawing.Point(57, 15)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(100, 23)
        Me.dtpData.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nome:"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(250, 15)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(250, 23)
        Me.txtNome.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 50)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(700, 380)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvExp)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(692, 352)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "Contrato de Experiência"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvFerias)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(692, 352)
        Me.TabPage2.TabIndex = 6
        Me.TabPage2.Text = "Férias"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgvExame)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(692, 352)
        Me.TabPage3.TabIndex = 7
        Me.TabPage3.Text = "Exame Periódico (anual)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgvExame2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(692, 352)
        Me.TabPage4.TabIndex = 8
        Me.TabPage4.Text = "Exame (bienal)"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgvExp
        '
        Me.dgvExp.AllowUserToAddRows = False
        Me.dgvExp.AllowUserToDeleteRows = False
        Me.dgvExp.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvExp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvExp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExp.Location = New System.Drawing.Point(6, 6)
        Me.dgvExp.Name = "dgvExp"
        Me.dgvExp.ReadOnly = True
        Me.dgvExp.RowHeadersVisible = False
        Me.dgvExp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvExp.Size = New System.Drawing.Size(680, 340)
        Me.dgvExp.TabIndex = 9
        '
        'dgvFerias
        '
        Me.dgvFerias.AllowUserToAddRows = False
        Me.dgvFerias.AllowUserToDeleteRows = False
        Me.dgvFerias.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvFerias.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvFerias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFerias.Location = New System.Drawing.Point(6, 6)
        Me.dgvFerias.Name = "dgvFerias"
        Me.dgvFerias.ReadOnly = True
        Me.dgvFerias.RowHeadersVisible = False
        Me.dgvFerias.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFerias.Size = New System.Drawing.Size(680, 340)
        Me.dgvFerias.TabIndex = 10
        '
        'dgvExame
        '
        Me.dgvExame.AllowUserToAddRows = False
        Me.dgvExame.AllowUserToDeleteRows = False
        Me.dgvExame.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvExame.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvExame.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExame.Location = New System.Drawing.Point(6, 6)
        Me.dgvExame.Name = "dgvExame"
        Me.dgvExame.ReadOnly = True
        Me.dgvExame.RowHeadersVisible = False
        Me.dgvExame.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvExame.Size = New System.Drawing.Size(680, 340)
        Me.dgvExame.TabIndex = 11
        '
        'dgvExame2
        '
        Me.dgvExame2.AllowUserToAddRows = False
        Me.dgvExame2.AllowUserToDeleteRows = False
        Me.dgvExame2.BackgroundColor = System.Drawing.Color.Silver
        Me.dgvExame2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvExame2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExame2.Location = New System.Drawing.Point(6, 6)
        Me.dgvExame2.Name = "dgvExame2"
        Me.dgvExame2.ReadOnly = True
        Me.dgvExame2.RowHeadersVisible = False
        Me.dgvExame2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvExame2.Size = New System.Drawing.Size(680, 340)
        Me.dgvExame2.TabIndex = 12
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.BackgroundImage = My.Resources.Resources.door_in
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(637, 440)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 45)
        Me.btnSair.TabIndex = 13
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'FeriasExames
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(724, 497)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpData)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "FeriasExames"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Programação de Férias e Exâmes Médicos"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.dgvExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFerias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvExame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvExame2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents dgvExp As System.Windows.Forms.DataGridView
    Friend WithEvents dgvFerias As System.Windows.Forms.DataGridView
    Friend WithEvents dgvExame As System.Windows.Forms.DataGridView
    Friend WithEvents dgvExame2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
