<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Franquias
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRazao = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCnpj = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblIE = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCidade = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblEstatus = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtRoildis = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMark = New System.Windows.Forms.TextBox()
        Me.btnAlterar = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgv)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Size = New System.Drawing.Size(420, 400)
        Me.GroupBox2.Text = "Franquias"
        Me.GroupBox2.Name = "GroupBox2"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.MenuBar
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(3, 16)
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(414, 381)
        Me.dgv.Name = "dgv"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.lblRazao)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.lblCnpj)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.lblIE)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.lblCidade)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.lblIP)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.lblEstatus)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtRoildis)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtMark)
        Me.GroupBox3.Controls.Add(Me.btnAlterar)
        Me.GroupBox3.Controls.Add(Me.btnGravar)
        Me.GroupBox3.Controls.Add(Me.btnSair)
        Me.GroupBox3.Location = New System.Drawing.Point(420, 0)
        Me.GroupBox3.Size = New System.Drawing.Size(330, 400)
        Me.GroupBox3.Text = "Franquia Selecionada"
        Me.GroupBox3.Name = "GroupBox3"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(10, 25)
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.Text = "Razão:"
        Me.Label1.Name = "Label1"
        '
        'lblRazao
        '
        Me.lblRazao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRazao.Location = New System.Drawing.Point(80, 24)
        Me.lblRazao.Size = New System.Drawing.Size(240, 18)
        Me.lblRazao.Name = "lblRazao"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(10, 52)
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.Text = "CNPJ:"
        Me.Label2.Name = "Label2"
        '
        'lblCnpj
        '
        Me.lblCnpj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCnpj.Location = New System.Drawing.Point(80, 51)
        Me.lblCnpj.Size = New System.Drawing.Size(130, 18)
        Me.lblCnpj.Name = "lblCnpj"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(10, 79)
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.Text = "IE:"
        Me.Label3.Name = "Label3"
        '
        'lblIE
        '
        Me.lblIE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIE.Location = New System.Drawing.Point(80, 78)
        Me.lblIE.Size = New System.Drawing.Size(130, 18)
        Me.lblIE.Name = "lblIE"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(10, 106)
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.Text = "Cidade/UF:"
        Me.Label4.Name = "Label4"
        '
        'lblCidade
        '
        Me.lblCidade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCidade.Location = New System.Drawing.Point(80, 105)
        Me.lblCidade.Size = New System.Drawing.Size(240, 18)
        Me.lblCidade.Name = "lblCidade"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(10, 133)
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.Text = "IP:"
        Me.Label5.Name = "Label5"
        '
        'lblIP
        '
        Me.lblIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIP.Location = New System.Drawing.Point(80, 132)
        Me.lblIP.Size = New System.Drawing.Size(130, 18)
        Me.lblIP.Name = "lblIP"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(10, 160)
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.Text = "Estatus:"
        Me.Label6.Name = "Label6"
        '
        'lblEstatus
        '
        Me.lblEstatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEstatus.Location = New System.Drawing.Point(80, 159)
        Me.lblEstatus.Size = New System.Drawing.Size(40, 18)
        Me.lblEstatus.Name = "lblEstatus"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(10, 200)
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.Text = "Royalties %:"
        Me.Label7.Name = "Label7"
        '
        'txtRoildis
        '
        Me.txtRoildis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRoildis.Enabled = False
        Me.txtRoildis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoildis.Location = New System.Drawing.Point(80, 197)
        Me.txtRoildis.MaxLength = 6
        Me.txtRoildis.Size = New System.Drawing.Size(60, 20)
        Me.txtRoildis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRoildis.Name = "txtRoildis"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(160, 200)
        Me.Label8.Size = New System.Drawing.Size(68, 13)
        Me.Label8.Text = "Marketing %:"
        Me.Label8.Name = "Label8"
        '
        'txtMark
        '
        Me.txtMark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMark.Enabled = False
        Me.txtMark.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMark.Location = New System.Drawing.Point(235, 197)
        Me.txtMark.MaxLength = 6
        Me.txtMark.Size = New System.Drawing.Size(60, 20)
        Me.txtMark.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMark.Name = "txtMark"
        '
        'btnAlterar
        '
        Me.btnAlterar.BackColor = System.Drawing.Color.Gainsboro
        Me.btnAlterar.Enabled = False
        Me.btnAlterar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlterar.Image = Global.WeldaVex.My.Resources.Resources.page_edit
        Me.btnAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlterar.Location = New System.Drawing.Point(10, 340)
        Me.btnAlterar.Size = New System.Drawing.Size(90, 40)
        Me.btnAlterar.Text = "&Alterar"
        Me.btnAlterar.UseVisualStyleBackColor = True
        Me.btnAlterar.Name = "btnAlterar"
        '
        'btnGravar
        '
        Me.btnGravar.BackColor = System.Drawing.Color.Gainsboro
        Me.btnGravar.Enabled = False
        Me.btnGravar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.Image = Global.WeldaVex.My.Resources.Resources.disk_multiple
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(110, 340)
        Me.btnGravar.Size = New System.Drawing.Size(90, 40)
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.UseVisualStyleBackColor = True
        Me.btnGravar.Name = "btnGravar"
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = Global.WeldaVex.My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(230, 340)
        Me.btnSair.Size = New System.Drawing.Size(90, 40)
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        Me.btnSair.Name = "btnSair"
        '
        'Franquias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(750, 400)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "Franquias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Franquias"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRazao As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCnpj As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblIE As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCidade As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblEstatus As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRoildis As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMark As System.Windows.Forms.TextBox
    Friend WithEvents btnAlterar As System.Windows.Forms.Button
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
