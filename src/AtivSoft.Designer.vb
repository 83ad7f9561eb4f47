<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AtivSoft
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblComputador = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblChaveComp = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtChave = New System.Windows.Forms.TextBox()
        Me.lblSituacao = New System.Windows.Forms.Label()
        Me.btnAtivar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 17)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Computador:"
        '
        'lblComputador
        '
        Me.lblComputador.AutoSize = True
        Me.lblComputador.BackColor = System.Drawing.Color.Transparent
        Me.lblComputador.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComputador.Location = New System.Drawing.Point(150, 20)
        Me.lblComputador.Name = "lblComputador"
        Me.lblComputador.Size = New System.Drawing.Size(20, 17)
        Me.lblComputador.TabIndex = 21
        Me.lblComputador.Text = "..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 17)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Chave do Computador:"
        '
        'lblChaveComp
        '
        Me.lblChaveComp.AutoSize = True
        Me.lblChaveComp.BackColor = System.Drawing.Color.Transparent
        Me.lblChaveComp.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChaveComp.Location = New System.Drawing.Point(150, 48)
        Me.lblChaveComp.Name = "lblChaveComp"
        Me.lblChaveComp.Size = New System.Drawing.Size(20, 17)
        Me.lblChaveComp.TabIndex = 23
        Me.lblChaveComp.Text = "..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 17)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Chave de Ativação:"
        '
        'txtChave
        '
        Me.txtChave.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChave.Location = New System.Drawing.Point(150, 76)
        Me.txtChave.MaxLength = 100
        Me.txtChave.Name = "txtChave"
        Me.txtChave.Size = New System.Drawing.Size(330, 24)
        Me.txtChave.TabIndex = 0
        '
        'lblSituacao
        '
        Me.lblSituacao.AutoSize = True
        Me.lblSituacao.BackColor = System.Drawing.Color.Transparent
        Me.lblSituacao.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSituacao.Location = New System.Drawing.Point(150, 110)
        Me.lblSituacao.Name = "lblSituacao"
        Me.lblSituacao.Size = New System.Drawing.Size(20, 17)
        Me.lblSituacao.TabIndex = 25
        Me.lblSituacao.Text = "..."
        '
        'btnAtivar
        '
        Me.btnAtivar.BackColor = System.Drawing.Color.Transparent
        Me.btnAtivar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAtivar.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtivar.ForeColor = System.Drawing.Color.Black
        Me.btnAtivar.Image = Global.WeldaVex.My.Resources.Resources.tick
        Me.btnAtivar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAtivar.Location = New System.Drawing.Point(15, 140)
        Me.btnAtivar.Name = "btnAtivar"
        Me.btnAtivar.Size = New System.Drawing.Size(119, 40)
        Me.btnAtivar.TabIndex = 1
        Me.btnAtivar.Text = "&Ativar"
        Me.btnAtivar.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.Transparent
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSair.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ForeColor = System.Drawing.Color.Black
        Me.btnSair.Image = Global.WeldaVex.My.Resources.Resources.door_in
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(391, 140)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(89, 40)
        Me.btnSair.TabIndex = 2
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'AtivSoft
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(495, 192)
        Me.Controls.Add(Me.btnAtivar)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.lblSituacao)
        Me.Controls.Add(Me.txtChave)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblChaveComp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblComputador)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AtivSoft"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ativação de Software"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblComputador As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblChaveComp As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtChave As System.Windows.Forms.TextBox
    Friend WithEvents lblSituacao As System.Windows.Forms.Label
    Friend WithEvents btnAtivar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
